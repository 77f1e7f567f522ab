Imports System.IO.Compression
Imports LibSpacejockWin.Globals

Public Class ComponentTests
    <Fact>
    Public Sub StartupLoadsEventsForcesSingleOwnerAndZipsTheData()
        OnUI(Sub()
                 Dim Component = StartOn(EventXml("000001", "Dentist", Today.AddDays(3)))
                 Assert.Equal("Dentist", DirectCast(DBEvents.ReadEvent("000001"), clsEvent).Desc)
                 Assert.Equal("Single", cSettings.sGet("Owner", ""))
                 Dim Zip As String = Path.Combine(DataPath, "Autobackups", Format(Now, "ddd") & " Autobackup.zip")
                 Using Archive = ZipFile.OpenRead(Zip)
                     Assert.Contains(Archive.Entries, Function(Entry) Entry.Name = "Events.xml")
                 End Using
             End Sub)
    End Sub
End Class
