Imports CYVABEX.RMPLibrary
Imports LibSpacejockWin.Globals

''' <summary>
''' The start program: does the host's part for the reminder library and no more. Its argument
''' is the data folder; the settings are kept in Rmp.ini there. There is no mail server here, so
''' mail goes to the console.
''' </summary>
Module Program
    Private WithEvents Component As clsComponent
    Private SettingsFile As String

    Sub Main(ByVal Args() As String)
        Dim DataFolder As String = Path.GetFullPath(If(Args.Length > 0, Args(0), "."))

        Directory.CreateDirectory(DataFolder)
        SettingsFile = Path.Combine(DataFolder, modRMP2Constants.OPTIONS_FILE)
        cSettings.LoadSettings(SettingsFile)
        Application.EnableVisualStyles()

        Component = New clsComponent
        ' A program, not a plug-in: the Register menu shows and the licence check applies.
        modRMP2Constants.RunningAsExe = True
        Component.EnableMail()
        ' The data folder chosen in Settings, once there is one; Rmp.ini stays in the argument folder.
        Component.Startup(cSettings.sGet("DataPath", DataFolder), True, SettingsFile)
        Component.ShowReminders()
        ' The main window's start-up work runs either way; a silent start leaves it in the tray.
        Component.ShowMain()
        If cSettings.sGet("SilentStart", False) Then Component.HideMain()
        Application.Run()
    End Sub

    Private Sub Component_SaveSettings(ByVal File As String) Handles Component.SaveSettings
        cSettings.SaveSettings(File)
    End Sub

    Private Sub Component_ShutDownRMP() Handles Component.ShutDownRMP
        Component.ShutDown()
        cSettings.SaveSettings(SettingsFile)
        ' ExitThread ends the message loop that Main started.
        Application.ExitThread()
    End Sub

    Private Sub Component_MailEvent(ByVal ToAddr As String, ByVal Subject As String, ByVal MessageText As String) Handles Component.MailEvent
        Console.WriteLine("Mail to " & ToAddr & ": " & Subject & vbNewLine & MessageText)
    End Sub

    Private Sub Component_CheckForUpdate(ByVal SuppressForm As Boolean, ByVal Beta As Boolean) Handles Component.CheckForUpdate
        MsgBox("There is no update service here.")
    End Sub

    Private Sub Component_Closed() Handles Component.Closed
        Console.WriteLine("Main window hidden; the program stays in the tray.")
    End Sub

    Private Sub Component_TodaysEvents(ByVal Todays As Collection) Handles Component.TodaysEvents
        Console.WriteLine("Today's events: " & Todays.Count)
    End Sub

    Private Sub Component_UpcomingEvents(ByVal Upcoming As Collection) Handles Component.UpcomingEvents
        Console.WriteLine("Upcoming events: " & Upcoming.Count)
    End Sub

    Private Sub Component_AllEvents(ByVal AllEvents As Collection) Handles Component.AllEvents
        Console.WriteLine("All events: " & AllEvents.Count)
    End Sub
End Module
