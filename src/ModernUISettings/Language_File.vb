Namespace ModernUISettings
    ''' <summary>
    ''' The program's message texts, from Language_File.resx.
    ''' </summary>
    Friend Module Language_File
        Private ReadOnly Texts As New Resources.ResourceManager("ModernUISettings.Language_File", GetType(Language_File).Assembly)

        Public ReadOnly Property MSG06_TouchScreenSave As String
            Get
                ' The resource key is the property's own name. ResourceManager picks the text for
                ' the current UI culture and gives Nothing when the key is absent.
                Return Texts.GetString(NameOf(MSG06_TouchScreenSave))
            End Get
        End Property
    End Module
End Namespace
