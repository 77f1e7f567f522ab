' Maps event ID codes to wav file names, one "IDCode,WavFile" line each in EventWavs.ini under the
' configured data path. The file is read into FileArray the first time any method needs it.
' Lookups scan that array, additions append to both the file and the array, and changes or
' deletions edit the array and rewrite the whole file.
Option Strict Off
Option Explicit On

Imports LibSpacejock.SJFile
Imports LibSpacejockWin.Globals.modGlobals

Friend Class clsSounds
    Private Const Modulename As String = "clsSounds"
    Private Datafilename As String
    ''' <summary>
    ''' The last element is the text after the final line break, normally empty, and is never
    ''' searched.
    ''' </summary>
    Private FileArray() As String ' items are IDCode,WavFilename
    Private Initialised As Boolean

    Public Sub AddorChange(IDCode As String, WavFile As String)
        Dim IDPos As Integer

        On Error GoTo ErrorHandler

        If Not Initialised Then Initialise()

        IDPos = IDCodePresent(IDCode)

        'the ini file is only loaded and modified at runtime and saved here
        If IDPos = -1 Then
            'not found - add to end of file
            cFile.AppendToTextFile(EventWavsFilename(), IDCode & "," & WavFile, False)
            ' The array follows the file: the new line goes before its empty last element, so
            ' lookups find it and a later rewrite keeps it.
            ReDim Preserve FileArray(UBound(FileArray) + 1)
            FileArray(UBound(FileArray) - 1) = IDCode & "," & WavFile
        Else
            FileArray(IDPos) = IDCode & "," & WavFile
            ' A replaced line cannot be appended, so the whole array is written back.
            SaveFile()
        End If

        Exit Sub

ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Sub

    Public Sub Delete(IDCode As String)
        Dim IDPos As Integer

        On Error GoTo ErrorHandler

        If Not Initialised Then Initialise()

        IDPos = IDCodePresent(IDCode)

        If IDPos <> -1 Then
            ' The entry is blanked rather than removed. Having no comma, it is skipped by lookups
            ' and stays as a blank line in the file.
            FileArray(IDPos) = ""
            SaveFile()
        End If

        Exit Sub

ErrorHandler:
    cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Sub

    Public Function GetWavName(IDCode As String) As String
        Dim IDPos As Integer
        Dim Parts() As String

        On Error GoTo ErrorHandler

        If Not Initialised Then Initialise()

        ' Kept when the code is absent or its line has no second field. Otherwise only the text
        ' between the first and second comma is returned.
        GetWavName = DefaultWavFile()

        IDPos = IDCodePresent(IDCode)

        If IDPos <> -1 Then
            Parts = Split(FileArray(IDPos), ",")
            If UBound(Parts) >= 1 Then GetWavName = Parts(1)
        End If

        Exit Function

ErrorHandler:
    cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Function

    Public Sub Initialise()
        On Error GoTo ErrorHandler
        ' Set before loading, so a load that errors is not retried.
        Initialised = True
        Dim fileContents = ""
        Datafilename = EventWavsFilename()
        cFile.LoadTextFile(Datafilename, fileContents, False)
        ' "A,x.wav" and "B,y.wav", each followed by a line break, split into those two lines plus
        ' an empty last element.
        FileArray = Split(fileContents, vbNewLine)
        Exit Sub

ErrorHandler:
    cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Sub

    Private Function EventWavsFilename() As String
        On Error GoTo ErrorHandler

        EventWavsFilename = IO.Path.Combine(cSettings.sGet("DataPath", DataPath), "EventWavs.ini")

        Exit Function

ErrorHandler:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Function

    Private Function IDCodePresent(IDCode As String) As Integer
        'return index into FileArray if the idcode is present
        'or -1 if not
        Dim Parts() As String
        Dim X As Integer

        On Error GoTo ErrorHandler

        If Not Initialised Then Initialise()

        IDCodePresent = -1

        ' Stops one short of the end, so an entry on a final line with no line break after it is
        ' not found.
        For X = 0 To UBound(FileArray) - 1
            Parts = Split(FileArray(X), ",")
            ' The first match wins, so later lines with a duplicate code are ignored.
            If UBound(Parts) >= 1 AndAlso cText.StringsEqual(Parts(0), IDCode) Then
                IDCodePresent = X
                Exit Function
            End If
        Next X
        Exit Function

ErrorHandler:
    cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod())
 Resume Next
    End Function

    Private Sub SaveFile()
        'save the current version of the file
        cFile.WriteTextFile(EventWavsFilename(), Join(FileArray, vbNewLine), False)
    End Sub
End Class
