Imports Microsoft.Win32

Namespace W10MPCL
    ''' <summary>
    ''' String (REG_SZ) values. A missing key or value reads as the given default.
    ''' </summary>
    Public Class MyClsREG_SZ
        Public Shared Function GetRegValue(root As RegistryKey, subKey As String, name As String, defaultValue As String) As String
            Using key = root.OpenSubKey(subKey)
                If key Is Nothing Then Return defaultValue
                Return CStr(key.GetValue(name, defaultValue))
            End Using
        End Function

        Public Shared Sub SetRegValue(root As RegistryKey, subKey As String, name As String, value As String)
            Using key = root.CreateSubKey(subKey)
                key.SetValue(name, value, RegistryValueKind.String)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' DWORD values. The trailing Integer is the value that means "not set": a missing value reads
    ''' as it, and writing it deletes the value.
    ''' </summary>
    Public Class MyClsREG_DWORD
        Public Shared Function GetRegValue(root As RegistryKey, subKey As String, name As String, notSet As Integer) As Integer
            Using key = root.OpenSubKey(subKey)
                If key Is Nothing Then Return notSet
                Return CInt(key.GetValue(name, notSet))
            End Using
        End Function

        Public Shared Sub SetRegValue(root As RegistryKey, subKey As String, name As String, value As Integer, notSet As Integer)
            Using key = root.CreateSubKey(subKey)
                If value = notSet Then
                    key.DeleteValue(name, False)
                Else
                    key.SetValue(name, value, RegistryValueKind.DWord)
                End If
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' DWORD flags: a flag is set at 1. The overloads with a Boolean before the key name take the
    ''' flag's default (True where a missing value means 1, as for DisableTouch); a missing value
    ''' reads as the default, and writing the default removes the value.
    ''' </summary>
    Public Class MyClsBlnREG_DWORD
        Public Shared Function RegIsSeted(root As RegistryKey, subKey As String, name As String) As Boolean
            Return RegIsSeted(root, False, subKey, name)
        End Function

        Public Shared Function RegIsSeted(root As RegistryKey, defaultSet As Boolean, subKey As String, name As String) As Boolean
            Return MyClsREG_DWORD.GetRegValue(root, subKey, name, If(defaultSet, 1, 0)) = 1
        End Function

        Public Shared Sub SetRegValue(root As RegistryKey, subKey As String, name As String, value As Boolean)
            SetRegValue(root, False, subKey, name, value)
        End Sub

        Public Shared Sub SetRegValue(root As RegistryKey, defaultSet As Boolean, subKey As String, name As String, value As Boolean)
            MyClsREG_DWORD.SetRegValue(root, subKey, name, If(value, 1, 0), If(defaultSet, 1, 0))
        End Sub
    End Class
End Namespace
