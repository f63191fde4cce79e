Namespace ModernUISettings
    ''' <summary>
    ''' The main window: one place a screen. A place opens its screen in the window, and the
    ''' screen's Cancel method closes it and shows the places again.
    ''' </summary>
    Public Class TouchScreenActions
        Inherits Form
        Implements App.IStoreRegionService

        ''' <summary>
        ''' Holds one button per screen. The panel is hidden, not removed, while a screen is open,
        ''' so its buttons survive.
        ''' </summary>
        Private ReadOnly Places As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .Padding = New Padding(12)}
        ''' <summary>
        ''' The screen now shown; it is Nothing while the places are shown.
        ''' </summary>
        Private OpenScreen As Control

        <STAThread>
        Public Shared Sub Main()
            Application.EnableVisualStyles()
            ' My.Forms gives the project's default instance of this window.
            Application.Run(My.Forms.TouchScreenActions)
        End Sub

        Public Sub New()
            Text = My.Application.Info.Title
            ClientSize = New Size(768, 465)
            ' Each click calls the lambda, so a screen is built fresh on every visit and keeps
            ' nothing from the last one.
            AddPlace("Backup mail", Function() New UCBackupMail())
            AddPlace("Touch screen", Function() New UCTouchScreenSettings())
            AddPlace("App Store", Function() New UCTweakAppStore())
            AddPlace("Start screen", Function() New UCTweakStartScreen())
            AddPlace("Modern UI", Function() New UCTweakModernUI())
            AddPlace("Repair", Function() New UCRepair())
            Controls.Add(Places)
            ' The C# screens close themselves through this window.
            App.Services.BackupModule.StoreRegionService = Me
        End Sub

        Private Sub AddPlace(name As String, createScreen As Func(Of Control))
            Dim place As New Button With {.Text = name, .Size = New Size(170, 60)}
            AddHandler place.Click, Sub() ShowScreen(createScreen())
            Places.Controls.Add(place)
        End Sub

        Private Sub ShowScreen(screen As Control)
            OpenScreen = screen
            screen.Dock = DockStyle.Fill
            Places.Visible = False
            Controls.Add(screen)
        End Sub

        Private Sub ShowPlaces()
            ' This needs a screen to be open: with OpenScreen Nothing, the Dispose call below
            ' throws NullReferenceException.
            Controls.Remove(OpenScreen)
            ' Disposing frees the screen's controls; the next click builds a new screen.
            OpenScreen.Dispose()
            OpenScreen = Nothing
            Places.Visible = True
        End Sub

        ''' <summary>
        ''' Each Cancel method, whether it implements the interface or not, just returns the window
        ''' to the places.
        ''' </summary>
        Public Sub CancelBackupMail() Implements App.IStoreRegionService.CancelBackupMail
            ShowPlaces()
        End Sub

        Public Sub CancelTouchScreenSettings() Implements App.IStoreRegionService.CancelTouchScreenSettings
            ShowPlaces()
        End Sub

        Public Sub CancelTweakI() Implements App.IStoreRegionService.CancelTweakI
            ShowPlaces()
        End Sub

        Public Sub CancelTweakII()
            ShowPlaces()
        End Sub

        Public Sub CancelTweakIII()
            ShowPlaces()
        End Sub

        Public Sub CancelRepair() Implements App.IStoreRegionService.CancelRepair
            ShowPlaces()
        End Sub
    End Class
End Namespace
