Imports System.Globalization
Imports System.Threading
Imports DevComponents.DotNetBar.Controls
Imports W10MPCL

Public Class W10MPCLTests
    ''' <summary>
    ''' A per-user test key; ClearScratch empties the scratch registry before each test.
    ''' </summary>
    Private Const Key As String = "Software\Tests"

    Sub New()
        ClearScratch()
    End Sub

    <Fact>
    Sub DwordNotSetReadsAsItAndWritingItDeletesTheValue()
        ' The last argument is the default, and a missing value reads as that default.
        Assert.Equal(-2, MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, Key, "Level", -2))
        MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, Key, "Level", 7, -2)
        Assert.Equal(7, MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, Key, "Level", -2))
        ' A value other than the default is written as a DWORD.
        Assert.Equal(RegistryValueKind.DWord, Registry.CurrentUser.OpenSubKey(Key).GetValueKind("Level"))
        ' Writing the default deletes the value instead of storing -2.
        MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, Key, "Level", -2, -2)
        Assert.Null(Registry.CurrentUser.OpenSubKey(Key).GetValue("Level"))
    End Sub

    <Fact>
    Sub FlagIsSetAtOneAndClearingRemovesIt()
        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, Key, "Flag", True)
        ' True is stored as the DWORD 1.
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey(Key).GetValue("Flag"))
        Assert.True(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, Key, "Flag"))
        ' RegIsSeted is true only for exactly 1, so a stored 2 reads as not set.
        Registry.CurrentUser.OpenSubKey(Key, True).SetValue("Flag", 2)
        Assert.False(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, Key, "Flag"))
        ' Clearing the flag deletes the value rather than writing 0.
        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, Key, "Flag", False)
        Assert.Null(Registry.CurrentUser.OpenSubKey(Key).GetValue("Flag"))
        Assert.False(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, Key, "Flag"))
    End Sub

    <Fact>
    Sub FlagWithDefaultOneReadsSetWhenMissingAndStoresZeroWhenCleared()
        ' The overload with a True default treats a missing value as set.
        Assert.True(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, Key, "DisableTouch"))
        ' Clearing then writes an explicit 0, since a deleted value would read back as set.
        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, Key, "DisableTouch", False)
        Assert.Equal(0, Registry.CurrentUser.OpenSubKey(Key).GetValue("DisableTouch"))
        Assert.False(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, Key, "DisableTouch"))
        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, Key, "DisableTouch", True)
        Assert.True(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, Key, "DisableTouch"))
    End Sub

    <Fact>
    Sub ShellCopyCopiesTheFolderIntoTheTargetAndOverwrites()
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Directory.CreateDirectory(Path.Combine(root, "store", "Mail", "Inbox"))
        File.WriteAllText(Path.Combine(root, "store", "Mail", "Inbox", "1.eml"), "new")
        Dim copy = Path.Combine(root, "backup", "Mail", "Inbox", "1.eml")
        Directory.CreateDirectory(Path.GetDirectoryName(copy))
        File.WriteAllText(copy, "old")

        ' The source folder Mail is copied into the target, so the file lands at
        ' backup\Mail\Inbox\1.eml and replaces the old copy.
        FileOperate.ShellCopy(Path.Combine(root, "store") & "\Mail", Path.Combine(root, "backup") & "\", True, True)

        Assert.Equal("new", File.ReadAllText(copy))
        ' A target given without a trailing backslash, and not yet existing two levels deep, is
        ' created and receives Mail inside it.
        FileOperate.ShellCopy(Path.Combine(root, "store") & "\Mail", Path.Combine(root, "new", "dated"), True, True)
        Assert.Equal("new", File.ReadAllText(Path.Combine(root, "new", "dated", "Mail", "Inbox", "1.eml")))
    End Sub

    <Fact>
    Sub TurnoffAllSwitchButtonReachesNestedSwitches()
        Dim nested As New SwitchButton(), outer As New SwitchButton()
        Dim group As New GroupBox(), screen As New UserControl()
        group.Controls.Add(nested)
        screen.Controls.AddRange({outer, group})
        ' Switches inside the group box are reached as well as the screen's direct children.
        SetCheckbox.TurnoffAllSwitchButton(screen, True)
        Assert.True(outer.Value AndAlso nested.Value)
        SetCheckbox.TurnoffAllSwitchButton(screen, False)
        Assert.False(outer.Value OrElse nested.Value)
    End Sub

    <Fact>
    Sub LanguageFollowsTheUiCultureAndFallsBackToEnglish()
        ' The UI culture is saved so the Finally block can restore it for later tests on this
        ' thread.
        Dim culture = Thread.CurrentThread.CurrentUICulture
        Try
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("zh-TW")
            ' zh-TW maps to zh_TW and zh-CN to Chinese, while other cultures such as en-US map to
            ' Default.
            Assert.Equal("zh_TW", MultiLanguage.CurrentLanguage)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("zh-CN")
            Assert.Equal("Chinese", MultiLanguage.CurrentLanguage)
            Dim back As New Label(), text As String = Nothing
            ' Under zh-CN these two texts still come back in English.
            MultiLanguage.ComponentUpdateLangText(back, 1558)
            MultiLanguage.StringUpdateLangText(text, 1579)
            Assert.Equal("Back", back.Text)
            Assert.Equal("Restart Explorer now to apply the changes?", text)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
            Assert.Equal("Default", MultiLanguage.CurrentLanguage)
        Finally
            Thread.CurrentThread.CurrentUICulture = culture
        End Try
    End Sub
End Class
