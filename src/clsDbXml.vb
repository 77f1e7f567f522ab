Imports LibSpacejock
Imports LibSpacejockWin
Imports LibSpacejockWin.Globals.modGlobals
Imports System.Text

''' <summary>
''' xml database handler
''' </summary>
Friend Class clsDbXml
    Private Const Modulename = "clsDbXml"

    Private mvarDBFilename As String
    Private DBFilenames As New clsCollection(Of String)
    Private DBFileDates As New clsCollection(Of String)

    Public AllEvents As New Collection

#Region "Interface Routines"

    Public Sub SetDBFilename(ByVal Filename As String)
        mvarDBFilename = Filename
    End Sub
    Public ReadOnly Property DBFilename() As String
        Get
            DBFilename = mvarDBFilename
        End Get
    End Property

#End Region

#Region "Public Methods"

    Private StoredFileDate As Date
    Private MultiMode As Boolean
    Private mvarListFile As String
    Public Function DatabaseChanged() As Boolean
        Dim lNumberOfFiles As Integer
        Dim lIndex As Integer

        DatabaseChanged = False

        ' In multi mode only the other users' shared files are checked, not the user's own file.
        ' Nothing in this class sets MultiMode back to False.
        If MultiMode Then
            lNumberOfFiles = DBFilenames.Count

            For lIndex = 1 To lNumberOfFiles
                If cFile.FileExists(DBFilenames(lIndex)) Then
                    ' Dates are paired with filenames by position, so DBFilenames and DBFileDates
                    ' must be added to together. A file recorded as missing with the zero date
                    ' counts as changed once it appears.
                    If cFile.FileDate(DBFilenames(lIndex)) <> CDate(DBFileDates(lIndex)) Then
                        DatabaseChanged = True
                        Exit For
                    End If
                End If
            Next lIndex

        Else


            'single mode


            If cFile.FileDate(mvarDBFilename) <> StoredFileDate Then
                DatabaseChanged = True
            Else
                DatabaseChanged = False
            End If
        End If

    End Function

    ''' <summary>
    ''' reloads the database if its file has changed
    ''' </summary>
    Public Sub LoadDBIfChanged(ByVal vDBName As String)
        'now only used for remote database checking (ReadStaticData)
        ' In multi mode every listed file is merged again, which also refreshes their dates.
        If DatabaseChanged() Then If MultiMode Then LoadMultiple(mvarListFile) Else LoadDB(vDBName)
    End Sub

    ''' <summary>
    ''' loads events into AllEvents collection from Xml file vDBname
    ''' clears collection first unless noclear = true
    ''' </summary>
    Public Sub LoadDB(ByVal vDBName As String, Optional ByVal NoClear As Boolean = False, Optional ByVal OpenReadOnly As Boolean = False)
        Dim cEvent As clsEvent
        Dim sFile As String
        Dim vEventBlocks() As String
        Dim vEntry As Integer
        Dim LoadCheck As Boolean
        Dim vLayerIndex As Integer
        Dim vDefaultOwner As String


        ' Any error is logged and execution carries on with the next statement, so a bad event
        ' never stops the rest of the file from loading.
        On Error GoTo UI_ErrorHandler

        ' StoredFileDate is used in DatabaseChanged().
        StoredFileDate = cFile.FileDate(vDBName)

        mvarDBFilename = vDBName

        'this should only ever be called once(ish) in multimode (when paths begin to get different), 
        'otherwise in single use only once in a app session
        If NoClear = False Then
            AllEvents.Clear()
        End If


        'load


        'load from file
        sFile = ""
        cFile.LoadTextFile(mvarDBFilename, sFile, True)

        'events are in their own <event></event block
        'split by "</event>
        vEventBlocks = Split(sFile, "</EVENT>")

        'read into this array of events
        'move the aray post events  into the shared events
        'dispatch to each layer.

        'which default owner to default events to (if original database was options)
        vDefaultOwner = cSettings.sGet("Owner", "Single")

        For vEntry = 0 To UBound(vEventBlocks)
            ' Skips the header and the text after the last closing tag, which contain no opening
            ' tag.
            If InStr(1, vEventBlocks(vEntry), "<EVENT>", CompareMethod.Text) > 0 Then

                cEvent = New clsEvent
                If cEvent.XMLToData(vEventBlocks(vEntry)) = True Then

                    'if the DatabaseType is Options changed when loading
                    If cEvent.Owner = "Single" Then
                        ' Owners "Single" and blank both become the current Owner setting, so
                        ' events saved by SetAllToSingleUser are claimed by whoever loads them
                        ' next.
                        cEvent.Owner = vDefaultOwner
                    End If
                    'if for some reason it is set to blank, set it to the current user
                    If cEvent.Owner = "" Then
                        cEvent.Owner = vDefaultOwner
                    End If

                    LoadCheck = True

                    ' IsSharedDB and IsExpiredDB are plain fields, so they must be set before
                    ' LoadDB for the flags below to be applied.
                    If Me.IsSharedDB Then
                        cEvent.FromSharedDB = True


                        'if single database: am i not in the sharedwith list?
                        If cEvent.ShareWithSpecific Then
                            If cEvent.NameInShared(vDefaultOwner) = False Then
                                ' Events shared with specific people are dropped unless the
                                ' current owner is named in their list.
                                LoadCheck = False
                            End If
                        End If

                    Else
                        cEvent.FromSharedDB = False
                    End If

                    If Me.IsExpiredDB Then
                        cEvent.ExpiredEvent = True
                    Else
                        cEvent.ExpiredEvent = False
                    End If

                    If LoadCheck Then

                        'prevent redistribution!
                        If IsSharedDB Then
                            ' The shared category name is mapped to the local layer index. When no
                            ' layer matches (-1), the event keeps its original category number.
                            vLayerIndex = modRMP.Categories.SeekLayerIndex(cEvent.SharedCategoryName)
                            If vLayerIndex <> -1 Then
                                If cEvent.Category <> vLayerIndex Then
                                    cEvent.Category = vLayerIndex
                                End If
                            End If
                        End If

                        ' A duplicate IDCode raises an error here, and Resume Next skips it, so
                        ' the first event loaded with a code wins within a file. In files merged
                        ' with NoClear, a code already taken here or by an own event is replaced,
                        ' so both events are kept and stay apart.
                        If NoClear AndAlso (AllEvents.Contains(cEvent.IDCode) Or modRMP.DBEvents.AllEvents.Contains(cEvent.IDCode)) Then cEvent.IDCode = NewIDCode()
                        AllEvents.Add(cEvent, cEvent.IDCode)
                    End If
                End If     'event imported anyway
            End If      'make sure it looks like an event
        Next

        Exit Sub

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    ''' <summary>
    ''' writes events stored in AllEvents back to the Xml Database
    ''' </summary>
    ''' <returns>whether the save was successful</returns>
    Public Function SaveDB() As Boolean
        Dim cEvent As clsEvent
        Dim sFile As StringBuilder

        On Error GoTo UI_ErrorHandler

        SaveDB = False

        'empty the string to be saved
        sFile = New StringBuilder

        'write header to file
        sFile.AppendLine(XMLHeader)

        'add each event
        For Each cEvent In AllEvents
            sFile.AppendLine(cEvent.DataToXML())
        Next

        'delete old file, only once every event is converted
        cFile.EraseFile(mvarDBFilename)

        'write string to file
        'all events are converted to XML
        'no encryption used
        If cFile.WriteTextFile(mvarDBFilename, sFile.ToString, True) = True Then
            SaveDB = True

            ' Refreshing the stored date after our own write keeps DatabaseChanged from reporting
            ' this save as an outside change.
            StoredFileDate = cFile.FileDate(mvarDBFilename)
            'supporting other save modules
            'in the case of buffer in Xml or multimode
            ' they will call LoadDBIfChanged(mvarDBFilename)
        Else
            cLog.AddAction("Output file readonly. Unable to write events.")
        End If

        Exit Function

UI_ErrorHandler:
        ' A failed step ends the save, which returns False, before a partial file is written.
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)

    End Function


    ''' <summary>
    ''' current record count
    ''' </summary>
    ''' <returns>the number of events in the database</returns>
    Public Function RecordCount() As Integer
        RecordCount = AllEvents.Count
    End Function

    ''' <summary>
    ''' generates a random but uninque IDCode
    ''' </summary>
    ''' <returns>generated IDCode</returns>
    Public Function NewIDCode() As String
        Dim accept As Boolean
        Dim value As String
        Do
            value = RandomIDCode()
            ' Codes are keys in AllEvents, so a code is accepted only when no loaded event already
            ' uses it.
            accept = Not AllEvents.Contains(value)
        Loop While Not accept
        Return value
    End Function

    ''' <summary>
    ''' deletes a record from the DB
    ''' </summary>
    ''' <returns>whether the record was found and removed</returns>
    Public Function DeleteRecord(ByVal IDCode As String, ByVal WithSave As Boolean) As Boolean

        DeleteRecord = False

        Try
            If AllEvents.Contains(IDCode) Then
                AllEvents.Remove(IDCode)

                ' The save runs only after a successful removal. A missing IDCode returns False
                ' without touching the file.
                If WithSave Then SaveDB()
                DeleteRecord = True
            End If

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
        End Try

    End Function

    ''' <summary>
    ''' gets a single event from the loaded DB
    ''' </summary>
    Public Function ReadEvent(ByVal IDCode As String) As clsEvent

        On Error GoTo UI_ErrorHandler

        If AllEvents.Contains(IDCode) Then

            Return AllEvents(IDCode)

        End If

        If Me.IsExpiredDB Then
            'nb on single database (returned from dbentrycontrol loading) it is fine to reteurn nothing
            cLog.AddAction(IDCode & " not found in loaded expired events")
        ElseIf Me.IsSharedDB Then
            'nb on single database (returned from dbentrycontrol loading) it is fine to reteurn nothing
            cLog.AddAction(IDCode & " not found in loaded shared events")
        Else
            cLog.AddAction(IDCode & " not found in loaded events")
        End If

        ' Returns Nothing when the code is not loaded. Callers such as DeleteEvent test for this.
        Return Nothing

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Function

    ''' <summary>
    ''' generates a random number of length 6. Sure there is a more elegant way of doing this....
    ''' </summary>
    Private Function RandomIDCode() As String

        On Error GoTo UI_ErrorHandler

        Randomize(DateAndTime.Timer)
        ' Rnd() is below 1, so this yields "000000" to "100000"; e.g. Rnd 0.12345 gives 12345.0,
        ' formatted "012345". The leading digit is therefore almost always 0.
        RandomIDCode = Format(Rnd() * 100000, "000000")

        Exit Function

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next

    End Function

    ''' <summary>
    ''' stores a clsEvent into the collection AllEvents
    ''' </summary>
    Public Sub StoreRecord(ByVal cEvent As clsEvent, Optional ByVal ForceNewId As Boolean = False)

        On Error GoTo UI_ErrorHandler

        'events entered by user have blank IDcodes - create these here.
        If ForceNewId = True Or cEvent.IDCode = "" Then
            cEvent.IDCode = NewIDCode()
        Else
            ' An event already stored under this code is replaced.
            DeleteEvent(cEvent.IDCode, False)
        End If

        AllEvents.Add(cEvent, cEvent.IDCode)


        Exit Sub

UI_ErrorHandler:
        ' Errors here are skipped without logging.
        Resume Next

    End Sub

    Public Sub Clear()
        AllEvents.Clear()
    End Sub

    Public Sub WipeDiskFile()

        cFile.EraseFile(mvarDBFilename)

    End Sub

    Public Sub WipeRecordsByOwner(ByVal Owner As String)
        Dim eEvent As clsEvent
        Dim lIndex As Integer

        On Error GoTo UI_ErrorHandler

        ' Reloading from disk discards any unsaved in-memory changes before owners are removed and
        ' the file rewritten.
        LoadDB(mvarDBFilename)

        'Go backwards through collection, to avoid index shifts when something is deleted
        For lIndex = AllEvents.Count To 1 Step -1
            eEvent = AllEvents(lIndex)

            If cText.StringsEqual(eEvent.Owner, Owner) Then
                AllEvents.Remove(lIndex)
            End If
        Next lIndex

        SaveDB()

        Exit Sub

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Public Sub SetAllToSingleUser()
        Dim eEvent As clsEvent

        On Error GoTo UI_ErrorHandler

        For Each eEvent In AllEvents
            eEvent.Owner = "Single"
        Next

        SaveDB()

        Exit Sub

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Public Sub WipeAllButThisOwner(ByVal Owner As String)
        Dim eEvent As clsEvent
        Dim lIndex As Integer

        On Error GoTo UI_ErrorHandler

        ' A blank owner removes nothing and skips the save, rather than wiping every event.
        If Owner = "" Then Exit Sub

        'Go backwards through collection, to avoid index shifts when something is deleted
        For lIndex = AllEvents.Count To 1 Step -1
            eEvent = AllEvents(lIndex)

            If Not cText.StringsEqual(eEvent.Owner, Owner) Then
                AllEvents.Remove(lIndex)
            End If
        Next lIndex

        SaveDB()

        Exit Sub

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Public Sub RenameOwner(ByVal OldOwner As String, ByVal NewOwner As String)
        Dim eEvent As clsEvent

        On Error GoTo UI_ErrorHandler

        For Each eEvent In AllEvents
            If cText.StringsEqual(eEvent.Owner, OldOwner) Then
                eEvent.Owner = NewOwner
            End If
        Next

        SaveDB()

        Exit Sub

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Public Sub LoadMultiple(ByVal ListFile As String)
        Dim eFiles As String
        Dim lFiles() As String
        Dim lIndex As Integer
        Dim strSharedFileName As String

        On Error GoTo UI_ErrorHandler

        DBFilenames.Clear()
        DBFileDates.Clear()
        MultiMode = True
        mvarListFile = ListFile

        'Clear event collection
        AllEvents.Clear()

        'Read the list file into a list of filenames.
        'The list of filenames just consists of lines of
        '"Shared_<username>.xml" names for now
        eFiles = ""
        cFile.ReadTextFile(ListFile, eFiles, True)

        lFiles = Split(eFiles, vbNewLine)

        For lIndex = 0 To UBound(lFiles)
            If Trim(lFiles(lIndex)) = "" Then
                'Ignore
            Else
                cLog.AddAction("Found shared database " & lFiles(lIndex))
                'get filename 
                strSharedFileName = cFile.AddSlashIfMissing(cSettings.sGet("SharedDataPath", DataPath)) _
                      & "Shared_" & lFiles(lIndex) & ".xml"

                'if the file is not for this user
                'Ignore - looks like using PCs didn't copy their own data
                If cText.StringsEqual(Trim(lFiles(lIndex)), cSettings.sGet("Owner", "Single")) Then
                    cLog.AddAction("Not loading - belongs to current user (" & cSettings.sGet("Owner", "Single") & ")")
                ElseIf cFile.FileExists(strSharedFileName) Then
                    'singlefileimport
                    cLog.AddAction("Loading from " & strSharedFileName)
                    DBFilenames.Add(strSharedFileName)
                    DBFileDates.Add(CStr(cFile.FileDate(strSharedFileName)), strSharedFileName)
                    ' Each LoadDB call overwrites mvarDBFilename and StoredFileDate, which is why
                    ' the filename is reset after the loop.
                    LoadDB(strSharedFileName, True, True)
                Else
                    DBFilenames.Add(strSharedFileName)

                    ' The zero OLE date stands in for a file that was not found, so its later
                    ' creation shows up as a change in DatabaseChanged.
                    DBFileDates.Add(CStr(DateTime.FromOADate(0)))
                    cLog.AddAction(strSharedFileName & " not found. Setting null refresh date.")
                End If
            End If
        Next lIndex

        'save changes to to personal shared file
        cLog.AddAction("Setting Database filename to Shared_" & cSettings.sGet("Owner", "Single") & ".xml")
        ' After merging, saves go to the current user's own shared file rather than to the last
        ' file loaded.
        mvarDBFilename = cFile.AddSlashIfMissing(cSettings.sGet("SharedDataPath", DataPath)) _
                            & "Shared_" & cSettings.sGet("Owner", "Single") & ".xml"


        Exit Sub

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Public Sub DeleteEvent(ByVal IDCode As String, ByVal WithSave As Boolean)
        Dim cEvent As clsEvent

        On Error GoTo UI_ErrorHandler

        cEvent = ReadEvent(IDCode)

        If cEvent Is Nothing Then
            cLog.AddAction("Unable to delete event with IDcode = '" & IDCode & "' - not in database.", System.Reflection.MethodBase.GetCurrentMethod)
            Exit Sub
        End If

        'Only delete event if we are not networking or if we are the owner
        'If networking, we can delete only those events which belong to our user id
        '(collisions with other userids will be resolved in SaveEventDatabase)
        If (cSettings.sGet("Networked", False)) And (cEvent.Owner <> cSettings.sGet("Owner", "Not Set")) Then
            MsgBox("You're not the owner of this event.  Only " & cEvent.Owner & " can delete it.")
        Else
            DeleteRecord(IDCode, WithSave)
        End If

        Exit Sub

UI_ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

#End Region

#Region "Other Vars"
    Public IsEventsDB As Boolean
    Public IsSharedDB As Boolean
    Public IsExpiredDB As Boolean

#End Region


End Class
