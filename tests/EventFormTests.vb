Imports LibSpacejockWin.Globals

''' <summary>
''' The Add/Edit dialog: what each recurrence tab stores and the checks that keep it open.
''' </summary>
Public Class EventFormTests
    ''' <summary>
    ''' EventData and Editing are set before Show so that the form's Load, which runs on the first
    ''' Show, already sees the event being edited.
    ''' </summary>
    Private Shared Function Opened(Optional Editing As clsEvent = Nothing) As frmEvent
        Dim Form As New frmEvent
        If Editing IsNot Nothing Then
            Form.EventData = Editing
            Form.Editing = True
        End If
        Form.Show()
        Return Form
    End Function

    ''' <summary>
    ''' Fills a new dialog, presses Save, and gives back the saved event (Nothing when refused)
    ''' and the messages shown.
    ''' </summary>
    Private Shared Function Saved(Fill As Action(Of frmEvent), Optional ByRef Messages As List(Of String) = Nothing) As clsEvent
        ' The description is filled in before the caller's Fill runs, so each case differs only in
        ' what Fill sets.
        Dim Form = Opened()
        Form.txtDesc.Text = "Test"
        ' Any dialog form raised during Fill or Save is answered by setting its single
        ' DateTimePicker to 15 January 2027 and pressing OK. Clicking a start-date label raises
        ' such a dialog.
        Messages = WithDialogs(Sub()
                                   Fill(Form)
                                   Form.cmdSave.PerformClick()
                               End Sub,
                               Sub(Picker)
                                   Inside(Picker).OfType(Of DateTimePicker).Single().Value = #1/15/2027#
                                   Inside(Picker).OfType(Of Button).First(Function(Button) Button.Text = "OK").PerformClick()
                               End Sub)
        ' The dialog stays visible exactly when SaveData is False, meaning a refused save keeps it
        ' open.
        Assert.Equal(Not Form.SaveData, Form.Visible)
        Return If(Form.SaveData, Form.EventData, Nothing)
    End Function

    <Fact>
    Public Sub EachTabStoresItsRecurrence()
        OnUI(Sub()
                 StartOn()
                 Dim Weekdays = Saved(Sub(Form)
                                          Form.optShowOnce.Checked = True
                                          Form._chkDay_1.Checked = True
                                          Form._chkDay_5.Checked = True
                                      End Sub)
                 ' Ticking _chkDay_1 and _chkDay_5 stores bits 2^1 and 2^5, giving 2 + 32 = 34.
                 ' Choosing "show once" stores Recurring as False, which is 0.
                 Assert.Equal({eRecurrenceType.Daily, 2 + 32, 0}, {Weekdays.RecurrenceType, Weekdays.WeekDays, CInt(Weekdays.Recurring)})

                 Dim EveryXMonths = Saved(Sub(Form)
                                              ' The tab index equals the enum value, so selecting
                                              ' a tab by its enum chooses that recurrence type.
                                              Form.TabControl1.SelectedIndex = eRecurrenceType.RecurringMonthly
                                              Raise(Form.lblMonthlyStartDate, "OnClick", EventArgs.Empty)
                                              Form.txtMonthlyPeriod.Text = "3"
                                          End Sub)
                 Assert.Equal({eRecurrenceType.RecurringMonthly, 3}, {EveryXMonths.RecurrenceType, EveryXMonths.Period})
                 Assert.Equal(#1/15/2027#, EveryXMonths.StartDate)

                 Dim Weekly = Saved(Sub(Form)
                                        Form.TabControl1.SelectedIndex = eRecurrenceType.RecurringWeekly
                                        Raise(Form.lblWeeklyStartDate, "OnClick", EventArgs.Empty)
                                        Form.txtWeeklyPeriod.Text = "2"
                                    End Sub)
                 Assert.Equal({eRecurrenceType.RecurringWeekly, 2}, {Weekly.RecurrenceType, Weekly.Period})

                 Dim NthWeekday = Saved(Sub(Form)
                                            Form.TabControl1.SelectedIndex = eRecurrenceType.SpecialMonthly
                                            ' The day number's last entry, index 4, maps to Last.
                                            ' Day-name index 5 is stored as DayOfWeek 6, one
                                            ' higher. Month index 3 is stored as 3 unchanged.
                                            Form.lstDayNumber.SelectedIndex = 4
                                            Form.lstDayName.SelectedIndex = 5
                                            Form.lstMonths.SelectedIndex = 3
                                        End Sub)
                 Assert.Equal({eDayCountNumbers.Last, 6, 3}, {NthWeekday.Daynumber, NthWeekday.DayOfWeek, NthWeekday.MonthNumber})

                 Dim EveryXDays = Saved(Sub(Form)
                                            Form.TabControl1.SelectedIndex = eRecurrenceType.RecurringDaily
                                            Raise(Form.lblDailyStartDate, "OnClick", EventArgs.Empty)
                                            Form.txtDailyPeriod.Text = "10"
                                        End Sub)
                 Assert.Equal({eRecurrenceType.RecurringDaily, 10}, {EveryXDays.RecurrenceType, EveryXDays.Period})
                 Assert.Equal(#1/15/2027#, EveryXDays.StartDate)
             End Sub)
    End Sub

    <Fact>
    Public Sub ChecksGiveTheirMessageAndKeepTheDialogOpen()
        OnUI(Sub()
                 StartOn()
                 Dim Messages As List(Of String) = Nothing
                 ' "9:30" is refused because the hour is not given as two digits.
                 Assert.Null(Saved(Sub(Form)
                                       Form.chkTimed.Checked = True
                                       Form.txtTime.Text = "9:30"
                                   End Sub, Messages))
                 Assert.Equal({"Please specify a time in the range of 00:00 to 23:59"}, Messages)
                 ' An alarm at 00:10 with a 30-minute warning wraps back past midnight to 23:40.
                 Dim AfterMidnight = Saved(Sub(Form)
                                               Form._chkDay_1.Checked = True
                                               Form.chkTimed.Checked = True
                                               Form.txtTime.Text = "00:10"
                                               Form.txtMinutesWarning.Text = "30"
                                           End Sub, Messages)
                 Assert.Equal("23:40", Format(AfterMidnight.AlarmTime, "HH:mm"))
                 ' The Daily tab with no day ticked is refused. The weekly tab is refused when no
                 ' start date was picked.
                 Assert.Null(Saved(Sub(Form) Form.TabControl1.SelectedIndex = eRecurrenceType.Daily, Messages))
                 Assert.Equal({"Please tick at least one day of the week"}, Messages)
                 Assert.Null(Saved(Sub(Form) Form.TabControl1.SelectedIndex = eRecurrenceType.RecurringWeekly, Messages))
                 Assert.Equal({"Please enter a valid starting date"}, Messages)
                 ' The start date is picked, so only the non-numeric period "ten" can cause the
                 ' refusal.
                 Assert.Null(Saved(Sub(Form)
                                       Form.TabControl1.SelectedIndex = eRecurrenceType.RecurringDaily
                                       Raise(Form.lblDailyStartDate, "OnClick", EventArgs.Empty)
                                       Form.txtDailyPeriod.Text = "ten"
                                   End Sub, Messages))
                 Assert.Equal({"Please enter a number in the repeat box"}, Messages)
             End Sub)
    End Sub

    <Fact>
    Public Sub MonthlyEveryMonthIsStoredAsAnyMonthAndShownBack()
        OnUI(Sub()
                 StartOn()
                 Dim Monthly = Saved(Sub(Form)
                                         Form.TabControl1.SelectedIndex = eRecurrenceType.NormalMonthly
                                         Form.txtDayOfMonth.Text = "15"
                                         ' Index 12 is the entry after the twelve months, and it
                                         ' is stored as eMonthNumbers.Any.
                                         Form.lstMonthNames.SelectedIndex = 12
                                     End Sub)
                 Assert.Equal(eMonthNumbers.Any, CType(Monthly.MonthNumber, eMonthNumbers))
                 Monthly.CalcNextDueDate()
                 Assert.Equal(15, Monthly.DueDate.Day)
                 ' With any month allowed, the next 15th always falls within one month from today.
                 Assert.True(Monthly.DueDate >= Today And Monthly.DueDate < Today.AddMonths(1))
                 ' Reopening the saved event shows "Every Month" again rather than a month name.
                 Assert.Equal("Every Month", Opened(Monthly).lstMonthNames.Text)
             End Sub)
    End Sub
End Class
