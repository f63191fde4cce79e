Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Namespace W10MPCL
    Public Class SetCheckbox
        ''' <summary>
        ''' Sets every switch in the container, in nested containers too, to value.
        ''' </summary>
        Public Shared Sub TurnoffAllSwitchButton(container As Control, value As Boolean)
            For Each child As Control In container.Controls
                If TypeOf child Is SwitchButton Then DirectCast(child, SwitchButton).Value = value
                TurnoffAllSwitchButton(child, value)
            Next
        End Sub
    End Class

    Public Class ShowHelpTip
        ''' <summary>
        ''' Runs as a help balloon is about to show, and shows it as a balloon.
        ''' </summary>
        Public Shared Sub BalloonTip_BalloonDisplaying(sender As Object, e As EventArgs)
            DirectCast(sender, BalloonTip).BalloonControl.IsBalloon = True
        End Sub
    End Class
End Namespace
