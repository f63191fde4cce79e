Imports Microsoft.Win32
Imports W10MPCL

Namespace ModernUISettings
    ''' <summary>
    ''' The Windows policies of the Start screen and Modern UI screens. Every property reads or
    ''' writes the registry on each access and keeps no cached state; a flag is set at 1, and
    ''' clearing it removes the value. The HKEY_LOCAL_MACHINE setters normally need
    ''' administrator rights.
    ''' </summary>
    Public Class StartScreenSettings
        ''' <summary>
        ''' These are subkey paths. Personalization and MachineExplorer are opened under
        ''' HKEY_LOCAL_MACHINE, the other four under HKEY_CURRENT_USER.
        ''' </summary>
        Private Const Personalization As String = "SOFTWARE\Policies\Microsoft\Windows\Personalization"
        Private Const MachineExplorer As String = "SOFTWARE\Policies\Microsoft\Windows\Explorer"
        Private Const UserExplorerPolicies As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
        ''' <summary>
        ''' This has the same text as MachineExplorer but is opened under HKEY_CURRENT_USER, so the
        ''' two name separate keys.
        ''' </summary>
        Private Const UserExplorer As String = "Software\Policies\Microsoft\Windows\Explorer"
        Private Const InternetExplorerMain As String = "Software\Policies\Microsoft\Internet Explorer\Main"
        ''' <summary>
        ''' Unlike the other keys here, this path is not under a Policies key.
        ''' </summary>
        Private Const Accent As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Accent"

        ''' <summary>
        ''' "HKEY_LOCAL_MACHINE\SOFTWARE\Policies\Microsoft\Windows\Personalization" NoLockScreen = 1
        ''' </summary>
        Public Property IsTurnoffLockScreen As Boolean
            Get
                ' RegIsSeted without a default treats a missing value as 0, so only a stored 1
                ' reads True. For example, a stored 2 reads False.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, Personalization, "NoLockScreen")
            End Get
            Set(value As Boolean)
                ' True writes DWORD 1 and creates the key if it is missing. False deletes the
                ' value rather than writing 0, and deleting an absent value raises no error.
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, Personalization, "NoLockScreen", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_LOCAL_MACHINE\SOFTWARE\Policies\Microsoft\Windows\Personalization" NoChangingLockScreen = 1
        ''' </summary>
        Public Property IsDisableChangeLockScreen As Boolean
            Get
                ' A missing Personalization key reads as False, because GetRegValue returns the
                ' not-set value 0 when OpenSubKey finds no key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, Personalization, "NoChangingLockScreen")
            End Get
            Set(value As Boolean)
                ' MyClsBlnREG_DWORD maps True and False to 1 and 0 and passes 0 as the not-set
                ' value, so False removes NoChangingLockScreen.
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, Personalization, "NoChangingLockScreen", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer" NoClose = 1
        ''' </summary>
        Public Property IsNotShowPowerButton As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorerPolicies, "NoClose")
            End Get
            Set(value As Boolean)
                ' The setter only writes the registry; it makes no call that reloads Explorer.
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorerPolicies, "NoClose", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_LOCAL_MACHINE\SOFTWARE\Policies\Microsoft\Windows\Explorer" ShowHibernateOption = 1
        ''' </summary>
        Public Property IsShowHibernateOption As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, MachineExplorer, "ShowHibernateOption")
            End Get
            Set(value As Boolean)
                ' Setting True writes 1 and setting False removes the value, so the policy returns
                ' to unset rather than being forced to 0.
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, MachineExplorer, "ShowHibernateOption", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_LOCAL_MACHINE\SOFTWARE\Policies\Microsoft\Windows\Explorer" ShowSleepOption = 0 hides
        ''' Sleep; enabling it again removes the value.
        ''' </summary>
        Public Property IsDisableSleepOption As Boolean
            Get
                ' -2 marks "not set" and is never written. A missing value reads as -2, which is
                ' not 0, so the getter gives False; a stored 1 also reads False.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, MachineExplorer, "ShowSleepOption", -2) = 0
            End Get
            Set(value As Boolean)
                ' True writes 0 to hide Sleep. False passes -2, which equals the not-set marker,
                ' so SetRegValue deletes the value.
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, MachineExplorer, "ShowSleepOption", If(value, 0, -2), -2)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer" StartMenuLogOff = 1
        ''' </summary>
        Public Property IsStartMenuLogOff As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorerPolicies, "StartMenuLogOff")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorerPolicies, "StartMenuLogOff", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Policies\Microsoft\Internet Explorer\Main" AssociationActivationMode = 1
        ''' </summary>
        Public Property IsOpenLinkInAppStoreIE As Boolean
            Get
                ' Only 1 reads True. Any other number already stored reads False, and saving False
                ' then deletes it.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, InternetExplorerMain, "AssociationActivationMode")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, InternetExplorerMain, "AssociationActivationMode", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Policies\Microsoft\Windows\Explorer" ClearTilesOnExit = 1
        ''' </summary>
        Public Property IsClearTilesOnExit As Boolean
            Get
                ' Every get opens the key anew, so a value changed outside the program shows on
                ' the next read.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorer, "ClearTilesOnExit")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorer, "ClearTilesOnExit", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer" NoControlPanel = 1
        ''' </summary>
        Public Property IsNoControlPanel As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorerPolicies, "NoControlPanel")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorerPolicies, "NoControlPanel", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_LOCAL_MACHINE\SOFTWARE\Policies\Microsoft\Windows\Personalization" NoChangingStartMenuBackground = 1
        ''' </summary>
        Public Property NoChangingStartScreenBackground As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, Personalization, "NoChangingStartMenuBackground")
            End Get
            Set(value As Boolean)
                ' Under HKEY_LOCAL_MACHINE, CreateSubKey or SetValue throws without write access.
                ' Nothing here catches it, so the exception reaches the caller.
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, Personalization, "NoChangingStartMenuBackground", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_LOCAL_MACHINE\SOFTWARE\Policies\Microsoft\Windows\Personalization"
        ''' ForceStartBackground, 0 to 20; 0, not forced, removes the value.
        ''' </summary>
        Public Property ForceStartBackgroundTime As Integer
            Get
                ' A missing value reads as 0, the not-forced case.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, Personalization, "ForceStartBackground", 0)
            End Get
            Set(value As Integer)
                ' The number is written unchecked: for example, 5 stores DWORD 5. 0 deletes the
                ' value instead of storing it.
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, Personalization, "ForceStartBackground", value, 0)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Accent"
        ''' MotionAccentId_v1.00 = 219 shows the desktop background on Start; turning it off removes
        ''' the value.
        ''' </summary>
        Public Property ShowDesktopBackgroundOnStart As Boolean
            Get
                ' Only exactly 219 reads True. A missing value reads as -2, and any other stored
                ' id reads False.
                Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, Accent, "MotionAccentId_v1.00", -2) = 219
            End Get
            Set(value As Boolean)
                ' Turning this off passes -2, the not-set marker, so the value is deleted. This
                ' also discards any other id that was stored there.
                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, Accent, "MotionAccentId_v1.00", If(value, 219, -2), -2)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer" NoChangeStartMenu = 1
        ''' </summary>
        Public Property NoChangeStartScreen As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorerPolicies, "NoChangeStartMenu")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorerPolicies, "NoChangeStartMenu", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Policies\Microsoft\Windows\Explorer" ShowRunAsDifferentUserInStart = 1
        ''' </summary>
        Public Property ShowRunAsDifferentUser As Boolean
            Get
                ' A stored 0 and a missing value both read False, so this getter cannot tell an
                ' explicit 0 from unset.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorer, "ShowRunAsDifferentUserInStart")
            End Get
            Set(value As Boolean)
                ' Saving False after reading False still deletes the value, which turns an
                ' explicit 0 into unset.
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorer, "ShowRunAsDifferentUserInStart", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Policies\Microsoft\Windows\Explorer" NoUninstallFromStart = 1
        ''' </summary>
        Public Property NoUninstallFromStart As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorer, "NoUninstallFromStart")
            End Get
            Set(value As Boolean)
                ' False on a key that does not exist still creates the key, because CreateSubKey
                ' runs before DeleteValue.
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorer, "NoUninstallFromStart", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Policies\Microsoft\Windows\Explorer" ShowAppsViewOnStart = 1
        ''' </summary>
        Public Property MakeAllAppsDefault As Boolean
            Get
                ' Both accessors name ShowAppsViewOnStart. Changing one name without the other
                ' would read a value the setter never writes.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorer, "ShowAppsViewOnStart")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorer, "ShowAppsViewOnStart", value)
            End Set
        End Property

        ''' <summary>
        ''' "HKEY_CURRENT_USER\Software\Policies\Microsoft\Windows\Explorer" ListDesktopAppsFirst = 1
        ''' </summary>
        Public Property ShowMoreApvApps As Boolean
            Get
                ' A value stored as a string goes through CInt, so "1" reads True, while text that
                ' is not a number throws.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, UserExplorer, "ListDesktopAppsFirst")
            End Get
            Set(value As Boolean)
                ' The write goes through CreateSubKey, so the first True creates the Explorer
                ' policies key under HKEY_CURRENT_USER when it is missing.
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, UserExplorer, "ListDesktopAppsFirst", value)
            End Set
        End Property
    End Class
End Namespace
