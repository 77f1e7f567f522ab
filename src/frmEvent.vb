Imports LibSpacejockWin
Imports LibSpacejockWin.Globals

''' <summary>
''' Add/edit dialog for one event. The caller sets EventData and Editing before showing it. The form
''' hides itself, and SaveData then says whether EventData was filled from the form.
''' </summary>
Friend Class frmEvent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The designer uses this as the form's Name.
    ''' </summary>
    Const Modulename As String = "frmEvent"

    Public EventData As New clsEvent 'Contains the event data.  Set values from the form here
    Public SaveData As Boolean 'If this is true, we are saving data changes, so the form validates the fields
    Public Editing As Boolean 'True if we are editing an existing event, otherwise false to add new event
    Dim chkDay() As CheckBox

    Public Sub New()
        InitializeComponent()
        ' This runs after InitializeComponent because the checkbox fields are Nothing before it.
        ' The array starts on Monday, so chkDay(i - 1) maps to bit 2^i: Monday is 2, Sunday is
        ' 128, and bit 0 is never used. Both the save loop and the load loop depend on this order.
        chkDay = New CheckBox() {_chkDay_1, _chkDay_2, _chkDay_3, _chkDay_4, _chkDay_5, _chkDay_6, _chkDay_7}
    End Sub

    Private Sub chkEmailTo_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles chkEmailTo.CheckStateChanged
        'called when you click the checkbox to send an email with notification
        If chkEmailTo.Checked Then
            'sending email is checked
            If txtEmailAlert.Text = "" Then
                ' This only fills an empty box, so an address already typed is kept.
                ' CopyFormToData saves the default again on each save with an address.
                txtEmailAlert.Text = cSettings.sGet("DefaultEmail", "")
            End If
        End If
    End Sub

    Private Sub chkMakeNoise_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles chkMakeNoise.CheckStateChanged
        'called when you check/uncheck the 'use custom sound' checkbox, so we want to update the custom sound file that gets played from the form, based on eventdata

        On Error GoTo errHandler
        If chkMakeNoise.Checked Then
            lblWavFile.Text = EventData.WavFile

            ' A blank sound falls back to DefaultWavFile.
            If Trim(lblWavFile.Text) = "" Then lblWavFile.Text = DefaultWavFile()
        Else
            lblWavFile.Text = ""
        End If

        Exit Sub

errHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)

        Resume Next
    End Sub

    Private Sub chkRunFile_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles chkRunFile.CheckStateChanged
        'called when you check/uncheck the 'run file' checkbox.  Lets show/hide the run file select button

        SetupRelatedItems()
    End Sub

    Private Sub chkShared_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles chkShared.CheckStateChanged
        If chkShared.Checked Then
            If cSettings.sGet("Networked", False) Then
                ' Specific users can only be chosen when the Networked setting is on.
                chkSpecificShare.Visible = True
            End If
        Else
            chkSpecificShare.Visible = False
            ' Unticking also hides lstUsers through the chkSpecificShare handler.
            chkSpecificShare.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    Private Sub chkSpecificShare_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles chkSpecificShare.CheckStateChanged
        'show selected users on the listbox
        lstUsers.Visible = chkSpecificShare.Checked
    End Sub

    Private Sub chkTimed_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles chkTimed.CheckStateChanged
        'called when you check/uncheck the event time box, so we update the time and minutes warning boxes

        SetupRelatedItems()
        UpdateAlarmAdvice()
    End Sub

    Private Sub cmdAbort_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdAbort.Click
        'clicked the 'no more changes' button
        SaveData = False
        ' The form is hidden, not closed, so it and EventData are still there for the caller to
        ' read.
        Me.Hide()
        ' Ending the dialog this way also re-enables the windows it disabled, which Mono
        ' leaves off after a hide alone.
        Me.DialogResult = DialogResult.Cancel
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub cmdPickFile_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdPickFile.Click
        'clicked the select file button
        On Error GoTo errHand

        lblExecFile.Text = cFileSel.GetFile(cFile.PathOnly(lblExecFile.Text))
        Exit Sub

errHand:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)

        Resume Next
    End Sub

    Private Sub cmdPickWav_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdPickWav.Click
        'clicked the select wav file to play button
        On Error GoTo errHand

        lblWavFile.Text = cFileSel.GetFile(cFile.PathOnly(lblWavFile.Text))
        If lblWavFile.Text = "" Then lblWavFile.Text = DefaultWavFile()
        chkMakeNoise.CheckState = System.Windows.Forms.CheckState.Checked

        ' A picked path that does not exist is replaced by the default.
        If Not cFile.FileExists(lblWavFile.Text) Then lblWavFile.Text = DefaultWavFile()

        Exit Sub

errHand:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)

        Resume Next
    End Sub

    Private Sub cmdSave_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdSave.Click
        'clicked the save button

        If CopyFormToData() Then
            cLog.AddAction("Event saved")
            SaveData = True
            'Finish up, we don't need to show this form anymore
            Me.Hide()
            Me.DialogResult = DialogResult.OK
            System.Windows.Forms.Application.DoEvents()
        Else
            cLog.AddAction("Error saving data!")
        End If
    End Sub

    Private Sub frmEvent_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        'form initialised
        On Error GoTo errHand

        Me.Icon = My.Resources.RMP_Main_ICO
        If MailAvailable Then
            txtEmailAlert.Enabled = True
            txtEmailAlert.Visible = True
            chkEmailTo.Visible = True
        Else
            txtEmailAlert.Enabled = False
            txtEmailAlert.Visible = False
            chkEmailTo.Visible = False
        End If

        lblWeeklyStartDate.Text = cDateSubs.DateFormatString()
        lblMonthlyStartDate.Text = cDateSubs.DateFormatString()

        ' These names follow the current culture, while lstMonths below uses fixed English names.
        ' Month(Now) - 1 preselects the current month.
        Dim intYear As Integer = Year(Now)
        Dim i As Integer
        For i = 1 To 12
            Dim strName As String = Format(DateSerial(intYear, i, 1), "MMMM")
            lstMonthNames.Items.Add(strName)
        Next i
        lstMonthNames.Items.Add("Every Month")

        lstMonthNames.SelectedIndex = (Month(Now) - 1)
        txtDayOfMonth.Text = Now.Day


        lstDayNumber.Items.Add("1st")
        lstDayNumber.Items.Add("2nd")
        lstDayNumber.Items.Add("3rd")
        lstDayNumber.Items.Add("4th")
        lstDayNumber.Items.Add("Last")
        lstDayNumber.SelectedIndex = 0

        lstDayName.Items.Add("Sunday")
        lstDayName.Items.Add("Monday")
        lstDayName.Items.Add("Tuesday")
        lstDayName.Items.Add("Wednesday")
        lstDayName.Items.Add("Thursday")
        lstDayName.Items.Add("Friday")
        lstDayName.Items.Add("Saturday")
        lstDayName.SelectedIndex = 0

        lstMonths.Items.Add("Every Month")
        lstMonths.Items.Add("January")
        lstMonths.Items.Add("February")
        lstMonths.Items.Add("March")
        lstMonths.Items.Add("April")
        lstMonths.Items.Add("May")
        lstMonths.Items.Add("June")
        lstMonths.Items.Add("July")
        lstMonths.Items.Add("August")
        lstMonths.Items.Add("September")
        lstMonths.Items.Add("October")
        lstMonths.Items.Add("November")
        lstMonths.Items.Add("December")
        lstMonths.SelectedIndex = 0


        For i = FirstCat To LastCat
            cmbCategories.Items.Add(Categories(i))
        Next i

        ' Index 1 holds Categories(2), the default for a new event.
        cmbCategories.SelectedIndex = 1

        'Wave file
        lblWavFile.Text = ""
        chkMakeNoise.CheckState = System.Windows.Forms.CheckState.Unchecked

        'read shared.ini and get the users on the shared datapath
        Dim strSharedFilename As String = ""
        Dim strSharedIniPath As String
        ' DataPath is used when no shared path is set.
        strSharedIniPath = cFile.AddSlashIfMissing(cSettings.sGet("SharedDatapath", DataPath)) & "RMPShared.ini"

        If cSettings.sGet("Networked", False) Then
            cFile.ReadTextFile(strSharedIniPath, strSharedFilename, True)
            FillUserList(strSharedFilename, lstUsers, False)

            tabSharing.Enabled = True
            chkShared.Visible = True
            lblSharingDisabled.Visible = False
        Else
            tabSharing.Enabled = False
            chkShared.Visible = False
            lblSharingDisabled.Visible = True
        End If

        'Setup form
        If Editing Then
            ' The caller must set Editing and EventData before the form loads.
            CopyDataToForm()
        End If

        ' Setting a CheckState to its current value raises no event. On a new event with every box
        ' unticked, only this call hides the time, warning and run-file controls. It runs after
        ' CopyDataToForm so it sees the loaded states.
        SetupRelatedItems()

        ' This uses the same key as StoreWindowSettings in FormClosing.
        cSettingsW.ReadWindowSettings("RmpEvent", Me, True)

        Exit Sub
errHand:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
    End Sub

    Private Sub frmEvent_FormClosing(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cSettingsW.StoreWindowSettings("RmpEvent", Me)
        ' Closing from the title bar counts as cancel, whatever SaveData held before. Save and
        ' Cancel hide the form first, and the closing that follows (Mono raises one) keeps SaveData.
        If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing And Me.Visible Then
            SaveData = False
        End If

    End Sub

    Private Function CopyFormToData() As Boolean
        'JOB:  Copy form data into eventdata, validating where there is a risk of invalid data entry
        'PARAMETERS: None
        'RETURNS:  True if successful, otherwise False

        On Error GoTo errHand
        Dim i As Integer

        ' Every Exit Function before the end returns False, and cmdSave_Click then keeps the
        ' dialog open.
        CopyFormToData = False

        If Not chkMakeNoise.Checked Then lblWavFile.Text = ""


        'check data entry on the time and minute fields, if we are using them
        If chkTimed.Checked Then
            txtTime.Text = Replace(txtTime.Text, ";", ":") 'trap common users who assume ; instead of :
            txtTime.Text = Trim(txtTime.Text)
            ' The time must be exactly five characters long with the colon third. "9:30" is
            ' refused and "09:30" is accepted.
            If InStr(txtTime.Text, ":") = 0 Or Not Len(txtTime.Text) = 5 Then
                'must have a colon
                MsgBox("Please specify a time in the range of 00:00 to 23:59")
                Exit Function
            End If

            If InStr(txtTime.Text, ":") <> 3 Then
                'colon in wrong place
                MsgBox("Please specify a time in the range of 00:00 to 23:59")
                Exit Function
            End If

            ' Val returns 0 for text that is not a number, so the designer placeholder "HH:mm"
            ' passes these range checks.
            If Val(Microsoft.VisualBasic.Right(txtTime.Text, 2)) < 0 Or Val(Microsoft.VisualBasic.Right(txtTime.Text, 2)) > 59 Then
                'invalid minutes
                MsgBox("Please specify a time in the range of 00:00 to 23:59")
                Exit Function
            End If

            If Val(Microsoft.VisualBasic.Left(txtTime.Text, 2)) < 0 Or Val(Microsoft.VisualBasic.Left(txtTime.Text, 2)) > 23 Then
                'invalid hours
                MsgBox("Please specify a time in the range of 00:00 to 23:59")
                Exit Function
            End If

            ' An empty minutes box counts as no warning before the limit check.
            If Len(txtMinutesWarning.Text) = 0 Then txtMinutesWarning.Text = "0"

            ' MaxLength 2 caps typing at 99, so this check is what holds the upper limit at 60.
            If Val(txtMinutesWarning.Text) > 60 Then
                'too many minutes
                MsgBox("Maximum warning is 60 minutes")
                Exit Function
            End If
        End If

        EventData.Desc = txtDesc.Text

        ' Blank warning boxes are stored as 0.
        If Trim(txtMinutesWarning.Text) = "" Then txtMinutesWarning.Text = "0"
        If Trim(txtDaysWarning.Text) = "" Then txtDaysWarning.Text = "0"

        'Start naturally from normal event or shared event
        If chkShared.Checked Then
            If chkSpecificShare.Checked Then
                'user selected from listbox
                EventData.ShareNames = ""
                Dim j As Integer
                For j = 0 To lstUsers.Items.Count - 1
                    ' Each ticked name is followed by vbNewLine, so the list always ends with a
                    ' newline. TickUsers splits on the same separator, which leaves an empty last
                    ' element.
                    If lstUsers.GetItemChecked(j) Then EventData.ShareNames = EventData.ShareNames & lstUsers.Items.Item(j).ToString & vbNewLine
                Next
                EventData.ShareWithSpecific = True
            Else
                'everyone can see this shared event
                EventData.ShareNames = ""
                EventData.ShareWithSpecific = False
            End If

            EventData.SharedEvent = True
        Else
            'not shared so clear details
            EventData.SharedEvent = False
            EventData.ShareNames = ""
            EventData.ShareWithSpecific = False
        End If


        If chkEmailTo.Checked Then
            'add email notification
            EventData.Email = txtEmailAlert.Text
            If txtEmailAlert.Text <> "" Then
                cSettings.sSet("DefaultEmail", txtEmailAlert.Text)
            End If
        Else
            EventData.Email = ""
        End If
        'insert current date user settings
        EventData.Owner = cSettings.sGet("Owner", "Not Set")

        'set alarm
        If chkTimed.Checked Then
            EventData.DueTime = TimeValue(txtTime.Text)
            EventData.MinutesWarning = txtMinutesWarning.Text
            ' For example, a DueTime of 08:10 with 30 minutes warning gives an AlarmTime of 07:40,
            ' and 00:10 gives 23:40: the time of day wraps past midnight.
            EventData.AlarmTime = Date.MinValue.AddMinutes((EventData.DueTime.TimeOfDay.TotalMinutes - EventData.MinutesWarning + 1440) Mod 1440)
            EventData.AlarmSet = True
        Else
            EventData.AlarmSet = False
        End If

        If chkMakeNoise.Checked Then
            'make a sound
            If Not cFile.FileExists(lblWavFile.Text) Then lblWavFile.Text = DefaultWavFile()
            ' A missing file was swapped for DefaultWavFile just above, so WavFile holds either an
            ' existing file or the default.
            EventData.WavFile = lblWavFile.Text 'wav file name
            EventData.PlayWav = True
        Else
            EventData.PlayWav = False
            EventData.WavFile = ""
        End If

        'select whether recurring
        If optRepeat.Checked Then
            EventData.Recurring = True
        Else
            EventData.Recurring = False
        End If

        'run a file from the event alarm
        If chkRunFile.Checked Then
            EventData.ExecFile = True
            EventData.Filename = lblExecFile.Text
        Else
            EventData.ExecFile = False
        End If


        ' The selected tab index is stored as the recurrence type and compared with
        ' eRecurrenceType below. CopyDataToForm also selects the tab from that value, so the tabs
        ' of TabControl1 must stay in the order of that enum.
        EventData.RecurrenceType = TabControl1.SelectedIndex

        EventData.DaysWarning = txtDaysWarning.Text
        EventData.LastsDays = txtLastsDays.Text
        'Hardcoded assume everything starts today
        EventData.StartDate = Now

        ' Categories are numbered 1 to 20, one above the list index.
        EventData.Category = cmbCategories.SelectedIndex + 1

        'other data fields are set depending on the recurring type

        Select Case EventData.RecurrenceType
            Case eRecurrenceType.NormalMonthly
                If Not IsNumeric(txtDayOfMonth.Text) Then
                    MsgBox("Please enter a valid day of the month")
                    Exit Function
                End If

                EventData.DayOfMonth = txtDayOfMonth.Text
                ' lstMonthNames lists the twelve months and then "Every Month". January is stored
                ' as 1 and "Every Month" as eMonthNumbers.Any.
                EventData.MonthNumber = lstMonthNames.SelectedIndex + 1
                If EventData.MonthNumber = 13 Then EventData.MonthNumber = eMonthNumbers.Any

            Case eRecurrenceType.Daily
                Dim daytickbin As Integer
                daytickbin = 0 'set each bit for a daynumber later
                For i = 1 To 7
                    ' For example, ticking Monday and Friday gives 2 Or 32 = 34. With no box
                    ' ticked the value stays 0, which is rejected below.
                    If chkDay(i - 1).Checked Then daytickbin = daytickbin Or 2 ^ i

                Next
                If daytickbin = 0 Then
                    MsgBox("Please tick at least one day of the week")
                    Exit Function
                End If
                EventData.WeekDays = daytickbin

            Case eRecurrenceType.RecurringMonthly
                If Not IsDate(lblMonthlyStartDate.Text) Then
                    MsgBox("Please enter a valid starting date")
                    Exit Function
                End If
                If Not IsNumeric(txtMonthlyPeriod.Text) Then
                    MsgBox("Please enter a number in the repeat box")
                    Exit Function
                End If
                ' This replaces the start date of today set above, for the three period types.
                EventData.StartDate = DateValue(lblMonthlyStartDate.Text)
                EventData.Period = txtMonthlyPeriod.Text

            Case eRecurrenceType.RecurringWeekly
                If Not IsDate(lblWeeklyStartDate.Text) Then
                    MsgBox("Please enter a valid starting date")
                    Exit Function
                End If
                If Not IsNumeric(txtWeeklyPeriod.Text) Then
                    MsgBox("Please enter a number in the repeat box")
                    Exit Function
                End If
                EventData.StartDate = DateValue(lblWeeklyStartDate.Text)
                EventData.Period = txtWeeklyPeriod.Text

            Case eRecurrenceType.RecurringDaily
                If Not IsDate(lblDailyStartDate.Text) Then
                    MsgBox("Please enter a valid starting date")
                    Exit Function
                End If
                If Not IsNumeric(txtDailyPeriod.Text) Then
                    MsgBox("Please enter a number in the repeat box")
                    Exit Function
                End If
                EventData.StartDate = DateValue(lblDailyStartDate.Text)
                EventData.Period = txtDailyPeriod.Text

            Case eRecurrenceType.SpecialMonthly
                ' lstDayNumber has five entries, so 5 stands for "Last".
                EventData.Daynumber = lstDayNumber.SelectedIndex + 1 '1st to 5th
                ' lstDayName starts on Sunday, but chkDay starts on Monday.
                EventData.DayOfWeek = lstDayName.SelectedIndex + 1 '1=Sunday
                ' lstMonths has "Every Month" at index 0, so the index is stored unchanged: 0
                ' means every month, 1 is January and 12 is December. CopyDataToForm reads it back
                ' without an offset.
                EventData.MonthNumber = lstMonths.SelectedIndex
        End Select

        CopyFormToData = True

        Exit Function
' Unlike the other handlers in this form, this one has no Resume, so any run-time error ends the
' function with False. Errors 5 and 13 are treated as a time that could not be converted.
errHand:
        If Err.Number = 5 Or Err.Number = 13 Then
            'can't convert time
            If chkTimed.Checked Then
                MsgBox("Time field " & txtTime.Text & " is not valid, please correct")
            Else
                MsgBox(Err.Description)
            End If
        Else
            MsgBox("An error occurred.  Please check the data fields.")
        End If

    End Function

    Private Sub CopyDataToForm()
        'Job: Copy data from EventData into form objects
        'Parameters:None

        On Error GoTo errHand

        txtDesc.Text = EventData.Desc

        If Trim(EventData.Email) <> "" Then
            chkEmailTo.CheckState = System.Windows.Forms.CheckState.Checked
            txtEmailAlert.Text = EventData.Email
        Else
            chkEmailTo.CheckState = System.Windows.Forms.CheckState.Unchecked
            txtEmailAlert.Text = ""
        End If

        If EventData.ShareWithSpecific Then
            'tick off the users
            TickUsers(EventData.ShareNames)
            chkSpecificShare.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            UntickUsers()
            chkSpecificShare.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If


        If EventData.AlarmSet Then
            chkTimed.CheckState = System.Windows.Forms.CheckState.Checked
            txtTime.Text = Format(EventData.DueTime, "HH:mm")
            txtMinutesWarning.Text = EventData.MinutesWarning
        End If

        If EventData.ExecFile Then
            chkRunFile.CheckState = System.Windows.Forms.CheckState.Checked
            lblExecFile.Text = EventData.Filename
        Else
            chkRunFile.CheckState = System.Windows.Forms.CheckState.Unchecked
            lblExecFile.Text = ""
        End If
        ' The duration is shown as at least 1 day.
        If EventData.LastsDays <= 0 Then
            txtLastsDays.Text = "1"
        Else
            txtLastsDays.Text = EventData.LastsDays
        End If

        If EventData.Recurring Then
            optRepeat.Checked = True
        Else
            optShowOnce.Checked = True
        End If

        If EventData.PlayWav Then
            chkMakeNoise.CheckState = System.Windows.Forms.CheckState.Checked
            lblWavFile.Text = EventData.WavFile
        Else
            chkMakeNoise.CheckState = System.Windows.Forms.CheckState.Unchecked
            lblWavFile.Text = ""
        End If

        If EventData.SharedEvent Then
            chkShared.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkShared.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' A Category of 0 gives index -1, which clears the selection. A number above 20 raises,
        ' and Resume Next goes on with the following line.
        cmbCategories.SelectedIndex = EventData.Category - 1
        TabControl1.SelectedIndex = EventData.RecurrenceType
        txtDaysWarning.Text = EventData.DaysWarning

        'other data fields are set depending on the recurring type
        Select Case EventData.RecurrenceType
            Case eRecurrenceType.NormalMonthly
                txtDayOfMonth.Text = EventData.DayOfMonth
                lstMonthNames.SelectedIndex = EventData.MonthNumber - 1
                If EventData.MonthNumber = eMonthNumbers.Any Then lstMonthNames.SelectedIndex = 12

            Case eRecurrenceType.Daily
                Dim i As Integer
                Dim daytickbin As Integer
                daytickbin = EventData.WeekDays
                For i = 1 To 7
                    ' This only sets ticks and never clears them, so it relies on every day box
                    ' starting unticked.
                    If (daytickbin And 2 ^ i) Then chkDay(i - 1).CheckState = System.Windows.Forms.CheckState.Checked
                Next

            Case eRecurrenceType.RecurringMonthly, eRecurrenceType.RecurringWeekly, eRecurrenceType.RecurringDaily

                ' All three period tabs get the same start date and period, because only the
                ' selected tab is read back on save.
                lblMonthlyStartDate.Text = cDateSubs.ShortFormatDate(EventData.StartDate)
                txtMonthlyPeriod.Text = EventData.Period
                lblWeeklyStartDate.Text = cDateSubs.ShortFormatDate(EventData.StartDate)
                txtWeeklyPeriod.Text = EventData.Period
                lblDailyStartDate.Text = cDateSubs.ShortFormatDate(EventData.StartDate)
                txtDailyPeriod.Text = EventData.Period


            Case eRecurrenceType.SpecialMonthly
                lstDayNumber.SelectedIndex = EventData.Daynumber - 1
                lstDayName.SelectedIndex = EventData.DayOfWeek - 1
                lstMonths.SelectedIndex = EventData.MonthNumber
        End Select

        Exit Sub
errHand:

        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)

        Resume Next
    End Sub

    Private Sub SetupRelatedItems()

        'JOB:  Show control objects based on what checkboxes the user has ticked

        'PARAMETERS: None
        'RETURNS:  Nothing

        'Called:  When you check/uncheck these checkboxes: 
        'chkTimed
        '    chkFrequency
        '    chkMakeNoise
        '    chkRunFile
        '    chkEmailTo
        '    optShowOnce
        On Error GoTo errHand
        If chkTimed.Checked Then
            txtMinutesWarning.Visible = True
            txtTime.Visible = True
            lblEventTime.Visible = True
            lblMinWarning.Visible = True
        Else
            txtMinutesWarning.Visible = False
            txtTime.Visible = False
            lblEventTime.Visible = False
            lblMinWarning.Visible = False
        End If

        'MakeNoise isn't touched by this sub (now)
        If chkRunFile.Checked Then
            cmdPickFile.Visible = True
            lblExecFile.Visible = True
        Else
            cmdPickFile.Visible = False
            chkFrequency.Visible = False
            txtFrequency.Visible = False
            lblExecFile.Visible = False
            lblMinutes.Visible = False
        End If


        Exit Sub
errHand:

        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)

        Resume Next
    End Sub

    Private Sub lblStartDate_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles lblMonthlyStartDate.Click, lblWeeklyStartDate.Click, lblDailyStartDate.Click
        'Called to select the start date from the datepicker
        Dim lblStartDate As System.Windows.Forms.Label = eventSender
        Dim dtStart As Date
        Dim dtNew As Date

        Try

            ' When the label text is not a date, the picker starts at today.
            If Not IsDate(eventSender.text) Then
                dtStart = Now.Date
            Else
                dtStart = DateValue(eventSender.Text)
            End If

            dtNew = cGetDate.GetDate("Enter start date for this event", dtStart)

            If dtNew <> Date.FromOADate(0) Then
                'User hasn't clicked cancel
                lblStartDate.Text = cDateSubs.ShortFormatDate(dtNew)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
        End Try

    End Sub

    Private Sub txtMinutesWarning_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtMinutesWarning.TextChanged
        UpdateAlarmAdvice()
    End Sub

    Private Sub txtTime_Click(sender As System.Object, e As System.EventArgs) Handles txtTime.Click
        'Called to chage the txttime textbox value, using the kronometer-style get time tool
        Dim clsInput As clsGetTime = New clsGetTime()
        Dim dtNew As DateTime

        ' Only the designer placeholder contains an H. A picked time is always written back as
        ' digits formatted "HH:mm".
        If txtTime.Text.Contains("H") Then
            'we are setting time now, so use time now
            dtNew = clsInput.GetTime(Now, False, "Enter the event time")
        Else
            'we already set time earlier, so go back tdo the time specifed in txtTime
            dtNew = clsInput.GetTime(TimeValue(txtTime.Text), False, "Enter the event time")
        End If

        ' Date.FromOADate(0) is what the picker returns on cancel, and in that case the box keeps
        ' its old text.
        If dtNew <> Date.FromOADate(0) Then
            'user clicked ok on an updated time
            txtTime.Text = Format(dtNew, "HH:mm")
        End If

        ' Clears the selection so the read-only box is not left highlighted.
        txtTime.Select(0, 0)
    End Sub

    Private Sub txtTime_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtTime.TextChanged
        UpdateAlarmAdvice()
    End Sub

    Private Sub UpdateAlarmAdvice()
        'JOB:  Display under txtTime the time the alarm will actually sound
        On Error GoTo errHand

        If Not chkTimed.Checked Then lblAlarmAdvice.Text = "" : Exit Sub

        Dim dtAlarmTime As Date

        ' This is the same subtraction as the saved AlarmTime, done on OLE Automation dates: 08:10
        ' with 30 minutes warning shows 07:40. One day is added so that 00:10 shows the previous
        ' evening's 23:40. While txtTime still holds the "HH:mm" placeholder, TimeValue raises and
        ' the handler blanks the label.
        dtAlarmTime = Date.FromOADate(TimeValue(txtTime.Text).ToOADate() - TimeSerial(0, Val(txtMinutesWarning.Text), 0).ToOADate() + 1)

        lblAlarmAdvice.Text = "(Alarm will sound at " & Format(dtAlarmTime, "HH:mm") & ")"

        Exit Sub
errHand:
        lblAlarmAdvice.Text = ""
    End Sub

    Private Sub TickUsers(UserData As String)
        'tick users listed in userdata

        Dim i As Integer, j As Integer, strArray() As String

        'clear users
        UntickUsers()

        'split user data
        strArray = Split(UserData, vbNewLine)

        'loop through userdata array and tick items in listbox
        For i = 0 To UBound(strArray)
            For j = 0 To lstUsers.Items.Count - 1
                If lstUsers.Items.Item(j).ToString = strArray(i) Then
                    lstUsers.SetItemChecked(j, True)
                End If
            Next
        Next

    End Sub
    Private Sub UntickUsers()
        Dim i As Integer
        For i = 0 To lstUsers.Items.Count - 1
            lstUsers.SetItemChecked(i, False) 'untick item
        Next
    End Sub


    ''' <summary>
    ''' Rebuilds all controls, then keeps only the Sharing tab and the save and cancel buttons.
    ''' </summary>
    Sub ConvertToPickShareMode()
        'reset all component info
        InitializeComponent()

        Dim c As Control
        For Each c In Me.Controls
            c.Visible = False
        Next

        tabSettings.Visible = True
        tabSettings.Enabled = True
        Frame1.Visible = True
        Frame1.Top = 15
        txtDesc.Visible = False
        ' The frame is 30 pixels taller than the tab control, which sits 10 pixels down inside it.
        Frame1.Height = tabSettings.Height + 30
        tabSettings.Top = 10
        chkShared.Visible = True
        tabSettings.SelectedIndex = 2 'Sharing tab index
        ' Once Basic and Advanced are removed, Sharing is the only page left.
        tabSettings.Controls.Remove(TabBasic)
        tabSettings.Controls.Remove(TabAdvanced)
        ' Both buttons sit 10 pixels under the frame, on the same row.
        cmdAbort.Top = Frame1.Bottom + 10
        cmdSave.Top = cmdAbort.Top
        cmdAbort.Visible = True
        cmdSave.Visible = True

        System.Windows.Forms.Application.DoEvents()

    End Sub


    Private Sub chkEmailTo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEmailTo.CheckedChanged

    End Sub

    Private Sub chkTimed_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTimed.CheckedChanged

    End Sub

    Private Sub Frame1_Enter(sender As System.Object, e As System.EventArgs) Handles Frame1.Enter

    End Sub

    Private Sub txtLastsDays_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLastsDays.TextChanged

    End Sub

    Private Sub _chkDay_1_CheckedChanged(sender As Object, e As EventArgs) Handles _chkDay_1.CheckedChanged

    End Sub
End Class
