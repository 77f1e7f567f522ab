' Returns the alarm sound path from settings, falling back to alarm.wav beside the application
' when the stored file is missing.
Imports LibSpacejock
Imports LibSpacejockWin
Imports LibSpacejockWin.Globals
Imports System.IO

Module modFunctions
    Const Modulename As String = "modFunctions"

    Public Function DefaultWavFile() As String
        On Error GoTo L0
        Dim sDefault As String = Path.Combine(My.Application.Info.DirectoryPath, "alarm.wav")
        DefaultWavFile = cSettings.sGet(rmpWavFile, sDefault)
        If Not cFile.FileExists(DefaultWavFile) Then
            DefaultWavFile = sDefault
            ' The default is written back even if alarm.wav itself is absent.
            cSettings.sSet(rmpWavFile, sDefault)
        End If
        Exit Function
    
L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
    
    End Function
    
End Module
