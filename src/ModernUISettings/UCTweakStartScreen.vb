' Loads start screen settings from one StartScreenSettings object into switches and a numeric
' up-down when the control loads, and writes them back when OK is clicked. Switch handlers enable
' or disable dependent controls, and OK copies a value only while its control is enabled, so those
' enabled states decide what gets saved. After saving, the user is asked whether to restart
' Explorer. Restore resets the controls and reuses the OK path, while Back leaves without saving.
Namespace ModernUISettings
Public Class UCTweakStartScreen
    ''' <summary>
    ''' Same instance is read on Load and written on OK, so both paths share one settings object for
    ''' the control's lifetime.
    ''' </summary>
    Dim StartSettings As New StartScreenSettings

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub UCTweakStartScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Me.HelpBalloonTip.BalloonDisplaying, AddressOf W10MPCL.ShowHelpTip.BalloonTip_BalloonDisplaying
        With StartSettings
            NoChangingStartScreenBackgroundSwitch.Value = .NoChangingStartScreenBackground
            ' As in OK, an out-of-range stored time is left out of the control.
            Try
                ForceStartBackgroundUpDown.Value = CDec(.ForceStartBackgroundTime)
            Catch ex As Exception
            End Try
            ShowDesktopBackgroundOnStartSwitch.Value = .ShowDesktopBackgroundOnStart
            NoChangeStartScreenSwitch.Value = .NoChangeStartScreen
            ShowRunAsDifferentUserSwitch.Value = .ShowRunAsDifferentUser
            NoUninstallFromStartSwitch.Value = .NoUninstallFromStart
            MakeAllAppsDefaultSwitch.Value = .MakeAllAppsDefault
            ShowMoreApvAppsSwitch.Value = .ShowMoreApvApps
        End With

    End Sub

    Private Sub NoChangingStartScreenBackgroundSwitch_ValueChanged(sender As Object, e As EventArgs) Handles NoChangingStartScreenBackgroundSwitch.ValueChanged
        ' This switch and the force-background switch both set ShowDesktopBackgroundOnStart's
        ' enabled state, and the last handler to run wins: turning force off re-enables it even
        ' while this switch is on.
        Me.ShowDesktopBackgroundOnStartSwitch.Enabled = Not Me.NoChangingStartScreenBackgroundSwitch.Value
        Me.ShowDesktopBackgroundOnStartLabel.Enabled = Not Me.NoChangingStartScreenBackgroundSwitch.Value
    End Sub

    Private Sub ForceStartBackgroundSwitch_ValueChanged(sender As Object, e As EventArgs) Handles ForceStartBackgroundSwitch.ValueChanged
        ' OK saves the time only while the up-down is enabled, so switching this off keeps the
        ' stored time.
        Me.ForceStartBackgroundUpDown.Enabled = Me.ForceStartBackgroundSwitch.Value
        Me.ShowDesktopBackgroundOnStartSwitch.Enabled = Not Me.ForceStartBackgroundSwitch.Value
        Me.ShowDesktopBackgroundOnStartLabel.Enabled = Not Me.ForceStartBackgroundSwitch.Value
    End Sub

    Private Sub NoChangeStartScreenSwitch_ValueChanged(sender As Object, e As EventArgs) Handles NoChangeStartScreenSwitch.ValueChanged
        ' A disabled group makes OK skip NoUninstallFromStart and ShowRunAsDifferentUser, keeping
        ' their stored values.
        Me.NoChangeStartScreenGroup.Enabled = Not Me.NoChangeStartScreenSwitch.Value
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        With StartSettings
            .NoChangingStartScreenBackground = NoChangingStartScreenBackgroundSwitch.Value
            ' CInt rounds a Decimal to the nearest integer, with halves going to even, so 2.5 is
            ' stored as 2.
            If Me.ForceStartBackgroundUpDown.Enabled Then .ForceStartBackgroundTime = CInt(Me.ForceStartBackgroundUpDown.Value)
            Try
                ' Shows the stored time again, so the control matches what was saved. If the value
                ' is out of range, the control keeps its own value.
                Me.ForceStartBackgroundUpDown.Value = CDec(.ForceStartBackgroundTime)
            Catch ex As Exception

            End Try

            If Me.ShowDesktopBackgroundOnStartSwitch.Enabled Then .ShowDesktopBackgroundOnStart = ShowDesktopBackgroundOnStartSwitch.Value
            .NoChangeStartScreen = NoChangeStartScreenSwitch.Value
            If Me.NoChangeStartScreenGroup.Enabled Then
                .NoUninstallFromStart = NoUninstallFromStartSwitch.Value
                .ShowRunAsDifferentUser = ShowRunAsDifferentUserSwitch.Value
            End If
            .MakeAllAppsDefault = MakeAllAppsDefaultSwitch.Value
            .ShowMoreApvApps = ShowMoreApvAppsSwitch.Value
        End With
        ' Settings are already written before this question, so No only skips the Explorer
        ' restart.
        Dim result As DialogResult = MessageBox.Show(EncodedStrings.ID0066, EncodedStrings.ID0125, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.Yes Then W10MPCL.RefreshSettings.RestartExplorer()
    End Sub

    Private Sub RestoreButton_Click(sender As Object, e As EventArgs) Handles RestoreButton.Click
        Dim result As DialogResult = MessageBox.Show(EncodedStrings.ID0110, My.Application.Info.Title,
                                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.Yes Then
            ' The switches are reset here first, so the OK call below reads and saves the cleared
            ' values.
            Call W10MPCL.SetCheckbox.TurnoffAllSwitchButton(Me, False)
            Me.ForceStartBackgroundUpDown.Value = 0
            StartSettings.ForceStartBackgroundTime = 0
            ' Restore sets the time both in the control and in StartSettings, because the OK path
            ' copies the control's value only while it is enabled. Calling the OK handler then
            ' saves the reset values and asks about restarting Explorer.
            OkButton_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub BackButton_Click(sender As Object, e As EventArgs) Handles BackButton.Click
        ' Returns through the TouchScreenActions form without writing anything to StartSettings.
        My.Forms.TouchScreenActions.CancelTweakII()
    End Sub

End Class
End Namespace
