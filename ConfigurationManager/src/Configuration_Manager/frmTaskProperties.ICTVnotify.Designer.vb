Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
Imports MailDaemonManager

Namespace Configuration_Manager
Partial Class frmTaskProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(frmTaskProperties))
        '
        'KryptonPage10
        '
        Me.KryptonPage10.Size = New System.Drawing.Size(639, 236)
        Me.KryptonPage10.Text = PathHelper.AddQueue(44369)
        Me.KryptonPage10.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage10.UniqueName = PathHelper.AddQueue(44400)
        '
        'lblSuccess1
        '
        Me.lblSuccess1.Location = New System.Drawing.Point(58, 51)
        Me.lblSuccess1.Name = PathHelper.AddQueue(44465)
        Me.lblSuccess1.Size = New System.Drawing.Size(108, 20)
        Me.lblSuccess1.TabIndex = 79
        Me.lblSuccess1.Values.Text = PathHelper.AddQueue(44488)
        '
        'picICTVnotifySuccesSubject
        '
        Me.picICTVnotifySuccesSubject.BackColor = System.Drawing.Color.Transparent
        Me.picICTVnotifySuccesSubject.Enabled = False
        Me.picICTVnotifySuccesSubject.Image = CType(resources.GetObject(PathHelper.AddQueue(44523)), System.Drawing.Image)
        Me.picICTVnotifySuccesSubject.Location = New System.Drawing.Point(40, 76)
        Me.picICTVnotifySuccesSubject.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picICTVnotifySuccesSubject.Name = PathHelper.AddQueue(44588)
        Me.picICTVnotifySuccesSubject.Size = New System.Drawing.Size(16, 16)
        Me.picICTVnotifySuccesSubject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picICTVnotifySuccesSubject.TabIndex = 78
        Me.picICTVnotifySuccesSubject.TabStop = False
        '
        'txtICTVnotifymessageSuccesSubject
        '
        Me.txtICTVnotifymessageSuccesSubject.Enabled = False
        Me.txtICTVnotifymessageSuccesSubject.Location = New System.Drawing.Point(62, 74)
        Me.txtICTVnotifymessageSuccesSubject.Name = PathHelper.AddQueue(44641)
        Me.txtICTVnotifymessageSuccesSubject.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICTVnotifymessageSuccesSubject.Size = New System.Drawing.Size(417, 20)
        Me.txtICTVnotifymessageSuccesSubject.TabIndex = 74
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(58, 107)
        Me.KryptonLabel24.Name = PathHelper.AddQueue(44708)
        Me.KryptonLabel24.Size = New System.Drawing.Size(96, 20)
        Me.KryptonLabel24.TabIndex = 76
        Me.KryptonLabel24.Values.Text = PathHelper.AddQueue(44737)
        '
        'picICTVnotifySucces
        '
        Me.picICTVnotifySucces.BackColor = System.Drawing.Color.Transparent
        Me.picICTVnotifySucces.Enabled = False
        Me.picICTVnotifySucces.Image = CType(resources.GetObject(PathHelper.AddQueue(44766)), System.Drawing.Image)
        Me.picICTVnotifySucces.Location = New System.Drawing.Point(40, 130)
        Me.picICTVnotifySucces.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picICTVnotifySucces.Name = PathHelper.AddQueue(44817)
        Me.picICTVnotifySucces.Size = New System.Drawing.Size(16, 16)
        Me.picICTVnotifySucces.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picICTVnotifySucces.TabIndex = 75
        Me.picICTVnotifySucces.TabStop = False
        '
        'txtICTVnotifymessageSucces
        '
        Me.txtICTVnotifymessageSucces.Enabled = False
        Me.txtICTVnotifymessageSucces.Location = New System.Drawing.Point(62, 130)
        Me.txtICTVnotifymessageSucces.Multiline = True
        Me.txtICTVnotifymessageSucces.Name = PathHelper.AddQueue(44856)
        Me.txtICTVnotifymessageSucces.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICTVnotifymessageSucces.Size = New System.Drawing.Size(417, 75)
        Me.txtICTVnotifymessageSucces.TabIndex = 75
        '
        'chkICTVnotifySucces
        '
        Me.chkICTVnotifySucces.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkICTVnotifySucces.Location = New System.Drawing.Point(19, 16)
        Me.chkICTVnotifySucces.Name = PathHelper.AddQueue(44909)
        Me.chkICTVnotifySucces.Size = New System.Drawing.Size(163, 20)
        Me.chkICTVnotifySucces.TabIndex = 73
        Me.chkICTVnotifySucces.Text = PathHelper.AddQueue(44948)
        Me.chkICTVnotifySucces.Values.Text = PathHelper.AddQueue(44948)
        '
        'KryptonPage11
        '
        Me.KryptonPage11.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel26)
        Me.KryptonPage11.Controls.Add(Me.picICTVnotifySubject)
        Me.KryptonPage11.Controls.Add(Me.txtICTVnotifymessageSubject)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel27)
        Me.KryptonPage11.Controls.Add(Me.picICTVnotify)
        Me.KryptonPage11.Controls.Add(Me.txtICTVnotifymessage)
        Me.KryptonPage11.Controls.Add(Me.chkICTVnotify)
        Me.KryptonPage11.Flags = 65534
        Me.KryptonPage11.LastVisibleSet = True
        Me.KryptonPage11.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage11.Name = PathHelper.AddQueue(44997)
        Me.KryptonPage11.Size = New System.Drawing.Size(639, 236)
        Me.KryptonPage11.Text = PathHelper.AddQueue(45024)
        Me.KryptonPage11.ToolTipTitle = PathHelper.AddQueue(14260)
        Me.KryptonPage11.UniqueName = PathHelper.AddQueue(45051)
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(58, 51)
        Me.KryptonLabel26.Name = PathHelper.AddQueue(45116)
        Me.KryptonLabel26.Size = New System.Drawing.Size(108, 20)
        Me.KryptonLabel26.TabIndex = 83
        Me.KryptonLabel26.Values.Text = PathHelper.AddQueue(44488)
        '
        'picICTVnotifySubject
        '
        Me.picICTVnotifySubject.BackColor = System.Drawing.Color.Transparent
        Me.picICTVnotifySubject.Enabled = False
        Me.picICTVnotifySubject.Image = CType(resources.GetObject(PathHelper.AddQueue(45145)), System.Drawing.Image)
        Me.picICTVnotifySubject.Location = New System.Drawing.Point(40, 76)
        Me.picICTVnotifySubject.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picICTVnotifySubject.Name = PathHelper.AddQueue(45198)
        Me.picICTVnotifySubject.Size = New System.Drawing.Size(16, 16)
        Me.picICTVnotifySubject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picICTVnotifySubject.TabIndex = 82
        Me.picICTVnotifySubject.TabStop = False
        '
        'txtICTVnotifymessageSubject
        '
        Me.txtICTVnotifymessageSubject.Enabled = False
        Me.txtICTVnotifymessageSubject.Location = New System.Drawing.Point(62, 74)
        Me.txtICTVnotifymessageSubject.Name = PathHelper.AddQueue(45239)
        Me.txtICTVnotifymessageSubject.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICTVnotifymessageSubject.Size = New System.Drawing.Size(417, 20)
        Me.txtICTVnotifymessageSubject.TabIndex = 71
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.Location = New System.Drawing.Point(58, 107)
        Me.KryptonLabel27.Name = PathHelper.AddQueue(45294)
        Me.KryptonLabel27.Size = New System.Drawing.Size(96, 20)
        Me.KryptonLabel27.TabIndex = 81
        Me.KryptonLabel27.Values.Text = PathHelper.AddQueue(44737)
        '
        'picICTVnotify
        '
        Me.picICTVnotify.BackColor = System.Drawing.Color.Transparent
        Me.picICTVnotify.Enabled = False
        Me.picICTVnotify.Image = CType(resources.GetObject(PathHelper.AddQueue(45323)), System.Drawing.Image)
        Me.picICTVnotify.Location = New System.Drawing.Point(40, 130)
        Me.picICTVnotify.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picICTVnotify.Name = PathHelper.AddQueue(45362)
        Me.picICTVnotify.Size = New System.Drawing.Size(16, 16)
        Me.picICTVnotify.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picICTVnotify.TabIndex = 72
        Me.picICTVnotify.TabStop = False
        '
        'txtICTVnotifymessage
        '
        Me.txtICTVnotifymessage.Enabled = False
        Me.txtICTVnotifymessage.Location = New System.Drawing.Point(62, 130)
        Me.txtICTVnotifymessage.Multiline = True
        Me.txtICTVnotifymessage.Name = PathHelper.AddQueue(45389)
        Me.txtICTVnotifymessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtICTVnotifymessage.Size = New System.Drawing.Size(417, 75)
        Me.txtICTVnotifymessage.TabIndex = 72
        '
        'chkICTVnotify
        '
        Me.chkICTVnotify.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkICTVnotify.Location = New System.Drawing.Point(19, 16)
        Me.chkICTVnotify.Name = PathHelper.AddQueue(45430)
        Me.chkICTVnotify.Size = New System.Drawing.Size(148, 20)
        Me.chkICTVnotify.TabIndex = 70
        Me.chkICTVnotify.Text = PathHelper.AddQueue(45457)
        Me.chkICTVnotify.Values.Text = PathHelper.AddQueue(45457)
        '
        'cmPopup
        '
        Me.cmPopup.Location = New System.Drawing.Point(278, 191)
        Me.cmPopup.Name = PathHelper.AddQueue(45502)
        Me.cmPopup.Size = New System.Drawing.Size(75, 23)
        Me.cmPopup.TabIndex = 2
        Me.cmPopup.Text = PathHelper.AddQueue(16043)
        Me.cmPopup.UseVisualStyleBackColor = True
        '
        'frmTaskProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(657, 404)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Controls.Add(Me.cmPopup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = PathHelper.AddQueue(45517)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = PathHelper.AddQueue(45552)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.navTaskname, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navTaskname.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.navSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSource.ResumeLayout(False)
        Me.navSource.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSource.ResumeLayout(False)
        CType(Me.navFilters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFilters.ResumeLayout(False)
        Me.navFilters.PerformLayout()
        CType(Me.navSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSchedule.ResumeLayout(False)
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator4.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        Me.cmHours.ResumeLayout(False)
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator3.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.navExport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navExport.ResumeLayout(False)
        Me.navExport.PerformLayout()
        CType(Me.navSubExport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSubExport.ResumeLayout(False)
        CType(Me.navSubExportsub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSubExportsub.ResumeLayout(False)
        Me.navSubExportsub.PerformLayout()
        CType(Me.panelAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelAttachments.ResumeLayout(False)
        Me.panelAttachments.PerformLayout()
        CType(Me.picExport3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbExportFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExport2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navCopy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCopy.ResumeLayout(False)
        Me.navCopy.PerformLayout()
        CType(Me.navSubCopy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSubCopy.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage4.ResumeLayout(False)
        Me.KryptonPage4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navForward, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navForward.ResumeLayout(False)
        Me.navForward.PerformLayout()
        CType(Me.navSubForward, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSubForward.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.panelForwardSMTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelForwardSMTP.ResumeLayout(False)
        Me.panelForwardSMTP.PerformLayout()
        CType(Me.picForwardSenderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picForwardSenderAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navNotify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navNotify.ResumeLayout(False)
        Me.navNotify.PerformLayout()
        CType(Me.navSubNotify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSubNotify.ResumeLayout(False)
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage6.ResumeLayout(False)
        Me.KryptonPage6.PerformLayout()
        CType(Me.panelNotifySMTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelNotifySMTP.ResumeLayout(False)
        Me.panelNotifySMTP.PerformLayout()
        CType(Me.picSenderNameNotify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSenderAddressNotify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMove.ResumeLayout(False)
        Me.navMove.PerformLayout()
        CType(Me.navSubMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSubMove.ResumeLayout(False)
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage7.ResumeLayout(False)
        Me.KryptonPage7.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navPRIROLOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPRIROLOR.ResumeLayout(False)
        Me.navPRIROLOR.PerformLayout()
        CType(Me.navSubPRIROLOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSubPRIROLOR.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage8.ResumeLayout(False)
        Me.KryptonPage8.PerformLayout()
        CType(Me.cmbICTVexportOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICTVrubriek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICTVfileformats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICTVdesc_re, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICTVsite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICTVoutputdir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage9.ResumeLayout(False)
        Me.KryptonPage9.PerformLayout()
        CType(Me.panelSMTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSMTP.ResumeLayout(False)
        Me.panelSMTP.PerformLayout()
        CType(Me.picICTVsenderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICTVsenderAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage10.ResumeLayout(False)
        Me.KryptonPage10.PerformLayout()
        CType(Me.picICTVnotifySuccesSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICTVnotifySucces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage11.ResumeLayout(False)
        Me.KryptonPage11.PerformLayout()
        CType(Me.picICTVnotifySubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picICTVnotify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
