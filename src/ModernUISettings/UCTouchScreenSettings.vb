' Loads the touch settings into a switch and a numeric box when the control opens, and writes them
' back through one shared settings object when OK is pressed. Restore resets both to defaults and
' reuses the OK path, while Back hands control to the TouchScreenActions form.
Namespace ModernUISettings
Public Class UCTouchScreenSettings
    Dim TouchSettings As New MyCLSWindowsStoreTweak

    Private Sub UCTouchScreenSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DescriptionLabel.ForeColor = Color.DimGray
        With TouchSettings
            DisableTouchSwitch.Value = .DisableTouch
            FrictionNumeric.Value = .Friction
        End With
    End Sub

    Private Sub btxOK_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        TouchSettings.DisableTouch = DisableTouchSwitch.Value
        ' Friction is saved only while its box is enabled, so an unchanged stored value is kept
        ' otherwise.
        If FrictionNumeric.Enabled Then TouchSettings.Friction = FrictionNumeric.Value
        MessageBox.Show(Language_File.MSG06_TouchScreenSave, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btxRestore_Click(sender As Object, e As EventArgs) Handles RestoreButton.Click
        DisableTouchSwitch.Value = False
        FrictionNumeric.Value = 32
        ' Friction is written directly here because the OK handler below may skip it.
        TouchSettings.Friction = 32
        btxOK_Click(Nothing, Nothing)
    End Sub

    Private Sub btxBack_Click(sender As Object, e As EventArgs) Handles BackButton.Click
        My.Forms.TouchScreenActions.CancelTouchScreenSettings()
    End Sub

    Private Sub swbDisableTouch_ValueChanged(sender As Object, e As EventArgs) Handles DisableTouchSwitch.ValueChanged
        ' When touch is disabled, the whole touch group is greyed out.
        TouchGroup.Enabled = Not DisableTouchSwitch.Value
    End Sub
End Class
End Namespace
