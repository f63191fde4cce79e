' Exposes individual registry values as properties of a nested class, so callers can read and
' change Windows Store policies, the Store install location, a magnifier touch option and the
' mouse speed. The class keeps no state of its own, and each get and set goes straight to the
' registry through helper classes. Three Boolean properties pass through a Boolean DWORD helper.
' DisableAutoDownload instead writes the number 2 for True and deletes the value for False. The
' install location write also wraps itself in a temporary change to the key's permissions.
Imports W10MPCL

Namespace ModernUISettings
Public Module Module_Tweaks

    ''' <summary>
    ''' The constructor is empty and there are no fields, so separate instances see the same
    ''' registry values.
    ''' </summary>
    Class MyCLSWindowsStoreTweak

        Sub New()

        End Sub
        ''' <summary>
        ''' Remove if is Seted "HKLM\SOFTWARE\Policies\Microsoft\WindowsStore  RemoveWindowsStore" Value(DWORD)= 1
        ''' </summary>
        Public Property RemoveWindowsStore As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\WindowsStore", "RemoveWindowsStore")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\WindowsStore", "RemoveWindowsStore", value)
            End Set
        End Property

        ''' <summary>
        '''  Gets or sets Windows Security Setting "DisableAutoDownload" in "HKLM\Software\Policies\Microsoft\WindowsStore AutoDownload" Value (DWORD)= 2  for don't update without asking
        ''' </summary>
        Public Property DisableAutoDownload As Boolean
            Get
                ' Only a stored value of exactly 2 reads as True. The fallback argument -2 differs
                ' from 2, so any value that isn't 2 yields False.
                If MyClsREG_DWORD.GetRegValue(Microsoft.Win32.Registry.LocalMachine, "Software\Policies\Microsoft\WindowsStore", "AutoDownload", -2) = 2 Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' True writes the DWORD 2, but False removes the value instead of writing another
                ' number.
                If value Then
                    MyClsREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "Software\Policies\Microsoft\WindowsStore", "AutoDownload", 2, -2)
                Else
                    ' Failures are ignored here. If the key is missing, OpenSubKey returns Nothing
                    ' and the call on key throws. If the value is missing, DeleteValue throws.
                    ' Both cases, and a lack of rights, leave the setter silently doing nothing.
                    Try
                        Using key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Policies\Microsoft\WindowsStore", True)
                            key.DeleteValue("AutoDownload")
                        End Using
                    Catch ex As Exception
                    End Try
                End If
            End Set
        End Property


        ''' <summary>
        ''' Enabled if is Seted "HKLM\SOFTWARE\Policies\Microsoft\WindowsStore  EnableWindowsStoreOnWTG" Value(DWORD)= 1
        ''' </summary>
        Public Property EnableWindowsStoreOnWTG As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\WindowsStore", "EnableWindowsStoreOnWTG")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\WindowsStore", "EnableWindowsStoreOnWTG", value)
            End Set
        End Property


        ''' <summary>
        ''' Gets or sets the path for the install location of The Windows App Store"
        ''' "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\WindowsUpdate\InstallLocation" Default ("WindowsS\SystemApps")
        ''' </summary>
        Public Property WinStoreInstallLocation As String

            Get
                Return MyClsREG_SZ.GetRegValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\WindowsUpdate", "InstallLocation", "")
            End Get
            Set(ByVal value As String)
                ' The write runs only if the permission change succeeds, and otherwise the new
                ' path is dropped without notice. The restore must follow the write so the key's
                ' permissions are put back.
                If RegistryPermission.ChangeRegistryKeyPermission("SOFTWARE\Microsoft\WindowsUpdate", False, False) Then
                    MyClsREG_SZ.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\WindowsUpdate", "InstallLocation", value)
                    Application.DoEvents()
                    RegistryPermission.RestoreKeyPermission("SOFTWARE\Microsoft\WindowsUpdate", True)
                End If
            End Set

        End Property


        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Microsoft\ScreenMagnifier\Magnifier" DisableTouch (Default=1)
        ''' </summary>
        Public Property DisableTouch As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, True, "Software\Microsoft\ScreenMagnifier\Magnifier", "DisableTouch")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, True, "Software\Microsoft\ScreenMagnifier\Magnifier", "DisableTouch", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Control Panel\Mouse" MouseSpeed  
        ''' </summary>
        Public Property Friction As Integer
            Get
                ' MouseSpeed is stored as a string and falls back to "32". CInt throws if the
                ' stored text isn't numeric, for example "fast".
                Return CInt(MyClsREG_SZ.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Mouse", "MouseSpeed", "32"))
            End Get
            Set(ByVal value As Integer)
                ' The integer is written back as its decimal string, so 10 is stored as "10".
                MyClsREG_SZ.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Mouse", "MouseSpeed", CStr(value))
            End Set
        End Property


    End Class



End Module
End Namespace
