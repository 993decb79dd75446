Namespace Configuration_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutlookVersion
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.opt2010 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.opt2013 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.opt2016 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SuspendLayout()
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonLabel1.Name = MailDaemonManager.PathHelper.AddQueue(16307)
        Me.KryptonLabel1.Size = New System.Drawing.Size(343, 29)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = MailDaemonManager.PathHelper.AddQueue(34613)
        '
        'opt2010
        '
        Me.opt2010.Checked = True
        Me.opt2010.Location = New System.Drawing.Point(50, 47)
        Me.opt2010.Name = MailDaemonManager.PathHelper.AddQueue(34686)
        Me.opt2010.Size = New System.Drawing.Size(149, 20)
        Me.opt2010.TabIndex = 1
        Me.opt2010.Values.Text = MailDaemonManager.PathHelper.AddQueue(34701)
        '
        'opt2013
        '
        Me.opt2013.Location = New System.Drawing.Point(50, 73)
        Me.opt2013.Name = MailDaemonManager.PathHelper.AddQueue(34748)
        Me.opt2013.Size = New System.Drawing.Size(97, 20)
        Me.opt2013.TabIndex = 2
        Me.opt2013.Values.Text = MailDaemonManager.PathHelper.AddQueue(34763)
        '
        'opt2016
        '
        Me.opt2016.Location = New System.Drawing.Point(50, 99)
        Me.opt2016.Name = MailDaemonManager.PathHelper.AddQueue(34788)
        Me.opt2016.Size = New System.Drawing.Size(97, 20)
        Me.opt2016.TabIndex = 3
        Me.opt2016.Values.Text = MailDaemonManager.PathHelper.AddQueue(34803)
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(12, 128)
        Me.cmdOk.Name = MailDaemonManager.PathHelper.AddQueue(34277)
        Me.cmdOk.Size = New System.Drawing.Size(244, 25)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Values.Text = MailDaemonManager.PathHelper.AddQueue(34288)
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(262, 128)
        Me.cmdCancel.Name = MailDaemonManager.PathHelper.AddQueue(34243)
        Me.cmdCancel.Size = New System.Drawing.Size(114, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Values.Text = MailDaemonManager.PathHelper.AddQueue(34262)
        '
        'frmOutlookVersion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(388, 165)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.opt2016)
        Me.Controls.Add(Me.opt2013)
        Me.Controls.Add(Me.opt2010)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = MailDaemonManager.PathHelper.AddQueue(34828)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = MailDaemonManager.PathHelper.AddQueue(34863)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents opt2010 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents opt2013 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents opt2016 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
End Namespace
