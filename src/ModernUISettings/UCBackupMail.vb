' Backs up and restores a local mail store through a settings panel with three switches, for
' contacts, mail and people. On load, the store's root folder is located once and kept in _Path.
' Backup copies that folder's Contacts, Mail and People subfolders into a dated folder under a
' user-chosen location. Restore copies same-named subfolders from a chosen folder back into _Path.
' The switches persist their state through RegistrySettings, and the folder used by the last
' backup becomes the restore dialog's starting point.
Imports System.IO
Imports W10MPCL
Imports DisplayRegistry

Namespace ModernUISettings
Public Class UCBackupMail

    ''' <summary>
    ''' Root folder of the mail store, set once on load; it is the copy source for backup and the
    ''' copy destination for restore, and it is empty when no store was found.
    ''' </summary>
    Dim _Path As String

    Private Sub UCBackupMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each switch shows the inverse of its stored No flag, and the ValueChanged handlers below
        ' write that inverse back.
        SwitchAccount.Value = Not RegistrySettings.NoBackupAccount
        SwitchEmail.Value = Not RegistrySettings.NoBackupEmail
        SwitchPeople.Value = Not RegistrySettings.NoBackupPeople

        ' An empty path means the mail store was not found, so the whole panel and the backup and
        ' restore buttons are turned off.
        _Path = FindPathBackupEmailExchange()
        If _Path = "" Then
            GrpBackupMail.Enabled = False

            BtnBackupMail.Enabled = False
            BtnRestoreMail.Enabled = False
        Else
            ' A missing subfolder greys out its switch, so the backup never tries to copy that
            ' folder.
            If Not Directory.Exists(_Path & "\Contacts") Then
                SwitchAccount.Enabled = False
            End If
            If Not Directory.Exists(_Path & "\Mail") Then
                SwitchEmail.Enabled = False
            End If
            If Not Directory.Exists(_Path & "\People") Then
                SwitchPeople.Enabled = False
            End If
            ' The backup button is turned off here only when all three subfolders are missing.
            If Not SwitchAccount.Enabled Then
                If Not SwitchEmail.Enabled Then
                    If Not SwitchPeople.Enabled Then
                        BtnBackupMail.Enabled = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Goes two levels below the store root, taking the first subfolder returned at each level. If
    ''' the root is absent or either level has no subfolder, the exception is swallowed and the
    ''' empty path is returned.
    ''' </summary>
    Private Function FindPathBackupEmailExchange() As String
        Dim path As String = ""
        Try
            Dim pathLocalApplicationData As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Windows Live\Mail\"
            Dim PathSub As String = Directory.GetDirectories(pathLocalApplicationData)(0)
            path = Directory.GetDirectories(PathSub)(0)
        Catch ex As Exception
        End Try
        Return path

    End Function
    Private Sub btxBackupMail_Click(sender As Object, e As EventArgs) Handles BtnBackupMail.Click

        FolderDialog.ShowNewFolderButton = True
        FolderDialog.Description = "Chọn thư mục lưu dữ liệu backup"

        If FolderDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Dim _PathSave As String
                Dim _pathTemp As String = FolderDialog.SelectedPath
                ' Strips one trailing backslash before combining with the rest of the path.
                If _pathTemp.EndsWith("\") Then
                    _pathTemp = _pathTemp.Remove(_pathTemp.Length - 1, 1)
                End If
                ' The target is the chosen folder, then WindowsEmailBackup, then a dd-MM-yyyy
                ' folder with a separator appended. Backups made on the same day therefore land in
                ' the same folder.
                _PathSave = Path.Combine(_pathTemp, "WindowsEmailBackup", Format(Now, "dd-MM-yyyy")) & Path.DirectorySeparatorChar


                Cursor = Cursors.WaitCursor
                BackupProgress.Visible = True
                LblBackupStatus.Text = "ĐANG TIẾN HÀNH BACKUP DỮ LIỆU..."
                ' The copies run on the UI thread, so DoEvents is called to let the label and the
                ' progress bar repaint between steps.
                Application.DoEvents()

                ' backing up Contacts; a greyed switch's folder is missing, so it is skipped
                If SwitchAccount.Value = True AndAlso SwitchAccount.Enabled Then
                    FileOperate.ShellCopy(_Path & "\Contacts", _PathSave, True, True)
                End If
                ' The progress values are fixed at 20, 70 and 100, whichever parts were actually
                ' copied.
                BackupProgress.Value = 20
                Application.DoEvents()

                ' backing up Mails
                If SwitchEmail.Value = True AndAlso SwitchEmail.Enabled Then
                    FileOperate.ShellCopy(_Path & "\Mail", _PathSave, True, True)
                End If

                BackupProgress.Value = 70
                Application.DoEvents()

                ' backing up People
                If SwitchPeople.Value = True AndAlso SwitchPeople.Enabled Then
                    FileOperate.ShellCopy(_Path & "\People", _PathSave, True, True)
                End If
                BackupProgress.Value = 100
                Application.DoEvents()

                ' This is saved only after every copy succeeds. The restore dialog opens at this
                ' folder next time.
                RegistrySettings.BackupPath = _PathSave

                Cursor = Cursors.Default
                LblBackupStatus.Text = "ĐÃ BACKUP XONG"
                Application.DoEvents()
                BackupProgress.Visible = False

                If MessageBox.Show("Hiển thị thư mục chứa dữ liệu backup?", "THÔNG BÁO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' The /select argument makes Explorer open the parent folder with the backup
                    ' folder highlighted.
                    System.Diagnostics.Process.Start("explorer.exe", "/e,/select," + _PathSave)
                End If
            Catch ex As Exception
                ' Any failure skips the remaining copies and the saved path, and shows the
                ' exception text in the status label.
                Cursor = Cursors.Default
                BackupProgress.Visible = False
                LblBackupStatus.Text = ex.Message
            End Try
        End If
    End Sub

    Private Sub btxRestoreMail_Click(sender As Object, e As EventArgs) Handles BtnRestoreMail.Click
        FolderDialog.Description = " Thư mục lưu dữ liệu backup"

        ' Starts the dialog at the folder used by the last successful backup.
        FolderDialog.SelectedPath = RegistrySettings.BackupPath

        If FolderDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If MessageBox.Show("Toàn bộ dữ liệu hiện tại của Email sẽ bị thay đổi sau khi phục hồi!" & vbCrLf & "Bạn có chắc chắn muốn phục hồi?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor
            BackupProgress.Visible = True
            BackupProgress.Value = 0
            LblBackupStatus.Text = "ĐANG TIẾN HÀNH PHỤC HỒI DỮ LIỆU..."
            Application.DoEvents()
            ' restoring up Mails, Contacts and People
            Dim status As String = "ĐÃ PHỤC HỒI XONG"
            Try
                ' Only direct subfolders named mail, contacts or people are copied into _Path, and
                ' the names are compared without regard to case. This matches the layout that
                ' backup writes into its dated folder.
                For Each folder As String In Directory.GetDirectories(FolderDialog.SelectedPath)
                    Dim name As String = Path.GetFileName(folder).ToLower
                    If name = "mail" OrElse name = "contacts" OrElse name = "people" Then
                        FileOperate.ShellCopy(folder, _Path, True, True)
                        ' Each matched folder adds 30, so the bar reaches at most 90 with three
                        ' folders.
                        BackupProgress.Value += 30
                        Application.DoEvents()
                    End If
                Next
            Catch ex As Exception
                ' An exception ends the loop, and its message replaces the success text.
                status = ex.Message
            End Try

            Cursor = Cursors.Default
            LblBackupStatus.Text = status
            Application.DoEvents()
            BackupProgress.Visible = False

        End If

    End Sub

    Private Sub btxBack_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' Leaving the panel is handled by the TouchScreenActions form.
        My.Forms.TouchScreenActions.CancelBackupMail()
    End Sub

    Private Sub swbBackupAccount_ValueChanged(sender As Object, e As EventArgs) Handles SwitchAccount.ValueChanged
        ' Each of the three handlers stores the inverse flag, then turns the backup button off
        ' when all three switches are off.
        RegistrySettings.NoBackupAccount = Not SwitchAccount.Value

        If SwitchAccount.Value = False AndAlso SwitchEmail.Value = False AndAlso SwitchPeople.Value = False Then
            BtnBackupMail.Enabled = False
        Else
            BtnBackupMail.Enabled = True
        End If
    End Sub

    Private Sub swbBackupEmail_ValueChanged(sender As Object, e As EventArgs) Handles SwitchEmail.ValueChanged
        RegistrySettings.NoBackupEmail = Not SwitchEmail.Value

        If SwitchAccount.Value = False AndAlso SwitchEmail.Value = False AndAlso SwitchPeople.Value = False Then
            BtnBackupMail.Enabled = False
        Else
            BtnBackupMail.Enabled = True
        End If
    End Sub

    Private Sub swbBackupPeople_ValueChanged(sender As Object, e As EventArgs) Handles SwitchPeople.ValueChanged
        RegistrySettings.NoBackupPeople = Not SwitchPeople.Value

        If SwitchAccount.Value = False AndAlso SwitchEmail.Value = False AndAlso SwitchPeople.Value = False Then
            BtnBackupMail.Enabled = False
        Else
            BtnBackupMail.Enabled = True
        End If
    End Sub
End Class
End Namespace
