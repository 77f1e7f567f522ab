' Shows one month as a grid of day labels filled with event descriptions, and writes the same
' month or a span of its days out as HTML reports. Each view merges the events of DBEvents and
' DBShared into one Collection keyed by IDCode, walks the days of the month, and matches each
' event by its due date or by RecurringNextDue. CurrentMonth, CurrentYear and the selected index
' of cmbCategories are the shared state: the navigation buttons change the month and year and call
' LoadMonth, and the report methods read the same fields to choose what to print. A close by the
' user only hides the form through ExitForm, so the same instance can be shown again.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports LibSpacejockWin
Imports LibSpacejockWin.cSubs
Imports LibSpacejockWin.Globals.modGlobals
Imports LibSpacejock.Globals.modGlobals

Friend Class frmMonthView
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Month (1 to 12) and year on display; every report method reads them, and LoadMonth
	''' overwrites them with its own arguments.
	''' </summary>
	Private CurrentMonth As Integer
	Private CurrentYear As Integer
	Private CurrentLayer As Integer
    Const Modulename As String = "frmMonthView"
    ''' <summary>
    ''' Set while Load refills cmbCategories, so the change events raised by clearing and adding
    ''' items do not redraw the grid.
    ''' </summary>
    Private SuppressLayerChange As Boolean
	
    Private lblDay() As Label
    ''' <summary>
    ''' Day cells of the grid, indexed from zero in Sunday-first order; LoadMonth and SetupBoxes put
    ''' day d at d plus the weekday number of day 1, minus 2.
    ''' </summary>
    Private calBox() As Label

	Private Sub cmbCategories_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCategories.SelectedIndexChanged
        ' An error here is logged and execution resumes at the statement after the one that
        ' failed.
        On Error GoTo ErrorHandler
        If SuppressLayerChange Then Exit Sub
		' Redraws the same month filtered by the new selection; the combo index is used directly
		' as the layer number LoadMonth expects.
		LoadMonth(CurrentMonth, CurrentYear, cmbCategories.SelectedIndex)

        Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod())
		
		Resume Next
    End Sub

    Private Sub cmd_nextmonth_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_nextmonth.Click
		
        Try
            CurrentMonth = CurrentMonth + 1
            ' Adding one to month 12 rolls over to January of the next year; LoadMonth then stores
            ' the same values again.
            If (CurrentMonth = 13) Then
                CurrentMonth = 1
                CurrentYear = CurrentYear + 1
            End If
            LoadMonth(CurrentMonth, CurrentYear, cmbCategories.SelectedIndex)

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub
	
    Private Sub cmd_nextyear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_nextyear.Click

        ' Only the year moves; the month stays as shown.
        CurrentYear = CurrentYear + 1
        Try
            LoadMonth(CurrentMonth, CurrentYear, cmbCategories.SelectedIndex)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub
	
    Private Sub cmd_prevmonth_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_prevmonth.Click

        CurrentMonth = CurrentMonth - 1
        ' Going back from January gives December of the previous year.
        If (CurrentMonth = 0) Then
            CurrentMonth = 12
            CurrentYear = CurrentYear - 1
        End If
        Try
            LoadMonth(CurrentMonth, CurrentYear, cmbCategories.SelectedIndex)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try

    End Sub
	
    Private Sub cmd_prevyear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_prevyear.Click
        CurrentYear = CurrentYear - 1
        Try
            LoadMonth(CurrentMonth, CurrentYear, cmbCategories.SelectedIndex)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub
	
    '----------------------------------------------------------------------
    ' Back-end functions
    '----------------------------------------------------------------------
	Public Sub LoadMonth(ByVal vMonth As Integer, ByVal vYear As Integer, ByVal Listindex As Integer)


        ' Rebuilds the grid for vMonth and vYear, showing only the events of layer Listindex: 0
        ' for all, 21 for shared, and any other value for the category with that number. The steps
        ' run in a fixed order (collect events, clear cells, write day numbers, append event
        ' lines), because each event line is appended to the text SetupBoxes left in its cell.
        Dim CurrentDate As Date
        Dim Wkday As Integer
        Dim DateNext As Date

        Dim thisevent As clsEvent
        Dim AllEv As New Collection
        ' Layout is suspended so the many label changes cause a single layout pass; ResumeLayout
        ' sits after the Try, so it runs even when an error is logged.
        TableLayoutPanel1.SuspendLayout()

        Dim layer As Integer

        layer = Listindex
        Try
            For Each thisevent In modRMP.DBEvents.AllEvents
                ' IDCode is the Collection key, so a code that appears twice across the two stores
                ' throws, and the outer Catch ends the redraw before the cells are cleared.
                AllEv.Add(thisevent, thisevent.IDCode)
            Next

            For Each thisevent In modRMP.DBShared.AllEvents
                AllEv.Add(thisevent, thisevent.IDCode)
            Next

            CurrentMonth = vMonth
            CurrentYear = vYear
            'clear all the boxes
            ClearBoxes()

            ' Determine the date serial of the first day of the month
            CurrentDate = DateSerial(CurrentYear, CurrentMonth, 1)
            'Set up the labels for the first of the month
            SetupBoxes(CurrentDate)
            ' Determine the weekday for day 1 of the current month
            Wkday = Weekday(CurrentDate, FirstDayOfWeek.Sunday) - 2

            ' Display the name of the month and year above calendar
            Me.Text = Format(CurrentDate, "MMMM yyyy")
            ' The title names the layer; Categories(layer) is read only for indexes other than 0
            ' and 21, because those two are handled first.
            If layer = 0 Then
                Me.Text = Me.Text & " (All Events)"
            ElseIf layer = 21 Then
                Me.Text = Me.Text & " (Shared items)"
            Else
                Me.Text = Me.Text & " (" & Trim(modRMP.Categories(layer)) & ")"
            End If

            ' Each event is tried on its own, so a failure in one is logged and the rest are still
            ' drawn.
            For Each thisevent In AllEv
                Try
                    ' Layer 0 shows every event and layer 21 the shared ones. Otherwise
                    ' SelectedIndex is compared directly with Category, which relies on items 1 to
                    ' 20 of cmbCategories being Categories(1) to Categories(20).
                    If layer = 0 Or thisevent.Category = layer Or (layer = 21 And thisevent.SharedEvent = True) Then
                        ' Set reminder days for actual due date
                        DateNext = thisevent.DueDate
                        ' A recurring event can fall on several days of the month, so it is walked
                        ' occurrence by occurrence; a one-off event lands on at most one day.
                        If thisevent.Recurring Then
                            ' The search starts at day 1 of the shown month; an event whose
                            ' DueDate lies in a later month gets that date back, and the While
                            ' test below skips it.
                            DateNext = RecurringNextDue(thisevent, DateSerial(CurrentYear, CurrentMonth, 1))
                            ' Stops at the first occurrence outside the shown month. Example: if
                            ' occurrences fall on days 5 and 12, the walk draws day 5, searches
                            ' from day 6, draws day 12, searches from day 13, and ends when the
                            ' result lies in the next month.
                            While Month(DateNext) = CurrentMonth And Year(DateNext) = CurrentYear
                                ' The cell index is Wkday plus the day. If day 1 is a Wednesday,
                                ' Weekday gives 4 and Wkday is 2, so day 1 goes to calBox(3) and
                                ' day 31 to calBox(33); a month starting on Sunday puts day 1 at
                                ' calBox(0). Recurring lines keep 22 characters of the
                                ' description.
                                calBox(Wkday + DateNext.Day).Text = calBox(Wkday + DateNext.Day).Text & Strings.Left(thisevent.Desc, 22) & vbCr
                                calBox(Wkday + DateNext.Day).ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000008)
                                Dim vowner As String
                                ' The owner is added to the tooltip only when the Networked
                                ' setting is on.
                                If cSettings.sGet("Networked", False) Then
                                    vowner = " [" & thisevent.Owner & "]"
                                Else
                                    vowner = ""
                                End If
                                ' The first entry of a cell's tooltip gets no separator; later
                                ' entries are joined with a comma and a space.
                                If ToolTip1.GetToolTip(calBox(Wkday + DateNext.Day)) = "" Then
                                    ToolTip1.SetToolTip(calBox(Wkday + DateNext.Day), ToolTip1.GetToolTip(calBox(Wkday + DateNext.Day)) & thisevent.Desc & vowner)
                                Else
                                    ToolTip1.SetToolTip(calBox(Wkday + DateNext.Day), ToolTip1.GetToolTip(calBox(Wkday + DateNext.Day)) & ", " & thisevent.Desc & vowner)
                                End If


                                ' Searching from the day after the match moves the walk forward;
                                ' passing DateNext itself would return DateNext whenever it equals
                                ' DueDate, and the loop would not end.
                                DateNext = RecurringNextDue(thisevent, DateNext.AddDays(1))
                            End While

                        Else
                            ' One-off events show 12 characters and always carry the owner in the
                            ' tooltip, whatever the Networked setting.
                            If Month(DateNext) = CurrentMonth And Year(DateNext) = CurrentYear Then
                                calBox(Wkday + DateNext.Day).ForeColor = System.Drawing.ColorTranslator.FromOle(&HC00000)
                                calBox(Wkday + DateNext.Day).Text = calBox(Wkday + DateNext.Day).Text & Strings.Left(thisevent.Desc, 12) & vbCr
                                If ToolTip1.GetToolTip(calBox(Wkday + DateNext.Day)) = "" Then
                                    ToolTip1.SetToolTip(calBox(Wkday + DateNext.Day), ToolTip1.GetToolTip(calBox(Wkday + DateNext.Day)) & thisevent.Desc & " [" & thisevent.Owner & "]")
                                Else
                                    ToolTip1.SetToolTip(calBox(Wkday + DateNext.Day), ToolTip1.GetToolTip(calBox(Wkday + DateNext.Day)) & ", " & thisevent.Desc & " [" & thisevent.Owner & "]")
                                End If


                            End If
                        End If

                    End If
                Catch ex As Exception
                    cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
                End Try
            Next


        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
        TableLayoutPanel1.ResumeLayout()
        ' Lets the form repaint before control returns to the caller.
        Application.DoEvents()
    End Sub

    '----------------------------------------------------------------------
    ' Clear all the boxes
    '----------------------------------------------------------------------
    Private Sub ClearBoxes()
        Try
            Dim box As Label
            ' Only text and tooltips are emptied here; SetupBoxes then sets colors for each day of
            ' the month.
            For Each box In calBox
                box.Text = ""
                ToolTip1.SetToolTip(box, "")

            Next
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub
	
    '----------------------------------------------------------------------
    'All the basic calBoxes
    '----------------------------------------------------------------------
    Private Sub SetupBoxes(ByVal vDate As Date)
        Try

            Dim BoxMarker As Integer
            Dim today As Date
            Dim idate As Date
            Dim ToDayColor As System.Drawing.Color

            ' Today is compared as a date without a time part, like idate, which starts at the
            ' first of the month.
            today = Now.Date
            ToDayColor = System.Drawing.ColorTranslator.FromOle(&HC0E0FF)

            ' Uses the same offset as Wkday in LoadMonth, so both methods address the same cell
            ' for a given day.
            BoxMarker = Weekday(vDate, FirstDayOfWeek.Sunday) - 2
            idate = vDate
            ' Walks day by day until AddDays carries idate into the next month, so 28 to 31 cells
            ' are set.
            Do While Month(idate) = Month(vDate)
                If (idate = today) Then
                    calBox(BoxMarker + Microsoft.VisualBasic.DateAndTime.Day(idate)).BackColor = ToDayColor


                Else
                    calBox(BoxMarker + Microsoft.VisualBasic.DateAndTime.Day(idate)).BackColor = System.Drawing.SystemColors.Window
                End If
                calBox(BoxMarker + Microsoft.VisualBasic.DateAndTime.Day(idate)).ForeColor = System.Drawing.SystemColors.WindowText
                ' The day number is followed by a carriage return, so the event lines LoadMonth
                ' appends start underneath it.
                calBox(BoxMarker + Microsoft.VisualBasic.DateAndTime.Day(idate)).Text = Day(idate) & vbCr

                idate = idate.AddDays(1)
            Loop
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Private Sub cmdPrintCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        PrintSelectedMonth()

    End Sub
    ''' <summary>
    ''' Prints the month on display as one HTML calendar page with a footer that carries the print
    ''' time.
    ''' </summary>
    Private Sub PrintSelectedMonth()
        Try
            Dim Report As New clsReportAsHtml("Calendar")
            BusyMouse()

            ' PrintCal itself re-enables the controls and restores the normal cursor when it
            ' finishes.
            PrintCal(Report)
            Report.AddText("<BR><BR>", True)
            Report.AddCentered("Printed: " & Format(Now, "dd-MMM-yyyy, HH:mm") & " with Remind-me-please 3 by Lorbeto Software - <a href='http://www.com'>http://www.com</a>")
            Report.Show()
            NormalMouse()

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub
    Private Sub cmdPrintMultiCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        PrintMultiCal()

    End Sub


    Private Sub PrintMultiCal()

        Try
            Dim Months As String
            Dim Report As New clsReportAsHtml("Calendar")

            ' The reply is read with Val, so text that is not a number, or the empty string of a
            ' cancelled box, counts as 0, and nothing is printed or shown.
            Months = InputBox("How many months do you want to print?", , "12")
            ' Above 36 the method returns without a report; BusyMouse has not been called yet at
            ' this point.
            If Val(Months) > 36 Then
                MsgBox("36 months is the maximum")
                Exit Sub
            End If
            BusyMouse()
            Dim i As Integer
            ' Each pass prints the shown month and then clicks the next-month button, which runs
            ' LoadMonth for the following month; the form is left showing the month after the last
            ' one printed.
            For i = 1 To Val(Months)
                PrintCal(Report)
                cmd_nextmonth.PerformClick()

                ' A page-break paragraph goes between months but not after the last one.
                If i < Val(Months) Then Report.AddText("<p class='pb'>&nbsp;</p>", True)
            Next
            If Val(Months) > 0 Then
                Report.AddText("<BR><BR>", True)
                Report.AddCentered("Printed: " & Format(Now, "dd-MMM-yyyy, HH:mm") & " with Remind-me-please 3 by Lorbeto Software - <a href='http://www.com'>http://www.com</a>")
                Report.Show()
            End If

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
        ' Restores the cursor after the Try, so it also runs after an error.
        NormalMouse()
    End Sub

    ''' <summary>
    ''' Writes the current month in the form to Report
    ''' </summary>
    Private Sub PrintCal(ByRef Report As clsReportAsHtml)
        Try
            Dim StartDay As Date
            Dim EndDay As Date
            Dim Checkday As Date
            Dim FirstWkDay As Integer
            Dim i As Integer
            Dim j As Integer
            ' The month comes from CurrentMonth and CurrentYear only; the selected category plays
            ' no part, and every event of both stores is listed.
            StartDay = DateSerial(CurrentYear, CurrentMonth, 1)
            EndDay = DateSerial(CurrentYear, CurrentMonth, System.DateTime.DaysInMonth(CurrentYear, CurrentMonth))
            Checkday = StartDay


            Dim vEventCollection As New Collection
            Dim thisevent As clsEvent

            For Each thisevent In modRMP.DBEvents.AllEvents
                vEventCollection.Add(thisevent, thisevent.IDCode)
            Next

            For Each thisevent In modRMP.DBShared.AllEvents
                vEventCollection.Add(thisevent, thisevent.IDCode)
            Next

            ' Weekday with Sunday as the first day gives 1 to 7, which is also the column of day 1
            ' under the header row written below.
            FirstWkDay = Weekday(StartDay, FirstDayOfWeek.Sunday)

            Report.AddText("<BR><BR>", True)
            Report.AddCentered("<h1>" & MonthName(Month(StartDay), False) & " " & Year(StartDay) & "</h1>" & vbCrLf & vbCrLf)
            Report.SetTableWidth(1000)
            Report.SetTableBorder(1)
            Report.OpenTable("")
            Report.OpenRow("")
            ' The header row holds weekday names from Sunday to Saturday, each column taking a
            ' seventh of the width.
            For i = 1 To 7
                Report.OpenCell("width=14.3%")
                Report.AddCentered("<B>" & WeekdayName(i, False, FirstDayOfWeek.Sunday) & "</B>")
                Report.CloseCell()
            Next
            Report.CloseRow()
            Dim thisday As Integer
            thisday = 0
            Dim FirstDay As Boolean
            Dim thisdesc As String
            ' Six rows of seven cells cover any month: at most six leading blanks plus 31 days is
            ' 37 cells, fewer than 42.
            For j = 1 To 6

                Report.OpenRow("")

                For i = 1 To 7
                    thisday = thisday + 1
                    Report.OpenCell("valign=top height=60")
                    ' Cells before FirstWkDay are blank. Example: if day 1 is a Tuesday,
                    ' FirstWkDay is 3, so cells 1 and 2 get a space and cell 3 shows 01.
                    If FirstDay = False Then
                        If thisday = FirstWkDay Then
                            FirstDay = True
                        Else
                            Report.AddText("&nbsp;", True)
                        End If
                    End If

                    If FirstDay = True Then
                        ' After EndDay the rest of the row is padded with blank cells.
                        If (Checkday < StartDay) Or (Checkday > EndDay) Then
                            Report.AddText("&nbsp;", True)
                        Else
                            Report.AddText("<font size=-1>", True)
                            Report.AddText("<B>" & Format(Checkday.Day, "00") & "</B><BR>", True)

                            For Each thisevent In vEventCollection

                                ' For a one-off event RecurringNextDue returns DueDate, so the
                                ' second test only adds matches for recurring events.
                                If ((thisevent.DueDate = Checkday) Or (RecurringNextDue(thisevent, Checkday) = Checkday)) Then
                                    thisdesc = thisevent.Desc
                                    ' Descriptions are cut to 150 characters and HTML-encoded, and
                                    ' shared events are wrapped in a blue font tag.
                                    If thisdesc.Length > 150 Then thisdesc = thisdesc.Substring(0, 150)
                                    If thisevent.SharedEvent Then Report.AddText("<font color='blue'>", True)
                                    Report.AddText(System.Net.WebUtility.HtmlEncode(thisdesc) & "<BR><BR>", True)
                                    If thisevent.SharedEvent Then Report.AddText("</font>", True)

                                End If
                            Next
                            Report.AddText("</font>", True)

                        End If
                        Checkday = Checkday.AddDays(1)
                    End If

                    Report.CloseCell()
                Next
                Report.CloseRow()
                ' Rows stop after the one that holds the last day, so a month that fits in five
                ' rows gets no empty sixth row.
                If (Checkday > EndDay) Then Exit For
            Next

            Report.CloseTable()
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try

        ' These calls sit outside the Try, so the controls and cursor are restored even when
        ' building the table fails.
        EnableControls()
        NormalMouse()
    End Sub
    Private Sub cmd_print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        PrintEventList()
    End Sub

    ''' <summary>
    ''' Lists the events of NumberDays consecutive days from day FirstDay of the shown month, one
    ''' table row per event, and stops early at the month's end. Example: FirstDay 28 and NumberDays
    ''' 7 in a 30-day month cover days 28, 29 and 30 only.
    ''' </summary>
    Private Sub ViewEventList(ByVal FirstDay As Integer, ByVal NumberDays As Integer)
        Dim Report As New clsReportAsHtml("Event List")
        Dim thisdate As Date
        Dim vday As Integer
        Dim CurMonth As Integer
        Dim gotone As Boolean = False
        Dim Writtendate As String
        Dim AllEv As New Collection
        Dim idNum As Integer
        Dim thisevent As clsEvent
        Try
            For Each thisevent In modRMP.DBEvents.AllEvents
                AllEv.Add(thisevent, thisevent.IDCode)
            Next
            For Each thisevent In modRMP.DBShared.AllEvents
                AllEv.Add(thisevent, thisevent.IDCode)
            Next


            BusyMouse()

            ' Callers pass a day within the month; DateSerial would carry a larger day into the
            ' following month, and CurMonth would follow it.
            thisdate = DateSerial(CurrentYear, CurrentMonth, FirstDay).Date
            Writtendate = ""
            vday = FirstDay
            CurMonth = Month(thisdate)
            idNum = 0
            Report.AddCentered("<BR>")
            Report.AddCentered("<h1>Events for " & Format(thisdate, "MMMM yyyy") & "</h1>")
            Report.AddCentered("<BR>")
            Report.SetTableBorder(1)
            Report.OpenTable("cellpadding=5")
            Do
                idNum = idNum + 1
                ' The weekday and day number are written only in the first row of a day; later
                ' events on the same day get a blank date cell.
                Writtendate = "<b>" & Format(thisdate, "ddd") & " " & vday & "</b>"

                For Each thisevent In AllEv
                    If (thisevent.DueDate = thisdate) Or (RecurringNextDue(thisevent, thisdate) = thisdate) Then
                        gotone = True
                        Report.OpenRow("")
                        Report.OpenCell("")
                        Report.AddText(Writtendate, True)
                        Writtendate = "&nbsp;"
                        Report.CloseCell()
                        Report.OpenCell("")
                        If thisevent.SharedEvent Then Report.AddText("<font color='blue'>", True)
                        Report.AddText(System.Net.WebUtility.HtmlEncode(thisevent.Desc), True)
                        If thisevent.SharedEvent Then Report.AddText("</font>", True)
                        Report.CloseCell()
                        Report.CloseRow()
                    End If
                Next

                ' idNum counts the days processed, so the loop ends after NumberDays days or when
                ' the date crosses into another month, whichever comes first.
                thisdate = thisdate.AddDays(1)
                vday = thisdate.Day
            Loop Until ((Month(thisdate) <> CurMonth) Or (idNum >= NumberDays))

            Report.CloseTable()
            Report.AddText("<BR><BR>", True)
            Report.AddCentered("Printed: " & Format(Now, "dd-MMM-yyyy, HH:mm") & " with Remind-me-please 3 by Lorbeto Software - <a href='http://www.com'>http://www.com</a>")

            ' The report opens only if at least one event matched; otherwise it is dropped without
            ' a message.
            If gotone Then Report.Show()
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
        NormalMouse()
    End Sub

    ''' <summary>
    ''' Lists every event of the shown month day by day, all layers included, repeating the full
    ''' date on each row; the report opens only when something matched.
    ''' </summary>
    Private Sub PrintEventList()
        Dim Report As New clsReportAsHtml("Calendar")
        Dim ListDate As Date
        Dim ListMonth As Integer
        Dim AllEv As New Collection
        Dim thisevent As clsEvent
        Dim gotone As Boolean
        BusyMouse()
        Try
            For Each thisevent In modRMP.DBEvents.AllEvents
                AllEv.Add(thisevent, thisevent.IDCode)
            Next
            For Each thisevent In modRMP.DBShared.AllEvents
                AllEv.Add(thisevent, thisevent.IDCode)
            Next

            ListDate = DateSerial(CurrentYear, CurrentMonth, 1)

            ' The loop ends when the date moves into the next month.
            ListMonth = Month(ListDate)
            gotone = False
            Report.AddCentered("<BR>")
            Report.AddCentered("<h1>Event list for " & MonthName(Month(ListDate), False) & " " & Format(ListDate, "yyyy") & "</h1>")
            Report.AddCentered("<BR>")
            Report.SetTableBorder(1)
            Report.OpenTable("cellpadding=5")
            Do
                For Each thisevent In AllEv
                    If (thisevent.DueDate = ListDate) Or (RecurringNextDue(thisevent, ListDate) = ListDate) Then
                        Report.OpenRow("")
                        Report.OpenCell("")
                        Report.AddText("<b>" & Format(ListDate, "dddd, dd MMM") & "</b>", True)
                        Report.CloseCell()
                        Report.OpenCell("")
                        If thisevent.SharedEvent Then Report.AddText("<font color='blue'>", True)
                        Report.AddText(System.Net.WebUtility.HtmlEncode(thisevent.Desc), True)
                        If thisevent.SharedEvent Then Report.AddText("</font>", True)
                        Report.CloseCell()
                        Report.CloseRow()
                        gotone = True
                    End If
                Next
                ListDate = ListDate.AddDays(1)
            Loop Until (Month(ListDate) <> ListMonth)

            Report.CloseTable()

            Report.AddText("<BR><BR>", True)
            Report.AddCentered("Printed: " & Format(Now, "dd-MMM-yyyy, HH:mm") & " with Remind-me-please 3 by Lorbeto Software - <a href='http://www.com'>http://www.com</a>")

            If gotone Then Report.Show()
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
        NormalMouse()
    End Sub

    Private Sub cmdNow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNow.Click
        Try
            ' Jumps to the current month while keeping the selected category.
            CurrentMonth = Month(Now)
            CurrentYear = Year(Now)
            LoadMonth(CurrentMonth, CurrentYear, cmbCategories.SelectedIndex)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Private Sub frmMonthView_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close by the user is cancelled and the form is only hidden, so the same instance can
        ' be shown again. Other close reasons go through normally, and so does the closing that
        ' follows a hide (Mono raises one), or the dialog would never end. The hide is posted:
        ' Mono keeps a dialog's loop running when it ends inside a cancelled close.
        If e.CloseReason = CloseReason.UserClosing And Me.Visible Then
            e.Cancel = True
            BeginInvoke(New MethodInvoker(AddressOf ExitForm))
        End If

    End Sub

    Private Sub frmMonthView_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        cLog.AddAction("Opening monthly calendar")
        Try
            Dim i As Integer
            SuppressLayerChange = True
            cmbCategories.Items.Clear()


            ' Item order fixes the layer numbers: 0 is all items, the categories FirstCat to
            ' LastCat follow, and the shared entry comes last.
            cmbCategories.Items.Add("All items")
            For i = FirstCat To LastCat
                cmbCategories.Items.Add(Categories(i))
            Next i
            cmbCategories.Items.Add("Shared items")

            SuppressLayerChange = False
            ' Clearing the items left SelectedIndex at -1, so setting 0 here raises the change
            ' event and draws the grid for the stored month and year.
            cmbCategories.SelectedIndex = 0
            TableLayoutPanel1.SuspendLayout()
            ' Window bounds are applied while the grid layout is suspended, so it is laid out once
            ' at the final size; the key matches the one ExitForm saves under.
            cSettingsW.ReadWindowSettings("Calendar", Me, True)
            TableLayoutPanel1.ResumeLayout()
            cFormFont.SetFormFont(Me, cUIFont.UIFont)

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try


    End Sub
    Private Sub DisableControls()
        Try
            Dim cntlThis As Object


            ' Only controls placed directly on the form are visited, not those inside containers;
            ' Enabled is set through late binding, which Option Strict Off allows.
            For Each cntlThis In Me.Controls
                If TypeOf cntlThis Is Button Or TypeOf cntlThis Is ComboBox Or TypeOf cntlThis Is Label Then
                    cntlThis.Enabled = False
                End If
            Next

            Me.Refresh()
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())

        End Try

    End Sub

	Private Sub EnableControls()
		Try

            Dim cntlThis As Object
            For Each cntlThis In Me.Controls
                If TypeOf cntlThis Is Button Or TypeOf cntlThis Is ComboBox Or TypeOf cntlThis Is Label Then
                    ' Mirrors DisableControls for the same three control types.
                    cntlThis.Enabled = True

                End If
            Next
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())

        End Try

    End Sub

    Private Sub ViewEventList()
        Try
            Dim FirstDay As Integer
            Dim NumberDays As Integer

            FirstDay = 1
            ' Covers the whole shown month, from day 1 through its last day.
            NumberDays = Date.DaysInMonth(CurrentYear, CurrentMonth)


            ViewEventList(FirstDay, NumberDays)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try

    End Sub
    Private Sub ExitForm()
        cSettingsW.StoreWindowSettings("Calendar", Me)
        Me.Hide()
        ' Ending the dialog this way also re-enables the windows it disabled, which Mono
        ' leaves off after a hide alone.
        Me.DialogResult = DialogResult.Cancel
        Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Returns DueDate unchanged when DueDate is already on or after AfterDate, and also when the
    ''' event is not recurring. Otherwise it asks GetNextduedateAfter for AfterDate itself. It
    ''' stops after 5000 tries and returns the last value, or returns DueDate if an exception is
    ''' thrown.
    ''' </summary>
    Private Function RecurringNextDue(ByVal cEvent As clsEvent, ByVal AfterDate As Date) As Date
        'Returns the next recurring or reminder date AFTER AfterDate
        'If cEvent is not recurring, then DueDate will be returned

        Dim SafeCount As Integer
        Dim MaxRecurrences As Integer
        Dim tempdate As Date
        Dim thisdate As Date

        tempdate = cEvent.DueDate
        thisdate = cEvent.DueDate

        SafeCount = 0
        MaxRecurrences = 5000 '(In case of error in getnextdueafter causing loop)
        Try
            If cEvent.Recurring Then
                ' Each pass calls GetNextduedateAfter with the same AfterDate, so a second pass
                ' happens only when that call returns a date before AfterDate.
                Do Until thisdate >= AfterDate
                    thisdate = cEvent.GetNextduedateAfter(AfterDate)

                    SafeCount = SafeCount + 1
                    If SafeCount > MaxRecurrences Then
                        cLog.AddAction("Could not find next due date in RecurringNextDue")
                        Exit Do
                    End If
                Loop
                RecurringNextDue = thisdate
                Exit Function
            Else
                RecurringNextDue = thisdate
            End If
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
            ' On an exception the event's own DueDate is returned, which callers then match like a
            ' one-off date.
            RecurringNextDue = tempdate
        End Try


    End Function

    Private Sub Frame1_Enter(sender As Object, e As System.EventArgs) Handles Frame1.Enter

    End Sub

    Private Sub EventListToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EventListToolStripMenuItem.Click
        PrintEventList()
    End Sub

    Private Sub CalendarToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CalendarToolStripMenuItem.Click
        PrintSelectedMonth()
    End Sub

    Private Sub SeveralMonthsToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SeveralMonthsToolStripMenuItem.Click
        PrintMultiCal()
    End Sub

    Private Sub ViewEventListToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ViewEventListToolStripMenuItem.Click
        ViewEventList()
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        ' The menu and the exit button both save settings and hide through ExitForm, the same path
        ' the FormClosing handler posts.
        ExitForm()
    End Sub


    Private Sub cmdExit_Click(sender As Object, e As System.EventArgs) Handles cmdExit.Click
        ExitForm()
    End Sub

    Private Sub PrintWeeklyCalendarToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles PrintWeeklyCalendarToolStripMenuItem.Click
        Try
            Dim numDays As Integer = 7
            Dim firstday As Integer
            ' CInt throws on text that is not a whole number, including the empty string of a
            ' cancelled box, and the Catch logs it; numbers outside the month are ignored.
            firstday = CInt(InputBox("Starting on which day of the month? (1-" & Date.DaysInMonth(CurrentYear, CurrentMonth) & ")"))
            If (firstday > 0 And firstday <= Date.DaysInMonth(CurrentYear, CurrentMonth)) Then
                ' Seven days from the chosen day, cut short at the month's end by ViewEventList.
                ViewEventList(firstday, numDays)
            End If

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub
End Class
