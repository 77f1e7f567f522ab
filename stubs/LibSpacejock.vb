' Stand-in for the outside LibSpacejock library (log, settings, files, text, XML fields, dates,
' collections, zip and the licence check). Only the members the library calls, each doing the work.
Imports System.Globalization
Imports System.IO.Compression
Imports System.Reflection
Imports LibSpacejockWin.Globals

Namespace LibSpacejock

    ''' <summary>
    ''' Appends each action to a dated log file as it happens.
    ''' </summary>
    Public Class clsLog
        Public ReadOnly Property CurrentLogFilename As String
            Get
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
                                    "LibSpacejock", "Log " & Format(Now, "yyyy-MM-dd") & ".txt")
            End Get
        End Property

        Public Sub AddAction(Action As String)
            Try
                Directory.CreateDirectory(Path.GetDirectoryName(CurrentLogFilename))
                File.AppendAllText(CurrentLogFilename, Format(Now, "HH:mm:ss") & " " & Action & vbNewLine)
            Catch ex As IOException
            End Try
        End Sub

        Public Sub AddAction(Action As String, Method As MethodBase)
            AddAction(Method.Name & ": " & Action)
        End Sub

        Public Sub AddAction(Ex As Exception, Method As MethodBase)
            AddAction(Ex.Message, Method)
        End Sub

        Public Sub LogEvent(Text As String)
            AddAction("EVENT: " & Text)
        End Sub

        Public Sub ShowMinorError(Message As String, Method As MethodBase)
            AddAction(Message, Method)
            MessageBox.Show(Message)
        End Sub

        ''' <summary>
        ''' Actions are written as they come, so this only marks the point with the separator.
        ''' </summary>
        Public Sub WriteActionsToLog(Separator As String)
            AddAction(Separator)
        End Sub
    End Class

    ''' <summary>
    ''' Key=value settings; keys ignore case.
    ''' </summary>
    Public Class clsSettings
        Private ReadOnly Values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Function sGet(Key As String, DefaultValue As String) As String
            Dim Value As String = Nothing
            Return If(Values.TryGetValue(Key, Value), Value, DefaultValue)
        End Function

        Public Function sGet(Key As String, DefaultValue As Boolean) As Boolean
            Dim Result As Boolean
            Return If(Boolean.TryParse(sGet(Key, ""), Result), Result, DefaultValue)
        End Function

        Public Sub sSet(Key As String, Value As String)
            Values(Key) = Value
        End Sub

        Public Sub sSet(Key As String, Value As Boolean)
            Values(Key) = Value.ToString()
        End Sub

        Public Sub SaveSettings(Filename As String)
            Dim Text As New StringBuilder
            For Each Pair In Values
                Text.AppendLine(Pair.Key & "=" & Pair.Value)
            Next
            File.WriteAllText(Filename, Text.ToString())
        End Sub

        Public Sub LoadSettings(Filename As String)
            Values.Clear()
            If Not File.Exists(Filename) Then Exit Sub
            For Each Line In File.ReadAllLines(Filename)
                Dim Equals As Integer = Line.IndexOf("="c)
                If Equals > 0 Then Values(Line.Substring(0, Equals)) = Line.Substring(Equals + 1)
            Next
        End Sub
    End Class

    Public Class clsDelay
        Public Sub DoEvents()
            Application.DoEvents()
        End Sub
    End Class

    Public Class clsText
        Public Function StringsEqual(First As String, Second As String) As Boolean
            Return StrComp(First, Second, CompareMethod.Text) = 0
        End Function

        Public Function CRLFToSpaces(Text As String) As String
            Return Replace(Replace(Replace(Text, vbCrLf, " "), vbCr, " "), vbLf, " ")
        End Function
    End Class

    ''' <summary>
    ''' Fields as &lt;Tag&gt;value&lt;/Tag&gt;. Tags match without regard to case; a missing tag gives
    ''' the type's empty value.
    ''' </summary>
    Public Class clsXML
        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        Public Function HtmlEncode(Text As String) As String
            Return Net.WebUtility.HtmlEncode(Text)
        End Function

        Public Function EncloseString(Value As String, OpenTag As String, CloseTag As String) As String
            Return OpenTag & HtmlEncode(Value) & CloseTag
        End Function

        Public Function EncloseBool(Value As Boolean, OpenTag As String, CloseTag As String) As String
            Return OpenTag & Value.ToString() & CloseTag
        End Function

        Public Function EncloseDate(Value As Date, OpenTag As String, CloseTag As String) As String
            Return OpenTag & Value.ToString(DateFormat, CultureInfo.InvariantCulture) & CloseTag
        End Function

        Public Function EncloseInt(Value As Integer, Tag As String) As String
            Return "<" & Tag & ">" & Value & "</" & Tag & ">"
        End Function

        Public Function ExtractBetweenTags(Text As String, OpenTag As String, CloseTag As String) As String
            Dim First As Integer = InStr(1, Text, OpenTag, CompareMethod.Text)
            If First = 0 Then Return ""
            First += Len(OpenTag)
            Dim Last As Integer = InStr(First, Text, CloseTag, CompareMethod.Text)
            If Last = 0 Then Return ""
            Return Mid(Text, First, Last - First)
        End Function

        Public Function ExtractString(Text As String, OpenTag As String, CloseTag As String) As String
            Return Net.WebUtility.HtmlDecode(ExtractBetweenTags(Text, OpenTag, CloseTag))
        End Function

        Public Function ExtractBool(Text As String, OpenTag As String, CloseTag As String) As Boolean
            Dim Result As Boolean
            Boolean.TryParse(ExtractBetweenTags(Text, OpenTag, CloseTag), Result)
            Return Result
        End Function

        Public Function ExtractInt(Text As String, OpenTag As String, CloseTag As String) As Integer
            Dim Result As Integer
            Integer.TryParse(ExtractBetweenTags(Text, OpenTag, CloseTag), Result)
            Return Result
        End Function

        Public Function ExtractInt(Text As String, Tag As String) As Integer
            Return ExtractInt(Text, "<" & Tag & ">", "</" & Tag & ">")
        End Function

        Public Function ExtractDate(Text As String, OpenTag As String, CloseTag As String) As Date
            Dim Result As Date
            Date.TryParseExact(ExtractBetweenTags(Text, OpenTag, CloseTag), DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, Result)
            Return Result
        End Function

        ''' <summary>
        ''' The time of day alone, on day one, as a VB time value.
        ''' </summary>
        Public Function ExtractTime(Text As String, OpenTag As String, CloseTag As String) As Date
            Return Date.MinValue.Add(ExtractDate(Text, OpenTag, CloseTag).TimeOfDay)
        End Function

        ''' <summary>
        ''' Splits the text between the outer tags into pieces that each end with Separator.
        ''' </summary>
        Public Sub ExtractXMLArray(Text As String, OpenTag As String, CloseTag As String, Separator As String, ByRef Items() As String)
            Items = Split(ExtractBetweenTags(Text, OpenTag, CloseTag), Separator, -1, CompareMethod.Text)
            For Index As Integer = 0 To UBound(Items) - 1
                Items(Index) &= Separator
            Next
        End Sub
    End Class

    Public Class clsDateSubs
        ''' <summary>
        ''' The pattern of a short date, such as "M/d/yyyy", shown where a date is to be picked.
        ''' </summary>
        Public Function DateFormatString() As String
            Return CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        End Function

        Public Function ShortFormatDate(Value As Date) As String
            Return Value.ToShortDateString()
        End Function

        Public Function FormatDayMonth(DateText As String) As String
            Return Format(CDate(DateText), "dd MMM")
        End Function
    End Class

    Public Class clsSpecialFolders
        Public ReadOnly Property MyDocsFolder As String
            Get
                Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The registration decryptor is not rebuilt: it decodes nothing.
    ''' </summary>
    Public Class clsDecrypt
        Public Function DecryptWithUnwrapW(Text As String) As String
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' The licence check stays in force: no name and serial pass.
    ''' </summary>
    Public Class clsReg
        Public Function PassedReg(ProductCode As String, RegName As String, RegSerial As String) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>
    ''' A 1-based collection, optionally keyed.
    ''' </summary>
    Public Class clsCollection(Of T)
        Private ReadOnly Items As New Collection

        Public Sub Add(Item As T, Optional Key As String = Nothing)
            Items.Add(Item, Key)
        End Sub

        Public Sub Clear()
            Items.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As T
            Get
                Return CType(Items(Index), T)
            End Get
        End Property
    End Class

    Public Class clsZip
        Public ZipFilename As String
        Private ReadOnly Entries As New List(Of String)

        Public Sub New(Filename As String)
            ZipFilename = Filename
        End Sub

        Public Sub Setup()
            Entries.Clear()
        End Sub

        ''' <summary>
        ''' Files that don't exist are skipped.
        ''' </summary>
        Public Sub AddEntry(Filename As String)
            If File.Exists(Filename) AndAlso Not Entries.Contains(Filename) Then Entries.Add(Filename)
        End Sub

        ''' <summary>
        ''' Returns False when the zip was written, True when it failed.
        ''' </summary>
        Public Function MakeZipFile() As Boolean
            Try
                If File.Exists(ZipFilename) Then File.Delete(ZipFilename)
                Using Archive As ZipArchive = ZipFile.Open(ZipFilename, ZipArchiveMode.Create)
                    For Each Entry In Entries
                        Archive.CreateEntryFromFile(Entry, Path.GetFileName(Entry))
                    Next
                End Using
                Return False
            Catch ex As Exception
                cLog.AddAction(ex, MethodBase.GetCurrentMethod())
                Return True
            End Try
        End Function
    End Class

End Namespace

Namespace LibSpacejock.SJFile

    ''' <summary>
    ''' Text files in the system's default encoding. The Boolean of each call says whether a
    ''' failure is logged; it never changes what is written or read.
    ''' </summary>
    Public Class clsFile
        Public Function AddSlashIfMissing(Folder As String) As String
            If Folder = "" OrElse Folder.EndsWith("\") OrElse Folder.EndsWith("/") Then Return Folder
            Return Folder & Path.DirectorySeparatorChar
        End Function

        Public Function RemoveSlashFromEnd(Folder As String) As String
            Return Folder.TrimEnd("\"c, "/"c)
        End Function

        Public Function PathOnly(Filename As String) As String
            Return Left(Filename, Filename.LastIndexOfAny({"\"c, "/"c}) + 1)
        End Function

        Public Function FileWithoutExt(Filename As String) As String
            Return Path.ChangeExtension(Filename, Nothing)
        End Function

        Public Function FileExists(Filename As String) As Boolean
            Return File.Exists(Filename)
        End Function

        ''' <summary>
        ''' The last write time to the whole second; the zero OLE date for a missing file.
        ''' </summary>
        Public Function FileDate(Filename As String) As Date
            If Not File.Exists(Filename) Then Return Date.FromOADate(0)
            Dim Written As Date = File.GetLastWriteTime(Filename)
            Return Written.AddTicks(-(Written.Ticks Mod TimeSpan.TicksPerSecond))
        End Function

        Public Sub EraseFile(Filename As String)
            If File.Exists(Filename) Then File.Delete(Filename)
        End Sub

        Public Sub MkMissingDir(Folder As String)
            Directory.CreateDirectory(Folder)
        End Sub

        ''' <summary>
        ''' Fills Text with the file's contents, or "" when it is missing.
        ''' </summary>
        Public Sub LoadTextFile(Filename As String, ByRef Text As String, LogErrors As Boolean)
            Text = ""
            Try
                If File.Exists(Filename) Then Text = File.ReadAllText(Filename, Encoding.Default)
            Catch ex As Exception
                If LogErrors Then cLog.AddAction(ex, MethodBase.GetCurrentMethod())
            End Try
        End Sub

        Public Sub ReadTextFile(Filename As String, ByRef Text As String, LogErrors As Boolean)
            LoadTextFile(Filename, Text, LogErrors)
        End Sub

        Public Function WriteTextFile(Filename As String, Text As String, LogErrors As Boolean) As Boolean
            Try
                File.WriteAllText(Filename, Text, Encoding.Default)
                Return True
            Catch ex As Exception
                If LogErrors Then cLog.AddAction(ex, MethodBase.GetCurrentMethod())
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Adds Text as one line at the end of the file.
        ''' </summary>
        Public Sub AppendToTextFile(Filename As String, Text As String, LogErrors As Boolean)
            Try
                File.AppendAllText(Filename, Text & vbNewLine, Encoding.Default)
            Catch ex As Exception
                If LogErrors Then cLog.AddAction(ex, MethodBase.GetCurrentMethod())
            End Try
        End Sub

        ''' <summary>
        ''' Opens a file, folder or address with the program the system has for it.
        ''' </summary>
        Public Sub RunFile(Filename As String)
            cLog.AddAction("Opening " & Filename)
            Try
                Process.Start(New ProcessStartInfo(Filename) With {.UseShellExecute = True})
            Catch ex As Exception
                cLog.AddAction("Can't open " & Filename & ": " & ex.Message)
            End Try
        End Sub
    End Class

End Namespace
