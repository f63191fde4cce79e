Imports System.Globalization
Imports System.IO
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Namespace W10MPCL
    ''' <summary>
    ''' Texts by id in the user's language. Each language's data is the embedded file
    ''' Languages\&lt;LanguageType&gt;.txt, one "id=text" a line; a language without a file, or
    ''' without the id, takes the Default (English) text.
    ''' </summary>
    Public Class MultiLanguage
        ''' <summary>
        ''' The member names are also the resource file names, through ToString, so a renamed member
        ''' no longer finds its embedded Languages.&lt;name&gt;.txt file.
        ''' </summary>
        Public Enum LanguageType
            [Default]
            Chinese
            zh_TW
        End Enum

        ''' <summary>
        ''' The LanguageType name of the user's UI culture: zh_TW for zh-TW, Chinese for any other
        ''' Chinese, else Default.
        ''' </summary>
        Public Shared ReadOnly Property CurrentLanguage As String
            Get
                Dim culture = CultureInfo.CurrentUICulture
                ' The exact zh-TW check has to come first, because zh-TW also has the two-letter
                ' name zh and would otherwise fall to Chinese.
                If culture.Name = "zh-TW" Then Return LanguageType.zh_TW.ToString()
                ' Any other Chinese culture, for example zh-CN or zh-HK, gives Chinese.
                If culture.TwoLetterISOLanguageName = "zh" Then Return LanguageType.Chinese.ToString()
                Return LanguageType.Default.ToString()
            End Get
        End Property

        ''' <summary>
        ''' Numeric ids are turned into strings, so they share one dictionary with named keys such
        ''' as OnText.
        ''' </summary>
        Public Shared Sub ComponentUpdateLangText(control As Control, id As Integer)
            control.Text = GetText(id.ToString())
        End Sub

        Public Shared Sub ComponentUpdateLangTextBallooTipText(control As Control, balloonTip As BalloonTip, textId As Integer, balloonTextId As Integer)
            control.Text = GetText(textId.ToString())
            balloonTip.SetBalloonText(control, GetText(balloonTextId.ToString()))
        End Sub

        Public Shared Sub SwitchButtonUpdateLangText(switch As SwitchButton)
            switch.OnText = GetText("OnText")
            switch.OffText = GetText("OffText")
        End Sub

        ''' <summary>
        ''' ByRef lets the call replace the caller's own string variable.
        ''' </summary>
        Public Shared Sub StringUpdateLangText(ByRef text As String, id As Integer)
            text = GetText(id.ToString())
        End Sub

        Private Shared Function GetText(id As String) As String
            Dim text As String = Nothing
            ' Falls back to the Default texts when the current language lacks the id. If Default
            ' lacks it too, the dictionary indexer throws KeyNotFoundException.
            If Not ReadLanguage(CurrentLanguage).TryGetValue(id, text) Then text = ReadLanguage(LanguageType.Default.ToString())(id)
            Return text
        End Function

        Private Shared ReadOnly Languages As New Dictionary(Of String, Dictionary(Of String, String))

        Private Shared Function ReadLanguage(language As String) As Dictionary(Of String, String)
            Dim texts As Dictionary(Of String, String) = Nothing
            If Languages.TryGetValue(language, texts) Then Return texts
            texts = New Dictionary(Of String, String)
            ' The dictionary is cached before the file is read, so a language with no embedded
            ' file is remembered as empty and not searched for again.
            Languages(language) = texts
            ' For zh_TW this asks for the resource Languages.zh_TW.txt. A resource that isn't
            ' embedded gives Nothing.
            Dim data = GetType(MultiLanguage).Assembly.GetManifestResourceStream("Languages." & language & ".txt")
            If data Is Nothing Then Return texts
            Using reader As New StreamReader(data)
                Do While reader.Peek() >= 0
                    Dim line = reader.ReadLine()
                    Dim split = line.IndexOf("="c)
                    ' Only the first '=' splits the line, so "12=a=b" maps 12 to "a=b". Lines
                    ' without '=', or starting with it, are skipped, and a repeated id keeps its
                    ' last text.
                    If split > 0 Then texts(line.Substring(0, split)) = line.Substring(split + 1)
                Loop
            End Using
            Return texts
        End Function
    End Class
End Namespace
