' Creates a zip backup in the given folder holding both event databases, the current log, the task
' list and the two .dat files derived from the database names. The archive is named by abbreviated
' weekday plus suffix, for example "Mon Daily.zip", so backups cycle through seven names. Each run
' erases and replaces the archive from the same weekday.
Imports LibSpacejock
Imports LibSpacejockWin
Imports LibSpacejockWin.Globals
Imports System.IO

Module modBackupRMP
    Const Modulename As String = "modBackupRMP"
    Public Function BackupDataToZip(ByVal ToFolder As String, ByVal ZipSuffix As String) As Boolean
        On Error GoTo L0
        Dim sBackupFile As String
        
        cFile.MkMissingDir(ToFolder)
        ' See what to call the backup
        sBackupFile = Path.Combine(ToFolder, Format(Now(), "ddd") & " " & ZipSuffix & ".zip")
        ' Make the file
        cFile.EraseFile(sBackupFile)
        Dim cBackup As New clsZip(sBackupFile)
        
        With cBackup
            .Setup()
            .ZipFilename = sBackupFile ' New name
            .AddEntry(DBEvents.DBFilename)
            .AddEntry(DBExpired.DBFilename)
            .AddEntry(cLog.CurrentLogFilename)
            .AddEntry(Path.Combine(cSettings.sGet("Datapath", DataPath), "tasklist.xml"))
            .AddEntry(cFile.FileWithoutExt(DBEvents.DBFilename) & ".dat")
            .AddEntry(cFile.FileWithoutExt(DBExpired.DBFilename) & ".dat")
            ' A False result from MakeZipFile counts as success here.
            If .MakeZipFile() = False Then
                cLog.AddAction("Backup to " & sBackupFile & " complete")
                BackupDataToZip = True
            Else
                cLog.AddAction("Backup to " & sBackupFile & " failed")
                BackupDataToZip = False
            End If
        End With
    
        Exit Function
    L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        ' After an error execution continues, so the result can stay at its default of False with
        ' no completion message logged.
        Resume Next
        
    End Function

End Module
