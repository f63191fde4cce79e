Imports DevComponents.DotNetBar
Imports ModernUISettings

''' <summary>
''' The C# repair screen, which starts the programs that stubs/bin stands in for.
''' </summary>
Public Class RepairTests
    Implements IDisposable

    ''' <summary>
    ''' Built anew for each test, so Start clears the scratch registry and the stubs log, and
    ''' StubCalls sees only this test's commands.
    ''' </summary>
    Private ReadOnly Window As TouchScreenActions = ProgramWindow.Start()

    Private Function Fix(button As String, ParamArray answers As String()) As List(Of String)
        Return Click(Open(Of UCRepair)(Window, "Repair"), button, answers)
    End Function

    <Fact>
    Sub FixStoreRunsWsresetThenSaysDone()
        Assert.Equal({"The repair is done. " & App.AppInfo.TOOL_NAME}, Fix("btxFixWinStore", "OK"))
        ' With no count expected, StubCalls reads the log once without waiting; the trailing space
        ' stands where the arguments would go.
        Assert.Equal({"Wsreset.exe "}, StubCalls())
    End Sub

    <Fact>
    Sub FixSettingsRunsWsresetWithItsSwitch()
        Assert.Single(Fix("btxFixSettings", "OK"))
        Assert.Equal({"Wsreset.exe -DisablingExpressPrefs"}, StubCalls())
    End Sub

    <Fact>
    Sub FixAllAppsRegistersTheAppsThroughPowershellOnYes()
        ' Two messages are captured: the confirmation, answered Yes, then the done message,
        ' answered OK.
        Assert.Equal(2, Fix("btnXFixAllApps", "Yes", "OK").Count)
        Assert.Equal({"powershell.exe -NoProfile -Command Get-AppXPackage -AllUsers | foreach {Add-AppxPackage -DisableDevelopmentMode -Register ""$($_.InstallLocation)\AppXManifest.xml""}"}, StubCalls())
    End Sub

    <Fact>
    Sub FixAllAppsRunsNothingOnNo()
        Assert.Equal({"Register every Windows app again for all users? This can take several minutes."}, Fix("btnXFixAllApps", "No"))
        ' Answering No ends the click after the confirmation, and no program is started.
        Assert.Empty(StubCalls())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Close()
    End Sub
End Class
