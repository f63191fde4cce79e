Imports DevComponents.DotNetBar

Public Class MainWindowTests
    <Fact>
    Sub EachPlaceOpensItsScreenAndBackReturns()
        Dim window = ProgramWindow.Start()
        Try
            ' Each pair is a place's button text and the member name of that screen's back button,
            ' which differs from screen to screen.
            For Each place In {("Backup mail", "BtnCancel"), ("Touch screen", "BackButton"), ("App Store", "btxBack"),
                               ("Start screen", "BackButton"), ("Modern UI", "BackButton"), ("Repair", "btxBack")}
                Dim screen = ProgramWindow.Open(Of UserControl)(window, place.Item1)
                Assert.False(ShowsPlaces(window))
                Member(Of ButtonX)(screen, place.Item2).PerformClick()
                Assert.True(ShowsPlaces(window))
                ' Going back must dispose the screen, not just hide it.
                Assert.True(screen.IsDisposed)
            Next
        Finally
            window.Close()
        End Try
    End Sub
End Class
