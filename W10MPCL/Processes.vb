Namespace W10MPCL
    Public Class RefreshSettings
        ''' <summary>
        ''' Ends the running Explorer and starts it again, so that it reads the changed policies.
        ''' </summary>
        Public Shared Sub RestartExplorer()
            For Each explorer As Process In Process.GetProcessesByName("explorer")
                explorer.Kill()
                explorer.WaitForExit()
            Next
            Process.Start("explorer.exe")
        End Sub
    End Class

    Public Class Powershell
        ''' <summary>
        ''' Runs the script in a hidden PowerShell and waits for it to end. Throws where PowerShell
        ''' can't be started.
        ''' </summary>
        Public Shared Sub RunPowershellScript(script As String)
            Dim info As New ProcessStartInfo("powershell.exe", "-NoProfile -Command """ & script.Replace("""", "\""") & """") With {
                .UseShellExecute = False,
                .CreateNoWindow = True,
                .WindowStyle = ProcessWindowStyle.Hidden
            }
            Using powershell = Process.Start(info)
                powershell.WaitForExit()
            End Using
        End Sub
    End Class
End Namespace
