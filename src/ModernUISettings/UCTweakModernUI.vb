' Mirrors a set of lock-screen, power-option and Start-screen settings held by one
' StartScreenSettings object. On load, each switch takes its value from that object, and OK writes
' the switches back and then offers to restart explorer.exe. Two switches disable the group box of
' options that depend on them, and OK skips writing the hibernate and sleep options while their
' box is disabled. Restore turns every switch off and then runs the same path as OK.
Namespace ModernUISettings
Public Class UCTweakModernUI

    Inherits UserControl

    ''' <summary>
    ''' The one settings instance shared by Load, which reads it, and OkButton_Click, which writes
    ''' it.
    ''' </summary>
    Dim SetModernUI As New StartScreenSettings

    Private Sub UCTweakModernUI_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddHandler HelpBalloonTip.BalloonDisplaying, AddressOf W10MPCL.ShowHelpTip.BalloonTip_BalloonDisplaying

        With SetModernUI
            TurnoffLockScreenSwitch.Value = .IsTurnoffLockScreen
            DisableChangeLockScreenSwitch.Value = .IsDisableChangeLockScreen
            NotShowPowerButtonSwitch.Value = .IsNotShowPowerButton
            ShowHibernateOptionSwitch.Value = .IsShowHibernateOption
            DisableSleepSwitch.Value = .IsDisableSleepOption
            StartMenuLogOffSwitch.Value = .IsStartMenuLogOff
            OpenLinkInAppStoreIESwitch.Value = .IsOpenLinkInAppStoreIE
            ClearTilesOnExitSwitch.Value = .IsClearTilesOnExit
            NoControlPanelSwitch.Value = .IsNoControlPanel

        End With
  

    End Sub

    Private Sub TurnoffLockScreenSwitch_ValueChanged(sender As Object, e As EventArgs) Handles TurnoffLockScreenSwitch.ValueChanged
        ' With the lock screen turned off, its dependent options are greyed out.
        LockScreenGroupBox.Enabled = Not TurnoffLockScreenSwitch.Value

    End Sub

    Private Sub NotShowPowerButtonSwitch_ValueChanged(sender As Object, e As EventArgs) Handles NotShowPowerButtonSwitch.ValueChanged
        ' Hiding the power button disables the box holding the hibernate and sleep switches.
        NoCloseGroupBox.Enabled = Not NotShowPowerButtonSwitch.Value

    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        With SetModernUI
            .IsTurnoffLockScreen = TurnoffLockScreenSwitch.Value
            .IsDisableChangeLockScreen = DisableChangeLockScreenSwitch.Value
            .IsNotShowPowerButton = NotShowPowerButtonSwitch.Value

            ' While the box is disabled, the hibernate and sleep settings keep their stored values
            ' instead of taking the switch values.
            If NoCloseGroupBox.Enabled = True Then
                .IsShowHibernateOption = ShowHibernateOptionSwitch.Value
                .IsDisableSleepOption = DisableSleepSwitch.Value
            End If

            .IsStartMenuLogOff = StartMenuLogOffSwitch.Value
            .IsOpenLinkInAppStoreIE = OpenLinkInAppStoreIESwitch.Value
            .IsClearTilesOnExit = ClearTilesOnExitSwitch.Value
            .IsNoControlPanel = NoControlPanelSwitch.Value
        End With

        ' All settings are already written at this point, so answering No only skips the explorer
        ' restart.
        Dim result As DialogResult = MessageBox.Show("Restart explorer.exe để thay đổi thông tin quản trị của bạn?", "Windows JalroRen", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            'Restart explorer.exe
            W10MPCL.RefreshSettings.RestartExplorer()
        End If
    End Sub
   
    Private Sub RestoreButton_Click(sender As Object, e As EventArgs) Handles RestoreButton.Click
        If MessageBox.Show("Bạn có muốn khôi phục lại thiết lập gốc trên trang này?" & vbCrLf & "(Bạn có thể nhấn nút Bỏ qua để quay trở về nếu muốn)", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            W10MPCL.SetCheckbox.TurnoffAllSwitchButton(Me, False)
            ' Nothing is passed for sender and e because the OK handler never reads them, so the
            ' reset values are saved and the restart prompt is shown.
            OkButton_Click(Nothing, Nothing)

        End If
    End Sub


    Private Sub BackButton_Click(sender As Object, e As EventArgs) Handles BackButton.Click
        ' Leaves without writing the switches back to the settings object.
        My.Forms.TouchScreenActions.CancelTweakIII()

    End Sub

End Class
End Namespace
