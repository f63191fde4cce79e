Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports ModernUISettings

''' <summary>
''' The App Store (Tweak I, C#) and Touch screen (VB) screens, which save through
''' MyCLSWindowsStoreTweak.
''' </summary>
Public Class AppStoreTouchTests
    Implements IDisposable

    ''' <summary>
    ''' StoreKey and AutoDownloadKey differ only in letter case. Registry paths ignore case, so
    ''' under LocalMachine both name one key.
    ''' </summary>
    Private Const StoreKey = "SOFTWARE\Policies\Microsoft\WindowsStore"
    Private Const AutoDownloadKey = "Software\Policies\Microsoft\WindowsStore"
    Private Const Magnifier = "Software\Microsoft\ScreenMagnifier\Magnifier"
    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts its own window, and Dispose
    ''' closes it.
    ''' </summary>
    Private ReadOnly Window As TouchScreenActions = ProgramWindow.Start()

    <Fact>
    Sub AppStoreSavesThePoliciesAndRestartsExplorer()
        Dim screen = Open(Of UCTweakAppStore)(Window, "App Store")
        Member(Of SwitchButton)(screen, "sbDisableAutoDownload").Value = True
        Member(Of SwitchButton)(screen, "sbEnableWindowsStoreOnWTG").Value = True

        Click(screen, "btxOK", "Yes")

        ' Disabling auto-download is stored as AutoDownload = 2, not 1.
        Assert.Equal(2, Stored(Registry.LocalMachine, AutoDownloadKey, "AutoDownload"))
        Assert.Equal(1, Stored(Registry.LocalMachine, StoreKey, "EnableWindowsStoreOnWTG"))
        ' The untouched removal switch leaves RemoveWindowsStore absent instead of writing 0.
        Assert.Null(Stored(Registry.LocalMachine, StoreKey, "RemoveWindowsStore"))
        ' The assertion expects exactly one recorded call, "explorer.exe " with nothing after the
        ' space, matching the Explorer restart.
        Assert.Equal({"explorer.exe "}, StubCalls(1))
        Member(Of ButtonX)(screen, "btxBack").PerformClick()
        ' Back returns the window to its place buttons.
        Assert.True(ShowsPlaces(Window))
    End Sub

    <Fact>
    Sub RemovingTheStoreGreysAndKeepsTheOtherPolicies()
        ' The values are seeded before the screen opens, because the asserts below show the
        ' switches reading them on load.
        Store(Registry.LocalMachine, StoreKey, "RemoveWindowsStore", 1)
        Store(Registry.LocalMachine, AutoDownloadKey, "AutoDownload", 2)
        Dim screen = Open(Of UCTweakAppStore)(Window, "App Store")
        Assert.True(Member(Of SwitchButton)(screen, "sbRemoveWindowsStore").Value)
        Assert.True(Member(Of SwitchButton)(screen, "sbDisableAutoDownload").Value)
        ' With the store removed, the group of the other store switches is greyed.
        Assert.False(Member(Of GroupBox)(screen, "grbWinStore").Enabled)

        Member(Of SwitchButton)(screen, "sbDisableAutoDownload").Value = False
        Member(Of SwitchButton)(screen, "sbEnableWindowsStoreOnWTG").Value = True
        Click(screen, "btxOK", "No")

        ' The changes made in the greyed group are not saved: AutoDownload keeps 2 and
        ' EnableWindowsStoreOnWTG stays absent.
        Assert.Equal(1, Stored(Registry.LocalMachine, StoreKey, "RemoveWindowsStore"))
        Assert.Equal(2, Stored(Registry.LocalMachine, AutoDownloadKey, "AutoDownload"))
        Assert.Null(Stored(Registry.LocalMachine, StoreKey, "EnableWindowsStoreOnWTG"))
    End Sub

    <Fact>
    Sub AppStoreRestoreTurnsEverythingOffAndSaves()
        Store(Registry.LocalMachine, StoreKey, "RemoveWindowsStore", 1)
        Store(Registry.LocalMachine, AutoDownloadKey, "AutoDownload", 2)
        Dim screen = Open(Of UCTweakAppStore)(Window, "App Store")

        Click(screen, "btxRestore", "Yes", "No")

        ' Restore turns every switch off and saves, which deletes both values rather than writing
        ' zeros.
        Assert.Null(Stored(Registry.LocalMachine, StoreKey, "RemoveWindowsStore"))
        Assert.Null(Stored(Registry.LocalMachine, AutoDownloadKey, "AutoDownload"))
    End Sub

    <Fact>
    Sub AutoDownloadIsDisabledOnlyAtTwo()
        Dim settings As New Module_Tweaks.MyCLSWindowsStoreTweak()
        Assert.False(settings.DisableAutoDownload)
        ' Only 2 counts as disabled, so a stored 4 still reads False.
        Store(Registry.LocalMachine, AutoDownloadKey, "AutoDownload", 4)
        Assert.False(settings.DisableAutoDownload)
        settings.DisableAutoDownload = True
        Assert.True(settings.DisableAutoDownload)
        ' Turning the setting off deletes AutoDownload, whatever number was there.
        settings.DisableAutoDownload = False
        Assert.Null(Stored(Registry.LocalMachine, AutoDownloadKey, "AutoDownload"))
    End Sub

    <Fact>
    Sub TouchScreenSavesTouchAndFriction()
        Dim screen = Open(Of UserControl)(Window, "Touch screen")
        ' With no DisableTouch value, the switch reads on because that flag defaults to 1. The
        ' friction box is greyed while touch is off and shows 32.
        Assert.True(Member(Of SwitchButton)(screen, "DisableTouchSwitch").Value)
        Assert.False(Member(Of NumericUpDown)(screen, "FrictionNumeric").Enabled)
        Assert.Equal(32D, Member(Of NumericUpDown)(screen, "FrictionNumeric").Value)

        Member(Of SwitchButton)(screen, "DisableTouchSwitch").Value = False
        Member(Of NumericUpDown)(screen, "FrictionNumeric").Value = 20
        Assert.Equal({"The touch screen settings are saved."}, Click(screen, "OkButton", "OK"))

        ' Touch on differs from the default 1, so 0 is written instead of the value being deleted.
        Assert.Equal(0, Stored(Registry.CurrentUser, Magnifier, "DisableTouch"))
        ' MouseSpeed is a string value, so it is compared as the text "20".
        Assert.Equal(Of Object)("20", Stored(Registry.CurrentUser, "Control Panel\Mouse", "MouseSpeed"))
        Member(Of ButtonX)(screen, "BackButton").PerformClick()
        Assert.True(ShowsPlaces(Window))
    End Sub

    <Fact>
    Sub TouchScreenKeepsFrictionWhileTouchIsOffAndRestoresDefaults()
        Store(Registry.CurrentUser, Magnifier, "DisableTouch", 0)
        W10MPCL.MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Mouse", "MouseSpeed", "50")
        Dim screen = Open(Of UserControl)(Window, "Touch screen")
        Assert.False(Member(Of SwitchButton)(screen, "DisableTouchSwitch").Value)
        Assert.Equal(50D, Member(Of NumericUpDown)(screen, "FrictionNumeric").Value)

        Member(Of NumericUpDown)(screen, "FrictionNumeric").Value = 10
        ' With touch switched off again, the friction edit is dropped: MouseSpeed keeps "50", and
        ' DisableTouch, back at its default 1, is deleted.
        Member(Of SwitchButton)(screen, "DisableTouchSwitch").Value = True
        Click(screen, "OkButton", "OK")
        Assert.Null(Stored(Registry.CurrentUser, Magnifier, "DisableTouch"))
        Assert.Equal(Of Object)("50", Stored(Registry.CurrentUser, "Control Panel\Mouse", "MouseSpeed"))

        ' Restore turns touch on, which writes DisableTouch 0, and puts MouseSpeed back to "32".
        Click(screen, "RestoreButton", "OK")
        Assert.False(Member(Of SwitchButton)(screen, "DisableTouchSwitch").Value)
        Assert.Equal(0, Stored(Registry.CurrentUser, Magnifier, "DisableTouch"))
        Assert.Equal(Of Object)("32", Stored(Registry.CurrentUser, "Control Panel\Mouse", "MouseSpeed"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Close()
    End Sub
End Class
