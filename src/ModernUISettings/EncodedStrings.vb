' Stand-in for the program's hidden message texts: each gives a placeholder made from its own
' name, not the hidden text.
Namespace ModernUISettings
    Friend Module EncodedStrings
        Public ReadOnly Property ID0066 As String = NameOf(ID0066)
        Public ReadOnly Property ID0110 As String = NameOf(ID0110)
        Public ReadOnly Property ID0125 As String = NameOf(ID0125)
    End Module
End Namespace
