Imports System.IO.Compression
Imports LibSpacejockWin.Globals

''' <summary>
''' What a host calls on clsComponent, and what it raises back.
''' </summary>
Public Class ComponentTests
    <Fact>
    Public Sub StartupLoadsEventsForcesSingleOwnerAndZipsTheData()
        OnUI(Sub()
                 ' Loading one event also sets the Owner setting to "Single" and writes a backup
                 ' zip of the data.
                 StartOn(EventXml("000001", "Dentist", Today.AddDays(3)))
                 Assert.Equal("Dentist", DBEvents.ReadEvent("000001").Desc)
                 Assert.Equal("Single", cSettings.sGet("Owner", ""))
                 ' The backup is named by the day-of-week abbreviation of Now inside the
                 ' Autobackups folder. It must contain Events.xml.
                 Using Archive = ZipFile.OpenRead(Path.Combine(DataPath, "Autobackups", Format(Now, "ddd") & " Autobackup.zip"))
                     Assert.Contains(Archive.Entries, Function(Entry) Entry.Name = "Events.xml")
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ScanRaisesTodaysUpcomingAndAllEventsAndMailsOnce()
        OnUI(Sub()
                 ' "In four" falls outside its three-day warning. "Tomorrow unwarned" has no
                 ' warning at all, so neither should count as upcoming.
                 Dim Component = StartOn(EventXml("1", "Today", Today, "<Email>me@example.org</Email>") &
                                         EventXml("2", "In three", Today.AddDays(3), "<DaysWarning>3</DaysWarning>") &
                                         EventXml("3", "In four", Today.AddDays(4), "<DaysWarning>3</DaysWarning>") &
                                         EventXml("4", "Tomorrow unwarned", Today.AddDays(1)))
                 Dim Todays As Collection = Nothing, Upcoming As Collection = Nothing, All As Collection = Nothing
                 Dim Mails As New List(Of String)
                 ' Each handler keeps the collection from the last raise, so the asserts see what
                 ' the second scan produced.
                 AddHandler Component.TodaysEvents, Sub(Events) Todays = Events
                 AddHandler Component.UpcomingEvents, Sub(Events) Upcoming = Events
                 AddHandler Component.AllEvents, Sub(Events) All = Events
                 AddHandler Component.MailEvent, Sub(ToAddr, Subject, Text) Mails.Add(ToAddr & "|" & Subject & "|" & Text)
                 ' Scanning twice shows that the mail for today's event is sent only once, while
                 ' the collections are still raised on every scan.
                 Component.ScanEvents()
                 Component.ScanEvents()
                 Assert.Equal({"Today"}, Todays.Cast(Of clsEvent).Select(Function(E) E.Desc))
                 Assert.Equal({"In three"}, Upcoming.Cast(Of clsEvent).Select(Function(E) E.Desc))
                 Assert.Equal(4, All.Count)
                 ' The mail text is joined as address|subject|body, and the subject is the alert
                 ' prefix plus the description.
                 Assert.Equal({"me@example.org|RMP Alert - Today|Today"}, Mails)
             End Sub)
    End Sub

    <Fact>
    Public Sub RefreshMovesPastEventsOnAndSavesOnlyWhenSomethingChanged()
        OnUI(Sub()
                 ' A period of 7 from a start 10 days ago gives dates of -10, -3 and +4 days. The
                 ' event due 3 days ago should therefore move on to 4 days ahead.
                 Dim Component = StartOn(EventXml("1", "Every week", Today.AddDays(-3), "<Recurring>True</Recurring><RecurrenceType>5</RecurrenceType><Period>7</Period><StartDate>" & Stamp(Today.AddDays(-10)) & "</StartDate>") &
                                         EventXml("2", "Once", Today.AddDays(-1)))
                 ' The past one-off event moves to the expired store and Expired.xml, and it is
                 ' removed from the events file.
                 Component.RefreshDates()
                 Assert.Equal(Today.AddDays(4), DBEvents.ReadEvent("1").DueDate)
                 Assert.Null(DBEvents.ReadEvent("2"))
                 Assert.True(DBExpired.AllEvents.Cast(Of clsEvent).Single().ExpiredEvent)
                 Assert.Contains("<Desc>Once</Desc>", File.ReadAllText(Path.Combine(DataPath, "Expired.xml")))
                 Assert.DoesNotContain("Once", File.ReadAllText(DBFilename))

                 ' With the file deleted and nothing left to move, a second refresh must not write
                 ' the file again.
                 File.Delete(DBFilename)
                 Component.RefreshDates()
                 Assert.False(File.Exists(DBFilename))
             End Sub)
    End Sub

    <Fact>
    Public Sub RemindersListTodayAndComingUpAndPlayTheCustomSound()
        OnUI(Sub()
                 ' "Run backup" is an ExecFile event and is kept out of the reminder text. "Party"
                 ' falls within its five-day warning, so it goes under COMING UP.
                 Dim Component = StartOn(EventXml("1", "Call mum", Today, "<PlayWav>True</PlayWav><WavFile>/tmp/ding.wav</WavFile>") &
                                         EventXml("2", "Run backup", Today, "<ExecFile>True</ExecFile>") &
                                         EventXml("3", "Party", Today.AddDays(2), "<DaysWarning>5</DaysWarning>"))
                 Component.ShowReminders()
                 ' Reminder windows are keyed by heading. ToDictionary would throw if two open
                 ' windows shared a heading.
                 Dim Windows = Application.OpenForms.OfType(Of frmReminder).ToDictionary(Function(Window) Window.Heading)
                 Assert.Contains("Call mum", Windows("TODAY!").lbl_reminder.Text)
                 Assert.DoesNotContain("Run backup", Windows("TODAY!").lbl_reminder.Text)
                 Assert.True(Windows("TODAY!").MakeNoise)
                 Assert.Equal("/tmp/ding.wav", Windows("TODAY!").WavFileName)
                 Assert.Contains("Party", Windows("COMING UP").lbl_reminder.Text)
                 Assert.DoesNotContain("Call mum", Windows("COMING UP").lbl_reminder.Text)

                 ' A key press on the reminder window is expected to hide it.
                 Raise(Windows("TODAY!"), "OnKeyPress", New KeyPressEventArgs("x"c))
                 Assert.False(Windows("TODAY!").Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub AlarmOpensOnceInItsMinuteRunsFilesAndComesBackAtTheChangeOfDay()
        OnUI(Sub()
                 Dim Component = StartOn(EventXml("1", "Meeting", Today, "<AlarmSet>True</AlarmSet>") &
                                         EventXml("2", "Script", Today, "<AlarmSet>True</AlarmSet><ExecFile>True</ExecFile><Filename>/nonexistent/x.sh</Filename>"))
                 Component.ShowMain()
                 Dim Main = MainWindow()
                 ' The alarm times are set on the loaded events after startup, so they fall within
                 ' the current minute when the timer ticks.
                 DBEvents.ReadEvent("1").AlarmTime = Now
                 DBEvents.ReadEvent("2").AlarmTime = Now
                 ' Two ticks in the same minute must add "Meeting" to the alarm window only once.
                 Raise(Main.TimerRefresh, "OnTick", EventArgs.Empty)
                 Raise(Main.TimerRefresh, "OnTick", EventArgs.Empty)
                 Dim Alarm = Application.OpenForms.OfType(Of frmReminder).Single(Function(Window) Window.Heading = "ALARM!")
                 Assert.Equal(1, Split(Alarm.lbl_reminder.Text, "Meeting").Length - 1)
                 ' The Script alarm does not show in the window. Instead the program tries to run
                 ' its file, and the failure is written to the current log.
                 Assert.DoesNotContain("Script", Alarm.lbl_reminder.Text)
                 Assert.Contains("Can't run /nonexistent/x.sh", File.ReadAllText(cLog.CurrentLogFilename))

                 ' Setting the private CurrentDay field to 0 makes the next tick look like a
                 ' change of day. That tick adds the alarm again and shows the TODAY! window.
                 GetType(frmMain).GetField("CurrentDay", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Main, 0)
                 Raise(Main.TimerRefresh, "OnTick", EventArgs.Empty)
                 Assert.Equal(2, Split(Alarm.lbl_reminder.Text, "Meeting").Length - 1)
                 Assert.Contains(Application.OpenForms.OfType(Of frmReminder), Function(Window) Window.Heading = "TODAY!" And Window.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub EditEventByIDSavesOwnEventsAndRefusesAnotherOwners()
        OnUI(Sub()
                 ' "Mine" has no owner, and "Bob's" is owned by bob.
                 Dim Component = StartOn(EventXml("1", "Mine", Today) & EventXml("2", "Bob's", Today, "<Owner>bob</Owner>"))
                 ' EditEvent returns True once the dialog is saved. The handler fills the
                 ' description and presses Save.
                 WithDialogs(Sub() Assert.True(Component.EditEvent("1", False, False)),
                             Sub(Dialog)
                                 DirectCast(Dialog, frmEvent).txtDesc.Text = "Mine, changed"
                                 DirectCast(Dialog, frmEvent).cmdSave.PerformClick()
                             End Sub)
                 Assert.Equal("Mine, changed", DBEvents.ReadEvent("1").Desc)

                 ' With Networked set, ownership is enforced, so editing bob's event is refused
                 ' with a message and returns False.
                 cSettings.sSet("Networked", True)
                 Dim Messages = WithDialogs(Sub() Assert.False(Component.EditEvent("2", False, False)))
                 Assert.Equal({"You're not the owner of this event.  Only bob can edit it"}, Messages)
             End Sub)
    End Sub

    <Fact>
    Public Sub HostCallsReachTheMainWindow()
        OnUI(Sub()
                 Dim Component = StartOn()
                 Component.ShowMain()
                 Dim Main = MainWindow()
                 ' Each host call is checked against the main window's status text, refresh timer,
                 ' title, visibility and tray icon.
                 Component.ShowOnStatus("Checking")
                 Assert.Equal("Checking", Main.tssStatus.Text)
                 Component.DisableAutoRefresh()
                 Assert.False(Main.TimerRefresh.Enabled)
                 Component.EnableAutoRefresh()
                 Assert.True(Main.TimerRefresh.Enabled)
                 ' Even after rego details are passed in, the title is expected to stay
                 ' unregistered.
                 Component.SetRegoDetails("1234-5678", "Ann")
                 Assert.Equal("Reminders (Unregistered Version)", Main.Text)
                 Component.HideMain()
                 Assert.False(Main.Visible)
                 Component.ShutDown()
                 Assert.False(Main.NotifyIcon1.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClosingHidesToTheTrayWhichShowsItAgain()
        OnUI(Sub()
                 Dim Component = StartOn()
                 Dim Closed As Boolean
                 AddHandler Component.Closed, Sub() Closed = True
                 Component.ShowMain()
                 Dim Main = MainWindow()
                 ' A user close hides the window instead of closing it, and the host still
                 ' receives Closed. The tray menu's Show item brings the window back.
                 Raise(Main, "OnFormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
                 Assert.False(Main.Visible)
                 Assert.True(Closed)
                 Main.ShowToolStripMenuItem.PerformClick()
                 Assert.True(Main.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub RegisterKeepsTheLicenceCheckAndAsksTheHostToSave()
        OnUI(Sub()
                 Dim Component = StartOn()
                 Dim SavedTo As String = Nothing
                 AddHandler Component.SaveSettings, Sub(File) SavedTo = File
                 ' The Register menu is expected to be available only after RunningAsExe is set,
                 ' which is why it is set before the window is shown.
                 modRMP2Constants.RunningAsExe = True
                 Component.ShowMain()
                 Dim Main = MainWindow()
                 Assert.True(Main.RegisterToolStripMenuItem.Available)
                 ' Registering with the name "Ann" leaves the program unregistered, but it still
                 ' raises SaveSettings with the settings file path.
                 WithDialogs(Sub() Main.RegisterToolStripMenuItem.PerformClick(), Sub(Dialog) Answer(Dialog, "Ann"))
                 Assert.Equal("Reminders (Unregistered Version)", Main.Text)
                 Assert.False(Registered)
                 Assert.Equal(RMPVar.SettingsFile, SavedTo)
             End Sub)
    End Sub

    <Fact>
    Public Sub UpdateChecksReachTheHost()
        OnUI(Sub()
                 Dim Component = StartOn()
                 Dim Asked As New List(Of String)
                 ' Each request is recorded as Suppress/Beta. The normal check sends False/False,
                 ' and the beta item sends False/True.
                 AddHandler Component.CheckForUpdate, Sub(Suppress, Beta) Asked.Add(Suppress & "/" & Beta)
                 Component.ShowMain()
                 MainWindow().tsmCheckForUpdate.PerformClick()
                 MainWindow().CheckForBetaVersionToolStripMenuItem.PerformClick()
                 Assert.Equal({"False/False", "False/True"}, Asked)
             End Sub)
    End Sub

    <Fact>
    Public Sub QuitSavesTheLayoutClosesRemindersAndTellsTheHost()
        OnUI(Sub()
                 Dim Component = StartOn(EventXml("1", "Today", Today))
                 Dim ShutDown As Boolean
                 AddHandler Component.ShutDownRMP, Sub() ShutDown = True
                 ' Reminders are opened first so Quit has reminder windows to deal with.
                 Component.ShowReminders()
                 Component.ShowMain()
                 ' Quit raises ShutDownRMP and stores the window layout and list columns as
                 ' non-empty settings. The ShutDown call that follows leaves no reminder window
                 ' visible.
                 MainWindow().QuitToolStripMenuItem.PerformClick()
                 Assert.True(ShutDown)
                 Assert.NotEqual("", cSettings.sGet("Main3Window", ""))
                 Assert.NotEqual("", cSettings.sGet("ListMainColumns", ""))
                 Component.ShutDown()
                 Assert.DoesNotContain(Application.OpenForms.OfType(Of frmReminder), Function(Window) Window.Visible)
             End Sub)
    End Sub
End Class
