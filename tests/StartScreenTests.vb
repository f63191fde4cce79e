Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

''' <summary>
''' The Start screen (Tweak II) and Modern UI (Tweak III) screens, opened from the main window.
''' </summary>
Public Class StartScreenTests
    Implements IDisposable

    ''' <summary>
    ''' Machine-wide policy key holding the Start background and lock screen values.
    ''' </summary>
    Private Const Personalization = "SOFTWARE\Policies\Microsoft\Windows\Personalization"
    ''' <summary>
    ''' UserPolicies sits under CurrentVersion and UserExplorer under the Policies tree; these are
    ''' two different per-user keys, and the screens write to both.
    ''' </summary>
    Private Const UserPolicies = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
    Private Const UserExplorer = "Software\Policies\Microsoft\Windows\Explorer"
    Private Const MachineExplorer = "SOFTWARE\Policies\Microsoft\Windows\Explorer"
    ''' <summary>
    ''' Created for each test; Start empties the scratch registry and the stubs log first.
    ''' </summary>
    Private ReadOnly Window As ModernUISettings.TouchScreenActions = ProgramWindow.Start()

    ''' <summary>
    ''' Reads a switch by the member name its designer gives it.
    ''' </summary>
    Private Function Switch(screen As Control, name As String) As SwitchButton
        Return Member(Of SwitchButton)(screen, name)
    End Function

    <Fact>
    Sub StartScreenSavesItsSettingsAndRestartsExplorer()
        Dim screen = Open(Of UserControl)(Window, "Start screen")
        Switch(screen, "ForceStartBackgroundSwitch").Value = True
        ' ForceStartBackground is stored as this number, not as a flag.
        Member(Of NumericUpDown)(screen, "ForceStartBackgroundUpDown").Value = 12
        Switch(screen, "NoUninstallFromStartSwitch").Value = True
        Switch(screen, "MakeAllAppsDefaultSwitch").Value = True

        ' Yes answers the restart prompt, which starts explorer.exe.
        Click(screen, "OkButton", "Yes")

        Assert.Equal(12, Stored(Registry.LocalMachine, Personalization, "ForceStartBackground"))
        Assert.Equal(1, Stored(Registry.CurrentUser, UserExplorer, "NoUninstallFromStart"))
        ' MakeAllAppsDefaultSwitch is saved under the value name ShowAppsViewOnStart.
        Assert.Equal(1, Stored(Registry.CurrentUser, UserExplorer, "ShowAppsViewOnStart"))
        ' A switch left off writes nothing, so this value stays absent.
        Assert.Null(Stored(Registry.CurrentUser, UserPolicies, "NoChangeStartMenu"))
        ' Explorer is started without being waited for, so StubCalls(1) polls the log for up to
        ' five seconds until the call appears.
        Assert.Equal({"explorer.exe "}, StubCalls(1))
        Member(Of ButtonX)(screen, "BackButton").PerformClick()
        Assert.True(ShowsPlaces(Window))
    End Sub

    <Fact>
    Sub StartScreenLoadsStoredValuesAndKeepsWhatIsGreyed()
        ' NoChangingStartMenuBackground = 1 greys out the background controls, and
        ' NoChangeStartMenu = 1 greys out NoChangeStartScreenGroup.
        Store(Registry.LocalMachine, Personalization, "NoChangingStartMenuBackground", 1)
        Store(Registry.LocalMachine, Personalization, "ForceStartBackground", 7)
        Store(Registry.CurrentUser, UserPolicies, "NoChangeStartMenu", 1)
        Store(Registry.CurrentUser, UserExplorer, "ShowRunAsDifferentUserInStart", 1)
        Dim screen = Open(Of UserControl)(Window, "Start screen")

        Assert.True(Switch(screen, "NoChangingStartScreenBackgroundSwitch").Value)
        ' The stored 7 is still loaded into the box even though the box is greyed.
        Assert.Equal(7D, Member(Of NumericUpDown)(screen, "ForceStartBackgroundUpDown").Value)
        Assert.False(Member(Of NumericUpDown)(screen, "ForceStartBackgroundUpDown").Enabled)
        Assert.True(Switch(screen, "ShowRunAsDifferentUserSwitch").Value)
        Assert.False(Switch(screen, "ShowDesktopBackgroundOnStartSwitch").Enabled)
        Assert.False(Member(Of GroupBox)(screen, "NoChangeStartScreenGroup").Enabled)

        ' The asserts after saving expect these edits to leave the stored ForceStartBackground and
        ' ShowRunAsDifferentUserInStart as they were, and nothing to be written under Accent.
        Switch(screen, "ShowDesktopBackgroundOnStartSwitch").Value = True
        Switch(screen, "ShowRunAsDifferentUserSwitch").Value = False
        Member(Of NumericUpDown)(screen, "ForceStartBackgroundUpDown").Value = 3
        ' No declines the Explorer restart, so no program is started.
        Click(screen, "OkButton", "No")

        Assert.Equal(7, Stored(Registry.LocalMachine, Personalization, "ForceStartBackground"))
        Assert.Equal(1, Stored(Registry.CurrentUser, UserExplorer, "ShowRunAsDifferentUserInStart"))
        Assert.Null(Stored(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Accent", "MotionAccentId_v1.00"))
        Assert.Empty(StubCalls())

        ' Lifting the background lock with ForceStartBackground on enables the box again, while
        ' ShowDesktopBackgroundOnStart stays greyed.
        Switch(screen, "NoChangingStartScreenBackgroundSwitch").Value = False
        Switch(screen, "ForceStartBackgroundSwitch").Value = True
        Assert.False(Switch(screen, "ShowDesktopBackgroundOnStartSwitch").Enabled)
        Assert.True(Member(Of NumericUpDown)(screen, "ForceStartBackgroundUpDown").Enabled)
    End Sub

    <Fact>
    Sub StartScreenLoadsPastAnOutOfRangeTime()
        ' 25 lies outside the box's range; loading must not throw, must show 0, and must still
        ' load the other values.
        Store(Registry.LocalMachine, Personalization, "ForceStartBackground", 25)
        Store(Registry.CurrentUser, UserExplorer, "ShowRunAsDifferentUserInStart", 1)
        Dim screen = Open(Of UserControl)(Window, "Start screen")
        Assert.Equal(0D, Member(Of NumericUpDown)(screen, "ForceStartBackgroundUpDown").Value)
        Assert.True(Switch(screen, "ShowRunAsDifferentUserSwitch").Value)
    End Sub

    <Fact>
    Sub StartScreenRestoreTurnsEverythingOffAndSaves()
        Store(Registry.LocalMachine, Personalization, "ForceStartBackground", 7)
        Store(Registry.CurrentUser, UserPolicies, "NoChangeStartMenu", 1)
        Store(Registry.CurrentUser, UserExplorer, "ListDesktopAppsFirst", 1)
        Dim screen = Open(Of UserControl)(Window, "Start screen")

        ' The first dialog confirms the restore, and the second offers the Explorer restart and is
        ' declined; their texts are returned in that order.
        Assert.Equal({"ID0110", "ID0066"}, Click(screen, "RestoreButton", "Yes", "No"))

        Assert.Null(Stored(Registry.LocalMachine, Personalization, "ForceStartBackground"))
        Assert.Null(Stored(Registry.CurrentUser, UserPolicies, "NoChangeStartMenu"))
        Assert.Null(Stored(Registry.CurrentUser, UserExplorer, "ListDesktopAppsFirst"))
        ' Restore also resets the box on screen to 0.
        Assert.Equal(0D, Member(Of NumericUpDown)(screen, "ForceStartBackgroundUpDown").Value)
    End Sub

    <Fact>
    Sub ModernUiSavesItsSettingsAndRestartsExplorer()
        Dim screen = Open(Of UserControl)(Window, "Modern UI")
        Switch(screen, "TurnoffLockScreenSwitch").Value = True
        Switch(screen, "ShowHibernateOptionSwitch").Value = True
        Switch(screen, "DisableSleepSwitch").Value = True
        Switch(screen, "OpenLinkInAppStoreIESwitch").Value = True

        Click(screen, "OkButton", "Yes")

        Assert.Equal(1, Stored(Registry.LocalMachine, Personalization, "NoLockScreen"))
        Assert.Equal(1, Stored(Registry.LocalMachine, MachineExplorer, "ShowHibernateOption"))
        ' DisableSleepSwitch is stored inverted: switched on, it writes ShowSleepOption = 0.
        Assert.Equal(0, Stored(Registry.LocalMachine, MachineExplorer, "ShowSleepOption"))
        ' OpenLinkInAppStoreIESwitch is saved in a per-user Internet Explorer key, as
        ' AssociationActivationMode = 1.
        Assert.Equal(1, Stored(Registry.CurrentUser, "Software\Policies\Microsoft\Internet Explorer\Main", "AssociationActivationMode"))
        Assert.Equal({"explorer.exe "}, StubCalls(1))
        Member(Of ButtonX)(screen, "BackButton").PerformClick()
        Assert.True(ShowsPlaces(Window))
    End Sub

    <Fact>
    Sub ModernUiLoadsStoredValuesAndKeepsPowerOptionsWhileGreyed()
        ' NoClose = 1 greys out NoCloseGroupBox, and ShowSleepOption = 0 loads as DisableSleep
        ' switched on.
        Store(Registry.CurrentUser, UserPolicies, "NoClose", 1)
        Store(Registry.LocalMachine, MachineExplorer, "ShowSleepOption", 0)
        Store(Registry.LocalMachine, Personalization, "NoChangingLockScreen", 1)
        Store(Registry.CurrentUser, UserExplorer, "ClearTilesOnExit", 1)
        Dim screen = Open(Of UserControl)(Window, "Modern UI")

        Assert.True(Switch(screen, "NotShowPowerButtonSwitch").Value)
        Assert.True(Switch(screen, "DisableSleepSwitch").Value)
        Assert.True(Switch(screen, "DisableChangeLockScreenSwitch").Value)
        Assert.True(Switch(screen, "ClearTilesOnExitSwitch").Value)
        Assert.False(Switch(screen, "NoControlPanelSwitch").Value)
        Assert.False(Member(Of GroupBox)(screen, "NoCloseGroupBox").Enabled)
        ' The lock screen group stays enabled until TurnoffLockScreenSwitch is turned on.
        Assert.True(Member(Of GroupBox)(screen, "LockScreenGroupBox").Enabled)

        ' These are edits to the greyed power options; saving must leave ShowSleepOption at 0 and
        ' write no ShowHibernateOption.
        Switch(screen, "DisableSleepSwitch").Value = False
        Switch(screen, "ShowHibernateOptionSwitch").Value = True
        Switch(screen, "TurnoffLockScreenSwitch").Value = True
        Assert.False(Member(Of GroupBox)(screen, "LockScreenGroupBox").Enabled)
        Click(screen, "OkButton", "No")

        Assert.Equal(0, Stored(Registry.LocalMachine, MachineExplorer, "ShowSleepOption"))
        Assert.Null(Stored(Registry.LocalMachine, MachineExplorer, "ShowHibernateOption"))
        Assert.Equal(1, Stored(Registry.CurrentUser, UserPolicies, "NoClose"))
        Assert.Empty(StubCalls())
    End Sub

    <Fact>
    Sub ModernUiRestoreTurnsEverythingOffAndSaves()
        Store(Registry.CurrentUser, UserPolicies, "NoClose", 1)
        Store(Registry.LocalMachine, MachineExplorer, "ShowSleepOption", 0)
        Store(Registry.CurrentUser, UserPolicies, "NoControlPanel", 1)
        Dim screen = Open(Of UserControl)(Window, "Modern UI")

        ' Yes confirms the restore, then Yes accepts the Explorer restart.
        Click(screen, "RestoreButton", "Yes", "Yes")

        ' Restore deletes the values rather than writing zeros.
        Assert.Null(Stored(Registry.CurrentUser, UserPolicies, "NoClose"))
        Assert.Null(Stored(Registry.LocalMachine, MachineExplorer, "ShowSleepOption"))
        Assert.Null(Stored(Registry.CurrentUser, UserPolicies, "NoControlPanel"))
        Assert.Equal({"explorer.exe "}, StubCalls(1))
    End Sub

    ''' <summary>
    ''' Closing the window lets the next test's Start begin with a new main window.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Close()
    End Sub
End Class
