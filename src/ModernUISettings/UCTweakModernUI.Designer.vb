Namespace ModernUISettings
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCTweakModernUI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCTweakModernUI))
        Me.MainGroupBox = New System.Windows.Forms.GroupBox()
        Me.StartMenuLogOffLabel = New System.Windows.Forms.Label()
        Me.StartMenuLogOffSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.NotShowPowerButtonLabel = New System.Windows.Forms.Label()
        Me.TurnoffLockScreenLabel = New System.Windows.Forms.Label()
        Me.NotShowPowerButtonSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.TurnoffLockScreenSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.LockScreenGroupBox = New System.Windows.Forms.GroupBox()
        Me.DisableChangeLockScreenLabel = New System.Windows.Forms.Label()
        Me.DisableChangeLockScreenSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.NoControlPanelLabel = New System.Windows.Forms.Label()
        Me.NoControlPanelSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.ClearTilesOnExitLabel = New System.Windows.Forms.Label()
        Me.ClearTilesOnExitSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.OpenLinkInAppStoreIELabel = New System.Windows.Forms.Label()
        Me.OpenLinkInAppStoreIESwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.NoCloseGroupBox = New System.Windows.Forms.GroupBox()
        Me.DisableSleepSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.DisableSleepLabel = New System.Windows.Forms.Label()
        Me.ShowHibernateOptionSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.ShowHibernateOptionLabel = New System.Windows.Forms.Label()
        Me.OkButton = New DevComponents.DotNetBar.ButtonX()
        Me.RestoreButton = New DevComponents.DotNetBar.ButtonX()
        Me.BackButton = New DevComponents.DotNetBar.ButtonX()
        Me.HelpBalloonTip = New DevComponents.DotNetBar.BalloonTip()
        Me.MainGroupBox.SuspendLayout()
        Me.LockScreenGroupBox.SuspendLayout()
        Me.NoCloseGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainGroupBox
        '
        Me.MainGroupBox.Controls.Add(Me.StartMenuLogOffLabel)
        Me.MainGroupBox.Controls.Add(Me.StartMenuLogOffSwitch)
        Me.MainGroupBox.Controls.Add(Me.NotShowPowerButtonLabel)
        Me.MainGroupBox.Controls.Add(Me.TurnoffLockScreenLabel)
        Me.MainGroupBox.Controls.Add(Me.NotShowPowerButtonSwitch)
        Me.MainGroupBox.Controls.Add(Me.TurnoffLockScreenSwitch)
        Me.MainGroupBox.Controls.Add(Me.LockScreenGroupBox)
        Me.MainGroupBox.Controls.Add(Me.NoControlPanelLabel)
        Me.MainGroupBox.Controls.Add(Me.NoControlPanelSwitch)
        Me.MainGroupBox.Controls.Add(Me.ClearTilesOnExitLabel)
        Me.MainGroupBox.Controls.Add(Me.ClearTilesOnExitSwitch)
        Me.MainGroupBox.Controls.Add(Me.OpenLinkInAppStoreIELabel)
        Me.MainGroupBox.Controls.Add(Me.OpenLinkInAppStoreIESwitch)
        Me.MainGroupBox.Controls.Add(Me.NoCloseGroupBox)
        Me.MainGroupBox.Location = New System.Drawing.Point(14, 3)
        Me.MainGroupBox.Name = "MainGroupBox"
        Me.MainGroupBox.Size = New System.Drawing.Size(741, 415)
        Me.MainGroupBox.TabIndex = 90
        Me.MainGroupBox.TabStop = False
        '
        'StartMenuLogOffLabel
        '
        Me.StartMenuLogOffLabel.AutoSize = True
        Me.StartMenuLogOffLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.StartMenuLogOffLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.StartMenuLogOffLabel, "Vô hiệu hóa điều kiển ngôn ngữ")
        Me.StartMenuLogOffLabel.Location = New System.Drawing.Point(126, 254)
        Me.StartMenuLogOffLabel.Name = "StartMenuLogOffLabel"
        Me.StartMenuLogOffLabel.Size = New System.Drawing.Size(176, 19)
        Me.StartMenuLogOffLabel.TabIndex = 202
        Me.StartMenuLogOffLabel.Text = "Xóa tất cả tiles khi thoát"
        '
        'StartMenuLogOffSwitch
        '
        Me.StartMenuLogOffSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.StartMenuLogOffSwitch.Location = New System.Drawing.Point(38, 248)
        Me.StartMenuLogOffSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.StartMenuLogOffSwitch.Name = "StartMenuLogOffSwitch"
        Me.StartMenuLogOffSwitch.Size = New System.Drawing.Size(85, 30)
        Me.StartMenuLogOffSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.StartMenuLogOffSwitch.TabIndex = 201
        '
        'NotShowPowerButtonLabel
        '
        Me.NotShowPowerButtonLabel.AutoSize = True
        Me.NotShowPowerButtonLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.NotShowPowerButtonLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.NotShowPowerButtonLabel, resources.GetString("Label7.BalloonText"))
        Me.NotShowPowerButtonLabel.Location = New System.Drawing.Point(126, 118)
        Me.NotShowPowerButtonLabel.Name = "NotShowPowerButtonLabel"
        Me.NotShowPowerButtonLabel.Size = New System.Drawing.Size(319, 19)
        Me.NotShowPowerButtonLabel.TabIndex = 94
        Me.NotShowPowerButtonLabel.Text = "Vô hiệu hóa tính năng thẻ bài mở link bằng App Store trên Internet Explorer"
        '
        'TurnoffLockScreenLabel
        '
        Me.TurnoffLockScreenLabel.AutoSize = True
        Me.TurnoffLockScreenLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.TurnoffLockScreenLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.TurnoffLockScreenLabel, resources.GetString("Label2sss.BalloonText"))
        Me.TurnoffLockScreenLabel.Location = New System.Drawing.Point(126, 22)
        Me.TurnoffLockScreenLabel.Name = "TurnoffLockScreenLabel"
        Me.TurnoffLockScreenLabel.Size = New System.Drawing.Size(211, 19)
        Me.TurnoffLockScreenLabel.TabIndex = 90
        Me.TurnoffLockScreenLabel.Text = "Hiển thị thông báo khi vuốt viên đá"
        '
        'NotShowPowerButtonSwitch
        '
        Me.NotShowPowerButtonSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.NotShowPowerButtonSwitch.Location = New System.Drawing.Point(38, 113)
        Me.NotShowPowerButtonSwitch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.NotShowPowerButtonSwitch.Name = "NotShowPowerButtonSwitch"
        Me.NotShowPowerButtonSwitch.Size = New System.Drawing.Size(85, 30)
        Me.NotShowPowerButtonSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.NotShowPowerButtonSwitch.TabIndex = 93
        '
        'TurnoffLockScreenSwitch
        '
        Me.TurnoffLockScreenSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TurnoffLockScreenSwitch.Location = New System.Drawing.Point(38, 18)
        Me.TurnoffLockScreenSwitch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TurnoffLockScreenSwitch.Name = "TurnoffLockScreenSwitch"
        Me.TurnoffLockScreenSwitch.Size = New System.Drawing.Size(85, 30)
        Me.TurnoffLockScreenSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.TurnoffLockScreenSwitch.TabIndex = 89
        '
        'LockScreenGroupBox
        '
        Me.LockScreenGroupBox.Controls.Add(Me.DisableChangeLockScreenLabel)
        Me.LockScreenGroupBox.Controls.Add(Me.DisableChangeLockScreenSwitch)
        Me.LockScreenGroupBox.Location = New System.Drawing.Point(15, 23)
        Me.LockScreenGroupBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LockScreenGroupBox.Name = "LockScreenGroupBox"
        Me.LockScreenGroupBox.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LockScreenGroupBox.Size = New System.Drawing.Size(710, 78)
        Me.LockScreenGroupBox.TabIndex = 91
        Me.LockScreenGroupBox.TabStop = False
        '
        'DisableChangeLockScreenLabel
        '
        Me.DisableChangeLockScreenLabel.AutoSize = True
        Me.DisableChangeLockScreenLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.DisableChangeLockScreenLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.DisableChangeLockScreenLabel, "")
        Me.DisableChangeLockScreenLabel.Location = New System.Drawing.Point(163, 43)
        Me.DisableChangeLockScreenLabel.Name = "DisableChangeLockScreenLabel"
        Me.DisableChangeLockScreenLabel.Size = New System.Drawing.Size(307, 19)
        Me.DisableChangeLockScreenLabel.TabIndex = 67
        Me.DisableChangeLockScreenLabel.Text = "Vô hiệu Panel điều khiển (Control Panel)"
        '
        'DisableChangeLockScreenSwitch
        '
        Me.DisableChangeLockScreenSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DisableChangeLockScreenSwitch.Location = New System.Drawing.Point(75, 38)
        Me.DisableChangeLockScreenSwitch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DisableChangeLockScreenSwitch.Name = "DisableChangeLockScreenSwitch"
        Me.DisableChangeLockScreenSwitch.Size = New System.Drawing.Size(85, 30)
        Me.DisableChangeLockScreenSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.DisableChangeLockScreenSwitch.TabIndex = 66
        '
        'NoControlPanelLabel
        '
        Me.NoControlPanelLabel.AutoSize = True
        Me.NoControlPanelLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.NoControlPanelLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.NoControlPanelLabel, resources.GetString("NoControlPanelLabel.BalloonText"))
        Me.NoControlPanelLabel.Location = New System.Drawing.Point(126, 377)
        Me.NoControlPanelLabel.Name = "NoControlPanelLabel"
        Me.NoControlPanelLabel.Size = New System.Drawing.Size(303, 19)
        Me.NoControlPanelLabel.TabIndex = 88
        Me.NoControlPanelLabel.Text = "Vô hiệu hóa tính năng thay đổi màn hình Khóa"
        '
        'NoControlPanelSwitch
        '
        Me.NoControlPanelSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.NoControlPanelSwitch.Location = New System.Drawing.Point(38, 374)
        Me.NoControlPanelSwitch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.NoControlPanelSwitch.Name = "NoControlPanelSwitch"
        Me.NoControlPanelSwitch.Size = New System.Drawing.Size(85, 30)
        Me.NoControlPanelSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.NoControlPanelSwitch.TabIndex = 87
        '
        'ClearTilesOnExitLabel
        '
        Me.ClearTilesOnExitLabel.AutoSize = True
        Me.ClearTilesOnExitLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.ClearTilesOnExitLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.ClearTilesOnExitLabel, resources.GetString("ClearTilesOnExitLabel.BalloonText"))
        Me.ClearTilesOnExitLabel.Location = New System.Drawing.Point(126, 336)
        Me.ClearTilesOnExitLabel.Name = "ClearTilesOnExitLabel"
        Me.ClearTilesOnExitLabel.Size = New System.Drawing.Size(227, 19)
        Me.ClearTilesOnExitLabel.TabIndex = 84
        Me.ClearTilesOnExitLabel.Text = "Vô hiệu hóa ngủ đông (Hibernate)"
        '
        'ClearTilesOnExitSwitch
        '
        Me.ClearTilesOnExitSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ClearTilesOnExitSwitch.Location = New System.Drawing.Point(38, 332)
        Me.ClearTilesOnExitSwitch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ClearTilesOnExitSwitch.Name = "ClearTilesOnExitSwitch"
        Me.ClearTilesOnExitSwitch.Size = New System.Drawing.Size(85, 30)
        Me.ClearTilesOnExitSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ClearTilesOnExitSwitch.TabIndex = 83
        '
        'OpenLinkInAppStoreIELabel
        '
        Me.OpenLinkInAppStoreIELabel.AutoSize = True
        Me.OpenLinkInAppStoreIELabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.OpenLinkInAppStoreIELabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.OpenLinkInAppStoreIELabel, resources.GetString("OpenLinkInAppStoreIELabel.BalloonText"))
        Me.OpenLinkInAppStoreIELabel.Location = New System.Drawing.Point(126, 295)
        Me.OpenLinkInAppStoreIELabel.Name = "OpenLinkInAppStoreIELabel"
        Me.OpenLinkInAppStoreIELabel.Size = New System.Drawing.Size(350, 19)
        Me.OpenLinkInAppStoreIELabel.TabIndex = 82
        Me.OpenLinkInAppStoreIELabel.Text = "Hiển thị ngủ đông trong menu nguồn ở menu Start"
        '
        'OpenLinkInAppStoreIESwitch
        '
        Me.OpenLinkInAppStoreIESwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.OpenLinkInAppStoreIESwitch.Location = New System.Drawing.Point(38, 290)
        Me.OpenLinkInAppStoreIESwitch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.OpenLinkInAppStoreIESwitch.Name = "OpenLinkInAppStoreIESwitch"
        Me.OpenLinkInAppStoreIESwitch.Size = New System.Drawing.Size(85, 30)
        Me.OpenLinkInAppStoreIESwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.OpenLinkInAppStoreIESwitch.TabIndex = 81
        '
        'NoCloseGroupBox
        '
        Me.NoCloseGroupBox.Controls.Add(Me.DisableSleepSwitch)
        Me.NoCloseGroupBox.Controls.Add(Me.DisableSleepLabel)
        Me.NoCloseGroupBox.Controls.Add(Me.ShowHibernateOptionSwitch)
        Me.NoCloseGroupBox.Controls.Add(Me.ShowHibernateOptionLabel)
        Me.NoCloseGroupBox.Location = New System.Drawing.Point(15, 119)
        Me.NoCloseGroupBox.Name = "NoCloseGroupBox"
        Me.NoCloseGroupBox.Size = New System.Drawing.Size(710, 117)
        Me.NoCloseGroupBox.TabIndex = 92
        Me.NoCloseGroupBox.TabStop = False
        '
        'DisableSleepSwitch
        '
        Me.DisableSleepSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DisableSleepSwitch.Location = New System.Drawing.Point(75, 79)
        Me.DisableSleepSwitch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DisableSleepSwitch.Name = "DisableSleepSwitch"
        Me.DisableSleepSwitch.Size = New System.Drawing.Size(85, 30)
        Me.DisableSleepSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.DisableSleepSwitch.TabIndex = 87
        '
        'DisableSleepLabel
        '
        Me.DisableSleepLabel.AutoSize = True
        Me.DisableSleepLabel.BackColor = System.Drawing.Color.Transparent
        Me.DisableSleepLabel.Location = New System.Drawing.Point(163, 84)
        Me.DisableSleepLabel.Name = "DisableSleepLabel"
        Me.DisableSleepLabel.Size = New System.Drawing.Size(239, 19)
        Me.DisableSleepLabel.TabIndex = 88
        Me.DisableSleepLabel.Text = "Vô hiệu tính năng phàn nàn của Lanvemex"
        '
        'ShowHibernateOptionSwitch
        '
        Me.ShowHibernateOptionSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ShowHibernateOptionSwitch.Location = New System.Drawing.Point(75, 38)
        Me.ShowHibernateOptionSwitch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ShowHibernateOptionSwitch.Name = "ShowHibernateOptionSwitch"
        Me.ShowHibernateOptionSwitch.Size = New System.Drawing.Size(85, 30)
        Me.ShowHibernateOptionSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ShowHibernateOptionSwitch.TabIndex = 85
        '
        'ShowHibernateOptionLabel
        '
        Me.ShowHibernateOptionLabel.AutoSize = True
        Me.ShowHibernateOptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.ShowHibernateOptionLabel.Location = New System.Drawing.Point(163, 43)
        Me.ShowHibernateOptionLabel.Name = "ShowHibernateOptionLabel"
        Me.ShowHibernateOptionLabel.Size = New System.Drawing.Size(256, 19)
        Me.ShowHibernateOptionLabel.TabIndex = 86
        Me.ShowHibernateOptionLabel.Text = "Ngăn bật/tắt Windows Defender"
        '
        'OkButton
        '
        Me.OkButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.OkButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.OkButton.Image = CType(resources.GetObject("btxOK.Image"), System.Drawing.Image)
        Me.OkButton.Location = New System.Drawing.Point(646, 427)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(109, 34)
        Me.OkButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.OkButton.TabIndex = 89
        Me.OkButton.Text = "Áp dụng"
        '
        'RestoreButton
        '
        Me.RestoreButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.RestoreButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.RestoreButton.Image = CType(resources.GetObject("btxRestore.Image"), System.Drawing.Image)
        Me.RestoreButton.Location = New System.Drawing.Point(531, 427)
        Me.RestoreButton.Name = "RestoreButton"
        Me.RestoreButton.Size = New System.Drawing.Size(109, 34)
        Me.RestoreButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.RestoreButton.TabIndex = 88
        Me.RestoreButton.Text = "Khôi phục"
        '
        'BackButton
        '
        Me.BackButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BackButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BackButton.Image = CType(resources.GetObject("btxBack.Image"), System.Drawing.Image)
        Me.BackButton.Location = New System.Drawing.Point(11, 427)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(109, 34)
        Me.BackButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.BackButton.TabIndex = 87
        Me.BackButton.Text = "&Bỏ qua"
        '
        'UCTweakModernUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.MainGroupBox)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.RestoreButton)
        Me.Controls.Add(Me.BackButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "UCTweakModernUI"
        Me.Size = New System.Drawing.Size(768, 465)
        Me.MainGroupBox.ResumeLayout(False)
        Me.MainGroupBox.PerformLayout()
        Me.LockScreenGroupBox.ResumeLayout(False)
        Me.LockScreenGroupBox.PerformLayout()
        Me.NoCloseGroupBox.ResumeLayout(False)
        Me.NoCloseGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ClearTilesOnExitLabel As System.Windows.Forms.Label
    Friend WithEvents ClearTilesOnExitSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents OpenLinkInAppStoreIELabel As System.Windows.Forms.Label
    Friend WithEvents OpenLinkInAppStoreIESwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents OkButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RestoreButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BackButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ShowHibernateOptionLabel As System.Windows.Forms.Label
    Friend WithEvents ShowHibernateOptionSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents NoControlPanelLabel As System.Windows.Forms.Label
    Friend WithEvents NoControlPanelSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents TurnoffLockScreenLabel As System.Windows.Forms.Label
    Friend WithEvents TurnoffLockScreenSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents LockScreenGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DisableChangeLockScreenLabel As System.Windows.Forms.Label
    Friend WithEvents DisableChangeLockScreenSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents NotShowPowerButtonLabel As System.Windows.Forms.Label
    Friend WithEvents NotShowPowerButtonSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents NoCloseGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DisableSleepSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents DisableSleepLabel As System.Windows.Forms.Label
    Friend WithEvents StartMenuLogOffLabel As System.Windows.Forms.Label
    Friend WithEvents StartMenuLogOffSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents HelpBalloonTip As DevComponents.DotNetBar.BalloonTip
End Class
End Namespace
