Imports System.IO.Compression
Imports LibSpacejockWin.Globals

''' <summary>
''' Settings, sharing through the network folder, and the remaining menu jobs.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' Reads the shared user list, which holds one ID per line in RMPShared.ini inside the shared
    ''' folder.
    ''' </summary>
    Private Shared Function SharedIni(Folder As String) As String
        Return File.ReadAllText(Path.Combine(Folder, "RMPShared.ini"))
    End Function

    ''' <summary>
    ''' Switching to networked with a new data folder stamps the owner on events in the old folder.
    ''' It then reloads from the new folder and publishes its shared events. Switching back to
    ''' single stamps "Single" on the current data file.
    ''' </summary>
    <Fact>
    Public Sub SettingsSaveRenamesOwnEventsAndReloadsFromTheNewPaths()
        OnUI(Sub()
                 Dim OldFolder As String = NewFolder()
                 Dim NewData As String = NewFolder()
                 Dim SharedFolder As String = SharedFolderOf("ann", "carol")
                 ' Carol shares this event only with dora, so it must not appear in ann's list.
                 File.WriteAllText(Path.Combine(SharedFolder, "Shared_carol.xml"), EventXml("8", "For dora", Today, "<Owner>carol</Owner><SharedEvent>True</SharedEvent><ShareWithSpecific>True</ShareWithSpecific><ShareNames>dora</ShareNames>"))
                 Dim Wav As String = Path.Combine(NewData, "bell.wav")
                 File.WriteAllText(Wav, "")
                 ' The new data folder already has its own event, which has no owner and is shared
                 ' to all.
                 File.WriteAllText(Path.Combine(NewData, "Events.xml"), EventXml("7", "Elsewhere", Today.AddDays(1), "<SharedEvent>True</SharedEvent>"))
                 Dim Component = StartOn(EventXml("1", "Mine", Today.AddDays(2)), OldFolder)
                 Dim Saved As Boolean
                 ' The handler only records that the settings event was raised.
                 AddHandler Component.SaveSettings, Sub(File) Saved = True
                 Component.ShowMain()
                 Dim Main = MainWindow()
                 WithDialogs(Sub() Main.tsmSettings.PerformClick(),
                             Sub(Dialog)
                                 Dim Options = DirectCast(Dialog, frmOptions)
                                 Options.optNetworked.Checked = True
                                 Options.txtOwner.Text = "ann"
                                 Options.txtSharedDBPath.Text = SharedFolder
                                 ' The data path is typed with a trailing slash, which the stored
                                 ' value drops; the shared path is stored with a slash added.
                                 Options.txtDatapath.Text = NewData & "/"
                                 Options.txtAlarmWav.Text = Wav
                                 Options.chkNoSound.Checked = False
                                 Options.chkSilentStart.Checked = True
                                 Options.cmdSave.PerformClick()
                             End Sub)
                 Assert.True(Saved)
                 Assert.True(Main.Enabled)
                 ' The settings are read back by key. For example, sound left on is stored as
                 ' NoSounds False.
                 Assert.Equal({"ann", "True", SharedFolder & "/", NewData, Wav, "False", "True"},
                              {"Owner", "Networked", "SharedDataPath", "DataPath", "WavFile", "NoSounds", "SilentStart"}.Select(Function(Key) cSettings.sGet(Key, "")))
                 ' The old folder's file is rewritten with the new owner on its events, even
                 ' though the list no longer reads from it.
                 Assert.Contains("<Owner>ann</Owner>", File.ReadAllText(Path.Combine(OldFolder, "Events.xml")))
                 ' The list reloads from the new data path. Mine is gone, and carol's event,
                 ' shared only with dora, is not shown.
                 Assert.Equal({"Elsewhere"}, Rows(Main))
                 Assert.Contains("Elsewhere", File.ReadAllText(Path.Combine(SharedFolder, "Shared_ann.xml")))
                 ' The ownerless event is listed under the current owner.
                 Assert.Equal("ann", SelectRow(Main, "Elsewhere").SubItems(6).Text)

                 WithDialogs(Sub() Main.tsmSettings.PerformClick(),
                             Sub(Dialog)
                                 ' Single mode sets the owner to "Single", clears Networked and
                                 ' rewrites the current data file with that owner.
                                 DirectCast(Dialog, frmOptions).optSingle.Checked = True
                                 DirectCast(Dialog, frmOptions).cmdSave.PerformClick()
                             End Sub)
                 Assert.Equal({"Single", "False"}, {cSettings.sGet("Owner", ""), cSettings.sGet("Networked", "")})
                 Assert.Contains("<Owner>Single</Owner>", File.ReadAllText(Path.Combine(NewData, "Events.xml")))
             End Sub)
    End Sub

    ''' <summary>
    ''' The options dialog is driven directly here, and WithDialogs wraps only the clicks that raise
    ''' a message box.
    ''' </summary>
    <Fact>
    Public Sub UserListIsAddedToDeletedFromAndReloadedFromTheSharedFile()
        OnUI(Sub()
                 StartOn()
                 Dim SharedFolder As String = NewFolder()
                 Dim Options As New frmOptions
                 Options.Show()
                 Options.optNetworked.Checked = True
                 Options.txtSharedDBPath.Text = SharedFolder
                 Options.txtOwner.Text = ""
                 ' An empty ID is refused with a message before anything is written.
                 Assert.Equal({"You need to enter an ID before you can add it"}, WithDialogs(Sub() Options.cmdAddUser.PerformClick()))
                 For Each User In {"ann", "bob", "ANN"}
                     Options.txtOwner.Text = User
                     Options.cmdAddUser.PerformClick()
                 Next
                 ' Three adds leave only bob and ANN in the file, in that order, each line ending
                 ' with a newline.
                 Assert.Equal("bob" & vbNewLine & "ANN" & vbNewLine, SharedIni(SharedFolder))
                 Options.lstUsers.SelectedItem = "bob"
                 ' Removing asks first; the question is answered Yes, so bob goes.
                 Assert.Equal({"Are you sure you want to remove these users?"}, WithDialogs(Sub() Options.cmdDel.PerformClick()))
                 Assert.Equal("ANN" & vbNewLine, SharedIni(SharedFolder))
                 ' The file is written with a blank line between names. Reload lists only carl and
                 ' dora, so empty lines are skipped.
                 File.WriteAllText(Path.Combine(SharedFolder, "RMPShared.ini"), "carl" & vbCrLf & vbCrLf & "dora" & vbCrLf)
                 Options.cmdReload.PerformClick()
                 Assert.Equal({"carl", "dora"}, Options.lstUsers.Items.Cast(Of String))
             End Sub)
    End Sub

    ''' <summary>
    ''' Ann publishes her shared events. Bob, using the same shared folder, sees those meant for him
    ''' or for all plus his own, and cannot edit, push or delete events owned by others.
    ''' </summary>
    <Fact>
    Public Sub SharedEventsReachTheUsersTheyAreSharedWithAndStayTheirOwners()
        OnUI(Sub()
                 Dim SharedFolder As String = SharedFolderOf("ann", "bob", "carl")
                 ' Each share name is followed by an encoded CR LF. jimbob is not in the shared
                 ' folder's user list.
                 StartOn(EventXml("1", "For all", Today.AddDays(1), "<SharedEvent>True</SharedEvent>") &
                         EventXml("2", "For bob", Today.AddDays(2), "<SharedEvent>True</SharedEvent><ShareWithSpecific>True</ShareWithSpecific><ShareNames>bob&#13;&#10;</ShareNames>") &
                         EventXml("3", "For carl", Today.AddDays(3), "<SharedEvent>True</SharedEvent><ShareWithSpecific>True</ShareWithSpecific><ShareNames>carl&#13;&#10;jimbob&#13;&#10;</ShareNames>") &
                         EventXml("4", "Private", Today.AddDays(4)), NetworkedFolder("ann", SharedFolder))
                 ' Saving writes the published file. Private is not shared, so only three
                 ' descriptions reach it.
                 SaveDatabase()
                 Dim Published As String = File.ReadAllText(Path.Combine(SharedFolder, "Shared_ann.xml"))
                 Assert.Equal({True, True, True, False}, {"For all", "For bob", "For carl", "Private"}.Select(Function(Desc) Published.Contains(Desc)))

                 ' Carl's event and bob's own share their codes with ann's events.
                 File.WriteAllText(Path.Combine(SharedFolder, "Shared_carl.xml"), EventXml("1", "Carl's", Today.AddDays(5), "<Owner>carl</Owner><SharedEvent>True</SharedEvent>"))
                 ' Bob's list shows ann's events for all and for him, then carl's, then his own,
                 ' in that order, and For carl is absent. Carl's event is listed even though it
                 ' has the same ID as ann's For all.
                 Dim Main = ShowMainOn(EventXml("2", "Bob's", Today.AddDays(6)), NetworkedFolder("bob", SharedFolder))
                 Assert.Equal({"For all", "For bob", "Carl's", "Bob's"}, Rows(Main))
                 Dim View As New frmMonthView
                 ' Filter 0 shows all events, as the month view's title says.
                 View.LoadMonth(Today.Month, Today.Year, 0)
                 Assert.EndsWith("(All Events)", View.Text)
                 ' A shared event from another owner is marked "S".
                 Assert.Equal("S", SelectRow(Main, "For all").SubItems(7).Text)
                 ' The last row selected is still For all, so each action is refused for it.
                 ' Delete asks its question first and then refuses.
                 Assert.Equal({"You can't edit a shared item belonging to someone else"}, WithDialogs(Sub() Main.tsbEdit.PerformClick()))
                 Assert.Equal({"You can't push a shared item belonging to someone else"}, WithDialogs(Sub() Main.tsbPush.PerformClick()))
                 Assert.Equal({"Are you sure you want to delete the selected event(s)?", "You can't delete events belonging to another user"},
                              WithDialogs(Sub() Main.tsbDelete.PerformClick()))
                 ' No row was removed.
                 Assert.Equal({"For all", "For bob", "Carl's", "Bob's"}, Rows(Main))
             End Sub)
    End Sub

    ''' <summary>
    ''' Backup zips Events.xml, the current log and tasklist.xml into Autobackups under the data
    ''' path.
    ''' </summary>
    <Fact>
    Public Sub BackupZipsTheDataFilesIntoAutobackups()
        OnUI(Sub()
                 Dim Main = ShowMainOn(EventXml("1", "Live", Today))
                 ' tasklist.xml is written only so that the zip has to include it.
                 File.WriteAllText(Path.Combine(DataPath, "tasklist.xml"), "<RMP2></RMP2>")
                 Dim Messages = WithDialogs(Sub() Main.tsmBackup.PerformClick())
                 Dim Folder As String = Path.Combine(DataPath, "Autobackups")
                 Assert.StartsWith("Backup complete. Your files were zipped to the AutoBackups folder in " & Folder, Messages.Single())
                 ' The zip name is the short day name followed by " Manual.zip".
                 Using Archive = ZipFile.OpenRead(Path.Combine(Folder, Format(Now, "ddd") & " Manual.zip"))
                     ' Entry names are sorted ordinally, because the order inside the archive is
                     ' not checked.
                     Assert.Equal({"Events.xml", Path.GetFileName(cLog.CurrentLogFilename), "tasklist.xml"}, Archive.Entries.Select(Function(Entry) Entry.Name).OrderBy(Function(Name) Name, StringComparer.Ordinal))
                 End Using
                 ' Opening the folder leaves an "Opening" line with its path in the log.
                 Assert.Contains("Opening " & Folder, File.ReadAllText(cLog.CurrentLogFilename))
             End Sub)
    End Sub

    ''' <summary>
    ''' Imported ID 1 clashes with the live event 1. All three events end with distinct IDs, so
    ''' imported events get new ones.
    ''' </summary>
    <Fact>
    Public Sub ImportAddsTheFilesEventsUnderFreshIDsForTheCurrentOwner()
        OnUI(Sub()
                 Dim Import As String = Path.Combine(NewFolder(), "Import.xml")
                 File.WriteAllText(Import, EventXml("1", "Imported one", Today.AddDays(1), "<Owner>zed</Owner>") & EventXml("2", "Imported two", Today.AddDays(2)))
                 Dim Main = ShowMainOn(EventXml("1", "Live", Today))
                 WithDialogs(Sub() Main.ImportEventsToolStripMenuItem.PerformClick(), Sub(Dialog) Answer(Dialog, Import))
                 Dim All = DBEvents.AllEvents.Cast(Of clsEvent).ToList()
                 Assert.Equal({"Imported one", "Imported two", "Live"}, All.Select(Function(E) E.Desc).OrderBy(Function(Desc) Desc))
                 Assert.Equal(3, All.Select(Function(E) E.IDCode).Distinct().Count())
                 ' Even the event owned by zed is stored under the current owner, which is
                 ' "Single" for a data folder without networked settings.
                 Assert.All(All, Sub(E) Assert.Equal("Single", E.Owner))
                 Assert.Contains("Imported two", File.ReadAllText(DBFilename))
                 Assert.Contains("Imported one", Rows(Main))
             End Sub)
    End Sub

    ''' <summary>
    ''' Reading layers takes only the category from a file event with the same ID. The description
    ''' stays, and ID 99, having no match, adds nothing.
    ''' </summary>
    <Fact>
    Public Sub ReadLayersCopiesCategoriesByEventID()
        OnUI(Sub()
                 Dim Layers As String = Path.Combine(NewFolder(), "Rmp2.xml")
                 File.WriteAllText(Layers, EventXml("1", "Old name", Today, "<Category>7</Category>") & EventXml("99", "Unknown", Today, "<Category>3</Category>"))
                 Dim Main = ShowMainOn(EventXml("1", "Live", Today))
                 WithDialogs(Sub() Main.FixerToolStripMenuItem.PerformClick(), Sub(Dialog) Answer(Dialog, Layers))
                 Assert.Equal(7, DBEvents.ReadEvent("1").Category)
                 Assert.Equal("Live", DBEvents.ReadEvent("1").Desc)
                 Assert.Equal(1, DBEvents.RecordCount())
                 Assert.Contains("<Category>7</Category>", File.ReadAllText(DBFilename))
             End Sub)
    End Sub

    <Fact>
    Public Sub ViewLogFileOpensTheLog()
        OnUI(Sub()
                 Dim Main = ShowMainOn()
                 Main.ViewLogFileToolStripMenuItem1.PerformClick()
                 ' Opening the log writes an "Opening" line with the log's own path into it.
                 Assert.Contains("Opening " & cLog.CurrentLogFilename, File.ReadAllText(cLog.CurrentLogFilename))
             End Sub)
    End Sub

    ''' <summary>
    ''' Text labels replace the images on the toolbar buttons, are saved in the settings and apply
    ''' to a main window opened later.
    ''' </summary>
    <Fact>
    Public Sub TextLabelsReplaceTheToolbarImagesAndAreRemembered()
        OnUI(Sub()
                 Dim Main = ShowMainOn()
                 Main.UseTextLabelsToolStripMenuItem.PerformClick()
                 Assert.Equal({ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.Text}, {Main.tsbAdd.DisplayStyle, Main.tsbLayers.DisplayStyle})
                 Assert.True(cSettings.sGet("UseTextLabels", False))
                 Dim Component As New clsComponent
                 Component.ShowMain()
                 ' The newly shown window is the last open frmMain.
                 Assert.Equal(ToolStripItemDisplayStyle.Text, Application.OpenForms.OfType(Of frmMain).Last().tsbAdd.DisplayStyle)
                 Main.UseTextLabelsToolStripMenuItem.PerformClick()
                 ' A second click brings the images back.
                 Assert.Equal(ToolStripItemDisplayStyle.Image, Main.tsbAdd.DisplayStyle)
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsWithoutTheDonateNote()
        OnUI(Sub()
                 Dim Main = ShowMainOn()
                 Dim Labels As List(Of Label) = Nothing
                 WithDialogs(Sub() Main.tsmAbout.PerformClick(),
                             Sub(Dialog)
                                 Labels = Inside(Dialog).OfType(Of Label).ToList()
                                 Dialog.Close()
                             End Sub)
                 ' The Donations label exists in the About box but is not visible.
                 Assert.False(Labels.Single(Function(Note) Note.Text.StartsWith("Donations")).Visible)
             End Sub)
    End Sub
End Class
