' Wraps a main window and a reminder object in a component that a host drives through method calls
' and hears back from through events. The host calls Startup first, and most other members check
' the shared Initialised flag and do nothing until it is set. ScanEvents walks the personal event
' store and, when the Networked setting is on, the shared store. It sorts events into today,
' upcoming and active collections, hands them back as events, and raises a mail request for each
' of today's personal events that has an address and no mail sent yet. Form actions such as
' rescan, save settings, update check, close and shutdown are relayed to the host as this class's
' own events.
Option Strict Off
Option Explicit On

Imports LibSpacejock.Globals
Imports LibSpacejockWin.Globals
Imports CYVABEX.RMPLibrary.RMPVar
Imports CYVABEX.RMPLibrary.modRMP
Imports CYVABEX.RMPLibrary.modRMP2Constants


Public Class clsComponent

    Private Const Modulename As String = "clsComponent"

    Public Event TestEvent()
    Public Event TodaysEvents(Todays As Collection)
    Public Event UpcomingEvents(Upcoming As Collection)
    Public Event MailEvent(ByVal ToAddr As String, ByVal Subject As String, ByVal MessageText As String)
    Public Event ShutDownRMP()
    Public Event SaveSettings(ByVal SettingsFile As String)
    Public Event Closed()
    Public Event AllEvents(colAllEvents As Collection)
    Public Event CheckForUpdate(ByVal SuppressForm As Boolean, ByVal Beta As Boolean)

    Private Reminder As New clsReminder
    WithEvents fMain As New frmMain

    Sub EnableMail()
        MailAvailable = True
    End Sub

    Sub DisableMail()
        MailAvailable = False
    End Sub

    Public ReadOnly Property SettingsInitialised As Boolean
        Get
            SettingsInitialised = Initialised
        End Get
    End Property

    Public ReadOnly Property DLLVersion As String
        Get
            DLLVersion = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Get
    End Property

    Public ReadOnly Property DLLName As String
        Get
            DLLName = System.Reflection.Assembly.GetExecutingAssembly.GetName.FullName
        End Get
    End Property

    Sub Startup(RuntimePath As String, WithSplash As Boolean, strSettingsFile As String)
        Try
            ' Version and full name are logged before start-up, so they appear even when StartComp
            ' fails; any exception is logged and swallowed, so the caller gets no sign of failure.
            cLog.AddAction("RMP3Dll version: " & DLLVersion)
            cLog.AddAction("RMP3Dll name: " & DLLName)
            StartComp(RuntimePath, WithSplash, strSettingsFile)
        Catch ex As Exception
            cLog.AddAction("Unable to start RMP component.")
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Sub RefreshDates()
        Try
            Reminder.UpdateAllEvents()
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())

        End Try
    End Sub

    Sub ScanEvents()
        On Error GoTo OnErr

        Dim AddEmail As String
        Dim ProgOwner As String
        Dim CDiff As Integer
        Dim TodaysEvents As New Collection
        Dim UpcomingEvents As New Collection
        Dim objEvent As clsEvent
        Dim colAllEvents As New Collection

        If Not Initialised Then Exit Sub

        ProgOwner = cSettings.sGet("Owner", "Single")

        For Each objEvent In DBEvents.AllEvents
            With objEvent
                ' Events flagged ExecFile are left out of every collection and never trigger mail.
                If Not .ExecFile Then
                    ' A past-due event is moved to its next due date before the day difference is
                    ' taken.
                    If .DueDate < TodaysDate() Then .CalcNextDueDate()

                    ' Whole days between the two dates with times dropped; due on the 12th with
                    ' today the 10th gives 2.
                    CDiff = (.DueDate.Date - TodaysDate().Date).Days

                    If CDiff = 0 Then
                        TodaysEvents.Add(objEvent)
                        AddEmail = Trim(.Email)
                        ' Null characters are stripped after trimming, so a field padded with
                        ' nulls counts as empty and sends no mail.
                        AddEmail = Replace(AddEmail, Chr(0), "")

                        If AddEmail <> "" Then
                            If Not .MailSent Then
                                RaiseEvent MailEvent(AddEmail, "RMP Alert - " & .Desc, .Desc)
                                ' Marking the event after raising the request stops later scans
                                ' from asking to mail the same event again.
                                .MailSent = True
                            End If
                        End If
                    End If

                    ' Upcoming means 1 to DaysWarning days away; with DaysWarning 3, CDiff 2 is
                    ' added and CDiff 4 is not, and today's events (CDiff 0) never land here.
                    If (CDiff > 0 And CDiff <= .DaysWarning) Then
                        UpcomingEvents.Add(objEvent)
                    End If

                    ' The all-events collection gets events due today or later that are not marked
                    ' ExpiredEvent.
                    If CDiff >= 0 Then
                        If Not .ExpiredEvent Then
                            colAllEvents.Add(objEvent)
                        End If
                    End If
                End If


            End With
        Next

        If cSettings.sGet("Networked", False) Then
            For Each objEvent In DBShared.AllEvents
                With objEvent
                    ' Only shared events whose owner differs from the Owner setting are added, and
                    ' no mail is raised for any shared event.
                    If Not cText.StringsEqual(.Owner, ProgOwner) Then
                        If .DueDate < TodaysDate() Then .CalcNextDueDate()

                        CDiff = (.DueDate.Date - TodaysDate().Date).Days

                        If CDiff = 0 Then TodaysEvents.Add(objEvent)

                        If (CDiff > 0 And CDiff <= .DaysWarning) Then UpcomingEvents.Add(objEvent)

                        'Keep it simple - disregards the 'lapsed events' stuff
                        'and only adds events which have not been unticked in Main form (colAllEvents)

                        If Not .ExpiredEvent Then colAllEvents.Add(objEvent)
                    End If
                End With
            Next
        End If

        ' Each collection is raised once per scan, even when it is empty.
        RaiseEvent TodaysEvents(TodaysEvents)
        RaiseEvent UpcomingEvents(UpcomingEvents)
        RaiseEvent AllEvents(colAllEvents)
        Exit Sub

' The error is logged and execution continues with the statement after the one that failed, so one
' bad event does not end the scan.
OnErr:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Sub ShowMain()
        On Error GoTo OnErr

        If Not Initialised Then Exit Sub

        If fMain.Visible Then
            fMain.WindowState = FormWindowState.Normal
            fMain.BringToFront()
        Else
            fMain.Show()
            fMain.BringToFront()
        End If

        ' Outside an exe host, the register menu item is hidden and Registered is forced to True.
        If RunningAsExe Then
            fMain.RegisterToolStripMenuItem.Visible = True
        Else
            fMain.RegisterToolStripMenuItem.Visible = False
            Registered = True
        End If

        Exit Sub

OnErr:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Sub HideMain()
        If fMain Is Nothing Then Exit Sub
        fMain.Hide()
        ' DoEvents lets the hide be processed before control returns to the caller.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Sub ShutDown()
        Try
            ' Steps run in order inside one Try, so an exception in Terminate or EndProgram leaves
            ' the tray icon visible.
            Reminder.Terminate()
            EndProgram()
            fMain.NotifyIcon1.Visible = False
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Private Sub fMain_NotifySaveSettings() Handles fMain.NotifySaveSettings
        ' Relays the form's request using the shared SettingsFile value.
        RaiseEvent SaveSettings(SettingsFile)
    End Sub

    Private Sub fMain_ShutDownRMP() Handles fMain.ShutDownRMP
        Try
            RaiseEvent ShutDownRMP()
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Private Sub fMain_Rescan() Handles fMain.Rescan
        ' A rescan from the form raises all three collection events again.
        ScanEvents()
    End Sub

    Private Sub fMain_CheckForUpdate(ByVal Beta As Boolean) Handles fMain.CheckForUpdate
        Try
            ' SuppressForm is always False on this path.
            RaiseEvent CheckForUpdate(False, Beta)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Private Sub fMain_WindowClosed() Handles fMain.WindowClosed
        Try
            RaiseEvent Closed()
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try

    End Sub

    Sub EnableAutoRefresh()
        ' Unlike DisableAutoRefresh, this call has no Try, so a form exception reaches the caller.
        fMain.EnableAutoRefresh()
    End Sub

    Sub DisableAutoRefresh()
        Try
            fMain.DisableAutoRefresh()
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try

    End Sub

    Sub ShowReminders()
        Try
            Reminder.DisplayReminders()
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Sub ShowOnStatus(ToShow As String)
        Try
            fMain.ShowOnStatus(ToShow)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Function EditEvent(IDCode As String, ExpiredEvent As Boolean, OnlySharedUsers As Boolean) As Boolean
        EditEvent = modRMPSubs.EditEvent(IDCode, ExpiredEvent, OnlySharedUsers)
    End Function

    Sub SetRegoDetails(RegSerial As String, RegName As String)
        ' Registration values go into shared module fields first, so the form's CheckReg runs
        ' after they are set.
        modRMP.RegName = RegName
        modRMP.RegSerial = RegSerial
        fMain.CheckReg()
    End Sub


End Class
