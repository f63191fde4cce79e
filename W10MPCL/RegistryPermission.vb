Imports System.Security.AccessControl
Imports System.Security.Principal
Imports Microsoft.Win32

Namespace W10MPCL
    ''' <summary>
    ''' The current user's access rule on an HKEY_LOCAL_MACHINE key.
    ''' </summary>
    Public Class RegistryPermission
        ''' <summary>
        ''' Gives the current user full control of the key (read access only where readAccessOnly),
        ''' for the key alone or, with inherit, for its subkeys too. Returns False where the rule
        ''' can't be changed.
        ''' </summary>
        Public Shared Function ChangeRegistryKeyPermission(subKey As String, readAccessOnly As Boolean, inherit As Boolean) As Boolean
            Try
                Using key = Registry.LocalMachine.OpenSubKey(subKey, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.ChangePermissions Or RegistryRights.ReadPermissions)
                    Dim security = key.GetAccessControl()
                    security.SetAccessRule(New RegistryAccessRule(WindowsIdentity.GetCurrent().Name,
                                                                  If(readAccessOnly, RegistryRights.ReadKey, RegistryRights.FullControl),
                                                                  If(inherit, InheritanceFlags.ContainerInherit, InheritanceFlags.None),
                                                                  PropagationFlags.None, AccessControlType.Allow))
                    key.SetAccessControl(security)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Puts the current user's rule on the key back, to read access where readAccessOnly.
        ''' </summary>
        Public Shared Function RestoreKeyPermission(subKey As String, readAccessOnly As Boolean) As Boolean
            Return ChangeRegistryKeyPermission(subKey, readAccessOnly, False)
        End Function
    End Class
End Namespace
