' Provides the event operations used after startup, working on the databases that modRMP creates.
' AddEvent, EditEvent and PushEvent each end by storing into DBEvents and calling SaveDatabase.
' When the Networked setting is on, SaveDatabase calls CopyToShared to rebuild the owner's shared
' file. Those three methods re-raise errors to their caller. CopyToShared and DeleteExpiredEvent
' log errors and continue instead. Expired does its date checks against today's date with the time
' of day removed.
Imports LibSpacejock
Imports LibSpacejockWin
Imports LibSpacejockWin.Globals
Imports CYVABEX.RMPLibrary.modRMP
Imports CYVABEX.RMPLibrary.modRMP2Constants
Module modRMPSubs

#Region "Module-level declarations"

    Private Const ModuleName As String = "modRMPSubs"

    Public MailAvailable As Boolean = False

#End Region
    ''' <summary>
    ''' Time of day is dropped, so anything due earlier today still counts as today.
    ''' </summary>
    Public Function TodaysDate() As Date
        Return Now.Date
    End Function

    ''' <summary>
    ''' A date strictly earlier than the reference day is expired. With today as the reference,
    ''' yesterday gives True and today at midnight or later gives False. A failed comparison is
    ''' logged and reported as not expired.
    ''' </summary>
    Public Function Expired(DateToCheck As Date, Optional ReferenceDate As Object = Nothing) As Boolean
        If IsNothing(ReferenceDate) Then
            ReferenceDate = TodaysDate()
        End If
        Try
            If DateToCheck < ReferenceDate Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            cLog.AddAction(ex, Reflection.MethodBase.GetCurrentMethod)
            Return False
        End Try
    End Function

#Region "Other sub procedures"

    ''' <summary>
    ''' Rebuilds the current owner's shared file from scratch. The shared DB is cleared and the file
    ''' erased before copying, so events that are no longer shared drop out.
    ''' </summary>
    Public Sub CopyToShared()
        On Error GoTo SubError

        Dim strSharedFile As String = System.IO.Path.Combine(cFile.AddSlashIfMissing(cSettings.sGet("SharedDatapath", DataPath)), SharedFileNoPath)
        Dim intCounter As Integer, strCurrentOwner As String = cSettings.sGet("Owner", "Single")
        Dim clsThisEvent As clsEvent
        DBShared.Clear()
        cFile.EraseFile(strSharedFile)
        DBShared.SetDBFilename(strSharedFile)

        ' AllEvents is indexed from 1 to Count. Only shared events whose owner matches the Owner
        ' setting are copied.
        For intCounter = DBEvents.AllEvents.Count To 1 Step -1
            clsThisEvent = DBEvents.AllEvents(intCounter)
            If clsThisEvent.SharedEvent Then
                If cText.StringsEqual(clsThisEvent.Owner, strCurrentOwner) Then
                    ' Category 0 is changed to 1 on the event before its name is looked up in
                    ' Categories and stored as SharedCategoryName.
                    If clsThisEvent.Category = 0 Then clsThisEvent.Category = 1
                    clsThisEvent.SharedCategoryName = Categories(clsThisEvent.Category)
                    DBShared.StoreRecord(clsThisEvent, False)
                End If
            End If
        Next intCounter
        ' After writing, DBShared is reloaded through RMPShared.ini, the same call that
        ' LoadEverything makes.
        DBShared.SaveDB()
        DBShared.LoadMultiple(System.IO.Path.Combine(cSettings.sGet("SharedDatapath", DataPath), "RMPShared.ini"))

        Exit Sub

SubError:
        cLog.AddAction(Err.Description, Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    ''' <summary>
    ''' An ID that is not in the expired DB does nothing.
    ''' </summary>
    Public Sub DeleteExpiredEvent(IDCode As String, WithSave As Boolean)
        On Error GoTo SubError

        Dim clsReadEvent As clsEvent
        clsReadEvent = DBExpired.ReadEvent(IDCode)
        If clsReadEvent Is Nothing Then Exit Sub
        DBExpired.DeleteRecord(IDCode, WithSave)

        Exit Sub


SubError:
        cLog.AddAction(Err.Description, Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    ''' <summary>
    ''' Moves an event into the live DB. The next due date is searched from the day after the
    ''' current due date, so an event due on the 10th is searched from the 11th. The event is stored
    ''' and saved before its expired copy is deleted.
    ''' </summary>
    Public Sub PushEvent(IDCode As String, ExpiredEvent As Boolean)
        On Error GoTo SubError

        Dim thisEvent As clsEvent
        If ExpiredEvent Then
            thisEvent = DBExpired.ReadEvent(IDCode)
        Else
            thisEvent = DBEvents.ReadEvent(IDCode)
        End If
        If thisEvent Is Nothing Then
            cLog.AddAction("Unable to push event with ID " & IDCode & ". Not found in database.")
            Exit Sub
        End If
        thisEvent.CalcNextAfterDate(thisEvent.DueDate.AddDays(1))
        thisEvent.ExpiredEvent = False

        DBEvents.StoreRecord(thisEvent, False)
        SaveDatabase()
        DBExpired.DeleteRecord(IDCode, True)

        Exit Sub
SubError:
        Err.Raise(Err.Number, Err.Source,
            Err.Description)
    End Sub

    ''' <summary>
    ''' Returns False when the event is missing, belongs to another user, or the dialog closes
    ''' without saving. Expired events skip the owner check. After a save they go back into DBEvents
    ''' with a recalculated due date and are removed from DBExpired.
    ''' </summary>
    Public Function EditEvent(IDCode As String, ExpiredEvent As Boolean, OnlySharedUsers As Boolean) As Boolean
        On Error GoTo SubError

        Dim newEvent As New frmEvent

        If ExpiredEvent Then
            newEvent.EventData = DBExpired.ReadEvent(IDCode)
        Else
            newEvent.EventData = DBEvents.ReadEvent(IDCode)
        End If

        If newEvent.EventData Is Nothing Then
            ' An event found only in the shared DB is another user's event.
            If DBShared.ReadEvent(IDCode) Is Nothing Then
                MsgBox("ERROR: Event not found in database.")
                Exit Function
            Else
                MsgBox("You can't edit events created by someone else.")
                Exit Function
            End If
        End If

        If Not ExpiredEvent And cSettings.sGet("Networked", False) And Not (newEvent.EventData.Owner = cSettings.sGet("Owner", "Not Set")) Then
            MsgBox("You're not the owner of this event.  Only " & newEvent.EventData.Owner & " can edit it")
            Exit Function
        End If
        newEvent.Editing = True
        If OnlySharedUsers Then
            newEvent.ConvertToPickShareMode()
        End If
        newEvent.ShowDialog()
        If Not newEvent.SaveData Then Exit Function
        newEvent.EventData.ExpiredEvent = False
        newEvent.EventData.CalcNextDueDate()
        DBEvents.StoreRecord(newEvent.EventData, False)
        SaveDatabase()
        If ExpiredEvent Then DBExpired.DeleteRecord(IDCode, True)

        Return True

SubError:
        Err.Raise(Err.Number, Err.Source,
            Err.Description)
    End Function

    ''' <summary>
    ''' The ID is cleared before storing, so StoreRecord never receives an ID that the form set.
    ''' </summary>
    Public Function AddEvent() As Boolean
        On Error GoTo SubError

        AddEvent = False
        Dim newEvent As New frmEvent
        newEvent.ShowDialog()
        If Not newEvent.SaveData Then Exit Function

        newEvent.EventData.CalcNextDueDate()
        newEvent.EventData.IDCode = ""
        DBEvents.StoreRecord(newEvent.EventData, False)
        SaveDatabase()

        Return True
SubError:
        Err.Raise(Err.Number, Err.Source,
            Err.Description)
    End Function

    ''' <summary>
    ''' Splits the data on CRLF and skips empty lines. It also skips the current owner unless
    ''' IncludeOwner is True. For example, "U1"+CRLF+"U2"+CRLF with owner "U2" lists only "U1".
    ''' </summary>
    Public Sub FillUserList(UserData As String, ByRef lstUsers As ListBox, IncludeOwner As Boolean)
        Dim intCount As Integer
        Dim varCodes() As String

        lstUsers.Items.Clear()
        varCodes = Split(UserData, vbCrLf)
        For intCount = 0 To UBound(varCodes)
            If varCodes(intCount) <> "" And (IncludeOwner Or varCodes(intCount) <> cSettings.sGet("Owner", "Single")) Then
                lstUsers.Items.Add(varCodes(intCount))
            End If
        Next intCount
    End Sub

    ''' <summary>
    ''' AddEvent, EditEvent and PushEvent call this after each change. When networked, the shared
    ''' file is then rebuilt from DBEvents.
    ''' </summary>
    Public Sub SaveDatabase()

        DBEvents.SaveDB()
        If cSettings.sGet("Networked", False) Then
            CopyToShared()
        End If

    End Sub

#End Region


End Module
