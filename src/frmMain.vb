' Runs the main window of a reminders program: it fills a sortable list view from three event
' databases (the user's own events, other users' shared events, and expired events), colours and
' flags each row, and routes toolbar, menu and tray actions to edit, delete, push, duplicate,
' share, import or recategorise the selected rows. Most actions change a database, save it, then
' call FillEvents to rebuild the whole list. The status text in column 7 written by AddListItem
' ("", "*", "S", "E") is what later handlers read to decide what a row may be used for. A timer
' re-checks alarms, day changes and shared-database changes, and is switched off while dialogs
' edit data. Closing by the user only hides the window; real shutdown goes through DoQuit and the
' ShutDownRMP event raised to the host.
Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel
Imports LibSpacejockWin
Imports LibSpacejock.SJFile
Imports LibSpacejockWin.Globals
Imports LibSpacejock
Partial Friend Class frmMain
	Private Const Modulename As String = "frmMain"
	Public ShutDown As Boolean
	''' <summary>
	''' While True, Category_Click ignores clicks, so resetting the category in FillCategories
	''' cannot trigger a list rebuild.
	''' </summary>
	Private SuppressLayerChange As Boolean
	Private Reminder As New clsReminder
	''' <summary>
	''' Created on first use by ShowTaskList and then reused, so the task window keeps its state
	''' between openings.
	''' </summary>
	Private Tasks As frmTasks
	''' <summary>
	''' Day of the month when events were last rebuilt; the timer compares it with today's day to
	''' detect midnight.
	''' </summary>
	Private CurrentDay As Integer
	''' <summary>
	''' Category number used for every refresh; 0 means all categories.
	''' </summary>
	Private CurrentCategory As Integer
	''' <summary>
	''' When True, FillEvents skips the user's own database and lists only other users' shared
	''' events, plus expired ones if that option is checked.
	''' </summary>
	Private ShowSharedOnly As Boolean
	Public Event ShutDownRMP()
	Public Event Rescan()
	Public Event WindowClosed()
	Public Event CheckForUpdate(ByVal Beta As Boolean)
	Public Event NotifySaveSettings()
	''' <summary>
	''' Set as the last step of frmMain_Load.
	''' </summary>
	Private FormInitialised As Boolean
	''' <summary>
	''' Must exist before the first FillEvents, which sets its order and column; frmMain_Load
	''' creates it first.
	''' </summary>
	Private lvwColumnSorter As clsListViewSort
	
	''' <summary>
	''' Rebuilds the list from scratch: DisplayEvents, DisplaySharedEvents and DisplayExpiredEvents
	''' each append rows through AddListItem, then the list is sorted on the days-left column and
	''' the earlier selection is restored by row position, not by event. RedisplayEvents calls this
	''' and then reselects by event ID when that matters.
	''' </summary>
	Public Sub FillEvents(Optional ByVal CatNum As Integer = 0)
		' Display events in primary (ListEvents) and secondary (ListEvents2) list
		' boxes. Also shows expires events in the secondary list box if
		' necessary
		
		Static AlreadyRunning As Boolean
		Dim CurrentItemNumber As Integer
		
		On Error GoTo ErrorHandler
		
		' The static flag stops a nested call, for example from the DoEvents at the end or a timer
		' tick, from clearing the list while it is being filled. Because the error handler resumes
		' at the next statement, execution still reaches the reset below after a failure.
		If AlreadyRunning Then Exit Sub
		AlreadyRunning = True
		
		If ShowSharedOnly Then
			StatusStrip1.Items(0).Text = "Shared events"
		Else
			If CatNum = 0 Then
				StatusStrip1.Items(0).Text = "All events"
			Else
				StatusStrip1.Items(0).Text = Categories(CatNum)
			End If
		End If
		
		If ListEvents.FocusedItem Is Nothing Then
			CurrentItemNumber = -1
		Else
			CurrentItemNumber = ListEvents.FocusedItem.Index
		End If
		ListEvents.BeginUpdate()
		' Sorting is switched off while rows are added, so the sorter does not run on every
		' insert; it is turned back on just before the single Sort call.
		lvwColumnSorter.Order = SortOrder.None
		ListEvents.Items.Clear()
		' In shared-only mode the user's own events are left out, but DisplaySharedEvents still
		' runs, so the list holds other users' shared events only.
		If Not ShowSharedOnly Then
			DisplayEvents(CatNum)
		End If
		DisplaySharedEvents()
		If tsmShowExpired.Checked Then
			DisplayExpiredEvents(CatNum)
		End If
		lvwColumnSorter.SortColumn = 0
		lvwColumnSorter.Order = SortOrder.Ascending
		ListEvents.Sort()
		
		cLog.AddAction("Selecting current event")
		If ListEvents.Items.Count > 0 Then
			' With no earlier focus the first row is selected. If the list shrank so that the old
			' index is past the end, the top visible row is used. Example: focus was row 12, the
			' new list has 10 rows, so row 12 is out of range and TopItem's index is used.
			If CurrentItemNumber = -1 Then CurrentItemNumber = 0
			If CurrentItemNumber >= ListEvents.Items.Count Then CurrentItemNumber = ListEvents.TopItem.Index
			ListEvents.Items.Item(CurrentItemNumber).Selected = True
			ListEvents.FocusedItem = ListEvents.Items.Item(CurrentItemNumber)
		End If
		
		SetColours()
		
		ListEvents.EndUpdate()
		ListEvents.Focus()
		
		' Lets the host know the list has been rebuilt; DoEvents then lets the repaint happen
		' before the guard is released.
		RaiseEvent Rescan()
		System.Windows.Forms.Application.DoEvents()
		AlreadyRunning = False
		
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' Adds a row for every local event in the chosen category, or for all events when CatNum is 0.
	''' An event marked shared is listed whatever its category. It has its own static guard against
	''' re-entry, like FillEvents.
	''' </summary>
	Private Sub DisplayEvents(ByVal CatNum As Integer)
		Dim x As Integer
		Dim ThisEvent As clsEvent
		
		On Error GoTo ErrorHandler
		Static AlreadyRunning As Boolean
		If AlreadyRunning Then Exit Sub
		AlreadyRunning = True
		If DBEvents.AllEvents.Count = 0 Then
			cLog.AddAction("No local events")
		End If
		For x = 1 To DBEvents.AllEvents.Count
			ThisEvent = DBEvents.AllEvents.Item(x)
			
			If ThisEvent.Category = CatNum Or CatNum = 0 Or ThisEvent.SharedEvent Then
				AddListItem(ThisEvent)
			End If
		Next x
		AlreadyRunning = False
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' Lists events that other users share, read from the shared-database index file. This happens
	''' only when networked mode is on. The user's own events are skipped here because DisplayEvents
	''' already lists them.
	''' </summary>
	Private Sub DisplaySharedEvents()
		Dim x As Integer
		Dim ThisEvent As clsEvent
		Dim Owner As String
		
		On Error GoTo ErrorHandler
		' "Single" is the owner name used when none is set; AddListItem and the import code use
		' the same default, so ownership checks agree.
		Owner = cSettings.sGet("Owner", "Single")
		If cSettings.sGet("Networked", False) Then
			cLog.AddAction("Loading multiple databases from " & cFile.AddSlashIfMissing(cSettings.sGet("SharedDatapath", DataPath)) & "RMPShared.ini")
			' Reloads every shared database on each fill, so other users' changes appear on the
			' next refresh.
			DBShared.LoadMultiple(System.IO.Path.Combine(cSettings.sGet("SharedDatapath", DataPath), "RMPShared.ini"))
			If DBShared.AllEvents.Count = 0 Then
				cLog.AddAction("No events in shared databases")
			End If
			For x = 1 To DBShared.AllEvents.Count
				ThisEvent = DBShared.AllEvents.Item(x)
				If Not cText.StringsEqual(ThisEvent.Owner, Owner) Then
					If ThisEvent.SharedEvent Then
						' Shared events that are already past are rolled forward in memory before
						' display, not saved.
						If ThisEvent.DueDate < TodaysDate() Then
							ThisEvent.CalcNextDueDate()
						End If
						AddListItem(ThisEvent)
					End If
				End If
			Next x
		End If
		cLog.AddAction("Finished displaying shared events")
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' Appends events from the expired database, reloading it only if the file has changed. It also
	''' clears ShowSharedOnly, so the next refresh after a fill that shows expired events returns to
	''' the normal view.
	''' </summary>
	Private Sub DisplayExpiredEvents(ByVal CatNum As Integer)
		Dim ThisEvent As clsEvent
		
		On Error GoTo ErrorHandler
		ShowSharedOnly = False
		DBExpired.LoadDBIfChanged(System.IO.Path.Combine(cSettings.sGet("DataPath", DataPath), "Expired.xml"))
		For	Each ThisEvent In DBExpired.AllEvents
			If ThisEvent.Category = CatNum Or CatNum = 0 Then
				AddListItem(ThisEvent)
			End If
		Next ThisEvent
		
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' Adds one row per day the event lasts, each with the same Tag (the event ID), so several rows
	''' can belong to one event. The Do...Loop While body always runs once, so a LastsDays of 0 or 1
	''' gives a single row. Example: due 10 March with LastsDays 3 gives rows for 10, 11 and 12
	''' March, with days left counted separately for each.
	''' </summary>
	Private Sub AddListItem(ByVal EventData As clsEvent)
		Dim daysleft As Integer
		Dim AddItem As Integer
		Dim DueDate As Date
		
		DueDate = EventData.DueDate.Date
		
		' The Try inside the loop means a failure on one day's row is logged and the next day is
		' still tried.
		Do
			AddItem += 1
			Try
				' Days left are measured from date parts only, so the time of day does not shift
				' the count.
				daysleft = (DueDate - TodaysDate().Date).Days
				
				Dim sDaysLeft As String
				If EventData.ExpiredEvent Then
					daysleft = 0
					sDaysLeft = "---"
				Else
					' Zero-padding to four digits makes text sorting on column 0 match numeric
					' order. For example, 7 becomes "0007" and sorts before 12, which becomes
					' "0012".
					sDaysLeft = Format(daysleft, "0000")
				End If
				Dim sDayMonth As String = cDateSubs.FormatDayMonth(CStr(DueDate))
				
				' Line breaks in the description become spaces so the title fits on one list row;
				' column 4 holds this title and is the column searched by mnuFind_Click and
				' coloured by SetColours.
				Dim DispTitle As String = Replace(EventData.Desc, vbCr, " ")
				DispTitle = Replace(DispTitle, vbLf, " ")
				With ListEvents.Items.Add(sDaysLeft)
					.SubItems.Add(Format(DueDate, "ddd"))
					.SubItems.Add(sDayMonth)
					.SubItems.Add(Format(DueDate, "yyyy"))
					If EventData.AlarmSet Then
						.SubItems.Add(DispTitle & " (" & EventData.DueTime & ")")
					Else
						.SubItems.Add(DispTitle)
					End If
					If EventData.Category = 0 Then
						.SubItems.Add("All")
					Else
						.SubItems.Add(Categories.Item(EventData.Category))
					End If
					If cSettings.sGet("Networked", False) Then
						.SubItems.Add(EventData.Owner)
					Else
						.SubItems.Add("")
					End If
					' Column 7 holds the status flag. Later checks override earlier ones, so the
					' order is: "*" for shared, then "S" when another user owns the event, then
					' "E" for expired, which wins over both. Deletion, editing, pushing,
					' recategorising, sharing and colouring all depend on these exact letters.
					.SubItems.Add("")
					If EventData.SharedEvent Then
						.SubItems(7).Text = "*"
					End If
					If Not cText.StringsEqual(EventData.Owner, cSettings.sGet("Owner", "Single")) Then
						.SubItems(7).Text = "S"
					End If
					If EventData.ExpiredEvent Then
						.SubItems(7).Text = "E"
					End If
					' Column 8 lists who the event is shared with: "All" or the names joined by
					' commas.
					.SubItems.Add("")
					If EventData.SharedEvent Then
						If Not EventData.ShareWithSpecific Then
							.SubItems(8).Text = "All"
						Else
							.SubItems(8).Text = Replace(EventData.ShareNames, vbCrLf, ",")
							If Len(.SubItems(8).Text) > 1 Then
								' Drops the last character left by the trailing line break.
								' Example: "A" CrLf "B" CrLf becomes "A,B," and then "A,B".
								.SubItems(8).Text = Strings.Left(.SubItems(8).Text, Len(.SubItems(8).Text) - 1)
							End If
						End If
					End If
					.Tag = EventData.IDCode
					.Selected = False
				End With
				' Moves to the next day of a multi-day event, counting from the original due date
				' so the offsets stay exact.
				DueDate = EventData.DueDate.Date.AddDays(AddItem)
			Catch ex As Exception
				cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
			End Try
		Loop While AddItem < EventData.LastsDays
	End Sub
	
	''' <summary>
	''' Handles the category items in the "show only" menu. Each item's Tag is its category number,
	''' set by FillCategories, with 0 for "All".
	''' </summary>
	Private Sub Category_Click(ByVal Sender As Object, ByVal e As EventArgs)
		
		' Process changes in selected category and display events as appropriate
		
		If Not SuppressLayerChange Then
			ShowSharedOnly = False
			CurrentCategory = CInt(Sender.tag)
			FillEvents(CurrentCategory)
		End If
	End Sub
	
	''' <summary>
	''' Moves the selected rows to the category stored in the clicked menu item's Tag. Only rows
	''' flagged "" or "*" (the user's own, unexpired events) are changed. Records are stored without
	''' saving, and the database is saved once after the loop.
	''' </summary>
	Private Sub tsmSetToCat_Click(ByVal Sender As Object, ByVal e As EventArgs)
		
		Dim CategoryNumber As Integer
		Dim SelectedIDCode As String
		Dim AffectedEvent As clsEvent
		
		On Error GoTo ErrorHandler
		
		CategoryNumber = CInt(Sender.tag)
		
		For	Each z As ListViewItem In ListEvents.SelectedItems
			If z.SubItems(7).Text = "" Or z.SubItems(7).Text = "*" Then
				SelectedIDCode = CStr(z.Tag)
				AffectedEvent = DBEvents.ReadEvent(SelectedIDCode)
				If Not AffectedEvent Is Nothing Then
					AffectedEvent.Category = CategoryNumber
					DBEvents.StoreRecord(AffectedEvent, False)
				End If
			End If
		Next z
		SaveDatabase()
		ShowSharedOnly = False
		FillEvents(CurrentCategory)
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	
	''' <summary>
	''' Deletes the selected rows by where they come from: expired rows from the expired database,
	''' own rows from the main database, and rows owned by others not at all. Each database is saved
	''' at most once, and only if it was touched. The user is told once if any row was refused.
	''' </summary>
	Private Sub DeleteSelectedEvents()
		Dim EventSerial As String
		Dim NeedToSaveDb, NeedToSaveCalendar, UnableToDeleteSharedItem As Boolean
		
		On Error GoTo ErrorHandler
		For	Each z As System.Windows.Forms.ListViewItem In ListEvents.SelectedItems
			If z.SubItems(7).Text = "S" Then
				UnableToDeleteSharedItem = True
			Else
				If z.SubItems(7).Text = "E" Then
					EventSerial = CStr(z.Tag)
					DeleteExpiredEvent(EventSerial, False)
					NeedToSaveCalendar = True
				Else
					EventSerial = CStr(z.Tag)
					DBEvents.DeleteEvent(EventSerial, False)
					NeedToSaveDb = True
				End If
			End If
		Next z
		If NeedToSaveCalendar Then
			DBExpired.SaveDB()
		End If
		If NeedToSaveDb Then
			DBEvents.SaveDB()
		End If
		If UnableToDeleteSharedItem Then
			MsgBox("You can't delete events belonging to another user")
		End If
		FillEvents(CurrentCategory)
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	''' <summary>
	''' Opens the editor for the focused row and returns what EditEvent returns. The result is False
	''' when nothing is focused or the event belongs to another user. The refresh timer is off
	''' during editing so a tick cannot rebuild the list under the dialog. Expired rows are passed
	''' with EventNeedsFixing True. OnlySharedUsers is passed straight to EditEvent;
	''' mnuShareWith_Click uses True.
	''' </summary>
	Private Function EditSelectedEvent(ByVal OnlySharedUsers As Boolean) As Boolean
		Dim EventNeedsFixing As Boolean
		Dim IDCode As String
		
		On Error GoTo ErrorHandler
		
		If ListEvents.FocusedItem Is Nothing Then Exit Function
		DisableAutoRefresh()
		If ListEvents.FocusedItem.SubItems(7).Text = "S" Then
			MsgBox("You can't edit a shared item belonging to someone else")
			EnableAutoRefresh()
			Exit Function
		End If
		If ListEvents.FocusedItem.SubItems(7).Text = "E" Then
			EventNeedsFixing = True
		End If
		IDCode = CStr(ListEvents.FocusedItem.Tag)
		If IDCode <> "" Then
			EditSelectedEvent = EditEvent(IDCode, EventNeedsFixing, OnlySharedUsers)
		End If
		EnableAutoRefresh()
		Exit Function
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Function
	
	''' <summary>
	''' After the category dialog closes, categories are reloaded and the menus rebuilt.
	''' LayersToForm resets CurrentCategory to 0, so the refresh shows all events.
	''' </summary>
	Private Sub EditCategories()
		On Error GoTo ErrorHandler
		
		Dim CategoriesDialog As New frmEditCategories
		CategoriesDialog.ShowDialog()
		Categories.LoadCategories()
		LayersToForm()
		FillCategories()
		FillEvents(CurrentCategory)
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	Private Sub cmdExit_Click()
		EndProgram()
	End Sub
	
	''' <summary>
	''' Opens the month calendar on the current month and year.
	''' </summary>
	Private Sub MonthView()
		Dim frmMV As frmMonthView
		Dim ThisMonth As Integer
		Dim ThisYear As Integer
		
		On Error GoTo ErrorHandler
		
		ThisMonth = Month(Now)
		ThisYear = Year(Now)
		
		frmMV = New frmMonthView
		Call frmMV.LoadMonth(ThisMonth, ThisYear, 0)
		Call frmMV.ShowDialog()
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	''' <summary>
	''' Shows the options dialog, then rebuilds every database file path from the possibly changed
	''' settings and reloads all three databases before refreshing. In networked mode the user's
	''' shared file is wiped, refilled by CopyToShared and the shared set reloaded, so the shared
	''' copy matches the settings just saved. The timer stays off until the reload is done.
	''' </summary>
	Public Sub EditOptions()
		Dim NewOptions As frmOptions
		
		On Error GoTo ErrorHandler
		
		DisableAutoRefresh()
		NewOptions = New frmOptions
		' Forwards the dialog's save request to the host through NotifySaveSettings.
		AddHandler NewOptions.SaveSettings, AddressOf SaveSettingsEvent
		NewOptions.ShowDialog()
		DBFilename = System.IO.Path.Combine(cSettings.sGet("DataPath", DataPath), "Events.xml")
		SharedFileNoPath = "Shared_" & cSettings.sGet("Owner", "Single") & ".xml"
		ExpiredFilename = System.IO.Path.Combine(cSettings.sGet("DataPath", DataPath), "Expired.xml")
		DBEvents.LoadDB(DBFilename, False, False)
		If cSettings.sGet("Networked", False) Then
			DBShared.IsSharedDB = True
			DBShared.WipeDiskFile()
			CopyToShared()
			DBShared.LoadMultiple(cFile.AddSlashIfMissing(cSettings.sGet("SharedDatapath", DataPath)) & "RMPShared.ini")
		End If
		DBExpired.LoadDB(ExpiredFilename, False, False)
		EnableAutoRefresh()
		FillEvents(CurrentCategory)
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	Private Sub SaveSettingsEvent()
		RaiseEvent NotifySaveSettings()
	End Sub
	
	
	''' <summary>
	''' Sends the focused event to PushEvent; rows owned by another user are refused, and expired
	''' rows are marked as needing fixing.
	''' </summary>
	Private Sub PushSelectedEvent()
		Dim IDCode As String
		Dim EventNeedsFixing As Boolean
		
		On Error GoTo ErrorHandler
		
		If ListEvents.FocusedItem Is Nothing Then Exit Sub
		If ListEvents.FocusedItem.SubItems(7).Text = "S" Then
			MsgBox("You can't push a shared item belonging to someone else")
			Exit Sub
		Else
			If ListEvents.FocusedItem.SubItems(7).Text = "E" Then
				EventNeedsFixing = True
			End If
		End If
		IDCode = CStr(ListEvents.FocusedItem.Tag)
		PushEvent(IDCode, EventNeedsFixing)
		
		FillEvents(CurrentCategory)
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	Private Sub ShowLog()
		' Display log file
		
		cFile.RunFile(cLog.CurrentLogFilename)
	End Sub
	
	''' <summary>
	''' Shows the task window. With SuppressIfEmpty True it appears only when there are tasks
	''' waiting; this is how it is called at startup.
	''' </summary>
	Private Sub ShowTaskList(ByVal SuppressIfEmpty As Boolean)
		' Display list of expired events waiting to be pushed
		
		If Tasks Is Nothing Then
			Tasks = New frmTasks
		End If
		
		Try
			If Not SuppressIfEmpty Or Tasks.TaskCount > 0 Then
				Tasks.Show()
				Tasks.BringToFront()
			End If
		Catch ex As Exception
			cLog.ShowMinorError(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod)
		End Try
		
	End Sub
	
	''' <summary>
	''' Startup order matters. Registration is checked before the title is set. Category menus are
	''' built before events are listed. The column sorter is attached before FillEvents uses it.
	''' Saved window and column settings are applied after the list is filled. The timer starts only
	''' once everything else is ready.
	''' </summary>
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrorHandler
		
		CheckReg()
		UpdateWindowTitle()
		
		' Category names saved from anywhere reach the host's settings file.
		AddHandler Categories.SaveSettings, AddressOf SaveSettingsEvent
		cLog.AddAction("Copying layer names into main form")
		LayersToForm()
		FillCategories()
		lvwColumnSorter = New clsListViewSort
		' Assign the ListView to the column sorter:
		ListEvents.ListViewItemSorter = lvwColumnSorter
		
		' Records today's day of the month so the first timer tick does not treat startup as a day
		' change.
		CurrentDay = DateAndTime.Day(Now)
		cLog.AddAction("Filling events")
		FillEvents()
		cSettingsW.ReadWindowSettings("Main3", Me, True)
		cSettingsW.ReadColumnSettings("ListMain", ListEvents)
		EnableAutoRefresh()
		SetupToolStrip()
		ShowTaskList(True)
		FormInitialised = True
		Exit Sub
ErrorHandler: 
		MsgBox(Err.Description)
		Resume Next
	End Sub
	
	Private Sub UpdateWindowTitle()
		
		Me.Text = "Reminders"
		If Registered Then
			Me.Text = Me.Text & " (Registered Version)"
		Else
			Me.Text = Me.Text & " (Unregistered Version)"
		End If
	End Sub
	
	''' <summary>
	''' A user close is cancelled and the window only hidden, after saving its size and columns, so
	''' the program keeps running in the tray. Windows shutdown or Task Manager closing runs the
	''' full DoQuit. Other close reasons go through without extra work.
	''' </summary>
	Private Sub frmMain_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		On Error GoTo ErrorHandler
		If eventArgs.CloseReason = CloseReason.UserClosing Then
			eventArgs.Cancel = True
			cSettingsW.StoreWindowSettings("Main3", Me)
			cSettingsW.StoreColumnSettings("ListMain", ListEvents)
			Me.Hide()
			System.Windows.Forms.Application.DoEvents()
			RaiseEvent WindowClosed()
		ElseIf eventArgs.CloseReason = CloseReason.WindowsShutDown Or eventArgs.CloseReason = CloseReason.TaskManagerClosing Then 
			DoQuit()
		End If
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	
	''' <summary>
	''' Clicking the sorted column again flips the direction; clicking a new column sorts it
	''' ascending.
	''' </summary>
	Private Sub ListEvents_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListEvents.ColumnClick
        ' Determine if the clicked column is already the column that is
        ' being sorted.
		On Error GoTo ErrorHandler
		If (e.Column = lvwColumnSorter.SortColumn) Then
			' Reverse the current sort direction for this column.
			If (lvwColumnSorter.Order = SortOrder.Ascending) Then
                lvwColumnSorter.Order = SortOrder.Descending
            Else
                lvwColumnSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        ListEvents.Sort()
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub

	''' <summary>
	''' A successful edit also writes the settings file before the list is redisplayed; the Edit
	''' toolbar button does not do this.
	''' </summary>
	Private Sub ListEvents_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListEvents.DoubleClick
		On Error GoTo ErrorHandler
		If EditSelectedEvent(False) Then
			cSettings.SaveSettings(RMPVar.SettingsFile)
			RedisplayEvents()
		End If
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' Only resets the current category to 0 ("All"); the layer names themselves are read where the
	''' menus are built.
	''' </summary>
	Private Sub LayersToForm()
		' Copy layer info into form
		
		On Error GoTo ErrorHandler
		
		CurrentCategory = 0
		
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' Rebuilds two menus from categories FirstCat to LastCat: the "show only" filter, which starts
	''' with "All" (Tag 0) and a separator, and the "set category" menu. Each item's Tag holds its
	''' category number. The menus are cleared first, so handlers on old items go with them.
	''' </summary>
	Private Sub FillCategories()
		Dim ThisButton As ToolStripItem
		Dim LayerNumber As Integer
		
		On Error GoTo ErrorHandler
		
		tsmShowOnly.DropDownItems.Clear()
		tsmCat.DropDownItems.Clear()
		Dim NewTool As New ToolStripMenuItem
		NewTool.Text = "All"
		NewTool.Tag = 0
		tsmShowOnly.DropDownItems.Add(NewTool)
		
		Dim Sep As New ToolStripSeparator
		tsmShowOnly.DropDownItems.Add(Sep)
		
		For LayerNumber = FirstCat To LastCat
			cLog.AddAction("Added " & Categories.Item(LayerNumber))
			NewTool = New ToolStripMenuItem()
			NewTool.Text = Categories.Item(LayerNumber)
			NewTool.Tag = LayerNumber
			tsmShowOnly.DropDownItems.Add(NewTool)
			
			NewTool = New ToolStripMenuItem
			NewTool.Text = Categories.Item(LayerNumber)
			NewTool.Tag = LayerNumber
			tsmCat.DropDownItems.Add(NewTool)
		Next LayerNumber
		
		
		' The TypeOf checks skip the separator, which cannot take a click handler like the menu
		' items.
		For	Each ThisButton In tsmShowOnly.DropDownItems
			If TypeOf ThisButton Is ToolStripMenuItem Then
				AddHandler ThisButton.Click, AddressOf Category_Click
			End If
		Next ThisButton
		
		For	Each ThisButton In tsmCat.DropDownItems
			If TypeOf ThisButton Is ToolStripMenuItem Then
				AddHandler ThisButton.Click, AddressOf tsmSetToCat_Click
			End If
		Next ThisButton
		cLog.AddAction("Setting index to 0")
		SuppressLayerChange = True
		CurrentCategory = 0
		SuppressLayerChange = False
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	''' <summary>
	''' Last search term, kept so Find Next can repeat it without asking again.
	''' </summary>
	Private PrevSearch As String
	
	''' <summary>
	''' Shared by Find and Find Next. Find always asks for a term and starts at row 0; Find Next
	''' reuses the last term and starts after the focused row, asking only if there is no term yet.
	''' The match is a case-insensitive substring test on the title column. Nothing happens without
	''' a focused row. There is no wrap-around, so when no later row matches, the old selection is
	''' simply cleared.
	''' </summary>
	Public Sub mnuFind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FindToolStripMenuItem.Click, FindNextToolStripMenuItem.Click
		Dim FindFirst As Integer
		Dim StartIndex As Integer
		Dim RowIndex As Integer
		
		On Error GoTo ErrorHandler
		
		If ListEvents.FocusedItem Is Nothing Then Exit Sub
		If eventSender.Equals(FindToolStripMenuItem) Then
			FindFirst = 0
		Else
			FindFirst = 1
		End If
		
		If PrevSearch = "" Or FindFirst = 0 Then PrevSearch = InputBox("Enter search term", "Search", PrevSearch)
		If PrevSearch = "" Then Exit Sub
		ListEvents.Items(ListEvents.FocusedItem.Index).Selected = False
		If FindFirst = 0 Then
			StartIndex = 0
		Else
			StartIndex = ListEvents.FocusedItem.Index + 1
		End If
		For RowIndex = StartIndex To ListEvents.Items.Count - 1
			ListEvents.Items(RowIndex).Selected = False
			If InStr(1, ListEvents.Items(RowIndex).SubItems(4).Text, PrevSearch, CompareMethod.Text) > 0 Then
				ListEvents.Items(RowIndex).Selected = True
				ListEvents.FocusedItem = ListEvents.Items(RowIndex)
				ListEvents.FocusedItem.EnsureVisible()
				Exit Sub
			End If
		Next RowIndex
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	Public Sub mnuShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuShow.Click
		On Error GoTo ErrorHandler
		Me.Show()
		Me.WindowState = FormWindowState.Normal
		System.Windows.Forms.Application.DoEvents()
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' DisableAutoRefresh at the start stops ticks from overlapping while alarms or dialogs run;
	''' EnableAutoRefresh at the end restarts the 52-second interval.
	''' </summary>
	Private Sub TimerRefresh_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerRefresh.Tick
		' This routine is called every minute or so. If the day has changed
		' reset all "sounded" flags, redisplay events and update alarms
		
		On Error GoTo ErrorHandler
		
		DisableAutoRefresh()
		
		' Compares only the day of the month. When it changes, every alarm's sounded flag is
		' cleared so alarms can fire again, reminders are shown and the list is rebuilt. On other
		' ticks the list is rebuilt only when networked and a shared database has changed.
		If CurrentDay <> DateAndTime.Day(Now.Date) Then
			For	Each ThisEvent As clsEvent In DBEvents.AllEvents
				ThisEvent.AlarmSounded = False
			Next ThisEvent
			For	Each ThisEvent As clsEvent In DBShared.AllEvents
				ThisEvent.AlarmSounded = False
			Next ThisEvent
			
			CurrentDay = DateAndTime.Day(Now.Date)
			Reminder.DisplayReminders()
			FillEvents(CurrentCategory)
		Else
			If cSettings.sGet("Networked", False) Then
				If DBShared.DatabaseChanged() Then
					FillEvents(CurrentCategory)
				End If
			End If
		End If
		
		CheckAlarms()
		
		EnableAutoRefresh()
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' Shared events' alarms are checked only in networked mode, matching when the shared databases
	''' are loaded.
	''' </summary>
	Private Sub CheckAlarms()
		' Display alarms for current time. They have already been checked to see that
		' they haven't already been sounded today
		
		On Error GoTo ErrorHandler
		
		Reminder.DisplayAlarms(DBEvents)
		If cSettings.sGet("Networked", False) Then
			Reminder.DisplayAlarms(DBShared)
		End If
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		EndProgram()
	End Sub
	
	Private Sub PrintByCategory()
		
	End Sub
	
	Public Sub mnuCheckForUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCheckForUpdate.Click
		
	End Sub
	
	''' <summary>
	''' The priority matches the column 7 flag: "E" over "S" over "*". Only the title column is
	''' coloured, which works only once UseItemStyleForSubItems is turned off for the row.
	''' </summary>
	Public Sub SetColours()
		' Red - expired events
		' Green - shared events
		' Blue - other peoples events
		
		Dim ThisColour As System.Drawing.Color
		On Error GoTo ErrorHandler
		For	Each y As System.Windows.Forms.ListViewItem In ListEvents.Items
			ThisColour = System.Drawing.SystemColors.WindowText
			If y.SubItems(7).Text = "*" Then
				ThisColour = System.Drawing.Color.Green
			End If
			If y.SubItems(7).Text = "S" Then
				ThisColour = System.Drawing.Color.Blue
			End If
			If y.SubItems(7).Text = "E" Then
				ThisColour = System.Drawing.Color.Red
			End If
			y.UseItemStyleForSubItems = False
			y.SubItems(4).ForeColor = ThisColour
		Next y
		ListEvents.Refresh()
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	''' <summary>
	''' Lets the user set sharing on the focused event through the editor in shared-users mode. The
	''' same sharing fields are then copied to every other selected row the user owns. Rows with the
	''' focused event's own ID, which includes its extra days, are skipped. Other users' and expired
	''' rows are left alone. Nothing changes if the editor returns False.
	''' </summary>
	Public Sub mnuShareWith_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShareWithToolStripMenuItem.Click
		Dim FocusedData As clsEvent
		Dim EventData As clsEvent
		Dim IDCode As String
		
		On Error GoTo ErrorHandler
		
		If ListEvents.FocusedItem Is Nothing Then Exit Sub
		IDCode = CStr(ListEvents.FocusedItem.Tag)
		If Not EditSelectedEvent(True) Then Exit Sub
		
		FocusedData = DBEvents.ReadEvent(IDCode)
		
		For	Each x As System.Windows.Forms.ListViewItem In ListEvents.SelectedItems
			If x.Tag <> IDCode Then
				If x.SubItems(7).Text = "" Or x.SubItems(7).Text = "*" Then
					EventData = DBEvents.ReadEvent(CStr(x.Tag))
					EventData.SharedEvent = FocusedData.SharedEvent
					EventData.ShareNames = FocusedData.ShareNames
					EventData.ShareWithSpecific = FocusedData.ShareWithSpecific
					DBEvents.StoreRecord(EventData, False)
				End If
			End If
		Next x
		SaveDatabase()
		RedisplayEvents()
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	''' <summary>
	''' Rebuilds the list, then reselects by event ID rather than row index. Because every day of a
	''' multi-day event shares its Tag, all its rows end up selected, and the last one is focused.
	''' </summary>
	Private Sub RedisplayEvents()
		' Redisplay events and reselect current item
		
		Dim ThisItem As ListViewItem
		Dim ThisItemCode As String
		
		On Error GoTo ErrorHandler
		
		If ListEvents.FocusedItem Is Nothing Then
			Exit Sub
		End If
		ThisItemCode = CStr(ListEvents.FocusedItem.Tag)
		FillEvents(CurrentCategory)
		For	Each ThisItem In ListEvents.Items
			ThisItem.Selected = False
			If ThisItem.Tag = ThisItemCode Then
				ListEvents.FocusedItem = ThisItem
				ListEvents.FocusedItem.Selected = True
				ListEvents.FocusedItem.EnsureVisible()
			End If
		Next ThisItem
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	''' <summary>
	''' Enables the context menu items to suit the current state. Find and Find Next are offered
	''' only when there are at least 15 rows. Sharing needs networked mode and a focused row.
	''' Setting the category needs a focused row.
	''' </summary>
	Private Sub ctxRightClick_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxRightClick.Opening
		On Error GoTo ErrorHandler
		ShareWithToolStripMenuItem.Enabled = True
		FindToolStripMenuItem.Enabled = True
		FindNextToolStripMenuItem.Enabled = True
		tsmCat.Enabled = True
		If ListEvents.Items.Count < 15 Then
			FindToolStripMenuItem.Enabled = False
			FindNextToolStripMenuItem.Enabled = False
		End If
		If Not cSettings.sGet("Networked", False) Then
			ShareWithToolStripMenuItem.Enabled = False
		End If
		If ListEvents.FocusedItem Is Nothing Then
			ShareWithToolStripMenuItem.Enabled = False
			tsmCat.Enabled = False
		End If
		System.Windows.Forms.Application.DoEvents()
		Exit Sub
ErrorHandler: 
		cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
		
	End Sub
	
	Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExit.Click
		DoQuit()
	End Sub
	
	Private Sub tsmHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmHelp.Click
		
		
	End Sub
	
	Private Sub tsbTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTasks.Click
		ShowTaskList(False)
	End Sub
	
	Private Sub tsmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAbout.Click
		Dim AboutBox As New frmAbout
		AboutBox.HideDonate()
		AboutBox.ShowDialog()
	End Sub
	
	Private Sub tsbCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCalendar.Click
		MonthView()
	End Sub
	
	Private Sub tsbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefresh.Click
		ShowSharedOnly = False
		FillEvents(CurrentCategory)
	End Sub
	
	Private Sub tsbPush_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPush.Click
		PushSelectedEvent()
	End Sub
	
	''' <summary>
	''' Asks for confirmation before deleting; DeleteSelectedEvents itself does not ask.
	''' </summary>
	Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
		Dim result As MsgBoxResult = MsgBox("Are you sure you want to delete the selected event(s)?", MsgBoxStyle.YesNo)
		If result = MsgBoxResult.Yes Then
			DeleteSelectedEvents()
		End If
	End Sub
	
	Private Sub tsbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEdit.Click
		If EditSelectedEvent(False) Then
			RedisplayEvents()
		End If
	End Sub
	
	Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click
		On Error GoTo L0
		If AddEvent() Then FillEvents(CurrentCategory)
		Exit Sub
L0: 
		Call cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
		Resume Next
	End Sub
	
	Private Sub tsmSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSettings.Click
		EditOptions()
	End Sub
	
	''' <summary>
	''' Zips the data files into the Autobackups folder under DataPath with the label "Manual". Both
	''' a False result and an exception are reported as a failed backup.
	''' </summary>
	Private Sub tsmBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmBackup.Click
		Dim BackupFolder As String
		Try
			BackupFolder = System.IO.Path.Combine(DataPath, "Autobackups")
			If BackupDataToZip(BackupFolder, "Manual") Then
				If MsgBox("Backup complete. Your files were zipped to the AutoBackups folder in" & " " & BackupFolder & vbCrLf & "Would you like to open this folder now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
					cFile.RunFile(BackupFolder)
				End If
			Else
				MsgBox("Backup failed.")
			End If
		Catch ex As Exception
			MsgBox("Backup failed.")
		End Try
	End Sub
	
	Public Sub DisableAutoRefresh()
		TimerRefresh.Enabled = False
	End Sub
	
	''' <summary>
	''' Sets the interval to 52,000 ms (52 seconds) each time, so re-enabling also restarts the
	''' countdown.
	''' </summary>
	Public Sub EnableAutoRefresh()
		TimerRefresh.Interval = 52000
		TimerRefresh.Enabled = True
	End Sub
	
	Private Sub tsmCheckForUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCheckForUpdate.Click
		RaiseEvent CheckForUpdate(False)
	End Sub
	
	''' <summary>
	''' Going to Minimized and then Normal makes sure a minimised or hidden window is restored
	''' before it is brought to the front.
	''' </summary>
	Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles NotifyIcon1.DoubleClick
		Me.Show()
		Me.WindowState = FormWindowState.Minimized
		Me.WindowState = FormWindowState.Normal
		Me.BringToFront()
		
	End Sub
	
	Private Sub ListEvents_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListEvents.SelectedIndexChanged
		
	End Sub
	
	Private Sub QuitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles QuitToolStripMenuItem.Click
		DoQuit()
	End Sub
	
	Private Sub ShowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowToolStripMenuItem.Click
		Try
			Me.Show()
			Me.WindowState = FormWindowState.Normal
			Me.BringToFront()
		Catch ex As Exception
			cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
		End Try
	End Sub
	
	Private Sub tsbLayers_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles tsbLayers.ButtonClick
		EditCategories()
	End Sub
	
	Private Sub tsmShowExpired_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmShowExpired.Click
		FillEvents(CurrentCategory)
	End Sub
	
	Private Sub tsmShowOnly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmShowOnly.Click
		
	End Sub
	
	Public Sub ShowOnStatus(ByVal Message As String)
		tssStatus.Text = Message
	End Sub
	
	Private Sub tssStatus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tssStatus.Click
		RaiseEvent CheckForUpdate(False)
	End Sub
	
    ''' <summary>
    ''' Reads another event file and copies each event's category onto the event with the same ID in
    ''' the main database. IDs not found in the main database are skipped. The main database is
    ''' saved once at the end.
    ''' </summary>
    Private Sub FixerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FixerToolStripMenuItem.Click
        Dim Filename As String
        Dim UseDB As clsDbXml

        Dim NewEvent As clsEvent

        On Error GoTo ErrorHandler

        Filename = cFileSel.AskForFilename("Select an XML file", DataPath, "*.XML")
        If Filename <> "" Then
            UseDB = New clsDbXml
            UseDB.LoadDB(Filename, False, False)
            For Each ThisEvent As clsEvent In UseDB.AllEvents
                NewEvent = DBEvents.ReadEvent(ThisEvent.IDCode)
                If Not NewEvent Is Nothing Then
                    NewEvent.Category = ThisEvent.Category
                End If
            Next
            DBEvents.SaveDB()
        End If
        Exit Sub

ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next

    End Sub

    ''' <summary>
    ''' Adds every event from a chosen file as a new event of the current user. Each one gets the
    ''' current owner, a fresh ID from DBEvents and a recalculated due date, and is keyed by that ID
    ''' in the collection. The database is saved once and the list refreshed.
    ''' </summary>
    Private Sub ImportEventsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportEventsToolStripMenuItem.Click
        Dim Filename As String
        Dim UseDB As clsDbXml
        Dim Owner As String

        On Error GoTo ErrorHandler
        Filename = cFileSel.AskForFilename("Select an Events.XML file to import", cSpecialFolders.MyDocsFolder, "*.XML")
        Owner = cSettings.sGet("Owner", "Single")
        If Filename <> "" Then
            UseDB = New clsDbXml
            UseDB.LoadDB(Filename, True, False)
            For Each ThisEvent As clsEvent In UseDB.AllEvents
                ThisEvent.Owner = Owner
                ThisEvent.IDCode = DBEvents.NewIDCode
                ThisEvent.CalcNextDueDate()

                DBEvents.AllEvents.Add(ThisEvent, ThisEvent.IDCode)
            Next

            SaveDatabase()
            FillEvents(CurrentCategory)
        End If

        Exit Sub
ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
    End Sub


	''' <summary>
	''' Copies each selected event by converting it to XML and back into a new object, then clears
	''' the ID and sets the owner to the current user. It is stored with True, where updates
	''' elsewhere in this form use False. An exception stops the remaining copies, but the save and
	''' refresh still run.
	''' </summary>
	Private Sub tsbDuplicate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbDuplicate.Click
        Dim IDCode As String
        Dim SavedEvent As String
        Dim NewEvent As clsEvent
        Dim Owner As String = cSettings.sGet("Owner", "Single")

        Try
			For Each z As System.Windows.Forms.ListViewItem In ListEvents.SelectedItems
				IDCode = CStr(z.Tag)
				SavedEvent = DBEvents.ReadEvent(IDCode).DataToXML()
				NewEvent = New clsEvent
				NewEvent.XMLToData(SavedEvent)
				NewEvent.IDCode = ""
                NewEvent.Owner = Owner
                DBEvents.StoreRecord(NewEvent, True)
			Next
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
        End Try
        SaveDatabase()
        FillEvents(CurrentCategory)
    End Sub

    Private Sub ctxTray_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxTray.Opening

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Restores the window on a left click on the tray icon. Layout is suspended while the state
    ''' goes to Minimized and then Normal, so the window appears once in its normal state.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Show()
            Me.SuspendLayout()
            Me.WindowState = FormWindowState.Minimized
            Me.WindowState = FormWindowState.Normal
            Me.ResumeLayout()
            Me.BringToFront()
            cDelay.DoEvents()
        End If
    End Sub

	''' <summary>
	''' Shows only other users' shared events across all categories; CurrentCategory is not changed,
	''' so a later refresh uses the earlier category.
	''' </summary>
	Private Sub ShowSharedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowSharedToolStripMenuItem.Click
		ShowSharedOnly = True
		FillEvents()
	End Sub

	Private Sub ShowAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAllToolStripMenuItem.Click
		ShowSharedOnly = False
		FillEvents()
	End Sub

    ''' <summary>
    ''' Writes the actions held so far to the log before opening it, so the file shows recent
    ''' activity.
    ''' </summary>
    Private Sub ViewLogFileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLogFileToolStripMenuItem1.Click
        cLog.WriteActionsToLog(vbCrLf)

        cFile.RunFile(cLog.CurrentLogFilename)
    End Sub

    Private Sub CheckForBetaVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForBetaVersionToolStripMenuItem.Click
        RaiseEvent CheckForUpdate(True)
    End Sub

    ''' <summary>
    ''' Flips the checkmark, saves it as a setting, then reapplies the toolbar style.
    ''' </summary>
    Private Sub UseTextLabelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseTextLabelsToolStripMenuItem.Click
        If UseTextLabelsToolStripMenuItem.Checked Then
            UseTextLabelsToolStripMenuItem.Checked = False
        Else
            UseTextLabelsToolStripMenuItem.Checked = True
        End If
        cSettings.sSet("UseTextLabels", UseTextLabelsToolStripMenuItem.Checked)
        SetupToolStrip()
    End Sub

	''' <summary>
	''' Switches every plain, drop-down and split button between text-only and image-only display,
	''' based on the saved setting. Other toolbar items are left as they are.
	''' </summary>
	Private Sub SetupToolStrip()
		Dim UseTextLabels As Boolean = cSettings.sGet("UseTextLabels", False)
		UseTextLabelsToolStripMenuItem.Checked = UseTextLabels
		For	Each ThisItem As Object In ToolStrip1.Items
			If TypeOf ThisItem Is ToolStripButton Then
				Dim x As ToolStripButton = CType(ThisItem, ToolStripButton)
				If UseTextLabels Then
					x.DisplayStyle = ToolStripItemDisplayStyle.Text
				Else
					x.DisplayStyle = ToolStripItemDisplayStyle.Image
				End If
			End If
			If TypeOf ThisItem Is ToolStripDropDownButton Then
				Dim x As ToolStripDropDownButton = CType(ThisItem, ToolStripDropDownButton)
				If UseTextLabels Then
					x.DisplayStyle = ToolStripItemDisplayStyle.Text
				Else
					x.DisplayStyle = ToolStripItemDisplayStyle.Image
				End If
			End If
			If TypeOf ThisItem Is ToolStripSplitButton Then
				Dim y As ToolStripSplitButton = CType(ThisItem, ToolStripSplitButton)
				If UseTextLabels Then
					y.DisplayStyle = ToolStripItemDisplayStyle.Text
				Else
					y.DisplayStyle = ToolStripItemDisplayStyle.Image
				End If
			End If
		Next ThisItem
	End Sub


	Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

	End Sub

	''' <summary>
	''' Shuts down in steps: save window and column layout, stop the reminders, hide the window.
	''' Each step has its own Try, so one failure cannot stop the later steps or the final
	''' ShutDownRMP event that lets the host end the program.
	''' </summary>
	Private Sub DoQuit()
		Try
			cSettingsW.StoreWindowSettings("Main3", Me)
			cSettingsW.StoreColumnSettings("ListMain", ListEvents)
		Catch ex As Exception
			cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
		End Try
		Try
			Reminder.Terminate()
		Catch ex As Exception
			cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
		End Try
		Try
			Me.Hide()
			System.Windows.Forms.Application.DoEvents()
		Catch ex As Exception
			cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
		End Try
		RaiseEvent ShutDownRMP()
	End Sub

	''' <summary>
	''' After the registration dialog closes, the host is asked to save settings so the entered
	''' details are stored before CheckReg reads them back.
	''' </summary>
	Private Sub RegisterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click
		Dim Registration As frmReg = New frmReg("RMP3", "RMP3")
		Registration.ShowDialog()
		RaiseEvent NotifySaveSettings
		CheckReg()
		If Registered Then
			cLog.LogEvent("Registered to " & RegName)
		End If
	End Sub

	''' <summary>
	''' Registration is reset to unregistered first, so any failure in reading or checking the
	''' stored details leaves the program unregistered. The window title is then updated to match
	''' the result.
	''' </summary>
	Public Sub CheckReg()
		RegName = ""
		RegSerial = ""
		Registered = False
		Try
			RegName = cDecrypt.DecryptWithUnwrapW(cSettings.sGet("RegName", ""))
			RegSerial = cDecrypt.DecryptWithUnwrapW(cSettings.sGet("RegSer", ""))
		Catch ex As Exception
			cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
		End Try
		Try
			Dim cReg As New clsReg
			If cReg.PassedReg("RMP3", RegName, RegSerial) Then
				Registered = True
			End If
		Catch ex As Exception
			cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
		End Try

		UpdateWindowTitle()
	End Sub

End Class
