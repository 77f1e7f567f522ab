' Keeps the event database current and raises the reminder windows for it. UpdateAllEvents moves
' recurring events past their due date and moves one-off expired events into the expired database.
' DisplayReminders runs it first, then fills one window with events inside their warning period
' and another with today's events. DisplayAlarms is called repeatedly and fires each alarm whose
' time matches the current minute, showing reminders and running file events. Terminate stops and
' drops all three windows.
Option Strict Off
Option Explicit On

Imports LibSpacejock.SJFile
Imports LibSpacejockWin.Globals.modGlobals

Friend Class clsReminder
    Private Const Modulename As String = "clsReminder"
    ''' <summary>
    ''' The today and coming-up windows are built anew on each DisplayReminders call. The alarm
    ''' window is built once and reused until Terminate clears it.
    ''' </summary>
    Private fReminderToday As frmReminder
    Private fReminderComingUp As frmReminder
    Private fReminderTimedAlarm As frmReminder

    Public Sub UpdateAllEvents()
        Dim AnyExpired As Boolean, AnyUpdated As Boolean
        Dim X As Integer

        On Error GoTo ErrorHandler

        If DBEvents Is Nothing Then Exit Sub

        ' Walks from the last item down to 1, so Remove(X) only shifts items that were already
        ' visited.
        For X = DBEvents.AllEvents.Count To 1 Step -1
            Dim EventObject As clsEvent = DBEvents.AllEvents(X)
            With EventObject
                If Expired(.DueDate, Nothing) Then
                    If .Recurring Then
                        'calculate next due date and update
                        cLog.AddAction("Expired event updated to next occurence: " & .DueDate & " " & .Desc)
                        .CalcNextDueDate()
                        AnyUpdated = True
                    Else
                        'move event to expired database
                        cLog.AddAction("Event moved to Expired database: " & .DueDate & " " & .Desc)
                        ' EventObject still holds the removed event, so the same object is flagged
                        ' and stored in the expired database.
                        Call DBEvents.AllEvents.Remove(X)
                        .ExpiredEvent = True
                        DBExpired.StoreRecord(EventObject, True)
                        AnyExpired = True
                    End If
                End If
            End With
        Next X

        ' Both databases are written only when at least one event changed.
        If AnyUpdated Or AnyExpired Then
            Call SaveDatabase()
            DBExpired.SaveDB()
        End If

        Exit Sub

ErrorHandler:
        ' Errors are logged and execution resumes at the next statement, so one failing event does
        ' not end the loop.
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Sub

    Public Sub DisplayReminders()
        '-------------------------------------------------------------------------------------------
        'display 2 reminder screens - today's events
        '                           - coming up events (set to warn n days before due date
        '-------------------------------------------------------------------------------------------
        Dim DateDif As Integer
        Dim SomethingToShow As Boolean
        Dim EventObject As clsEvent

        On Error GoTo ErrorHandler

        ' Runs first so that expired one-off events are gone and recurring ones carry their next
        ' due date before the lists are built.
        UpdateAllEvents()

        fReminderToday = New frmReminder
        fReminderComingUp = New frmReminder

        fReminderToday.ClearList()
        fReminderComingUp.ClearList()

        '1. Events coming up in future
        SomethingToShow = False
        For Each EventObject In DBEvents.AllEvents
            ' Whole-day difference that ignores time of day. An event due in 3 days with
            ' DaysWarning 5 gives 3 and is listed; with DaysWarning 2 it is not. Today and past
            ' dates give 0 or less and are excluded.
            DateDif = (EventObject.DueDate.Date - TodaysDate.Date).Days
            If DateDif > 0 And DateDif <= EventObject.DaysWarning Then
                fReminderComingUp.AddToList(EventObject)
                SomethingToShow = True
            End If
        Next

        If SomethingToShow Then
            cLog.AddAction("Showing upcoming reminders")
            fReminderComingUp.Heading = "COMING UP"
            fReminderComingUp.ActivateTimer()
        End If

        '2. Events for today
        SomethingToShow = False
        ' MakeNoise turns True if any listed event plays a wav. The wav of the last such event
        ' with a non-empty file name wins.
        fReminderToday.WavFileName = ""
        fReminderToday.MakeNoise = False
        'add only non-hidden events to today

        For Each EventObject In DBEvents.AllEvents
            If EventObject.DueDate.Date.Equals(TodaysDate.Date) Then
                If (Not EventObject.ExecFile) Then
                    fReminderToday.AddToList(EventObject)
                    If EventObject.PlayWav Then
                        fReminderToday.MakeNoise = True
                        If EventObject.WavFile <> "" Then fReminderToday.WavFileName = EventObject.WavFile
                    End If
                    SomethingToShow = True
                End If
            End If
        Next

        If SomethingToShow Then
            cLog.AddAction("Showing today's reminders")
            fReminderToday.Heading = "TODAY!"
            fReminderToday.ActivateTimer()
        End If

        System.Windows.Forms.Application.DoEvents()

        Exit Sub

ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Sub

    Public Sub DisplayAlarms(ByRef Events As clsDbXml)

        Dim EventObject As clsEvent
        Dim FilesToRun As New Collection
        Dim AnyAlarmToday As Boolean
        Dim NowTime As String

        On Error GoTo ErrorHandler

        If fReminderTimedAlarm Is Nothing Then fReminderTimedAlarm = New frmReminder
        ' Alarms match to the minute. An alarm at 07:30 fires on a call at 07:30:59 but not on one
        ' at 07:31.
        NowTime = Format(Now(), "HH:mm")
        AnyAlarmToday = False

        For Each EventObject In Events.AllEvents
            If EventObject.DueDate.Date = TodaysDate.Date Then
                If EventObject.AlarmSet Then
                    If Not EventObject.AlarmSounded Then
                        If Format(EventObject.AlarmTime, "HH:mm") = NowTime Then
                            If Not EventObject.ExecFile Then
                                'a reminder event or a non-hidden file to run
                                fReminderTimedAlarm.AddToList(EventObject)
                                AnyAlarmToday = True
                            Else
                                FilesToRun.Add(EventObject)
                            End If
                            ' Both kinds of event are marked, so further calls within the same
                            ' minute do not fire them again.
                            EventObject.AlarmSounded = True
                        End If
                    End If
                End If
            End If
        Next

        ' Files run only after the scan. Each path is trimmed, and a missing file is only logged.
        For Each EventObject In FilesToRun
            If cFile.FileExists(Trim(EventObject.Filename)) Then
                cFile.RunFile(Trim(EventObject.Filename))
            Else
                cLog.AddAction("Can't run " & Trim(EventObject.Filename) & " - file not found")
            End If
        Next

        ' The window opens only when a reminder alarm fired; alarms that only run files show
        ' nothing.
        If AnyAlarmToday Then
            fReminderTimedAlarm.Heading = "ALARM!"
            fReminderTimedAlarm.MakeNoise = True
            fReminderTimedAlarm.Show()
            fReminderTimedAlarm.BringToFront()
            fReminderTimedAlarm.ActivateTimer()
        End If

        Exit Sub

ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Sub

    Public Sub Terminate()
        ' Each window gets its own Try, so a failure on one does not skip the others. The cleared
        ' reference makes DisplayAlarms build a fresh alarm window.
        Try
            If Not fReminderComingUp Is Nothing Then
                fReminderComingUp.Hide()
                fReminderComingUp.StopTimer()
                fReminderComingUp = Nothing
            End If
        Catch ex As Exception

        End Try

        Try
            If Not fReminderToday Is Nothing Then
                fReminderToday.Hide()
                fReminderToday.StopTimer()
                fReminderToday = Nothing
            End If
        Catch ex As Exception

        End Try

        Try
            If Not fReminderTimedAlarm Is Nothing Then
                fReminderTimedAlarm.Hide()
                fReminderTimedAlarm.StopTimer()
                fReminderTimedAlarm = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
