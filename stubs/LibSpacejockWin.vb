' Stand-in for the outside LibSpacejockWin library (window settings, pickers, HTML report, printing,
' list sorting, splash, about and registration forms). Only the members the library calls.
Imports System.Drawing.Printing
Imports LibSpacejockWin.Globals

Namespace LibSpacejockWin

    ''' <summary>
    ''' Keeps a window's bounds and a list's column widths in cSettings under the given key.
    ''' </summary>
    Public Class clsSettingsW
        Public Sub StoreWindowSettings(Key As String, Window As Form)
            Dim Bounds As Rectangle = If(Window.WindowState = FormWindowState.Normal, Window.Bounds, Window.RestoreBounds)
            cSettings.sSet(Key & "Window", String.Join(",", Bounds.Left, Bounds.Top, Bounds.Width, Bounds.Height))
        End Sub

        Public Sub ReadWindowSettings(Key As String, Window As Form, WithSize As Boolean)
            Dim Parts() As String = Split(cSettings.sGet(Key & "Window", ""), ",")
            If UBound(Parts) <> 3 Then Exit Sub
            Window.StartPosition = FormStartPosition.Manual
            Window.Location = New Point(CInt(Parts(0)), CInt(Parts(1)))
            If WithSize Then Window.Size = New Size(CInt(Parts(2)), CInt(Parts(3)))
        End Sub

        Public Sub StoreColumnSettings(Key As String, List As ListView)
            Dim Widths As New List(Of String)
            For Each Column As ColumnHeader In List.Columns
                Widths.Add(CStr(Column.Width))
            Next
            cSettings.sSet(Key & "Columns", String.Join(",", Widths))
        End Sub

        Public Sub ReadColumnSettings(Key As String, List As ListView)
            Dim Parts() As String = Split(cSettings.sGet(Key & "Columns", ""), ",")
            If UBound(Parts) <> List.Columns.Count - 1 Then Exit Sub
            For Index As Integer = 0 To UBound(Parts)
                List.Columns(Index).Width = CInt(Parts(Index))
            Next
        End Sub
    End Class

    Public Class clsFileSel
        Public Function AskForFilename(Title As String, Folder As String, Filter As String) As String
            Using Dialog As New OpenFileDialog With {.Title = Title, .InitialDirectory = Folder, .Filter = Filter & "|" & Filter}
                Return If(Dialog.ShowDialog() = DialogResult.OK, Dialog.FileName, "")
            End Using
        End Function

        Public Function GetFile(Folder As String) As String
            Return AskForFilename("Select a file", Folder, "*.*")
        End Function

        Public Function GetPath(Folder As String, Title As String, AllowNewFolder As Boolean) As String
            Using Dialog As New FolderBrowserDialog With {.SelectedPath = Folder, .Description = Title, .ShowNewFolderButton = AllowNewFolder}
                Return If(Dialog.ShowDialog() = DialogResult.OK, Dialog.SelectedPath, "")
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Shows a control in a small OK/Cancel dialog.
    ''' </summary>
    Friend Module modPicker
        Friend Function Pick(Prompt As String, Picker As Control) As Boolean
            Using Dialog As New Form With {.Text = Prompt, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                            .MinimizeBox = False, .MaximizeBox = False}
                Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
                Dim OK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
                Dim Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
                Buttons.Controls.AddRange({OK, Cancel})
                Picker.Dock = DockStyle.Top
                Dialog.Controls.AddRange({Buttons, Picker})
                Dialog.ClientSize = New Size(Math.Max(Picker.Width, Buttons.PreferredSize.Width), Picker.Height + Buttons.PreferredSize.Height)
                Dialog.AcceptButton = OK
                Dialog.CancelButton = Cancel
                Return Dialog.ShowDialog() = DialogResult.OK
            End Using
        End Function
    End Module

    ''' <summary>
    ''' Returns the picked date, or Date.FromOADate(0) on cancel.
    ''' </summary>
    Public Class clsGetDate
        Public Function GetDate(Prompt As String, StartDate As Date) As Date
            ' Up and down arrows, not a drop-down: Mono's month calendar draws no days here.
            Dim Picker As New DateTimePicker With {.Format = DateTimePickerFormat.Long, .ShowUpDown = True, .Width = 260, .Value = StartDate}
            Return If(Pick(Prompt, Picker), Picker.Value.Date, Date.FromOADate(0))
        End Function
    End Class

    ''' <summary>
    ''' Returns the picked time, or Date.FromOADate(0) on cancel.
    ''' </summary>
    Public Class clsGetTime
        Public Function GetTime(StartTime As Date, WithSeconds As Boolean, Prompt As String) As Date
            Dim Picker As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .ShowUpDown = True,
                                                   .CustomFormat = If(WithSeconds, "HH:mm:ss", "HH:mm"), .Value = Now.Date.Add(StartTime.TimeOfDay)}
            Return If(Pick(Prompt, Picker), Picker.Value, Date.FromOADate(0))
        End Function
    End Class

    Public Class clsFormFont
        Public Sub SetFormFont(Window As Form, UIFont As Font)
            Window.Font = UIFont
        End Sub
    End Class

    ''' <summary>
    ''' The font the library's forms are designed in, so setting it leaves them at their size.
    ''' </summary>
    Public Class clsUIFont
        Public ReadOnly Property UIFont As Font
            Get
                Return New Font("Segoe UI", 10.0!)
            End Get
        End Property
    End Class

    Public Class clsWWW
        Public Sub WebSiteVisit(Address As String)
            cFile.RunFile(Address)
        End Sub
    End Class

    Public Module cSubs
        Public Sub BusyMouse()
            Cursor.Current = Cursors.WaitCursor
        End Sub

        Public Sub NormalMouse()
            Cursor.Current = Cursors.Default
        End Sub
    End Module

    ''' <summary>
    ''' Builds an HTML page; Show writes it to "&lt;temp&gt;\&lt;title&gt;.html" and opens it.
    ''' </summary>
    Public Class clsReportAsHtml
        Private ReadOnly Title As String
        Private ReadOnly Html As New StringBuilder
        Private TableWidth As Integer
        Private TableBorder As Integer

        Public Sub New(ReportTitle As String)
            Title = ReportTitle
        End Sub

        Public Sub AddText(Text As String, LineBreak As Boolean)
            Html.Append(Text)
            If LineBreak Then Html.AppendLine()
        End Sub

        Public Sub AddCentered(Text As String)
            AddText("<div align=center>" & Text & "</div>", True)
        End Sub

        Public Sub SetTableWidth(Width As Integer)
            TableWidth = Width
        End Sub

        Public Sub SetTableBorder(Border As Integer)
            TableBorder = Border
        End Sub

        Public Sub OpenTable(Attributes As String)
            AddText("<table border=" & TableBorder & If(TableWidth > 0, " width=" & TableWidth, "") & " " & Attributes & ">", True)
        End Sub

        Public Sub OpenRow(Attributes As String)
            AddText("<tr " & Attributes & ">", True)
        End Sub

        Public Sub OpenCell(Attributes As String)
            AddText("<td " & Attributes & ">", False)
        End Sub

        Public Sub CloseCell()
            AddText("</td>", True)
        End Sub

        Public Sub CloseRow()
            AddText("</tr>", True)
        End Sub

        Public Sub CloseTable()
            AddText("</table>", True)
        End Sub

        Public Sub Show()
            Dim Filename As String = Path.Combine(Path.GetTempPath(), Title & ".html")
            File.WriteAllText(Filename, "<html><head><title>" & Title & "</title><style>p.pb {page-break-after: always}</style></head><body>" &
                              vbNewLine & Html.ToString() & "</body></html>")
            cFile.RunFile(Filename)
        End Sub
    End Class

    Public Class clsPrint
        ''' <summary>
        ''' Prints the lines of Text on as many pages as they need.
        ''' </summary>
        Public Sub PrintText(Document As PrintDocument, Text As String)
            Dim Lines() As String = Split(Text, vbCrLf)
            Dim NextLine As Integer = 0
            Dim PrintPage As PrintPageEventHandler =
                Sub(Sender As Object, e As PrintPageEventArgs)
                    Dim Y As Single = e.MarginBounds.Top
                    Using PrintFont As New Font("Arial", 10)
                        Do While NextLine <= UBound(Lines) AndAlso Y + PrintFont.Height <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(Lines(NextLine), PrintFont, Brushes.Black, e.MarginBounds.Left, Y)
                            Y += PrintFont.Height
                            NextLine += 1
                        Loop
                    End Using
                    e.HasMorePages = NextLine <= UBound(Lines)
                End Sub
            AddHandler Document.PrintPage, PrintPage
            Try
                Document.Print()
            Finally
                RemoveHandler Document.PrintPage, PrintPage
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Orders list rows by the text of column SortColumn.
    ''' </summary>
    Public Class clsListViewSort
        Implements IComparer

        Public SortColumn As Integer
        Public Order As SortOrder = SortOrder.None

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            If Order = SortOrder.None Then Return 0
            Dim Result As Integer = String.Compare(CType(x, ListViewItem).SubItems(SortColumn).Text, CType(y, ListViewItem).SubItems(SortColumn).Text, True)
            Return If(Order = SortOrder.Descending, -Result, Result)
        End Function
    End Class

    Public Class frmSplash
        Inherits Form

        Public lblStatus As New Label With {.Dock = DockStyle.Bottom, .TextAlign = ContentAlignment.MiddleCenter}

        Public Sub New(Picture As Image)
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            ClientSize = New Size(400, 250)
            Controls.Add(New PictureBox With {.Image = Picture, .Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom})
            Controls.Add(lblStatus)
        End Sub
    End Class

    Public Class frmAbout
        Inherits Form

        Private ReadOnly lblDonate As New Label With {.Text = "Donations keep this program going.", .AutoSize = True}

        Public Sub New()
            Text = "About"
            StartPosition = FormStartPosition.CenterScreen
            FormBorderStyle = FormBorderStyle.FixedDialog
            Dim Panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(10)}
            Dim OK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Panel.Controls.AddRange({New Label With {.Text = Application.ProductName & " " & Application.ProductVersion, .AutoSize = True}, lblDonate, OK})
            Controls.Add(Panel)
            AcceptButton = OK
        End Sub

        Public Sub HideDonate()
            lblDonate.Visible = False
        End Sub
    End Class

    ''' <summary>
    ''' The registration dialog: it takes a name and a serial but makes nothing pass, and stores
    ''' nothing.
    ''' </summary>
    Public Class frmReg
        Inherits Form

        Public Sub New(ProductCode As String, ProductName As String)
            Text = "Register " & ProductName
            StartPosition = FormStartPosition.CenterScreen
            FormBorderStyle = FormBorderStyle.FixedDialog
            Dim Panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(10)}
            Dim OK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Dim Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
            Panel.Controls.AddRange({New Label With {.Text = "Name"}, New TextBox With {.Width = 250},
                                     New Label With {.Text = "Serial"}, New TextBox With {.Width = 250}, OK, Cancel})
            Controls.Add(Panel)
            AcceptButton = OK
            CancelButton = Cancel
        End Sub
    End Class

End Namespace
