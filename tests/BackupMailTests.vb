Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports ModernUISettings

''' <summary>
''' The VB backup mail screen, on a mail store made for the test under LocalApplicationData.
''' </summary>
Public Class BackupMailTests
    Implements IDisposable

    ''' <summary>
    ''' The screen's settings key; the tests read its values Shadow On, Brightness On and Max
    ''' Brightness.
    ''' </summary>
    Private Const SettingsKey = "Software\ModernUI Tools\ModernUI\Settings"
    ''' <summary>
    ''' The mail store the screen looks in. The tests build its folders here, and Dispose removes
    ''' them.
    ''' </summary>
    Private ReadOnly MailStore As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Windows Live", "Mail", "account", "store")
    ''' <summary>
    ''' A new random temp folder for each test, used as the folder picked in the dialog and as the
    ''' restore source.
    ''' </summary>
    Private ReadOnly Chosen As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private Window As TouchScreenActions

    Sub New()
        Directory.CreateDirectory(Chosen)
        Window = ProgramWindow.Start()
    End Sub

    ''' <summary>
    ''' Each folder gets a 1.eml that holds its own name, so a copy can be traced back to its source
    ''' by its content.
    ''' </summary>
    Private Sub MakeStore(ParamArray folders As String())
        For Each folder In folders
            Directory.CreateDirectory(Path.Combine(MailStore, folder))
            File.WriteAllText(Path.Combine(MailStore, folder, "1.eml"), folder)
        Next
    End Sub

    <Fact>
    Sub LoadGreysMissingFoldersAndShowsTheFlagsInverted()
        Dim screen = Open(Of UserControl)(Window, "Backup mail")
        ' With no store at all, the backup group and both buttons are greyed.
        Assert.False(Member(Of GroupBox)(screen, "GrpBackupMail").Enabled)
        Assert.False(Member(Of ButtonX)(screen, "BtnBackupMail").Enabled)
        Assert.False(Member(Of ButtonX)(screen, "BtnRestoreMail").Enabled)
        Member(Of ButtonX)(screen, "BtnCancel").PerformClick()

        MakeStore("Mail")
        ' Shadow On is seeded as 1 before the screen opens.
        Store(Registry.CurrentUser, SettingsKey, "Shadow On", 1)
        screen = Open(Of UserControl)(Window, "Backup mail")
        Assert.True(Member(Of GroupBox)(screen, "GrpBackupMail").Enabled)
        ' Account and People are greyed because MakeStore made only the Mail folder.
        Assert.False(Member(Of SwitchButton)(screen, "SwitchAccount").Enabled)
        Assert.False(Member(Of SwitchButton)(screen, "SwitchPeople").Enabled)
        ' The flags show inverted: SwitchEmail reads off for the stored 1, while SwitchAccount,
        ' with no value stored, reads on.
        Assert.True(Member(Of SwitchButton)(screen, "SwitchAccount").Value)
        Assert.False(Member(Of SwitchButton)(screen, "SwitchEmail").Value)

        Member(Of SwitchButton)(screen, "SwitchAccount").Value = False
        Member(Of SwitchButton)(screen, "SwitchPeople").Value = False
        ' Turning a switch off stores 1 at once, with no save step.
        Assert.Equal(1, Stored(Registry.CurrentUser, SettingsKey, "Brightness On"))
        ' With every switch off there is nothing to back up, so the backup button is greyed.
        Assert.False(Member(Of ButtonX)(screen, "BtnBackupMail").Enabled)
        Member(Of SwitchButton)(screen, "SwitchEmail").Value = True
        ' Turning SwitchEmail on deletes Shadow On rather than writing 0.
        Assert.Null(Stored(Registry.CurrentUser, SettingsKey, "Shadow On"))
        Assert.True(Member(Of ButtonX)(screen, "BtnBackupMail").Enabled)
    End Sub

    <Fact>
    Sub BackupCopiesTheSwitchedOnFoldersAndStoresTheFolder()
        MakeStore("Mail", "Contacts", "People")
        Dim screen = Open(Of UserControl)(Window, "Backup mail")
        Member(Of SwitchButton)(screen, "SwitchPeople").Value = False
        Member(Of FolderBrowserDialog)(screen, "FolderDialog").SelectedPath = Chosen

        Click(screen, "BtnBackupMail", "OK", "Yes")

        ' Backups land in WindowsEmailBackup\<day-month-year> under the chosen folder, with one
        ' folder per source name.
        Dim backup = Path.Combine(Chosen, "WindowsEmailBackup", Date.Now.ToString("dd-MM-yyyy"))
        Assert.Equal("Mail", File.ReadAllText(Path.Combine(backup, "Mail", "1.eml")))
        Assert.Equal("Contacts", File.ReadAllText(Path.Combine(backup, "Contacts", "1.eml")))
        ' People was switched off, so it is not copied.
        Assert.False(Directory.Exists(Path.Combine(backup, "People")))
        Dim saved = backup & Path.DirectorySeparatorChar
        ' The backup folder, with a trailing separator, is remembered in Max Brightness.
        Assert.Equal(saved, Stored(Registry.CurrentUser, SettingsKey, "Max Brightness"))
        ' Explorer is then started once, with that folder selected.
        Assert.Equal({"explorer.exe /e,/select," & saved}, StubCalls(1))
        Member(Of ButtonX)(screen, "BtnCancel").PerformClick()
        Assert.True(ShowsPlaces(Window))
    End Sub

    <Fact>
    Sub BackupSkipsTheFoldersTheStoreLacks()
        MakeStore("Mail")
        Dim screen = Open(Of UserControl)(Window, "Backup mail")
        Member(Of FolderBrowserDialog)(screen, "FolderDialog").SelectedPath = Chosen

        Click(screen, "BtnBackupMail", "OK", "No")

        ' Contacts and People are missing from the store and are skipped, while Mail is still
        ' copied.
        Assert.Equal("Mail", File.ReadAllText(Path.Combine(Chosen, "WindowsEmailBackup", Date.Now.ToString("dd-MM-yyyy"), "Mail", "1.eml")))
    End Sub

    <Fact>
    Sub RestoreCopiesTheChosenFoldersBackIntoTheStore()
        MakeStore("Mail")
        ' The store's copy now differs from the backup, so the assertion below shows that it was
        ' overwritten.
        File.WriteAllText(Path.Combine(MailStore, "Mail", "1.eml"), "changed")
        For Each folder In {"Mail", "People", "Other"}
            Directory.CreateDirectory(Path.Combine(Chosen, folder))
            File.WriteAllText(Path.Combine(Chosen, folder, "1.eml"), folder)
        Next
        W10MPCL.MyClsREG_SZ.SetRegValue(Registry.CurrentUser, SettingsKey, "Max Brightness", Chosen)
        Dim screen = Open(Of UserControl)(Window, "Backup mail")

        Click(screen, "BtnRestoreMail", "OK", "Yes")

        ' The dialog's folder is taken from Max Brightness.
        Assert.Equal(Chosen, Member(Of FolderBrowserDialog)(screen, "FolderDialog").SelectedPath)
        Assert.Equal("Mail", File.ReadAllText(Path.Combine(MailStore, "Mail", "1.eml")))
        ' People is restored even though the store lacked it; Other, which is not one of the
        ' screen's folders, is not.
        Assert.Equal("People", File.ReadAllText(Path.Combine(MailStore, "People", "1.eml")))
        Assert.False(Directory.Exists(Path.Combine(MailStore, "Other")))
    End Sub

    <Fact>
    Sub FailedBackupAndRestoreShowTheErrorAndNotDone()
        MakeStore("Mail")
        ' A file named WindowsEmailBackup blocks creating the backup folder of that name.
        File.WriteAllText(Path.Combine(Chosen, "WindowsEmailBackup"), "")
        Dim screen = Open(Of UserControl)(Window, "Backup mail")
        Member(Of FolderBrowserDialog)(screen, "FolderDialog").SelectedPath = Chosen

        ' The failed backup yields no message, hides the progress bar, resets the cursor and
        ' stores no folder.
        Assert.Empty(Click(screen, "BtnBackupMail", "OK"))
        Assert.False(Member(Of ProgressBar)(screen, "BackupProgress").Visible)
        Assert.Equal(Cursors.Default, screen.Cursor)
        Assert.Null(Stored(Registry.CurrentUser, SettingsKey, "Max Brightness"))

        ' The backup's 2.eml can't replace the store's folder of that name.
        Directory.CreateDirectory(Path.Combine(Chosen, "Mail"))
        File.WriteAllText(Path.Combine(Chosen, "Mail", "2.eml"), "Mail")
        Directory.CreateDirectory(Path.Combine(MailStore, "Mail", "2.eml"))
        W10MPCL.MyClsREG_SZ.SetRegValue(Registry.CurrentUser, SettingsKey, "Max Brightness", Chosen)
        Click(screen, "BtnRestoreMail", "OK", "Yes")
        ' After the failed restore, the status label must not show the finished text.
        Assert.NotEqual("ĐÃ PHỤC HỒI XONG", Member(Of Label)(screen, "LblBackupStatus").Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Close()
        Directory.Delete(Chosen, True)
        ' Two GetDirectoryName calls step up from the store to Windows Live\Mail, which is deleted
        ' whole, along with everything MakeStore made.
        If Directory.Exists(Path.GetDirectoryName(Path.GetDirectoryName(MailStore))) Then Directory.Delete(Path.GetDirectoryName(Path.GetDirectoryName(MailStore)), True)
    End Sub
End Class
