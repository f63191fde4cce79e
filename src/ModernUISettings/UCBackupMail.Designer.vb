Namespace ModernUISettings
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCBackupMail
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCBackupMail))
        Me.BtnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.BtnBackupMail = New DevComponents.DotNetBar.ButtonX()
        Me.BtnRestoreMail = New DevComponents.DotNetBar.ButtonX()
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.GrpBackupMail = New System.Windows.Forms.GroupBox()
        Me.LblBackupStatus = New System.Windows.Forms.Label()
        Me.BackupProgress = New System.Windows.Forms.ProgressBar()
        Me.LblPeople = New System.Windows.Forms.Label()
        Me.SwitchPeople = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LblEmail = New System.Windows.Forms.Label()
        Me.SwitchEmail = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LblAccount = New System.Windows.Forms.Label()
        Me.SwitchAccount = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.GrpBackupMail.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnCancel.Image = CType(resources.GetObject("btxBack.Image"), System.Drawing.Image)
        Me.BtnCancel.Location = New System.Drawing.Point(15, 427)
        Me.BtnCancel.Name = "btxBack"
        Me.BtnCancel.Size = New System.Drawing.Size(109, 34)
        Me.BtnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCancel.TabIndex = 88
        Me.BtnCancel.Text = "Trở lại"
        '
        'BtnBackupMail
        '
        Me.BtnBackupMail.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnBackupMail.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnBackupMail.Image = CType(resources.GetObject("btxBackupMail.Image"), System.Drawing.Image)
        Me.BtnBackupMail.Location = New System.Drawing.Point(647, 427)
        Me.BtnBackupMail.Name = "btxBackupMail"
        Me.BtnBackupMail.Size = New System.Drawing.Size(109, 34)
        Me.BtnBackupMail.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnBackupMail.TabIndex = 90
        Me.BtnBackupMail.Text = "Sao lưu"
        '
        'BtnRestoreMail
        '
        Me.BtnRestoreMail.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnRestoreMail.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnRestoreMail.Image = CType(resources.GetObject("btxRestoreMail.Image"), System.Drawing.Image)
        Me.BtnRestoreMail.Location = New System.Drawing.Point(532, 427)
        Me.BtnRestoreMail.Name = "btxRestoreMail"
        Me.BtnRestoreMail.Size = New System.Drawing.Size(109, 34)
        Me.BtnRestoreMail.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnRestoreMail.TabIndex = 89
        Me.BtnRestoreMail.Text = "Phục hồi"
        '
        'GrpBackupMail
        '
        Me.GrpBackupMail.Controls.Add(Me.LblBackupStatus)
        Me.GrpBackupMail.Controls.Add(Me.BackupProgress)
        Me.GrpBackupMail.Controls.Add(Me.LblPeople)
        Me.GrpBackupMail.Controls.Add(Me.SwitchPeople)
        Me.GrpBackupMail.Controls.Add(Me.LblEmail)
        Me.GrpBackupMail.Controls.Add(Me.SwitchEmail)
        Me.GrpBackupMail.Controls.Add(Me.LblAccount)
        Me.GrpBackupMail.Controls.Add(Me.SwitchAccount)
        Me.GrpBackupMail.Controls.Add(Me.LblTitle)
        Me.GrpBackupMail.Controls.Add(Me.PicLogo)
        Me.GrpBackupMail.Location = New System.Drawing.Point(14, 4)
        Me.GrpBackupMail.Name = "grbBackupMail"
        Me.GrpBackupMail.Size = New System.Drawing.Size(741, 415)
        Me.GrpBackupMail.TabIndex = 91
        Me.GrpBackupMail.TabStop = False
        '
        'LblBackupStatus
        '
        Me.LblBackupStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBackupStatus.Location = New System.Drawing.Point(102, 325)
        Me.LblBackupStatus.Name = "lblBackupStatus"
        Me.LblBackupStatus.Size = New System.Drawing.Size(536, 28)
        Me.LblBackupStatus.TabIndex = 111
        Me.LblBackupStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BackupProgress
        '
        Me.BackupProgress.Location = New System.Drawing.Point(41, 358)
        Me.BackupProgress.Name = "ProgressBar1"
        Me.BackupProgress.Size = New System.Drawing.Size(658, 23)
        Me.BackupProgress.TabIndex = 110
        Me.BackupProgress.Visible = False
        '
        'LblPeople
        '
        Me.LblPeople.AutoSize = True
        Me.LblPeople.BackColor = System.Drawing.Color.Transparent
        Me.LblPeople.Location = New System.Drawing.Point(363, 263)
        Me.LblPeople.Name = "Label3"
        Me.LblPeople.Size = New System.Drawing.Size(98, 19)
        Me.LblPeople.TabIndex = 109
        Me.LblPeople.Text = "Backup contact"
        '
        'SwitchPeople
        '
        Me.SwitchPeople.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchPeople.Location = New System.Drawing.Point(262, 258)
        Me.SwitchPeople.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.SwitchPeople.Name = "swbBackupPeople"
        Me.SwitchPeople.Size = New System.Drawing.Size(85, 30)
        Me.SwitchPeople.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SwitchPeople.TabIndex = 108
        '
        'LblEmail
        '
        Me.LblEmail.AutoSize = True
        Me.LblEmail.BackColor = System.Drawing.Color.Transparent
        Me.LblEmail.Location = New System.Drawing.Point(363, 212)
        Me.LblEmail.Name = "Label2"
        Me.LblEmail.Size = New System.Drawing.Size(89, 19)
        Me.LblEmail.TabIndex = 107
        Me.LblEmail.Text = "Backup email"
        '
        'SwitchEmail
        '
        Me.SwitchEmail.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchEmail.Location = New System.Drawing.Point(262, 207)
        Me.SwitchEmail.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.SwitchEmail.Name = "swbBackupEmail"
        Me.SwitchEmail.Size = New System.Drawing.Size(85, 30)
        Me.SwitchEmail.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SwitchEmail.TabIndex = 106
        '
        'LblAccount
        '
        Me.LblAccount.AutoSize = True
        Me.LblAccount.BackColor = System.Drawing.Color.Transparent
        Me.LblAccount.Location = New System.Drawing.Point(364, 156)
        Me.LblAccount.Name = "lblDisableChangeLockScreen"
        Me.LblAccount.Size = New System.Drawing.Size(107, 19)
        Me.LblAccount.TabIndex = 105
        Me.LblAccount.Text = "Backup account"
        '
        'SwitchAccount
        '
        Me.SwitchAccount.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwitchAccount.Location = New System.Drawing.Point(262, 152)
        Me.SwitchAccount.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.SwitchAccount.Name = "swbBackupAccount"
        Me.SwitchAccount.Size = New System.Drawing.Size(85, 30)
        Me.SwitchAccount.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SwitchAccount.TabIndex = 104
        '
        'LblTitle
        '
        Me.LblTitle.AutoSize = True
        Me.LblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.Navy
        Me.LblTitle.Location = New System.Drawing.Point(182, 46)
        Me.LblTitle.Name = "Label1"
        Me.LblTitle.Size = New System.Drawing.Size(344, 28)
        Me.LblTitle.TabIndex = 103
        Me.LblTitle.Text = "Chọn kiểu dữ liệu muốn backup bạn sẽ"
        '
        'PicLogo
        '
        Me.PicLogo.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(30, 21)
        Me.PicLogo.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.PicLogo.Name = "PictureBox1"
        Me.PicLogo.Size = New System.Drawing.Size(100, 100)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicLogo.TabIndex = 102
        Me.PicLogo.TabStop = False
        '
        'UCBackupMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.GrpBackupMail)
        Me.Controls.Add(Me.BtnBackupMail)
        Me.Controls.Add(Me.BtnRestoreMail)
        Me.Controls.Add(Me.BtnCancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "UCBackupMail"
        Me.Size = New System.Drawing.Size(768, 465)
        Me.GrpBackupMail.ResumeLayout(False)
        Me.GrpBackupMail.PerformLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnBackupMail As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnRestoreMail As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GrpBackupMail As System.Windows.Forms.GroupBox
    Friend WithEvents LblBackupStatus As System.Windows.Forms.Label
    Friend WithEvents BackupProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents LblPeople As System.Windows.Forms.Label
    Friend WithEvents SwitchPeople As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LblEmail As System.Windows.Forms.Label
    Friend WithEvents SwitchEmail As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LblAccount As System.Windows.Forms.Label
    Friend WithEvents SwitchAccount As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox

End Class
End Namespace
