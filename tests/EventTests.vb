Imports LibSpacejockWin.Globals

''' <summary>
''' The events file and the recurrence rules of clsEvent.
''' </summary>
Public Class EventTests
    <Fact>
    Public Sub SaveThenLoadGivesBackEveryField()
        ' Settings are loaded into a fresh folder before the store is used.
        cSettings.LoadSettings(Path.Combine(NewFolder(), "Rmp.ini"))
        ' Every member gets a non-default value. The description also carries XML special
        ' characters and a line break, so escaping is exercised too.
        Dim Saved As New clsEvent With {.IDCode = "012345", .AlarmSet = True, .AlarmTime = #12/15/2026 7:40:00 AM#, .Daynumber = eDayCountNumbers.Last,
            .DayOfMonth = 31, .DayOfWeek = 6, .DaysWarning = 3, .MailSent = True, .Desc = "Pay <rent> & bills" & vbCrLf & "today",
            .DueDate = #12/24/2026#, .DueTime = TimeValue("08:10"), .Category = 7, .LastsDays = 3, .Email = "me@example.org",
            .MinutesWarning = 30, .MonthNumber = 4, .Owner = "bob", .Period = 2, .RecurrenceType = eRecurrenceType.SpecialMonthly,
            .Recurring = True, .StartDate = #11/1/2026#, .WeekDays = 34, .SharedEvent = True, .SharedCategoryName = "Work",
            .ExecFile = True, .Filename = "/tmp/run me.sh", .ShareWithSpecific = True, .ShareNames = "ann" & vbCrLf & "carl" & vbCrLf,
            .WavFile = "/tmp/ding.wav", .PlayWav = True}
        Dim Store As New clsDbXml
        Store.SetDBFilename(Path.Combine(NewFolder(), "Events.xml"))
        Store.StoreRecord(Saved, False)
        Assert.True(Store.SaveDB())

        Dim Loaded As New clsDbXml
        Loaded.LoadDB(Store.DBFilename)
        Dim Back As clsEvent = Loaded.ReadEvent("012345")
        ' All public fields are compared except FromSharedDB and ExpiredEvent, and then every
        ' public property is compared.
        For Each Field In GetType(clsEvent).GetFields().Where(Function(F) F.Name <> "FromSharedDB" And F.Name <> "ExpiredEvent")
            Assert.Equal(Field.GetValue(Saved), Field.GetValue(Back))
        Next
        For Each Item In GetType(clsEvent).GetProperties()
            Assert.Equal(Item.GetValue(Saved), Item.GetValue(Back))
        Next
    End Sub

    ''' <summary>
    ''' CalcNextAfterDate sets DueDate on the rule, and this helper reads that date back.
    ''' </summary>
    Private Shared Function NextAfter(Rule As clsEvent, BaseDate As Date) As Date
        Rule.CalcNextAfterDate(BaseDate)
        Return Rule.DueDate
    End Function

    <Fact>
    Public Sub EachRecurrenceTypeFindsItsNextDate()
        ' Tuesday 15 December 2026.
        Dim Base As Date = #12/15/2026#
        ' With the same two day bits as the form test, the next ticked day after Tuesday the 15th
        ' is Friday the 18th.
        Assert.Equal(#12/18/2026#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.Daily, .WeekDays = 2 + 32}, Base))
        ' The 10th of December has already passed. A rule fixed to March waits until 10 March,
        ' while "any month" takes 10 January.
        Assert.Equal(#3/10/2027#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.NormalMonthly, .DayOfMonth = 10, .MonthNumber = 3}, Base))
        Assert.Equal(#1/10/2027#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.NormalMonthly, .DayOfMonth = 10, .MonthNumber = eMonthNumbers.Any}, Base))
        ' Every two months from 5 October gives 5 December, before the 15th, so the next is 5
        ' February.
        Assert.Equal(#2/5/2027#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.RecurringMonthly, .StartDate = #10/5/2026#, .Period = 2}, Base))
        ' Every two weeks from 1 December gives the 1st, 15th and 29th. Measured from the 16th,
        ' the next is the 29th.
        Assert.Equal(#12/29/2026#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.RecurringWeekly, .StartDate = #12/1/2026#, .Period = 2}, Base.AddDays(1)))
        ' Every ten days from 1 December gives the 1st, 11th and 21st, so after the 15th the next
        ' is the 21st.
        Assert.Equal(#12/21/2026#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.RecurringDaily, .StartDate = #12/1/2026#, .Period = 10}, Base))
        ' The second Monday of December is the 14th, already past, so January's.
        Assert.Equal(#1/11/2027#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.SpecialMonthly, .Daynumber = 2, .DayOfWeek = 2}, Base))
        ' Using Weekday numbering, 6 is Friday, and the last Friday of December 2026 is the 25th.
        ' With MonthNumber 3, the first Tuesday (3) of March 2027 is the 2nd.
        Assert.Equal(#12/25/2026#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.SpecialMonthly, .Daynumber = eDayCountNumbers.Last, .DayOfWeek = 6}, Base))
        Assert.Equal(#3/2/2027#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.SpecialMonthly, .Daynumber = 1, .DayOfWeek = 3, .MonthNumber = 3}, Base))
    End Sub

    <Fact>
    Public Sub DayAfterTheEndOfAMonthIsItsLastDay()
        ' Day 31 in November, which has 30 days, falls back to the 30th. Day 30 in February 2027
        ' becomes the 28th.
        Assert.Equal(#11/30/2026#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.NormalMonthly, .DayOfMonth = 31, .MonthNumber = eMonthNumbers.Any}, #11/15/2026#))
        Assert.Equal(#2/28/2027#, NextAfter(New clsEvent With {.RecurrenceType = eRecurrenceType.NormalMonthly, .DayOfMonth = 30, .MonthNumber = 2}, #12/15/2026#))
    End Sub

    <Fact>
    Public Sub LoadingClaimsSingleAndBlankOwnersAndSkipsRepeatedIDs()
        cSettings.LoadSettings(Path.Combine(NewFolder(), "Rmp.ini"))
        cSettings.sSet("Owner", "ann")
        Dim File As String = Path.Combine(NewFolder(), "Events.xml")
        ' Both "Single" and a blank owner are expected to become the current owner, "ann". ID 3
        ' appears twice.
        IO.File.WriteAllText(File, EventXml("1", "Mine", Today, "<Owner>Single</Owner>") & EventXml("2", "Blank", Today) &
                                   EventXml("3", "Bob's", Today, "<Owner>bob</Owner>") & EventXml("3", "Again", Today))
        Dim Store As New clsDbXml
        Store.LoadDB(File)
        ' The repeated ID 3 is skipped, so three records load, and the first "Bob's" entry is the
        ' one kept.
        Assert.Equal(3, Store.RecordCount())
        Assert.Equal("ann", Store.ReadEvent("1").Owner)
        Assert.Equal("ann", Store.ReadEvent("2").Owner)
        Assert.Equal("Bob's", Store.ReadEvent("3").Desc)
    End Sub
End Class
