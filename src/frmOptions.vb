' Edits the program's settings in a dialog. On load it fills the controls from cSettings and, in
' networked mode, fills lstUsers from a shared text file. Save checks the input, stores each value
' in cSettings, moves owner entries through modRMP.DBEvents, raises SaveSettings and hides with
' OK. The add, delete and reload buttons re-read that shared file before changing the list, and
' write the whole list back. So lstUsers is the working copy between ReadSharedIni and
' WriteSharedIni. BuildSharedIni takes the file's location from txtSharedDBPath each time, so an
' edited path is used on the next read or write.
Imports LibSpacejockWin.Globals
Friend Class frmOptions
    Private Const Modulename As String = "frmOptions"

    ''' <summary>
    ''' Cancel and a window close set this True. Save sets it False only once the user ID check has
    ''' passed. A Save that stops at that check leaves it as it was.
    ''' </summary>
    Public Abort As Boolean

    ''' <summary>
    ''' Raised after every setting has been stored and before the form hides, so handlers read the
    ''' new values.
    ''' </summary>
    Public Event SaveSettings()

    Private Sub cmdAbort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAbort.Click
        On Error GoTo Err_Handler

        Abort = True
        Hide()
        ' Ending the dialog this way also re-enables the windows it disabled, which Mono
        ' leaves off after a hide alone.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' Lets pending window messages, such as the hide, run before control returns to the
        ' caller.
        System.Windows.Forms.Application.DoEvents()
        Exit Sub
' Logs the error with this method's identity, then resumes at the statement after the one that
' failed, so the dialog still closes.
Err_Handler:
        modGlobals.cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Private Sub cmdAddUser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddUser.Click
        Dim i As Integer

        If Trim(txtOwner.Text) = "" Then
            MsgBox("You need to enter an ID before you can add it")
            Exit Sub
        End If

        If Trim(txtSharedDBPath.Text) = "" Then
            MsgBox("You need to supply the shared data path before you can add users to it.")
            Exit Sub
        End If

        ' Reloads the list from the shared file first, so IDs written by other copies are kept
        ' when the whole list is written back.
        ReadSharedIni()

        'Remove existing entry (if any) (no sense in having two of the same names)
        For i = lstUsers.Items.Count - 1 To 0 Step -1
            ' Walks backwards, so RemoveAt does not shift items that are still to be checked.
            If cText.StringsEqual(lstUsers.Items(i).ToString(), txtOwner.Text) Then lstUsers.Items.RemoveAt(i)
        Next i

        'Add new (updated, possibly) value
        lstUsers.Items.Add(txtOwner.Text)

        WriteSharedIni()

    End Sub

    Private Sub cmdDatapath_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDatapath.Click

        Dim CurrentPath As String = DataPath
        Dim NewPath As String = cFileSel.GetPath(CurrentPath, "Select the storage path for your data files", True)

        ' An empty result counts as no choice. A chosen folder is created at once, even if the
        ' dialog is later cancelled.
        If NewPath <> "" Then
            txtDatapath.Text = NewPath
            cFile.MkMissingDir(NewPath)
        End If

    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim i As Integer

        If lstUsers.SelectedItems.Count <= 0 Then Exit Sub

        If MsgBox("Are you sure you want to remove these users?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' Re-read the shared file first, as add does, so IDs written by other copies since this
        ' list was loaded are not dropped; the selected names are then removed from it.
        Dim Selected As New List(Of String)(lstUsers.SelectedItems.Cast(Of Object).Select(Function(Item) Item.ToString()))
        ReadSharedIni()

        For i = lstUsers.Items.Count - 1 To 0 Step -1
            ' Matches by exact string, unlike add's cText.StringsEqual. If the reloaded file holds
            ' a selected name twice, both copies go.
            If Selected.Contains(lstUsers.Items(i).ToString()) Then lstUsers.Items.RemoveAt(i)
        Next i

        WriteSharedIni()

    End Sub

    Private Sub cmdHomePage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        cWWW.WebSiteVisit("http://www.software.example/RMP3.html")

    End Sub

    Private Sub cmdPickWav_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPickWav.Click
        ' Starts in the current directory. A name is taken only if the file exists.
        Dim NewWav As String = cFileSel.AskForFilename("Select a WAV file", CurDir(), "*.wav")

        If NewWav <> "" Then
            If cFile.FileExists(NewWav) Then txtAlarmWav.Text = NewWav
        End If

    End Sub

    Private Sub cmdReload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReload.Click
        ReadSharedIni()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        On Error GoTo Err_Handler

        Dim OldOwner As String

        ' The separator is added only in networked mode, but the shared path is stored in both
        ' modes.
        If optNetworked.Checked Then
            txtSharedDBPath.Text = cFile.AddSlashIfMissing(txtSharedDBPath.Text)
        End If

        ' A missing WAV forces sounds off before anything is saved, so the stored NoSounds
        ' matches.
        If Not cFile.FileExists(txtAlarmWav.Text) Then
            If Not chkNoSound.Checked Then
                MsgBox("Cannot find specified WAV file. Sounds disabled.")
                chkNoSound.CheckState = System.Windows.Forms.CheckState.Checked
            End If
        End If

        ' This check runs after the path and sound box may already have changed on screen. Nothing
        ' has been saved yet at this point.
        If Trim(txtOwner.Text) = "" Then
            MsgBox("You must specify a user ID")
            Exit Sub
        End If

        If chkSilentStart.Checked _
                Then cSettings.sSet("SilentStart", True) _
            Else cSettings.sSet("SilentStart", False)

        Abort = False

        cSettings.sSet("SharedDataPath", txtSharedDBPath.Text)

        ' Single mode stores "Single" and reassigns all events. Otherwise, with old owner "anna"
        ' and new ID "ben", anna's events are renamed to ben, then any still marked "Single" also
        ' become ben.
        If optSingle.Checked Then
            cSettings.sSet("Owner", "Single")
            modRMP.DBEvents.SetAllToSingleUser()
        Else
            OldOwner = cSettings.sGet("Owner", "Single")
            If OldOwner <> txtOwner.Text Then modRMP.DBEvents.RenameOwner(OldOwner, txtOwner.Text)
            modRMP.DBEvents.RenameOwner("Single", txtOwner.Text)
            cSettings.sSet("Owner", txtOwner.Text)
        End If

        cSettings.sSet("Networked", optNetworked.Checked)

        ' The trailing separator is removed from the data path before it is stored, while the
        ' shared path keeps one.
        txtDatapath.Text = cFile.RemoveSlashFromEnd(txtDatapath.Text)
        cSettings.sSet("DataPath", txtDatapath.Text)
        modRMP.DataPath = txtDatapath.Text

        cSettings.sSet("WavFile", txtAlarmWav.Text)

        If chkNoSound.Checked _
                Then cSettings.sSet("NoSounds", True) _
            Else cSettings.sSet("NoSounds", False)

        RaiseEvent SaveSettings()

        ' Set only after a completed save.
        modRMP.Initialised = True
        Hide()
        DialogResult = System.Windows.Forms.DialogResult.OK
        System.Windows.Forms.Application.DoEvents()
        Exit Sub
Err_Handler:
        modGlobals.cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler

        ' With no stored value, the default is the folder of DBFilename, with a separator
        ' appended.
        txtSharedDBPath.Text = cFile.AddSlashIfMissing(cSettings.sGet("SharedDataPath", cFile.PathOnly(modRMP2Constants.DBFilename)))

        txtOwner.Text = cSettings.sGet("Owner", "Not Set")
        ' ReadSharedIni must run after txtSharedDBPath is filled, because BuildSharedIni reads the
        ' file path from that box.
        If cSettings.sGet("Networked", False) Then
            optNetworked.Checked = True
            ReadSharedIni()
        Else
            optSingle.Checked = True
        End If
        txtDatapath.Text = cSettings.sGet("DataPath", modRMP.DataPath)
        txtAlarmWav.Text = cSettings.sGet("WavFile", System.IO.Path.Combine(My.Application.Info.DirectoryPath, "alarm.wav"))

        ' The default is True, so sounds start off until a setting says otherwise.
        If cSettings.sGet("NoSounds", True) _
                Then chkNoSound.CheckState = System.Windows.Forms.CheckState.Checked _
            Else chkNoSound.CheckState = System.Windows.Forms.CheckState.Unchecked

        If cSettings.sGet("SilentStart", False) _
                Then chkSilentStart.CheckState = System.Windows.Forms.CheckState.Checked _
            Else chkSilentStart.CheckState = System.Windows.Forms.CheckState.Unchecked

        cFormFont.SetFormFont(Me, cUIFont.UIFont)

        Exit Sub
Err_Handler:
        modGlobals.cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Private Sub frmOptions_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing with the window button counts as Cancel. The close is not cancelled, so the
        ' form still closes.
        If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then Abort = True
    End Sub

    Private Sub optNetworked_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles optNetworked.CheckedChanged
        ' eventSender is late-bound, so Checked is looked up at run time. Frame2 holds the
        ' networked controls and is shown only in that mode.
        If eventSender.Checked Then Frame2.Visible = True
    End Sub

    Private Sub optSingle_CheckedChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles optSingle.CheckedChanged
        If eventSender.Checked Then Frame2.Visible = False
    End Sub

    ''' <summary>
    ''' Writes one ID per line, each followed by vbNewLine, in list order.
    ''' </summary>
    Private Sub WriteSharedIni()
        Dim ShareIni As String = BuildSharedIni()
        Dim Contents As New System.Text.StringBuilder
        Dim i As Integer

        For i = 0 To lstUsers.Items.Count - 1
            Contents.Append(lstUsers.Items(i).ToString + vbNewLine)
        Next i

        cFile.WriteTextFile(ShareIni, Contents.ToString, False)

    End Sub

    ''' <summary>
    ''' Errors such as an unreadable file are logged and the following steps still run.
    ''' </summary>
    Private Sub ReadSharedIni()

        On Error GoTo Err_Handler
        Dim Content As String = ""
        Dim ShareIni As String = BuildSharedIni()

        cFile.ReadTextFile(ShareIni, Content, True)

        modRMPSubs.FillUserList(Content, lstUsers, True)

        System.Windows.Forms.Application.DoEvents()

        Exit Sub
Err_Handler:
        modGlobals.cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Private Function BuildSharedIni() As String

        ' Appends the separator only when missing, so "share" and "share" with a trailing
        ' separator both give the same file path.
        BuildSharedIni = cFile.AddSlashIfMissing(txtSharedDBPath.Text) & "RMPShared.ini"

    End Function

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
