' A to-do list window that keeps its tasks in a list box and saves them to tasklist.xml under the
' configured data path. Every add, change or delete rewrites the whole file through SaveTasks.
' LoadTasks rebuilds the list from that file, first converting an older line-per-task tasklist.dat
' when no XML file exists yet. A user close only hides the form and stores its window placement,
' so the same instance and list are reused. Most handlers log errors and resume at the next
' statement.
Imports LibSpacejock
Imports LibSpacejockWin
Imports LibSpacejockWin.Globals
Imports System.Text
Imports System.IO

Friend Class frmTasks
    Const Modulename As String = "frmTasks"
    
    ''' <summary>
    ''' Print helper kept for the form's lifetime and used only by the print button.
    ''' </summary>
    Private cPrinting As clsPrint = New clsPrint
    
    Public ReadOnly Property TaskCount() As Integer
        Get
            ' Reloads from disk on every read, clearing the list and its selection, so the count
            ' is that of the saved file.
            LoadTasks()
            TaskCount = lst_tasks.Items.Count
        End Get
    End Property
    
    ''' <summary>
    ''' Writes an XML header, an RMP2 root, one TASK element and one DETAILS element per list item,
    ''' in display order.
    ''' </summary>
    Public Sub SaveTasks()
        On Error GoTo L0
    
        Dim iIndex As Integer
        Dim sFilename As String
        sFilename = Path.Combine(cSettings.sGet("Datapath", DataPath), "tasklist.xml")
        ' Erasing first matters because each following call appends; without it the new content
        ' would land after the old file's text.
        cFile.EraseFile(sFilename)
        cFile.AppendToTextFile(sFilename, XMLHeader, False) ' Start new file
        cFile.AppendToTextFile(sFilename, "<RMP2>", False)
        cFile.AppendToTextFile(sFilename, vbTab & "<TASK>", False)
        For iIndex = 0 To lst_tasks.Items.Count - 1
            cFile.AppendToTextFile(sFilename, vbTab & vbTab & "<DETAILS>" & lst_tasks.Items.Item(iIndex).ToString() & "</DETAILS>", False)
        Next iIndex
        cFile.AppendToTextFile(sFilename, vbTab & "</TASK>", False)
        cFile.AppendToTextFile(sFilename, "</RMP2>", False)
        ' An empty list leaves no file at all rather than an empty TASK element.
        If lst_tasks.Items.Count = 0 Then cFile.EraseFile(sFilename)
        Exit Sub
    
    L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        ' Resume Next continues after the failing write, so the remaining lines are still
        ' attempted.
        Resume Next
        
    End Sub
    
    Private Sub cmd_add_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_add.Click
        
        Try
            Dim sCaption As String
            ' InputBox returns an empty string on Cancel, which the trim test treats the same as
            ' blank input.
            sCaption = InputBox("Enter a to-do item:", "Enter a task")
            If Not sCaption.Trim = "" Then
                lst_tasks.Items.Add(sCaption)
                ' Saved straight away so the file matches the list after each add.
                SaveTasks()
            End If
            
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodInfo.GetCurrentMethod)
        End Try
        
    End Sub
    
    Private Sub cmd_change_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_change.Click
        On Error GoTo L0
    
        Dim sCaption As String
        If lst_tasks.SelectedIndex = -1 Then
            MsgBox("Please select a task first")
            Exit Sub
        End If
        ' The list box Text is the selected item's text, so the prompt opens prefilled with it.
        sCaption = InputBox("", "Change Task", lst_tasks.Text)
        ' Cancel returns an empty string and leaves the task untouched.
        If sCaption <> "" Then
            ' The edited task is removed and re-added, so it moves to the end of the list instead
            ' of keeping its place.
            lst_tasks.Items.RemoveAt(lst_tasks.SelectedIndex)
            lst_tasks.Items.Add(sCaption)
            SaveTasks()
        End If
        Exit Sub
    
    L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
        
    End Sub
    
    Private Sub cmd_delete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_delete.Click
        On Error GoTo L0
        If lst_tasks.SelectedIndex = -1 Then
            MsgBox("Please select a task first")
            Exit Sub
        End If
        lst_tasks.Items.RemoveAt(lst_tasks.SelectedIndex)
        SaveTasks()
        ' Reselecting the first item lets repeated delete clicks work down from the top.
        If lst_tasks.Items.Count > 0 Then
            lst_tasks.SelectedIndex = 0
        End If
        Exit Sub
    
    L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
        
    End Sub
    
    Private Sub Cmd_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_exit.Click
        HideForm()
    End Sub
    
    Private Sub cmd_print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_print.Click
        On Error GoTo L0
        Dim iIndex As Integer
        Dim sText As StringBuilder = New StringBuilder
        ' A printer remembered from an earlier print is preselected in the dialog.
        If cSettings.sGet("TaskPrinter", "") <> "" Then
            PrintDialog1.PrinterSettings.PrinterName = cSettings.sGet("TaskPrinter", PrintDialog1.PrinterSettings.PrinterName)
        End If
        If PrintDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Call cSubs.BusyMouse()
        ' Stored only after OK, so a cancelled dialog keeps the previous choice.
        cSettings.sSet("TaskPrinter", PrintDialog1.PrinterSettings.PrinterName)
        sText.Append(ControlChars.CrLf)
        sText.Append("Printed " & Now())
        sText.Append(ControlChars.CrLf)
        sText.Append(ControlChars.CrLf)
        For iIndex = 0 To lst_tasks.Items.Count - 1
            ' Numbers start at 1: with tasks A and B the lines read "1) A" and "2) B", after a
            ' blank line, a "Printed" timestamp line and another blank line.
            sText.Append(iIndex + 1 & ") " & lst_tasks.Items.Item(iIndex).ToString() & ControlChars.CrLf)
        Next iIndex
        cPrinting.PrintText(PrintDocument1, sText.ToString)
        Call cSubs.NormalMouse()
        Exit Sub
    ' On any error the cursor is restored and printing stops, without logging.
    L0:
        Call cSubs.NormalMouse()
    End Sub
    
    ''' <summary>
    ''' A close by the user is cancelled and the window only hidden, so this form instance and its
    ''' list stay alive for the next show. Other close reasons, such as an application exit or a
    ''' shutdown, go through.
    ''' </summary>
    Private Sub frmTasks_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            HideForm()
            e.Cancel = True
        End If
    End Sub
    
    Private Sub frmTasks_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Me.Icon = My.Resources.RMP_Main_ICO
        
        ' Uses the "Tasks" key, the same key HideForm writes to.
        cSettingsW.ReadWindowSettings("Tasks", Me, True)
        LoadTasks()
        Exit Sub
    L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
        
    End Sub
    
    ''' <summary>
    ''' If only the legacy tasklist.dat exists, each of its lines becomes a task, that file is
    ''' deleted and the list is saved as XML, so the conversion runs once.
    ''' </summary>
    Private Sub LoadTasks()
        On Error GoTo L0
        
        Dim sTaskFile As String, sFileXml As String
        Dim lFile As Integer
        Dim sTask As String = ""
        lst_tasks.Items.Clear()
        ' See if there is an old file...
        sTaskFile = Path.Combine(cSettings.sGet("Datapath", DataPath), "tasklist.dat")
        sFileXml = Path.Combine(cSettings.sGet("Datapath", DataPath), "tasklist.xml")
        If cFile.FileExists(sTaskFile) And Not cFile.FileExists(sFileXml) Then
            ' Read old file
            lFile = FreeFile()
            FileOpen(lFile, sTaskFile, OpenMode.Input)
            Do Until EOF(lFile)
                sTask = LineInput(lFile)
                lst_tasks.Items.Add(sTask)
            Loop 
            FileClose(lFile)
            If lst_tasks.Items.Count > 0 Then lst_tasks.SelectedIndex = 0
            cFile.EraseFile(sTaskFile)
            SaveTasks()
            Exit Sub
        End If
        ' sTask is reused here to carry the XML file's text into the extraction below.
        cFile.ReadTextFile(sFileXml, sTask, True)
        ' Grab the task and see if it is one of ours
        Dim aArray(1) As String
        ' The TASK block is split at each closing DETAILS tag, so each piece should hold at most
        ' one task.
        cXML.ExtractXMLArray(sTask, "<TASK>", "</TASK>", "</DETAILS>", aArray)
        For lFile = 0 To UBound(aArray)
            ' Pieces lacking an opening DETAILS tag, such as a trailing remainder, are skipped;
            ' the test ignores case.
            If InStr(1, aArray(lFile), "<DETAILS>", CompareMethod.Text) > 0 Then
                lst_tasks.Items.Add(cXML.ExtractBetweenTags(aArray(lFile), "<DETAILS>", "</DETAILS>"))
            End If
        Next lFile
        Exit Sub
    L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
        
    End Sub
    
    ''' <summary>
    ''' Shared by the exit button and a user close, so the placement is saved whichever way the
    ''' window goes away.
    ''' </summary>
    Private Sub HideForm()
        cSettingsW.StoreWindowSettings("Tasks", Me)
        Me.Hide()
    End Sub
End Class
