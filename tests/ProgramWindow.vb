Imports System.Reflection
Imports ModernUISettings

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window as the program does, on a scratch registry and home folder,
''' and answers the dialogs that its screens show.
''' </summary>
Friend Module ProgramWindow
    ''' <summary>
    ''' Clears the scratch registry and the stand-ins' log, then shows the main window.
    ''' </summary>
    Function Start() As TouchScreenActions
        ClearScratch()
        Dim window = My.Forms.TouchScreenActions
        window.Show()
        Return window
    End Function

    ''' <summary>
    ''' Empties the scratch registry and the stand-ins' log.
    ''' </summary>
    Sub ClearScratch()
        If Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") Is Nothing Then Throw New InvalidOperationException("Run the tests with the README's command, on a scratch registry.")
        For Each root In {Registry.CurrentUser, Registry.LocalMachine}
            For Each name In root.GetSubKeyNames()
                root.DeleteSubKeyTree(name)
            Next
        Next
        File.Delete(StubsLog)
    End Sub

    ''' <summary>
    ''' Clicks the place named in the main window and returns the screen it opens.
    ''' </summary>
    Function Open(Of TScreen As Control)(window As TouchScreenActions, place As String) As TScreen
        Dim places = window.Controls.OfType(Of FlowLayoutPanel)().Single()
        places.Controls.Cast(Of Button)().Single(Function(button) button.Text = place).PerformClick()
        Return window.Controls.OfType(Of TScreen)().Single()
    End Function

    ''' <summary>
    ''' The screen's control or component under the given member name, as its designer declares it.
    ''' </summary>
    Function Member(Of T)(screen As Control, name As String) As T
        Return CType(screen.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(screen), T)
    End Function

    ''' <summary>
    ''' True where the window shows its places and no screen.
    ''' </summary>
    Function ShowsPlaces(window As TouchScreenActions) As Boolean
        Return window.Controls.Count = 1 AndAlso window.Controls(0).Visible
    End Function

    ''' <summary>
    ''' Clicks the screen's button, answers the dialogs it shows, and returns their messages.
    ''' </summary>
    Function Click(screen As Control, button As String, ParamArray answers As String()) As List(Of String)
        Using dialogs As New Dialogs(answers)
            Member(Of DevComponents.DotNetBar.ButtonX)(screen, button).PerformClick()
            Return dialogs.Messages
        End Using
    End Function

    ''' <summary>
    ''' The stored value, or Nothing where the key or value is missing.
    ''' </summary>
    Function Stored(root As RegistryKey, key As String, name As String) As Object
        Using opened = root.OpenSubKey(key)
            Return opened?.GetValue(name)
        End Using
    End Function

    Sub Store(root As RegistryKey, key As String, name As String, value As Integer)
        Using created = root.CreateSubKey(key)
            created.SetValue(name, value, RegistryValueKind.DWord)
        End Using
    End Sub

    ReadOnly Property StubsLog As String
        Get
            Return Path.Combine(Environment.GetEnvironmentVariable("HOME"), "stubs.log")
        End Get
    End Property

    ''' <summary>
    ''' The command lines the stand-ins in stubs/bin received, once there are as many as expected
    ''' (a program that isn't waited for logs its call later), or after five seconds.
    ''' </summary>
    Function StubCalls(Optional expected As Integer = 0) As String()
        Dim calls As String() = {}
        For tries = 1 To 50
            If File.Exists(StubsLog) Then calls = File.ReadAllLines(StubsLog)
            If calls.Length >= expected Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return calls
    End Function
End Module

''' <summary>
''' While it lives, answers each dialog the program shows, in turn, by clicking the button with
''' the given text, and keeps each message box's text and each folder dialog's path. A folder
''' dialog is answered with "OK" after its SelectedPath is set to the given folder.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Private ReadOnly Answers As Queue(Of String)
    Private WithEvents Clock As New Timer With {.Interval = 50}
    Public ReadOnly Messages As New List(Of String)

    Sub New(ParamArray answers As String())
        Me.Answers = New Queue(Of String)(answers)
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(form) form.Modal).ToList()
            Dim answer = Answers.Dequeue()
            Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(dialog)))
            AllButtons(dialog).First(Function(button) button.Text.Replace("&", "") = answer).PerformClick()
        Next
    End Sub

    Private Shared Function AllButtons(parent As Control) As IEnumerable(Of Button)
        Return parent.Controls.OfType(Of Button)().Concat(parent.Controls.Cast(Of Control)().SelectMany(AddressOf AllButtons))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
        Assert.Empty(Answers)
    End Sub
End Class
