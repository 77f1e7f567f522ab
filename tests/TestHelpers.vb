Imports System.Collections.Concurrent
Imports System.Threading
Imports LibSpacejockWin.Globals

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one UI thread, starts the library on a new data folder as the start program
''' does, and answers the dialogs that open meanwhile.
''' </summary>
Friend Module TestHelpers
    Private ReadOnly Jobs As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim UIThread As New Thread(Sub()
                                       For Each Job In Jobs.GetConsumingEnumerable()
                                           Job()
                                       Next
                                   End Sub) With {.IsBackground = True}
        UIThread.SetApartmentState(ApartmentState.STA)
        UIThread.Start()
        Return UIThread
    End Function

    ''' <summary>
    ''' Runs Body on the UI thread and closes every form it left open.
    ''' </summary>
    Sub OnUI(Body As Action)
        Dim Failure As Exception = Nothing
        Using Done As New ManualResetEventSlim
            Jobs.Add(Sub()
                         Try
                             Body()
                         Catch ex As Exception
                             Failure = ex
                         Finally
                             For Each Open In Application.OpenForms.Cast(Of Form).Where(Function(Window) Not Window.IsDisposed).ToList()
                                 Open.Dispose()
                             Next
                             Done.Set()
                         End Try
                     End Sub)
            Done.Wait()
        End Using
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString())
    End Sub

    ''' <summary>
    ''' A new data folder and a first run of clsComponent on it, settings kept in Rmp.ini there.
    ''' </summary>
    Function StartOn(Optional EventsXml As String = Nothing, Optional Folder As String = Nothing) As clsComponent
        If Folder Is Nothing Then Folder = NewFolder()
        If EventsXml IsNot Nothing Then File.WriteAllText(Path.Combine(Folder, "Events.xml"), EventsXml)
        Dim SettingsFile As String = Path.Combine(Folder, "Rmp.ini")
        cSettings.LoadSettings(SettingsFile)
        Dim Component As New clsComponent
        Component.Startup(Folder, False, SettingsFile)
        Return Component
    End Function

    ''' <summary>
    ''' A data folder whose settings say networked, with this owner and shared folder.
    ''' </summary>
    Function NetworkedFolder(Owner As String, SharedFolder As String) As String
        Dim Folder As String = NewFolder()
        File.WriteAllText(Path.Combine(Folder, "Rmp.ini"), "Owner=" & Owner & vbNewLine & "Networked=True" & vbNewLine & "SharedDataPath=" & SharedFolder & "/")
        Return Folder
    End Function

    Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "rmptest", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>
    ''' Runs Body while each dialog that opens is handed to Respond once; message boxes are
    ''' answered with their first button (Yes or OK) and their text kept in Messages.
    ''' </summary>
    Function WithDialogs(Body As Action, Optional Respond As Action(Of Form) = Nothing) As List(Of String)
        Dim Messages As New List(Of String)
        Dim Seen As New HashSet(Of Form)
        Dim Showing As New HashSet(Of Form)
        Dim Failure As Exception = Nothing
        Dim Poll As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  For Each Dialog In Application.OpenForms.Cast(Of Form).ToList()
                                      ' A dialog is answered on the tick after it is first seen, once Mono has finished showing it.
                                      If Not Dialog.IsDisposed AndAlso Dialog.Visible AndAlso Dialog.Modal AndAlso Not Showing.Add(Dialog) AndAlso Seen.Add(Dialog) Then
                                          If Dialog.GetType().Name = "MessageBoxForm" Then
                                              Messages.Add(CStr(Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dialog)))
                                              Dialog.DialogResult = If(Messages.Last.EndsWith("?"), DialogResult.Yes, DialogResult.OK)
                                          ElseIf Respond IsNot Nothing Then
                                              ' Posted, not called: Mono fires no tick while this one runs,
                                              ' and the response may open a message box of its own.
                                              Dialog.BeginInvoke(Sub()
                                                                     Try
                                                                         Respond(Dialog)
                                                                     Catch ex As Exception
                                                                         Failure = ex
                                                                         Dialog.Close()
                                                                     End Try
                                                                 End Sub)
                                          End If
                                      End If
                                  Next
                              End Sub
        Poll.Start()
        Try
            Body()
        Finally
            Poll.Dispose()
        End Try
        If Failure IsNot Nothing Then Throw Failure
        Return Messages
    End Function

    ''' <summary>
    ''' Types Text into a prompt or file dialog and presses its OK or Open button.
    ''' </summary>
    Sub Answer(Dialog As Form, Text As String)
        Inside(Dialog).First(Function(Box) TypeOf Box Is TextBox OrElse
                                 (TypeOf Box Is ComboBox AndAlso DirectCast(Box, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = Text
        Inside(Dialog).OfType(Of Button).First(Function(Button) Button.Text = "OK" OrElse Button.Text = "Open").PerformClick()
    End Sub

    Function Inside(Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(Child) {Child}.Concat(Inside(Child)))
    End Function

    ''' <summary>
    ''' Selects and focuses the first row whose event text starts with Desc.
    ''' </summary>
    Function SelectRow(Main As frmMain, Desc As String, Optional AddToSelection As Boolean = False) As ListViewItem
        If Not AddToSelection Then Main.ListEvents.SelectedItems.Clear()
        Dim Row As ListViewItem = Main.ListEvents.Items.Cast(Of ListViewItem).First(Function(Item) Item.SubItems(4).Text.StartsWith(Desc))
        Row.Selected = True
        Main.ListEvents.FocusedItem = Row
        Return Row
    End Function

    Function Rows(Main As frmMain) As List(Of String)
        Return Main.ListEvents.Items.Cast(Of ListViewItem).Select(Function(Item) Item.SubItems(4).Text).ToList()
    End Function

    Function ShowMainOn(Optional EventsXml As String = Nothing, Optional Folder As String = Nothing) As frmMain
        StartOn(EventsXml, Folder).ShowMain()
        Return MainWindow()
    End Function

        ''' <summary>
    ''' A shared folder whose user list holds these IDs.
    ''' </summary>
    Function SharedFolderOf(ParamArray Users() As String) As String
        Dim SharedFolder As String = NewFolder()
        File.WriteAllText(Path.Combine(SharedFolder, "RMPShared.ini"), String.Join(vbCrLf, Users) & vbCrLf)
        Return SharedFolder
    End Function

    Function MainWindow() As frmMain
        Return Application.OpenForms.OfType(Of frmMain)().Single()
    End Function

    ''' <summary>
    ''' One event as it stands in Events.xml.
    ''' </summary>
    Function Stamp(Value As Date) As String
        Return Value.ToString("yyyy-MM-dd HH:mm:ss")
    End Function

    ''' <summary>
    ''' Calls a protected On... method, as a click, key or tick would.
    ''' </summary>
    Sub Raise(Target As Object, OnMethod As String, Args As EventArgs)
        Target.GetType().GetMethod(OnMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {Args.GetType()}, Nothing).Invoke(Target, {Args})
    End Sub

    Function EventXml(IDCode As String, Desc As String, DueDate As Date, Optional Extra As String = "") As String
        Return "<RMP2><EVENT><IDCode>" & IDCode & "</IDCode><Desc>" & Desc & "</Desc><DueDate>" & DueDate.ToString("yyyy-MM-dd HH:mm:ss") &
               "</DueDate>" & Extra & "<Category>1</Category><LastsDays>1</LastsDays><WeekDays>254</WeekDays></EVENT></RMP2>" & vbNewLine
    End Function
End Module
