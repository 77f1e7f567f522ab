Imports System.Drawing

''' <summary>
''' The month calendar, its HTML reports, and the task list.
''' </summary>
Public Class CalendarTests
    ' February 2027 starts on a Monday: day N sits in box N.
    Private Const Events As String = "Events for February 2027"

    Private Shared Function February() As String
        Return EventXml("1", "Dentist", #2/10/2027#, "<SharedEvent>True</SharedEvent>") &
               EventXml("2", "Gym", #2/1/2027#, "<Recurring>True</Recurring><RecurrenceType>3</RecurrenceType><Period>1</Period><StartDate>" & Stamp(#2/1/2027#) & "</StartDate><Category>2</Category>") &
               EventXml("3", "Walk", #2/1/2027#, "<Recurring>True</Recurring><RecurrenceType>5</RecurrenceType><Period>1</Period><StartDate>" & Stamp(#2/1/2027#) & "</StartDate><Category>2</Category>")
    End Function

    ''' <summary>
    ''' Reads the form's private calBox field by reflection and returns the label at the given
    ''' index. With the month-start arithmetic used in the grid test, day N of February 2027 lands
    ''' in box N.
    ''' </summary>
    Private Shared Function Box(View As frmMonthView, Index As Integer) As Label
        Return DirectCast(GetType(frmMonthView).GetField("calBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(View), Label())(Index)
    End Function

    ''' <summary>
    ''' Builds the page path as Title plus ".html" in the temp folder. It deletes any earlier copy
    ''' first, so a file left by a previous report cannot satisfy the read. If Print writes nothing,
    ''' ReadAllText throws instead of returning stale text.
    ''' </summary>
    Private Shared Function Report(Title As String, Print As Action) As String
        Dim Page As String = Path.Combine(Path.GetTempPath(), Title & ".html")
        File.Delete(Page)
        Print()
        Return File.ReadAllText(Page)
    End Function

    ''' <summary>
    ''' Counts occurrences as pieces minus one. For example, Split("a,b,a", "a") gives "", ",b," and
    ''' "", three pieces, so the count is 2.
    ''' </summary>
    Private Shared Function Count(Text As String, Part As String) As Integer
        Return Split(Text, Part).Length - 1
    End Function

    <Fact>
    Public Sub MonthGridShowsEachOccurrenceAndMovesAndFilters()
        ' After the main window is up, the calendar button opens the month view as a dialog, and
        ' the handler drives that dialog.
        OnUI(Sub()
                 StartOn(February()).ShowMain()
                 WithDialogs(Sub() MainWindow().tsbCalendar.PerformClick(),
                             Sub(Dialog)
                                 Dim View = DirectCast(Dialog, frmMonthView)
                                 Assert.StartsWith(Format(Today, "MMMM yyyy"), View.Text)
                                 ' Today's box index is Weekday of the month's first day minus 2
                                 ' plus the day. If a month began on a Wednesday (Weekday 4), the
                                 ' 10th would sit in box 12. The test expects that box to carry
                                 ' the highlight colour.
                                 Assert.Equal(ColorTranslator.FromOle(&HC0E0FF), Box(View, Weekday(New Date(Today.Year, Today.Month, 1)) - 2 + Today.Day).BackColor)
                                 ' Jumps straight to February 2027 so the boxes line up with days.
                                 ' The third argument of 0 produces the "(All Events)" title.
                                 View.LoadMonth(2, 2027, 0)
                                 Assert.Equal("February 2027 (All Events)", View.Text)
                                 Assert.Contains("Dentist", Box(View, 10).Text)
                                 ' The tooltip lists the shared Dentist event with its "[Single]"
                                 ' suffix, followed by Walk. Gym is not due on the 10th.
                                 Assert.Equal("Dentist [Single], Walk", View.ToolTip1.GetToolTip(Box(View, 10)))
                                 ' Gym is expected on the four Mondays only. Walk is expected on
                                 ' every one of the 28 days.
                                 Assert.Equal({1, 8, 15, 22}, Enumerable.Range(1, 28).Where(Function(Day) Box(View, Day).Text.Contains("Gym")))
                                 Assert.Equal(28, Enumerable.Range(1, 28).Where(Function(Day) Box(View, Day).Text.Contains("Walk")).Count())
                                 ' Choosing entry 1 retitles the view "Layer 1" and hides Gym,
                                 ' which is stored with Category 2.
                                 View.cmbCategories.SelectedIndex = 1
                                 Assert.Equal("February 2027 (Layer 1)", View.Text)
                                 Assert.DoesNotContain("Gym", Box(View, 1).Text)
                                 ' Entry 21 is the shared-items filter. Only Dentist is shared, so
                                 ' box 10 holds nothing but the day number and that one line.
                                 View.cmbCategories.SelectedIndex = 21
                                 Assert.Equal("February 2027 (Shared items)", View.Text)
                                 Assert.Equal("10" & vbCr & "Dentist" & vbCr, Box(View, 10).Text)
                                 ' Next month then next year takes February 2027 to March 2028.
                                 ' The two previous buttons undo both steps in the same way.
                                 View.cmd_nextmonth.PerformClick()
                                 View.cmd_nextyear.PerformClick()
                                 Assert.StartsWith("March 2028", View.Text)
                                 View.cmd_prevmonth.PerformClick()
                                 View.cmd_prevyear.PerformClick()
                                 Assert.StartsWith("February 2027", View.Text)
                                 View.cmdNow.PerformClick()
                                 Assert.StartsWith(Format(Today, "MMMM yyyy"), View.Text)
                                 View.cmdExit.PerformClick()
                             End Sub)
                 ' Once the calendar's Exit is pressed, the main window is expected to accept
                 ' input.
                 Assert.True(MainWindow().Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub ReportsWriteTheMonthAsHtmlPages()
        OnUI(Sub()
                 StartOn(February())
                 Dim View As New frmMonthView
                 ' The month is loaded before Show, so every report below prints February 2027.
                 View.LoadMonth(2, 2027, 0)
                 View.Show()
                 Dim Calendar As String = Report("Calendar", Sub() View.CalendarToolStripMenuItem.PerformClick())
                 Assert.Contains("February 2027", Calendar)
                 ' Dentist appears once, Gym appears on four Mondays, and Walk appears on all 28
                 ' days.
                 Assert.Equal({1, 4, 28}, {Count(Calendar, "Dentist"), Count(Calendar, "Gym"), Count(Calendar, "Walk")})

                 ' Asking for 37 months produces only the limit message. The next request, for 2
                 ' months, writes one page holding both months with a single 'pb' break between
                 ' them.
                 Dim Messages = WithDialogs(Sub() View.SeveralMonthsToolStripMenuItem.PerformClick(), Sub(Dialog) Answer(Dialog, "37"))
                 Assert.Equal({"36 months is the maximum"}, Messages)
                 Dim Months As String = Report("Calendar", Sub() WithDialogs(Sub() View.SeveralMonthsToolStripMenuItem.PerformClick(), Sub(Dialog) Answer(Dialog, "2")))
                 Assert.Equal({1, 1, 1}, {Count(Months, "February 2027"), Count(Months, "March 2027"), Count(Months, "class='pb'")})
                 ' February is loaded again so the event-list report starts from a known month.
                 View.LoadMonth(2, 2027, 0)

                 Dim List As String = Report("Calendar", Sub() View.EventListToolStripMenuItem.PerformClick())
                 Assert.Contains("Event list for February 2027", List)
                 Assert.Equal({1, 4, 28}, {Count(List, "Dentist"), Count(List, "Gym"), Count(List, "Walk")})

                 ' Answering "8" prints the week of the 8th to the 14th, which covers Dentist on
                 ' the 10th, Gym on Monday the 8th, and Walk on all seven days. That week ends
                 ' before Monday the 15th.
                 Dim Week As String = Report("Event List", Sub() WithDialogs(Sub() View.PrintWeeklyCalendarToolStripMenuItem.PerformClick(), Sub(Dialog) Answer(Dialog, "8")))
                 Assert.Contains(Events, Week)
                 Assert.Equal({1, 1, 7}, {Count(Week, "Dentist"), Count(Week, "Gym"), Count(Week, "Walk")})
                 Assert.Contains("Mon 8", Week)
                 Assert.DoesNotContain("Mon 15", Week)

                 ' The viewed list is written to the same "Event List" page but covers the whole
                 ' month, so its counts match the month report.
                 Dim Viewed As String = Report("Event List", Sub() View.ViewEventListToolStripMenuItem.PerformClick())
                 Assert.Contains(Events, Viewed)
                 Assert.Equal({1, 4, 28}, {Count(Viewed, "Dentist"), Count(Viewed, "Gym"), Count(Viewed, "Walk")})
             End Sub)
    End Sub

    <Fact>
    Public Sub TasksAreAddedChangedDeletedAndKeptInTheDataFolder()
        OnUI(Sub()
                 StartOn()
                 Dim Tasks As New frmTasks
                 Tasks.Show()
                 ' Each add answers the prompt with the task's text. Change then replaces the
                 ' selected "Buy milk" with "Buy bread".
                 WithDialogs(Sub() Tasks.cmd_add.PerformClick(), Sub(Dialog) Answer(Dialog, "Buy milk"))
                 WithDialogs(Sub() Tasks.cmd_add.PerformClick(), Sub(Dialog) Answer(Dialog, "Call Bob"))
                 Tasks.lst_tasks.SelectedItem = "Buy milk"
                 WithDialogs(Sub() Tasks.cmd_change.PerformClick(), Sub(Dialog) Answer(Dialog, "Buy bread"))
                 Tasks.lst_tasks.SelectedIndex = -1
                 ' With nothing selected, Delete shows only this message. With "Call Bob"
                 ' selected, it deletes without asking.
                 Assert.Equal({"Please select a task first"}, WithDialogs(Sub() Tasks.cmd_delete.PerformClick()))
                 Tasks.lst_tasks.SelectedItem = "Call Bob"
                 Tasks.cmd_delete.PerformClick()
                 ' Only the changed task remains in tasklist.xml under the data folder.
                 Assert.Contains("<DETAILS>Buy bread</DETAILS>", File.ReadAllText(Path.Combine(DataPath, "tasklist.xml")))
                 ' A user's close only hides the list; a shutdown closes it.
                 Dim Closings = {CloseReason.UserClosing, CloseReason.WindowsShutDown}.Select(Function(Reason) New FormClosingEventArgs(Reason, False)).ToList()
                 ' Raise calls the protected OnFormClosing with each argument set. The Cancel
                 ' values read back afterwards show how each reason was handled.
                 Closings.ForEach(Sub(Closing) Raise(Tasks, "OnFormClosing", Closing))
                 Assert.Equal({True, False}, Closings.Select(Function(Closing) Closing.Cancel))

                 ' A fresh form reads the saved file, so it starts with the single remaining task.
                 Dim Again As New frmTasks
                 Assert.Equal(1, Again.TaskCount)
                 Assert.Equal("Buy bread", Again.lst_tasks.Items(0))
             End Sub)
    End Sub

    <Fact>
    Public Sub AnOldTaskListIsTakenOverOnce()
        OnUI(Sub()
                 StartOn()
                 ' The old file holds plain lines, one task per line.
                 Dim OldFile As String = Path.Combine(DataPath, "tasklist.dat")
                 File.WriteAllLines(OldFile, {"Water plants", "Pay rent"})
                 ' The first form imports both lines and removes tasklist.dat. The second form
                 ' therefore loads from the new file only, which keeps the tasks from being
                 ' imported twice.
                 Assert.Equal(2, New frmTasks().TaskCount)
                 Assert.False(File.Exists(OldFile))
                 Dim Again As New frmTasks
                 Assert.Equal(2, Again.TaskCount)
                 ' The reloaded list is expected in alphabetical order, not in the order the lines
                 ' were written.
                 Assert.Equal({"Pay rent", "Water plants"}, Again.lst_tasks.Items.Cast(Of String))
             End Sub)
    End Sub
End Class
