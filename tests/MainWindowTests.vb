Imports System.Drawing
Imports LibSpacejockWin.Globals

''' <summary>
''' The event list of the main window and the jobs its toolbar and menus offer.
''' </summary>
Public Class MainWindowTests
    Private Shared Function Columns(Row As ListViewItem) As String()
        Return Row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(Cell) Cell.Text).ToArray()
    End Function

    Private Shared Sub Rename(Dialog As Form, Desc As String)
        DirectCast(Dialog, frmEvent).txtDesc.Text = Desc
        DirectCast(Dialog, frmEvent).cmdSave.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds ann's list from three sources: her own events, bob's file in the shared folder and
    ''' her Expired.xml. It then checks each column, colour and filter. As the checks use them, the
    ''' columns are: 0 days left, 1 to 3 day name, date and year, 4 event text, 5 category name, 6
    ''' owner, 7 a marker, and 8 whom the event is shared with.
    ''' </summary>
    <Fact>
    Public Sub ListShowsColumnsTypesColoursAndFilters()
        OnUI(Sub()
                 ' The shared folder's user list holds ann and bob, and bob's events come from his
                 ' own Shared_ file there.
                 Dim SharedFolder As String = SharedFolderOf("ann", "bob")
                 File.WriteAllText(Path.Combine(SharedFolder, "Shared_bob.xml"), EventXml("9", "Bob's party", Today.AddDays(5), "<Owner>bob</Owner><SharedEvent>True</SharedEvent>"))
                 Dim Folder As String = NetworkedFolder("ann", SharedFolder)
                 File.WriteAllText(Path.Combine(Folder, "Expired.xml"), EventXml("5", "Old", Today.AddDays(-9), "<Owner>ann</Owner>"))
                 ' "Shared to all" has Category 2 ahead of the Category 1 that EventXml appends,
                 ' and its row shows Layer 2, so the earlier tag is the one read.
                 Dim Main = ShowMainOn(EventXml("1", "Plain", Today.AddDays(3), "<Owner>ann</Owner><AlarmSet>True</AlarmSet><DueTime>" & Stamp(TimeValue("09:30")) & "</DueTime>") &
                                       EventXml("2", "Shared to all", Today.AddDays(1), "<Owner>ann</Owner><SharedEvent>True</SharedEvent><Category>2</Category>") &
                                       EventXml("3", "Other", Today.AddDays(2), "<Owner>ann</Owner><Category>3</Category>"), Folder)
                 Dim Due As Date = Today.AddDays(3)
                 ' Due in three days gives "0003", which is the day count padded to four digits.
                 Assert.Equal({"0003", Format(Due, "ddd"), Format(Due, "dd MMM"), Format(Due, "yyyy")}, Columns(SelectRow(Main, "Plain")).Take(4))
                 Assert.StartsWith("Plain (", SelectRow(Main, "Plain").SubItems(4).Text)
                 Assert.Equal({"Layer 1", "ann", "", ""}, Columns(SelectRow(Main, "Plain")).Skip(5))
                 ' Ann's own shared event is marked "*", while bob's shows "S"; unshared rows
                 ' leave both last columns empty.
                 Assert.Equal({"Layer 2", "ann", "*", "All"}, Columns(SelectRow(Main, "Shared to all")).Skip(5))
                 Assert.Equal({"bob", "S", "All"}, Columns(SelectRow(Main, "Bob's party")).Skip(6))
                 ' Own shared rows are green, other owners' shared rows blue, and expired rows red
                 ' once they are shown.
                 Assert.Equal(Color.Green, SelectRow(Main, "Shared to all").SubItems(4).ForeColor)
                 Assert.Equal(Color.Blue, SelectRow(Main, "Bob's party").SubItems(4).ForeColor)
                 Assert.DoesNotContain("Old", Rows(Main))

                 ' The menu item toggles. The second click hides the expired list again, so the
                 ' later count of four covers only Plain, Shared to all, Other and Bob's party.
                 Main.tsmShowExpired.PerformClick()
                 ' An expired row has "---" where the day count stands and "E" in the marker
                 ' column.
                 Assert.Equal({"---", "E"}, Columns(SelectRow(Main, "Old")).Where(Function(Text, Index) Index = 0 Or Index = 7))
                 Assert.Equal(Color.Red, SelectRow(Main, "Old").SubItems(4).ForeColor)
                 Main.tsmShowExpired.PerformClick()

                 ' The header click is raised through the protected handler because no real click
                 ' reaches the list. The first click on the event column sorts ascending and a
                 ' second one on the same column reverses it. Each expected value is the current
                 ' list sorted again, so it matches only when the list is already in that order.
                 Raise(Main.ListEvents, "OnColumnClick", New ColumnClickEventArgs(4))
                 Assert.Equal(Rows(Main).OrderBy(Function(Text) Text, StringComparer.CurrentCultureIgnoreCase), Rows(Main))
                 Raise(Main.ListEvents, "OnColumnClick", New ColumnClickEventArgs(4))
                 Assert.Equal(Rows(Main).OrderByDescending(Function(Text) Text, StringComparer.CurrentCultureIgnoreCase), Rows(Main))

                 ' Only Bob's party remains, so ann's own shared event is left out of this filter.
                 Main.ShowSharedToolStripMenuItem.PerformClick()
                 Assert.Equal({"Bob's party"}, Rows(Main))
                 Main.ShowAllToolStripMenuItem.PerformClick()
                 Assert.Equal(4, Rows(Main).Count)
                 ' The show-only menu names categories; picking Layer 3 keeps Other, whose
                 ' category is 3.
                 Main.tsmShowOnly.DropDownItems.Cast(Of ToolStripItem).First(Function(Item) Item.Text = "Layer 3").PerformClick()
                 Assert.Contains("Other", Rows(Main))
                 Assert.DoesNotContain(Rows(Main), Function(Text) Text.StartsWith("Plain"))
             End Sub)
    End Sub

    ''' <summary>
    ''' Fills the add dialog on every part used, then reads the saved event back field by field and
    ''' from disk.
    ''' </summary>
    <Fact>
    Public Sub AddSavesTheDialogsEventAndListsEachOfItsDays()
        OnUI(Sub()
                 ' Starting with no events leaves the store empty, so the new event is the one
                 ' read back as item 1.
                 Dim Component = StartOn()
                 Component.EnableMail()
                 Component.ShowMain()
                 Dim Main = MainWindow()
                 WithDialogs(Sub() Main.tsbAdd.PerformClick(),
                             Sub(Dialog)
                                 Dim Form = DirectCast(Dialog, frmEvent)
                                 Form.txtDesc.Text = "Book club"
                                 ' The tab index is set from the recurrence enum, so the tab order
                                 ' must follow eRecurrenceType.
                                 Form.TabControl1.SelectedIndex = eRecurrenceType.NormalMonthly
                                 Form.txtDayOfMonth.Text = "20"
                                 ' List index 12, past the twelve month names, is saved as
                                 ' eMonthNumbers.Any.
                                 Form.lstMonthNames.SelectedIndex = 12
                                 Form.chkTimed.Checked = True
                                 ' A 19:30 time with 15 minutes of warning is saved as an alarm
                                 ' time of 19:15.
                                 Form.txtTime.Text = "19:30"
                                 Form.txtMinutesWarning.Text = "15"
                                 Form.txtLastsDays.Text = "2"
                                 ' Combo index 4 is saved as category 5. Category numbers run one
                                 ' above the index, just as index 0 shows category 1 in the
                                 ' categories test.
                                 Form.cmbCategories.SelectedIndex = 4
                                 Form.chkEmailTo.Checked = True
                                 Form.txtEmailAlert.Text = "me@example.org"
                                 Form.chkRunFile.Checked = True
                                 Form.lblExecFile.Text = "/tmp/club.sh"
                                 Form.chkMakeNoise.Checked = True
                                 Form.cmdSave.PerformClick()
                             End Sub)
                 ' The main window must be usable again once the dialog has saved.
                 Assert.True(Main.Enabled)
                 Dim Added As clsEvent = DBEvents.AllEvents(1)
                 ' The due date is the next 20th. If today is the 25th of March it is 20 April; on
                 ' the 20th itself it stays today, since the check is a strict less-than.
                 Dim Expected As New Date(Today.Year, Today.Month, 20)
                 If Expected < Today Then Expected = Expected.AddMonths(1)
                 ' Values are compared as strings so that fields of different types fit one array.
                 ' DaysWarning is not typed into the dialog and is expected as 3.
                 Assert.Equal({"Book club", "True", CStr(eMonthNumbers.Any), "20", CStr(Expected), "True", CStr(TimeValue("19:15")), "3", "2", "5"},
                              {Added.Desc, CStr(Added.Recurring), CStr(Added.MonthNumber), CStr(Added.DayOfMonth), CStr(Added.DueDate), CStr(Added.AlarmSet),
                               CStr(Added.AlarmTime), CStr(Added.DaysWarning), CStr(Added.LastsDays), CStr(Added.Category)})
                 Assert.Equal({"me@example.org", "/tmp/club.sh", "True"}, {Added.Email, Added.Filename, CStr(Added.PlayWav)})
                 ' Ticking the noise box stores a sound file ending in alarm.wav, although no file
                 ' was picked.
                 Assert.EndsWith("alarm.wav", Added.WavFile)
                 ' Lasting two days, the event gets one row per day, and both rows start with its
                 ' description.
                 Assert.Equal(2, Rows(Main).Where(Function(Text) Text.StartsWith("Book club")).Count())
                 Assert.Contains("Book club", File.ReadAllText(DBFilename))
             End Sub)
    End Sub

    ''' <summary>
    ''' Editing a live event changes it in place; editing an expired one moves it from the expired
    ''' store back to the live one.
    ''' </summary>
    <Fact>
    Public Sub EditChangesTheFocusedEventAndBringsAnExpiredOneBack()
        OnUI(Sub()
                 Dim Folder As String = NewFolder()
                 File.WriteAllText(Path.Combine(Folder, "Expired.xml"), EventXml("5", "Old", Today.AddDays(-9)))
                 Dim Main = ShowMainOn(EventXml("1", "Live", Today.AddDays(2)), Folder)
                 SelectRow(Main, "Live")
                 ' Edit works on the focused row, which SelectRow sets.
                 WithDialogs(Sub() Main.tsbEdit.PerformClick(), Sub(Dialog) Rename(Dialog, "Live, edited"))
                 Assert.Equal("Live, edited", DBEvents.ReadEvent("1").Desc)

                 Main.tsmShowExpired.PerformClick()
                 SelectRow(Main, "Old")
                 ' A double-click on the list is raised through its protected handler and opens
                 ' the same edit dialog.
                 WithDialogs(Sub() Raise(Main.ListEvents, "OnDoubleClick", EventArgs.Empty), Sub(Dialog) Rename(Dialog, "Old, back"))
                 Assert.Equal("Old, back", DBEvents.ReadEvent("5").Desc)
                 ' The expired store no longer has ID 5, and the row shows "0000" rather than
                 ' "---", so it is listed as a live event again.
                 Assert.Null(DBExpired.ReadEvent("5"))
                 Assert.Equal("0000", SelectRow(Main, "Old, back").Text)
             End Sub)
    End Sub

    ''' <summary>
    ''' Both rows are selected, the second one added to the selection, and each gets a copy with an
    ''' ID of its own.
    ''' </summary>
    <Fact>
    Public Sub DupeCopiesTheSelectedEventsUnderNewIDs()
        OnUI(Sub()
                 Dim Main = ShowMainOn(EventXml("1", "Live", Today.AddDays(2)) & EventXml("2", "Other", Today.AddDays(4)))
                 SelectRow(Main, "Live")
                 SelectRow(Main, "Other", True)
                 Main.tsbDuplicate.PerformClick()
                 Assert.Equal({"Live", "Live", "Other", "Other"}, DBEvents.AllEvents.Cast(Of clsEvent).Select(Function(E) E.Desc).OrderBy(Function(Desc) Desc))
                 Assert.Equal(4, DBEvents.AllEvents.Cast(Of clsEvent).Select(Function(E) E.IDCode).Distinct().Count())
                 ' Splitting on the tag gives one piece more than there are tags, so four saved
                 ' events give five pieces.
                 Assert.Equal(4, Split(File.ReadAllText(DBFilename), "<EVENT>").Length - 1)
             End Sub)
    End Sub

    ''' <summary>
    ''' Weekly means recurrence type 3 with period 1, starting two weeks ago.
    ''' </summary>
    <Fact>
    Public Sub PushMovesAnEventToItsNextOccurrenceAlsoFromTheExpiredList()
        OnUI(Sub()
                 Dim Weekly As String = "<Recurring>True</Recurring><RecurrenceType>3</RecurrenceType><Period>1</Period><StartDate>" & Stamp(Today.AddDays(-14)) & "</StartDate>"
                 Dim Folder As String = NewFolder()
                 File.WriteAllText(Path.Combine(Folder, "Expired.xml"), EventXml("5", "Old weekly", Today.AddDays(-7), Weekly))
                 Dim Main = ShowMainOn(EventXml("1", "Weekly", Today, Weekly), Folder)
                 SelectRow(Main, "Weekly")
                 Main.tsbPush.PerformClick()
                 ' Due today, the event is moved seven days on by one push.
                 Assert.Equal(Today.AddDays(7), DBEvents.ReadEvent("1").DueDate)

                 Main.tsmShowExpired.PerformClick()
                 SelectRow(Main, "Old weekly")
                 Main.tsbPush.PerformClick()
                 ' Due seven days ago, the event is brought to today by one push, which moves it
                 ' out of the expired store and shows "0000" in its row.
                 Assert.Equal(Today, DBEvents.ReadEvent("5").DueDate)
                 Assert.Null(DBExpired.ReadEvent("5"))
                 Assert.Equal("0000", SelectRow(Main, "Old weekly").Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstThenRemovesTheSelectedEvents()
        OnUI(Sub()
                 Dim Main = ShowMainOn(EventXml("1", "Live", Today.AddDays(2)) & EventXml("2", "Kept", Today.AddDays(3)))
                 SelectRow(Main, "Live")
                 ' The confirmation ends with "?", so WithDialogs answers Yes and the delete goes
                 ' ahead.
                 Dim Messages = WithDialogs(Sub() Main.tsbDelete.PerformClick())
                 Assert.Equal({"Are you sure you want to delete the selected event(s)?"}, Messages)
                 Assert.Null(DBEvents.ReadEvent("1"))
                 Assert.DoesNotContain("Live", File.ReadAllText(DBFilename))
                 ' Kept stays, both in the list and in the store.
                 Assert.Equal({"Kept"}, Rows(Main))
             End Sub)
    End Sub

    <Fact>
    Public Sub CategoryMenuSetsAndSavesTheSelectedEventsCategory()
        OnUI(Sub()
                 Dim Main = ShowMainOn(EventXml("1", "Live", Today.AddDays(2)) & EventXml("2", "Other", Today.AddDays(3)) & EventXml("3", "Kept", Today.AddDays(4)))
                 SelectRow(Main, "Live")
                 SelectRow(Main, "Other", True)
                 ' Menu items carry their category number in Tag. Picking 3 changes both selected
                 ' events and leaves Kept on category 1.
                 Main.tsmCat.DropDownItems.Cast(Of ToolStripItem).Single(Function(Item) CInt(Item.Tag) = 3).PerformClick()
                 Assert.Equal({3, 3, 1}, {DBEvents.ReadEvent("1").Category, DBEvents.ReadEvent("2").Category, DBEvents.ReadEvent("3").Category})
                 ' The saved file holds exactly two category 3 tags, one for each changed event.
                 Assert.Equal(2, Split(File.ReadAllText(DBFilename), "<Category>3</Category>").Length - 1)
                 Assert.Equal("Layer 3", SelectRow(Main, "Live").SubItems(5).Text)
             End Sub)
    End Sub

    ''' <summary>
    ''' The search ignores case: "BETA" finds "Beta one" after the focused Alpha, and Find next
    ''' moves on to "beta two".
    ''' </summary>
    <Fact>
    Public Sub FindAndFindNextSelectTheMatchingEvents()
        OnUI(Sub()
                 Dim Main = ShowMainOn(EventXml("1", "Alpha", Today.AddDays(1)) & EventXml("2", "Beta one", Today.AddDays(2)) &
                                       EventXml("3", "Gamma", Today.AddDays(3)) & EventXml("4", "beta two", Today.AddDays(4)))
                 SelectRow(Main, "Alpha")
                 WithDialogs(Sub() Main.FindToolStripMenuItem.PerformClick(), Sub(Dialog) Answer(Dialog, "BETA"))
                 Assert.Equal("Beta one", Main.ListEvents.FocusedItem.SubItems(4).Text)
                 Main.FindNextToolStripMenuItem.PerformClick()
                 Assert.Equal("beta two", Main.ListEvents.FocusedItem.SubItems(4).Text)
                 ' After Find next, only the matching row stays selected.
                 Assert.Equal({"beta two"}, Main.ListEvents.SelectedItems.Cast(Of ListViewItem).Select(Function(Row) Row.SubItems(4).Text))
             End Sub)
    End Sub

    ''' <summary>
    ''' Second is selected first and First is added, so First is the focused row whose sharing is
    ''' edited in the dialog. The result is copied to both selected events, and Private is
    ''' untouched.
    ''' </summary>
    <Fact>
    Public Sub ShareWithCopiesTheFocusedEventsSharingToTheSelectedOnes()
        OnUI(Sub()
                 Dim SharedFolder As String = SharedFolderOf("ann", "bob")
                 Dim Main = ShowMainOn(EventXml("1", "First", Today.AddDays(1)) & EventXml("2", "Second", Today.AddDays(2)) & EventXml("3", "Private", Today.AddDays(3)),
                                       NetworkedFolder("ann", SharedFolder))
                 SelectRow(Main, "Second")
                 SelectRow(Main, "First", True)
                 WithDialogs(Sub() Main.ShareWithToolStripMenuItem.PerformClick(),
                             Sub(Dialog)
                                 Dim Form = DirectCast(Dialog, frmEvent)
                                 Form.chkShared.Checked = True
                                 Form.chkSpecificShare.Checked = True
                                 Form.lstUsers.SetItemChecked(Form.lstUsers.Items.IndexOf("bob"), True)
                                 Form.cmdSave.PerformClick()
                             End Sub)
                 Assert.Equal({True, True, False}, {DBEvents.ReadEvent("1").SharedEvent, DBEvents.ReadEvent("2").SharedEvent, DBEvents.ReadEvent("3").SharedEvent})
                 ' The share list is stored one name per line, each ending with a newline.
                 Assert.Equal("bob" & vbNewLine, DBEvents.ReadEvent("2").ShareNames)
                 ' Saving publishes ann's shared events to Shared_ann.xml in the shared folder,
                 ' and only those.
                 Dim Published As String = File.ReadAllText(Path.Combine(SharedFolder, "Shared_ann.xml"))
                 Assert.Contains("Second", Published)
                 Assert.DoesNotContain("Private", Published)
                 ' Column 8 shows the names the event is shared with instead of "All".
                 Assert.Equal("bob", SelectRow(Main, "Second").SubItems(8).Text)
             End Sub)
    End Sub

    ''' <summary>
    ''' A category renamed in the layers dialog shows in the list, in both menus and in the event
    ''' dialog, and survives a restart on the same folder.
    ''' </summary>
    <Fact>
    Public Sub EditCategoriesRenamesThemEverywhereAndKeepsThem()
        OnUI(Sub()
                 Dim Folder As String = NewFolder()
                 Dim Component = StartOn(EventXml("1", "Live", Today.AddDays(2)), Folder)
                 ' This handler writes the settings to the file StartOn loaded them from, so the
                 ' second start reads the new name.
                 AddHandler Component.SaveSettings, Sub(SettingsFile) cSettings.SaveSettings(SettingsFile)
                 Component.ShowMain()
                 Dim Main = MainWindow()
                 ' The toolbar entry is a split button, so its button part is clicked. The
                 ' dialog's first text box holds the name of category 1.
                 WithDialogs(Sub() Main.tsbLayers.PerformButtonClick(),
                             Sub(Dialog)
                                 Inside(Dialog).OfType(Of TextBox).First().Text = "Family"
                                 Inside(Dialog).OfType(Of Button).First(Function(Button) Button.Text = "&Save").PerformClick()
                             End Sub)
                 Assert.Equal("Family", SelectRow(Main, "Live").SubItems(5).Text)
                 Assert.Contains(Main.tsmShowOnly.DropDownItems.Cast(Of ToolStripItem), Function(Item) Item.Text = "Family")
                 Assert.Contains(Main.tsmCat.DropDownItems.Cast(Of ToolStripItem), Function(Item) Item.Text = "Family")
                 Using Form As New frmEvent
                     Form.Show()
                     ' The event dialog's combo lists category 1 at index 0.
                     Assert.Equal("Family", Form.cmbCategories.Items(0))
                 End Using

                 ' Starting again on the same folder reloads Rmp.ini, where the name was saved.
                 StartOn(Folder:=Folder)
                 Assert.Equal("Family", Categories(1))
             End Sub)
    End Sub
End Class
