Namespace Configuration_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebUpdate
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebUpdate))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblMessage = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdDownload = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.WebBrowser = New System.Windows.Forms.WebBrowser
        Me.chkDisable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblNewVersion = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblVersion = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.Panel1)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = MailDaemonManager.PathHelper.AddQueue(9731)
        Me.KryptonPanel.Size = New System.Drawing.Size(413, 551)
        Me.KryptonPanel.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblMessage)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Name = MailDaemonManager.PathHelper.AddQueue(47024)
        Me.Panel1.Size = New System.Drawing.Size(407, 54)
        Me.Panel1.TabIndex = 6
        '
        'lblMessage
        '
        Me.lblMessage.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lblMessage.Location = New System.Drawing.Point(47, 14)
        Me.lblMessage.Name = MailDaemonManager.PathHelper.AddQueue(47037)
        Me.lblMessage.Size = New System.Drawing.Size(87, 29)
        Me.lblMessage.StateCommon.ShortText.Color1 = System.Drawing.Color.ForestGreen
        Me.lblMessage.TabIndex = 6
        Me.lblMessage.Values.Text = MailDaemonManager.PathHelper.AddQueue(47058)
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject(MailDaemonManager.PathHelper.AddQueue(10183)), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 11)
        Me.PictureBox1.Name = MailDaemonManager.PathHelper.AddQueue(10218)
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Location = New System.Drawing.Point(3, 56)
        Me.KryptonGroup1.Name = MailDaemonManager.PathHelper.AddQueue(47073)
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdDownload)
        Me.KryptonGroup1.Panel.Controls.Add(Me.WebBrowser)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkDisable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblNewVersion)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblVersion)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(407, 492)
        Me.KryptonGroup1.TabIndex = 5
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(284, 73)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.cmdCancel.Name = MailDaemonManager.PathHelper.AddQueue(34243)
        Me.cmdCancel.Size = New System.Drawing.Size(116, 35)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Values.Text = MailDaemonManager.PathHelper.AddQueue(34262)
        '
        'cmdDownload
        '
        Me.cmdDownload.Location = New System.Drawing.Point(5, 73)
        Me.cmdDownload.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.cmdDownload.Name = MailDaemonManager.PathHelper.AddQueue(47100)
        Me.cmdDownload.Size = New System.Drawing.Size(273, 35)
        Me.cmdDownload.TabIndex = 9
        Me.cmdDownload.Values.Text = MailDaemonManager.PathHelper.AddQueue(47123)
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(4, 114)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = MailDaemonManager.PathHelper.AddQueue(47164)
        Me.WebBrowser.Size = New System.Drawing.Size(397, 372)
        Me.WebBrowser.TabIndex = 8
        '
        'chkDisable
        '
        Me.chkDisable.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkDisable.Location = New System.Drawing.Point(270, 15)
        Me.chkDisable.Name = MailDaemonManager.PathHelper.AddQueue(47185)
        Me.chkDisable.Size = New System.Drawing.Size(132, 20)
        Me.chkDisable.TabIndex = 4
        Me.chkDisable.Text = MailDaemonManager.PathHelper.AddQueue(47206)
        Me.chkDisable.Values.Text = MailDaemonManager.PathHelper.AddQueue(47206)
        '
        'lblNewVersion
        '
        Me.lblNewVersion.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lblNewVersion.Location = New System.Drawing.Point(106, 41)
        Me.lblNewVersion.Name = MailDaemonManager.PathHelper.AddQueue(47241)
        Me.lblNewVersion.Size = New System.Drawing.Size(76, 29)
        Me.lblNewVersion.TabIndex = 3
        Me.lblNewVersion.Values.Text = MailDaemonManager.PathHelper.AddQueue(47268)
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(25, 47)
        Me.KryptonLabel3.Name = MailDaemonManager.PathHelper.AddQueue(20667)
        Me.KryptonLabel3.Size = New System.Drawing.Size(85, 20)
        Me.KryptonLabel3.TabIndex = 2
        Me.KryptonLabel3.Values.Text = MailDaemonManager.PathHelper.AddQueue(47283)
        '
        'lblVersion
        '
        Me.lblVersion.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lblVersion.Location = New System.Drawing.Point(106, 9)
        Me.lblVersion.Name = MailDaemonManager.PathHelper.AddQueue(47310)
        Me.lblVersion.Size = New System.Drawing.Size(76, 29)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Values.Text = MailDaemonManager.PathHelper.AddQueue(47268)
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 15)
        Me.KryptonLabel1.Name = MailDaemonManager.PathHelper.AddQueue(16307)
        Me.KryptonLabel1.Size = New System.Drawing.Size(102, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = MailDaemonManager.PathHelper.AddQueue(47331)
        '
        'frmWebUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 551)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = MailDaemonManager.PathHelper.AddQueue(47366)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = MailDaemonManager.PathHelper.AddQueue(22038)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents lblVersion As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblNewVersion As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkDisable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents cmdDownload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
End Namespace
