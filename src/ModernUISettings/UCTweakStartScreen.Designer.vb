Namespace ModernUISettings
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCTweakStartScreen
    Inherits UserControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCTweakStartScreen))
        Me.StartScreenGroup = New System.Windows.Forms.GroupBox()
        Me.ShowMoreApvAppsLabel = New System.Windows.Forms.Label()
        Me.ShowMoreApvAppsSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.MakeAllAppsDefaultLabel = New System.Windows.Forms.Label()
        Me.MakeAllAppsDefaultSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.NoChangeStartMenuLabel = New System.Windows.Forms.Label()
        Me.NoChangeStartScreenSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.NoChangingStartMenuBackgroundLabel = New System.Windows.Forms.Label()
        Me.NoChangingStartScreenBackgroundSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.NoChangeStartScreenGroup = New System.Windows.Forms.GroupBox()
        Me.ShowRunAsDifferentUserSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.ShowRunAsDifferentUserLabel = New System.Windows.Forms.Label()
        Me.NoUninstallFromStartLabel = New System.Windows.Forms.Label()
        Me.NoUninstallFromStartSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.StartScreenBackgroundGroup = New System.Windows.Forms.GroupBox()
        Me.ForceStartBackgroundUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ForceStartBackgroundLabel = New System.Windows.Forms.Label()
        Me.ShowDesktopBackgroundOnStartLabel = New System.Windows.Forms.Label()
        Me.ForceStartBackgroundSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.ShowDesktopBackgroundOnStartSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.OkButton = New DevComponents.DotNetBar.ButtonX()
        Me.RestoreButton = New DevComponents.DotNetBar.ButtonX()
        Me.BackButton = New DevComponents.DotNetBar.ButtonX()
        Me.HelpBalloonTip = New DevComponents.DotNetBar.BalloonTip()
        Me.StartScreenGroup.SuspendLayout()
        Me.NoChangeStartScreenGroup.SuspendLayout()
        Me.StartScreenBackgroundGroup.SuspendLayout()
        CType(Me.ForceStartBackgroundUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StartScreenGroup
        '
        Me.StartScreenGroup.Controls.Add(Me.ShowMoreApvAppsLabel)
        Me.StartScreenGroup.Controls.Add(Me.ShowMoreApvAppsSwitch)
        Me.StartScreenGroup.Controls.Add(Me.MakeAllAppsDefaultLabel)
        Me.StartScreenGroup.Controls.Add(Me.MakeAllAppsDefaultSwitch)
        Me.StartScreenGroup.Controls.Add(Me.NoChangeStartMenuLabel)
        Me.StartScreenGroup.Controls.Add(Me.NoChangeStartScreenSwitch)
        Me.StartScreenGroup.Controls.Add(Me.NoChangingStartMenuBackgroundLabel)
        Me.StartScreenGroup.Controls.Add(Me.NoChangingStartScreenBackgroundSwitch)
        Me.StartScreenGroup.Controls.Add(Me.NoChangeStartScreenGroup)
        Me.StartScreenGroup.Controls.Add(Me.StartScreenBackgroundGroup)
        Me.StartScreenGroup.Location = New System.Drawing.Point(15, 5)
        Me.StartScreenGroup.Name = "StartScreenGroup"
        Me.StartScreenGroup.Size = New System.Drawing.Size(739, 411)
        Me.StartScreenGroup.TabIndex = 79
        Me.StartScreenGroup.TabStop = False
        Me.StartScreenGroup.Text = "Start Screen"
        '
        'ShowMoreApvAppsLabel
        '
        Me.ShowMoreApvAppsLabel.AutoSize = True
        Me.ShowMoreApvAppsLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.ShowMoreApvAppsLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.ShowMoreApvAppsLabel, resources.GetString("lblMakeAllAppsDefault.BalloonText"))
        Me.ShowMoreApvAppsLabel.Location = New System.Drawing.Point(134, 332)
        Me.ShowMoreApvAppsLabel.Name = "ShowMoreApvAppsLabel"
        Me.ShowMoreApvAppsLabel.Size = New System.Drawing.Size(202, 19)
        Me.ShowMoreApvAppsLabel.TabIndex = 206
        Me.ShowMoreApvAppsLabel.Text = "Make all apps default on Start"
        '
        'ShowMoreApvAppsSwitch
        '
        Me.ShowMoreApvAppsSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ShowMoreApvAppsSwitch.Location = New System.Drawing.Point(46, 327)
        Me.ShowMoreApvAppsSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ShowMoreApvAppsSwitch.Name = "ShowMoreApvAppsSwitch"
        Me.ShowMoreApvAppsSwitch.Size = New System.Drawing.Size(85, 30)
        Me.ShowMoreApvAppsSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ShowMoreApvAppsSwitch.TabIndex = 205
        '
        'MakeAllAppsDefaultLabel
        '
        Me.MakeAllAppsDefaultLabel.AutoSize = True
        Me.MakeAllAppsDefaultLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.MakeAllAppsDefaultLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.MakeAllAppsDefaultLabel, resources.GetString("lblShowDesktopBGOnStart.BalloonText"))
        Me.MakeAllAppsDefaultLabel.Location = New System.Drawing.Point(134, 292)
        Me.MakeAllAppsDefaultLabel.Name = "MakeAllAppsDefaultLabel"
        Me.MakeAllAppsDefaultLabel.Size = New System.Drawing.Size(298, 19)
        Me.MakeAllAppsDefaultLabel.TabIndex = 202
        Me.MakeAllAppsDefaultLabel.Text = "Show desktop background on Start screen"
        '
        'MakeAllAppsDefaultSwitch
        '
        Me.MakeAllAppsDefaultSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MakeAllAppsDefaultSwitch.Location = New System.Drawing.Point(46, 286)
        Me.MakeAllAppsDefaultSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.MakeAllAppsDefaultSwitch.Name = "MakeAllAppsDefaultSwitch"
        Me.MakeAllAppsDefaultSwitch.Size = New System.Drawing.Size(85, 30)
        Me.MakeAllAppsDefaultSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.MakeAllAppsDefaultSwitch.TabIndex = 201
        '
        'NoChangeStartMenuLabel
        '
        Me.NoChangeStartMenuLabel.AutoSize = True
        Me.NoChangeStartMenuLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.NoChangeStartMenuLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.NoChangeStartMenuLabel, "This option will increase the number of Apps icon per row on the start screen.  " &
        "This option will refresh your explorer right now to apply the change.")
        Me.NoChangeStartMenuLabel.Location = New System.Drawing.Point(137, 161)
        Me.NoChangeStartMenuLabel.Name = "NoChangeStartMenuLabel"
        Me.NoChangeStartMenuLabel.Size = New System.Drawing.Size(382, 19)
        Me.NoChangeStartMenuLabel.TabIndex = 198
        Me.NoChangeStartMenuLabel.Text = "Show more Apps icons per row on Start screen "
        '
        'NoChangeStartScreenSwitch
        '
        Me.NoChangeStartScreenSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.NoChangeStartScreenSwitch.Location = New System.Drawing.Point(49, 156)
        Me.NoChangeStartScreenSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.NoChangeStartScreenSwitch.Name = "NoChangeStartScreenSwitch"
        Me.NoChangeStartScreenSwitch.Size = New System.Drawing.Size(85, 30)
        Me.NoChangeStartScreenSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.NoChangeStartScreenSwitch.TabIndex = 197
        '
        'NoChangingStartMenuBackgroundLabel
        '
        Me.NoChangingStartMenuBackgroundLabel.AutoSize = True
        Me.NoChangingStartMenuBackgroundLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.NoChangingStartMenuBackgroundLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.NoChangingStartMenuBackgroundLabel, resources.GetString("lblNoUninstallFromStart.BalloonText"))
        Me.NoChangingStartMenuBackgroundLabel.Location = New System.Drawing.Point(137, 30)
        Me.NoChangingStartMenuBackgroundLabel.Name = "NoChangingStartMenuBackgroundLabel"
        Me.NoChangingStartMenuBackgroundLabel.Size = New System.Drawing.Size(291, 19)
        Me.NoChangingStartMenuBackgroundLabel.TabIndex = 73
        Me.NoChangingStartMenuBackgroundLabel.Text = "Remove Uninstall option from Start screen"
        '
        'NoChangingStartScreenBackgroundSwitch
        '
        Me.NoChangingStartScreenBackgroundSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.NoChangingStartScreenBackgroundSwitch.Location = New System.Drawing.Point(49, 26)
        Me.NoChangingStartScreenBackgroundSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.NoChangingStartScreenBackgroundSwitch.Name = "NoChangingStartScreenBackgroundSwitch"
        Me.NoChangingStartScreenBackgroundSwitch.Size = New System.Drawing.Size(85, 30)
        Me.NoChangingStartScreenBackgroundSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.NoChangingStartScreenBackgroundSwitch.TabIndex = 72
        '
        'NoChangeStartScreenGroup
        '
        Me.NoChangeStartScreenGroup.Controls.Add(Me.ShowRunAsDifferentUserSwitch)
        Me.NoChangeStartScreenGroup.Controls.Add(Me.ShowRunAsDifferentUserLabel)
        Me.NoChangeStartScreenGroup.Controls.Add(Me.NoUninstallFromStartLabel)
        Me.NoChangeStartScreenGroup.Controls.Add(Me.NoUninstallFromStartSwitch)
        Me.NoChangeStartScreenGroup.Location = New System.Drawing.Point(22, 163)
        Me.NoChangeStartScreenGroup.Name = "NoChangeStartScreenGroup"
        Me.NoChangeStartScreenGroup.Size = New System.Drawing.Size(695, 111)
        Me.NoChangeStartScreenGroup.TabIndex = 196
        Me.NoChangeStartScreenGroup.TabStop = False
        '
        'ShowRunAsDifferentUserSwitch
        '
        Me.ShowRunAsDifferentUserSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ShowRunAsDifferentUserSwitch.Location = New System.Drawing.Point(81, 72)
        Me.ShowRunAsDifferentUserSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ShowRunAsDifferentUserSwitch.Name = "ShowRunAsDifferentUserSwitch"
        Me.ShowRunAsDifferentUserSwitch.Size = New System.Drawing.Size(85, 30)
        Me.ShowRunAsDifferentUserSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ShowRunAsDifferentUserSwitch.TabIndex = 193
        '
        'ShowRunAsDifferentUserLabel
        '
        Me.ShowRunAsDifferentUserLabel.AutoSize = True
        Me.ShowRunAsDifferentUserLabel.BackColor = System.Drawing.Color.Transparent
        Me.ShowRunAsDifferentUserLabel.Location = New System.Drawing.Point(169, 78)
        Me.ShowRunAsDifferentUserLabel.Name = "ShowRunAsDifferentUserLabel"
        Me.ShowRunAsDifferentUserLabel.Size = New System.Drawing.Size(306, 19)
        Me.ShowRunAsDifferentUserLabel.TabIndex = 194
        Me.ShowRunAsDifferentUserLabel.Text = "Show current background on Start screen"
        '
        'NoUninstallFromStartLabel
        '
        Me.NoUninstallFromStartLabel.AutoSize = True
        Me.NoUninstallFromStartLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.NoUninstallFromStartLabel, Nothing)
        Me.NoUninstallFromStartLabel.Location = New System.Drawing.Point(169, 39)
        Me.NoUninstallFromStartLabel.Name = "NoUninstallFromStartLabel"
        Me.NoUninstallFromStartLabel.Size = New System.Drawing.Size(257, 19)
        Me.NoUninstallFromStartLabel.TabIndex = 192
        Me.NoUninstallFromStartLabel.Text = "Hide the current background on Start "
        '
        'NoUninstallFromStartSwitch
        '
        Me.NoUninstallFromStartSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.NoUninstallFromStartSwitch.Location = New System.Drawing.Point(81, 34)
        Me.NoUninstallFromStartSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.NoUninstallFromStartSwitch.Name = "NoUninstallFromStartSwitch"
        Me.NoUninstallFromStartSwitch.Size = New System.Drawing.Size(85, 30)
        Me.NoUninstallFromStartSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.NoUninstallFromStartSwitch.TabIndex = 191
        '
        'StartScreenBackgroundGroup
        '
        Me.StartScreenBackgroundGroup.Controls.Add(Me.ForceStartBackgroundUpDown)
        Me.StartScreenBackgroundGroup.Controls.Add(Me.ForceStartBackgroundLabel)
        Me.StartScreenBackgroundGroup.Controls.Add(Me.ShowDesktopBackgroundOnStartLabel)
        Me.StartScreenBackgroundGroup.Controls.Add(Me.ForceStartBackgroundSwitch)
        Me.StartScreenBackgroundGroup.Controls.Add(Me.ShowDesktopBackgroundOnStartSwitch)
        Me.StartScreenBackgroundGroup.Location = New System.Drawing.Point(22, 31)
        Me.StartScreenBackgroundGroup.Name = "StartScreenBackgroundGroup"
        Me.StartScreenBackgroundGroup.Size = New System.Drawing.Size(695, 111)
        Me.StartScreenBackgroundGroup.TabIndex = 207
        Me.StartScreenBackgroundGroup.TabStop = False
        '
        'ForceStartBackgroundUpDown
        '
        Me.ForceStartBackgroundUpDown.Enabled = False
        Me.ForceStartBackgroundUpDown.Location = New System.Drawing.Point(463, 37)
        Me.ForceStartBackgroundUpDown.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.ForceStartBackgroundUpDown.Name = "ForceStartBackgroundUpDown"
        Me.ForceStartBackgroundUpDown.Size = New System.Drawing.Size(63, 26)
        Me.ForceStartBackgroundUpDown.TabIndex = 211
        Me.ForceStartBackgroundUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ForceStartBackgroundLabel
        '
        Me.ForceStartBackgroundLabel.AutoSize = True
        Me.ForceStartBackgroundLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.ForceStartBackgroundLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.ForceStartBackgroundLabel, "This option will prevent users from changing Start Screen settings.  This setting" &
        " requires Localgpedit and Restart Explorer.")
        Me.ForceStartBackgroundLabel.Location = New System.Drawing.Point(170, 40)
        Me.ForceStartBackgroundLabel.Name = "ForceStartBackgroundLabel"
        Me.ForceStartBackgroundLabel.Size = New System.Drawing.Size(290, 19)
        Me.ForceStartBackgroundLabel.TabIndex = 210
        Me.ForceStartBackgroundLabel.Text = "Do not allow changes to Start screen settings"
        '
        'ShowDesktopBackgroundOnStartLabel
        '
        Me.ShowDesktopBackgroundOnStartLabel.AutoSize = True
        Me.ShowDesktopBackgroundOnStartLabel.BackColor = System.Drawing.Color.Transparent
        Me.HelpBalloonTip.SetBalloonCaption(Me.ShowDesktopBackgroundOnStartLabel, Nothing)
        Me.HelpBalloonTip.SetBalloonText(Me.ShowDesktopBackgroundOnStartLabel, "This option will force background to display after a period of time of inactivit" &
        "y.  This setting requires Localgpedit and Restart Explorer." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "")
        Me.ShowDesktopBackgroundOnStartLabel.Location = New System.Drawing.Point(169, 77)
        Me.ShowDesktopBackgroundOnStartLabel.Name = "ShowDesktopBackgroundOnStartLabel"
        Me.ShowDesktopBackgroundOnStartLabel.Size = New System.Drawing.Size(271, 19)
        Me.ShowDesktopBackgroundOnStartLabel.TabIndex = 204
        Me.ShowDesktopBackgroundOnStartLabel.Text = "Force background to display on Start screen"
        '
        'ForceStartBackgroundSwitch
        '
        Me.ForceStartBackgroundSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ForceStartBackgroundSwitch.Location = New System.Drawing.Point(82, 34)
        Me.ForceStartBackgroundSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ForceStartBackgroundSwitch.Name = "ForceStartBackgroundSwitch"
        Me.ForceStartBackgroundSwitch.Size = New System.Drawing.Size(85, 30)
        Me.ForceStartBackgroundSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ForceStartBackgroundSwitch.TabIndex = 209
        '
        'ShowDesktopBackgroundOnStartSwitch
        '
        Me.ShowDesktopBackgroundOnStartSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ShowDesktopBackgroundOnStartSwitch.Location = New System.Drawing.Point(81, 73)
        Me.ShowDesktopBackgroundOnStartSwitch.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ShowDesktopBackgroundOnStartSwitch.Name = "ShowDesktopBackgroundOnStartSwitch"
        Me.ShowDesktopBackgroundOnStartSwitch.Size = New System.Drawing.Size(85, 30)
        Me.ShowDesktopBackgroundOnStartSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.ShowDesktopBackgroundOnStartSwitch.TabIndex = 203
        '
        'OkButton
        '
        Me.OkButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.OkButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.OkButton.Image = CType(resources.GetObject("btxOK.Image"), System.Drawing.Image)
        Me.OkButton.Location = New System.Drawing.Point(659, 425)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(96, 34)
        Me.OkButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.OkButton.TabIndex = 88
        Me.OkButton.Text = "OK"
        '
        'RestoreButton
        '
        Me.RestoreButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.RestoreButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.RestoreButton.Image = CType(resources.GetObject("btxRestore.Image"), System.Drawing.Image)
        Me.RestoreButton.Location = New System.Drawing.Point(557, 425)
        Me.RestoreButton.Name = "RestoreButton"
        Me.RestoreButton.Size = New System.Drawing.Size(96, 34)
        Me.RestoreButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.RestoreButton.TabIndex = 87
        Me.RestoreButton.Text = "Restore"
        '
        'BackButton
        '
        Me.BackButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BackButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BackButton.Image = CType(resources.GetObject("btxBack.Image"), System.Drawing.Image)
        Me.BackButton.Location = New System.Drawing.Point(14, 425)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(96, 34)
        Me.BackButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.BackButton.TabIndex = 86
        Me.BackButton.Text = "Back"
        '
        'UCTweakStartScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.RestoreButton)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.StartScreenGroup)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.Name = "UCTweakStartScreen"
        Me.Size = New System.Drawing.Size(768, 465)
        Me.StartScreenGroup.ResumeLayout(False)
        Me.StartScreenGroup.PerformLayout()
        Me.NoChangeStartScreenGroup.ResumeLayout(False)
        Me.NoChangeStartScreenGroup.PerformLayout()
        Me.StartScreenBackgroundGroup.ResumeLayout(False)
        Me.StartScreenBackgroundGroup.PerformLayout()
        CType(Me.ForceStartBackgroundUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StartScreenGroup As GroupBox
    Friend WithEvents ShowRunAsDifferentUserLabel As Label
    Friend WithEvents ShowRunAsDifferentUserSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents NoUninstallFromStartLabel As Label
    Friend WithEvents NoUninstallFromStartSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents NoChangingStartMenuBackgroundLabel As Label
    Friend WithEvents NoChangingStartScreenBackgroundSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents OkButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RestoreButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BackButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents NoChangeStartMenuLabel As Label
    Friend WithEvents NoChangeStartScreenSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents NoChangeStartScreenGroup As GroupBox
    Friend WithEvents MakeAllAppsDefaultLabel As Label
    Friend WithEvents MakeAllAppsDefaultSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents ShowDesktopBackgroundOnStartLabel As Label
    Friend WithEvents ShowDesktopBackgroundOnStartSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents ShowMoreApvAppsLabel As Label
    Friend WithEvents ShowMoreApvAppsSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents StartScreenBackgroundGroup As GroupBox
    Friend WithEvents ForceStartBackgroundLabel As Label
    Friend WithEvents ForceStartBackgroundSwitch As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents ForceStartBackgroundUpDown As NumericUpDown
    Friend WithEvents HelpBalloonTip As DevComponents.DotNetBar.BalloonTip
End Class
End Namespace
