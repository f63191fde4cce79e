' Keeps per-user settings as named values under one HKEY_CURRENT_USER key whose path comes from
' the application's company and product names. Each property is a thin wrapper: its getter reads
' and its setter writes one value through helper classes for string, DWORD and boolean-as-DWORD
' values, and the properties hold no copy of their own. The key path is computed once, when the
' module is first used.
Imports W10MPCL
Imports Microsoft.Win32

Namespace DisplayRegistry
Friend Module RegistrySettings


    ''' <summary>
    ''' ProductName must contain a hyphen, or index 1 of the split throws. For example, "Suite -
    ''' Monitor" gives Software\&lt;company&gt;\Suite\Monitor after trimming.
    ''' </summary>
    Private settingsKeyPath As String = "Software\" & Trim(My.Application.Info.CompanyName) & "\" & Trim(My.Application.Info.ProductName.ToString().Split("-"c)(0)) & "\" & Trim(My.Application.Info.ProductName.ToString().Split("-"c)(1))
    Public Property BackupPath() As String
        Get
            ' Stored as a string under the value name "Max Brightness", not under a name that
            ' matches the property.
            Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, settingsKeyPath, "Max Brightness", "")
        End Get
        Set(value As String)
            MyClsREG_SZ.SetRegValue(Registry.CurrentUser, settingsKeyPath, "Max Brightness", value)
        End Set
    End Property
#Region "Вкладка работы с монитором"
    Public Property NoBackupAccount() As Boolean
        Get
            ' Boolean flags are kept as DWORD values, and the value names used here ("Brightness
            ' On", "Shadow On", "Contrast On") differ from the property names.
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, settingsKeyPath, "Brightness On")
        End Get
        Set(value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, settingsKeyPath, "Brightness On", value)
        End Set
    End Property
    Public Property NoBackupEmail() As Boolean
        Get
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, settingsKeyPath, "Shadow On")
        End Get
        Set(value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, settingsKeyPath, "Shadow On", value)
        End Set
    End Property
    Public Property NoBackupPeople() As Boolean
        Get
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, settingsKeyPath, "Contrast On")
        End Get
        Set(value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, settingsKeyPath, "Contrast On", value)
        End Set
    End Property
    Public Property Transparency() As Integer
        Get
            Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, settingsKeyPath, "TranSPArancy", -2)
        End Get
        Set(value As Integer)
            MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, settingsKeyPath, "TranSPArancy", value, -2)
        End Set
    End Property
    Public Property ColorTemperature() As Integer
        Get
            Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, settingsKeyPath, "ColorTemperature", -2)
        End Get
        Set(value As Integer)
            MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, settingsKeyPath, "ColorTemperature", value, -2)
        End Set
    End Property
#End Region

End Module
End Namespace
