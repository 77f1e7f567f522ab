' Keeps reminder events, works out each event's next due date for several kinds of recurrence, and
' reads and writes each event as a tagged text record. XMLToData fills the fields from a record,
' and DataToXML writes them back. CalcNextDueDate, CalcNextAfterDate and GetNextduedateAfter all
' go through the private CalcDueDate, which picks a rule from RecurrenceType and, for the special
' monthly kind, calls DayCountDate. The two smaller classes hold a Collection of events and a
' fixed table of category names kept in settings. LoadCategories must run before SeekLayerIndex,
' because SeekLayerIndex finds free slots by their default "Layer n" names.
Option Strict On
Option Explicit On

Imports System.Text
Imports LibSpacejockWin.Globals

''' <summary>
''' One reminder event. Its date fields hold whole days only, and the time of day is kept apart in
''' DueTime.
''' </summary>
Public Class clsEvent

    Const Modulename As String = "clsEvent"


    Public IDCode As String    'Time/Date of event creation
#Region "variables for saving"
#Region "defaults"
    ''' <summary>
    ''' Always midnight, because the DueDate setter strips the time part before storing.
    ''' </summary>
    Private mvarDueDate As Date
    Private mvarDueTime As Date
    Private mvarDesc As String
    Private mvarRecurring As Boolean
    Private mvarDaysWarning As Integer
    Private mvarMinutesWarning As Integer
    Private mvarRecurrenceType As eRecurrenceType
    Private mvarAlarmSet As Boolean
    ''' <summary>
    ''' Bit mask of the weekdays used by the Daily rule: bit 2^m stands for weekday m, with 1 for
    ''' Monday and 7 for Sunday, and bit 0 is not read. Monday plus Friday is 2 + 32 = 34.
    ''' </summary>
    Private mvarWeekDays As Integer
    Private mvarDayOfMonth As Integer
    Private mvarMonthNumber As Integer
    ''' <summary>
    ''' Which occurrence of DayOfWeek in the month the SpecialMonthly rule wants. Values below
    ''' eDayCountNumbers.Last count from the start of the month, and other values pick the last
    ''' occurrence.
    ''' </summary>
    Private mvarDayNumber As Integer
    ''' <summary>
    ''' Compared against Weekday with Sunday as the first day, so 1 is Sunday and 7 is Saturday.
    ''' </summary>
    Private mvarDayOfWeek As Integer
    Private mvarStartDate As Date
    ''' <summary>
    ''' Step size for the Recurring* rules. It counts months, weeks or days depending on
    ''' RecurrenceType.
    ''' </summary>
    Private mvarPeriod As Integer
    Private mvarDaysLeft As Integer
    Private mvarCategory As Integer
    Private mvarOwner As String
    Private mvarAlarmTime As Date
    Public ExecFile As Boolean
    Public AlarmSounded As Boolean
    Public Filename As String = ""
    Public WavFile As String = ""
    Public PlayWav As Boolean
    Public SharedCategoryName As String
    Public ShareWithSpecific As Boolean 'If TRUE then share with ShareNames()
    Public ShareNames As String 'List of names to share with when ShareWithSpecific is set

    Public MailSent As Boolean
    Public FromSharedDB As Boolean 'Event originated as a shared event e.g. PUBLIC

    Public LastsDays As Integer = 1 'lasts one day by default
    Public ExpiredEvent As Boolean
    Public Email As String 'Email (If set) to warn
    Public SharedEvent As Boolean
#End Region

    ''' <summary>
    ''' Example: ShareNames "Ann" &amp; vbCrLf &amp; "Bob" &amp; vbCrLf matches "bob" but not "Bo",
    ''' because the name must be followed by a CRLF. So the last name in the list also needs its
    ''' trailing CRLF.
    ''' </summary>
    Public Function NameInShared(NameToLookFor As String) As Boolean
        Dim retval As Boolean
        ' ShareNames is a list of CRLF-terminated names. A name matches only as a whole line, so
        ' the list is searched with a CRLF in front, and case is ignored.
        If InStr(1, vbCrLf & ShareNames, vbCrLf & NameToLookFor & vbCrLf, CompareMethod.Text) > 0 Then
            retval = True
        Else
            retval = False
        End If
        Return retval
    End Function

    Public Property AlarmTime() As Date
        Get
            AlarmTime = mvarAlarmTime
        End Get
        Set(ByVal Value As Date)
            mvarAlarmTime = Value
        End Set
    End Property

    Public Property Owner() As String
        Get
            Owner = mvarOwner
        End Get
        Set(ByVal Value As String)
            mvarOwner = Value
        End Set
    End Property

    Public Property Category() As Integer   'Primary category associated with this event
        Get
            Category = mvarCategory
        End Get
        Set(ByVal Value As Integer)
            mvarCategory = Value
        End Set
    End Property
    ''' <summary>
    ''' Worked out from today's date on each read, so it goes negative once the due date has passed.
    ''' Due on the 10th and read on the 7th gives 3.
    ''' </summary>
    Public ReadOnly Property DaysLeft() As Integer 'Number of days left to due date (0=Due today)
        Get
            DaysLeft = (mvarDueDate.Date - Now.Date).Days
        End Get
    End Property
    Public Property Period() As Integer
        Get
            Period = mvarPeriod
        End Get
        Set(ByVal Value As Integer)
            mvarPeriod = Value
        End Set
    End Property
    Public Property StartDate() As Date
        Get
            StartDate = mvarStartDate
        End Get
        Set(ByVal Value As Date)
            ' The time is dropped so that the recurrence loops compare whole days against the base
            ' date.
            mvarStartDate = Value.Date
        End Set
    End Property
    Public Property DayOfWeek() As Integer
        Get
            DayOfWeek = mvarDayOfWeek
        End Get
        Set(ByVal Value As Integer)
            mvarDayOfWeek = Value
        End Set
    End Property
    Public Property Daynumber() As Integer
        Get
            Daynumber = mvarDayNumber
        End Get
        Set(ByVal Value As Integer)
            mvarDayNumber = Value
        End Set
    End Property
    Public Property MonthNumber() As Integer
        Get
            MonthNumber = mvarMonthNumber
        End Get
        Set(ByVal Value As Integer)
            mvarMonthNumber = Value
        End Set
    End Property
    Public Property DayOfMonth() As Integer
        Get
            DayOfMonth = mvarDayOfMonth
        End Get
        Set(ByVal Value As Integer)
            mvarDayOfMonth = Value
        End Set
    End Property
    Public Property WeekDays() As Integer
        Get
            WeekDays = mvarWeekDays
        End Get
        Set(ByVal Value As Integer)
            mvarWeekDays = Value
        End Set
    End Property
    Public Property AlarmSet() As Boolean
        Get
            AlarmSet = mvarAlarmSet
        End Get
        Set(ByVal Value As Boolean)
            mvarAlarmSet = Value
        End Set
    End Property
    Public Property RecurrenceType() As eRecurrenceType
        Get
            RecurrenceType = mvarRecurrenceType
        End Get
        Set(ByVal Value As eRecurrenceType)
            mvarRecurrenceType = Value
        End Set
    End Property
    Public Property MinutesWarning() As Integer
        Get
            MinutesWarning = mvarMinutesWarning
        End Get
        Set(ByVal Value As Integer)
            mvarMinutesWarning = Value
        End Set
    End Property
    Public Property DaysWarning() As Integer
        Get
            DaysWarning = mvarDaysWarning
        End Get
        Set(ByVal Value As Integer)
            mvarDaysWarning = Value
        End Set
    End Property
    Public Property Recurring() As Boolean
        Get
            Recurring = mvarRecurring
        End Get
        Set(ByVal Value As Boolean)
            mvarRecurring = Value
        End Set
    End Property
    Public Property Desc() As String
        Get
            Desc = mvarDesc
        End Get
        Set(ByVal Value As String)
            mvarDesc = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns a copy of the description with its line breaks turned into spaces by cText; mvarDesc
    ''' itself is left unchanged.
    ''' </summary>
    Public Function DescSingleLine() As String
        DescSingleLine = cText.CRLFToSpaces(mvarDesc)
    End Function

    Public Property DueTime() As Date
        Get
            DueTime = mvarDueTime
        End Get
        Set(ByVal Value As Date)
            mvarDueTime = Value
        End Set
    End Property
    ''' <summary>
    ''' Both the getter and the setter cut the value to midnight, so any time part given here is
    ''' lost.
    ''' </summary>
    Public Property DueDate() As Date
        Get
            DueDate = mvarDueDate.Date
        End Get
        Set(ByVal Value As Date)
            mvarDueDate = Value.Date
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Moves DueDate to the first occurrence on or after today. If the calculation throws, the
    ''' error is logged and DueDate keeps its old value.
    ''' </summary>
    Public Sub CalcNextDueDate()    ' Calculates next due date for recurring events if required

        Try
            DueDate = CalcDueDate(Now.Date)

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub
    ''' <summary>
    ''' Same as CalcNextDueDate, but the search starts at BaseDate instead of today.
    ''' </summary>
    Public Sub CalcNextAfterDate(ByVal BaseDate As Date)    ' Calculates next due date for recurring events if required

        Try
            DueDate = CalcDueDate(BaseDate)

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the next occurrence without changing DueDate, although CalcDueDate still clears
    ''' MailSent. If the calculation fails, it returns BaseDate.
    ''' </summary>
    Public Function GetNextduedateAfter(ByVal BaseDate As Date) As Date
        Try
            GetNextduedateAfter = CalcDueDate(BaseDate)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
            GetNextduedateAfter = BaseDate
        End Try
    End Function
    ''' <summary>
    ''' Finds the first occurrence on or after the given date; the given date counts if it matches.
    ''' A RecurrenceType not handled below leaves WorkingDate at its default Date value, which is
    ''' then returned.
    ''' </summary>
    Private Function CalcDueDate(ByVal OnOrAfterThisDate As Date) As Date
        Dim WorkingDate As Date
        Dim FoundVal As Boolean
        Dim CandidateDate As Date

        Try
            ' Cleared on every calculation, so a newly found occurrence can be mailed again.
            MailSent = False
            With Me
                Select Case .RecurrenceType

                    ' With MonthNumber set to Any, the event falls in every month; otherwise it
                    ' falls once a year, in month MonthNumber.
                    Case eRecurrenceType.NormalMonthly '.Daynumber = -1

                        Dim workingMonth As Integer
                        Dim workingYear As Integer

                        workingMonth = .MonthNumber

                        workingYear = OnOrAfterThisDate.Year

                        If .MonthNumber = RMPLibrary.eMonthNumbers.Any Then


                            workingYear = OnOrAfterThisDate.Year
                            ' Start from the base date's own month, so that the current month is
                            ' tried first.
                            workingMonth = OnOrAfterThisDate.Month
                            Do

                                ' A DayOfMonth past the end of the month, for example 31 in
                                ' April, gives the last day of that month.
                                WorkingDate = New Date(workingYear, workingMonth, Math.Min(.DayOfMonth, Date.DaysInMonth(workingYear, workingMonth)))

                                ' Example: DayOfMonth 15 and base 20 March. 15 March is before the
                                ' base, so the loop moves on to 15 April.
                                If WorkingDate >= OnOrAfterThisDate Then Exit Do
                                'increment month
                                workingMonth += 1
                                ' Rolls December over into January of the next year.
                                If workingMonth = 13 Then
                                    workingMonth = 1
                                    workingYear += 1
                                End If

                            Loop
                        Else
                            ' Only the year moves, so MonthNumber must be 1 to 12 for New Date.
                            ' Example: month 2, day 30, base 1 March 2023 gives 28 Feb 2023, which
                            ' is too early, then 29 Feb 2024.
                            Do

                                WorkingDate = New Date(workingYear, workingMonth, Math.Min(.DayOfMonth, Date.DaysInMonth(workingYear, workingMonth)))
                                If WorkingDate >= OnOrAfterThisDate Then Exit Do
                                'increment year only
                                workingYear += 1

                            Loop

                        End If
                    ' Moves one day at a time until it reaches a weekday whose bit is set.
                    ' WeekDays must have at least one of bits 1 to 7 set for the loop to finish.
                    Case eRecurrenceType.Daily
                        'Find next date after this date that matches daysweek
                        WorkingDate = OnOrAfterThisDate
                        FoundVal = False
                        Do
                            Dim m As Integer
                            m = Weekday(WorkingDate, FirstDayOfWeek.Monday)                 'Set m as day of week 1(monday) to 7 (Sunday)

                            ' 2 ^ m gives a Double, so it is converted before masking. Wednesday
                            ' is m = 3, which tests bit value 8.
                            If (WeekDays And Convert.ToInt32(2 ^ m)) <> 0 Then  'm is an enabled day of the week
                                FoundVal = True
                            Else
                                WorkingDate = WorkingDate.AddDays(1)     'Try again with next day
                            End If

                        Loop Until FoundVal

                    ' Steps from StartDate by Period months until the date reaches the base date.
                    ' Period must be above zero or the date never moves. AddMonths keeps a short
                    ' month's clamped day, so 31 Jan, 28 Feb, 28 Mar follow one another.
                    Case eRecurrenceType.RecurringMonthly 'Daynumber = -2
                        WorkingDate = StartDate
                        Do While WorkingDate < OnOrAfterThisDate

                            WorkingDate = WorkingDate.AddMonths(Period)

                        Loop

                    ' Example: StartDate Monday the 1st, Period 2 and base the 10th. The 1st is
                    ' before the base, so the result is the 15th.
                    Case eRecurrenceType.RecurringWeekly 'Daynumber = -3
                        WorkingDate = StartDate
                        Do While WorkingDate < OnOrAfterThisDate

                            WorkingDate = WorkingDate.AddDays(Period * 7)

                        Loop

                    ' Same stepping in plain days. If StartDate is already on or after the base
                    ' date, StartDate itself is returned.
                    Case eRecurrenceType.RecurringDaily 'Daynumber = -4
                        WorkingDate = StartDate
                        Do While WorkingDate < OnOrAfterThisDate

                            WorkingDate = WorkingDate.AddDays(Period)

                        Loop

                    ' Looks for an "nth weekday of the month" date. DayCountDate always works from
                    ' the first of the candidate's month, so the candidate's day of month does not
                    ' matter.
                    Case eRecurrenceType.SpecialMonthly
                        'Special monthly date activity
                        ' MonthNumber is optional

                        CandidateDate = OnOrAfterThisDate

                        Do

                            CandidateDate = DayCountDate(CandidateDate)
                            'Have we passed date in this month
                            If MonthNumber = eMonthNumbers.Any Then
                                ' The occurrence in this month has already passed, so the search
                                ' moves to the first of the next month and tries again.
                                If CandidateDate < OnOrAfterThisDate Then
                                    'Next month
                                    CandidateDate = CandidateDate.AddMonths(+1)

                                    CandidateDate = New Date(CandidateDate.Year, CandidateDate.Month, 1)
                                    FoundVal = False
                                Else

                                    FoundVal = True
                                End If

                            Else
                                'Looking for specific month
                                If CandidateDate >= OnOrAfterThisDate And CandidateDate.Month = MonthNumber Then
                                    FoundVal = True
                                Else
                                    CandidateDate = CandidateDate.AddMonths(+1)    'Try this again but next month
                                End If

                            End If

                        Loop Until FoundVal

                        WorkingDate = CandidateDate

                End Select

            End With

            CalcDueDate = WorkingDate

        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
            ' The error is logged and then passed on, so each public wrapper chooses its own
            ' fallback.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Returns the Daynumber-th DayOfWeek in the month of the given date, or the last one in that
    ''' month. DayOfWeek must be 1 to 7, or the search for a match never ends normally. On error it
    ''' returns the first of the month.
    ''' </summary>
    Private Function DayCountDate(ByVal vStartingDate As Date) As Date
        Dim i As Integer
        Dim k As Integer
        Dim m As Integer
        Try
            With Me

                'if not first day of month then set it to
                If DateAndTime.Day(vStartingDate) <> 1 Then
                    ' Counting always begins on day 1 of the month.
                    vStartingDate = DateSerial(Year(vStartingDate), Month(vStartingDate), 1)
                End If


                ' Firstly find the first day of correct value in this month
                If .Daynumber < eDayCountNumbers.Last Then

                    m = Weekday(vStartingDate, FirstDayOfWeek.Sunday)                 'Set m as day of week 1(sunday) to 7 (Saturday)..Internal value is 1 (sunday) to 7 (Saturday)
                    k = 1
                    i = .Daynumber
                    ' Each pass moves forward to the next matching weekday. Setting m to 0 after a
                    ' match forces the next pass to step at least one day, since no weekday is 0.
                    ' A Daynumber of 0 or less returns the 1st.
                    Do While k <= i

                        ' Example: a month that starts on Wednesday (m = 4), with DayOfWeek 2
                        ' (Monday) and Daynumber 2. The first pass stops on Monday the 6th and the
                        ' second pass on Monday the 13th.
                        Do While m <> .DayOfWeek
                            vStartingDate = vStartingDate.AddDays(1)
                            m = Weekday(vStartingDate, FirstDayOfWeek.Sunday)

                        Loop

                        m = 0               'Daycode
                        k += 1

                    Loop
                    DayCountDate = vStartingDate
                Else

                    Dim CalDate As Date
                    'Counting from end of month
                    CalDate = DateSerial(Year(vStartingDate), (Month(vStartingDate)), 31)

                    'Find end date of this month
                    Do While Month(CalDate) <> Month(vStartingDate)
                        CalDate = CalDate.AddDays(-1)
                    Loop
                    ' Steps back from the month's last day to the last date that falls on
                    ' DayOfWeek.
                    Do While Weekday(CalDate, FirstDayOfWeek.Sunday) <> .DayOfWeek
                        CalDate = CalDate.AddDays(-1)
                    Loop

                    DayCountDate = CalDate
                End If


            End With
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
            DayCountDate = vStartingDate
        End Try
    End Function

    ''' <summary>
    ''' Fills every field from one event record. Any failing field is logged and skipped by Resume
    ''' Next, so the function still ends by returning True.
    ''' </summary>
    Public Function XMLToData(ByVal XMLRecord As String) As Boolean
        On Error GoTo L0

        With Me
            XMLToData = False
            .IDCode = cXML.ExtractString(XMLRecord, "<IDCode>", "</IDCode>")
            .AlarmSet = (cXML.ExtractBool(XMLRecord, "<AlarmSet>", "</AlarmSet>"))
            .AlarmTime = (cXML.ExtractDate(XMLRecord, "<AlarmTime>", "</AlarmTime>"))
            .Daynumber = (cXML.ExtractInt(XMLRecord, "<Daynumber>", "</Daynumber>"))
            .DayOfMonth = (cXML.ExtractInt(XMLRecord, "<DayOfMonth>", "</DayOfMonth>"))
            .DayOfWeek = (cXML.ExtractInt(XMLRecord, "<DayOfWeek>", "</DayOfWeek>"))
            .DaysWarning = (cXML.ExtractInt(XMLRecord, "<DaysWarning>", "</DaysWarning>"))
            .MailSent = (cXML.ExtractBool(XMLRecord, "<MailSent>", "</MailSent>"))
            .Desc = cXML.ExtractString(XMLRecord, "<Desc>", "</Desc>")
            ' Goes through the DueDate setter, so any stored time part is dropped.
            .DueDate = (cXML.ExtractDate(XMLRecord, "<DueDate>", "</DueDate>"))
            .DueTime = (cXML.ExtractTime(XMLRecord, "<DueTime>", "</DueTime>"))
            .Category = (cXML.ExtractInt(XMLRecord, "<Category>", "</Category>"))
            ' Uses the one-name forms of ExtractInt and EncloseInt. DataToXML writes this field
            ' the same way, so the two must stay matched.
            .LastsDays = cXML.ExtractInt(XMLRecord, "LastsDays")

            ' A Category of 0 falls back to the <Layer> element, which is read when no category
            ' value is found.
            If .Category = 0 Then .Category = cXML.ExtractInt(XMLRecord, "<Layer>", "</Layer>")  'checks for earlier version
            .Email = cXML.ExtractString(XMLRecord, "<Email>", "</Email>")
            .MinutesWarning = (cXML.ExtractInt(XMLRecord, "<MinutesWarning>", "</MinutesWarning>"))
            .MonthNumber = (cXML.ExtractInt(XMLRecord, "<MonthNumber>", "</MonthNumber>"))
            .Owner = (cXML.ExtractString(XMLRecord, "<Owner>", "</Owner>"))
            .Period = (cXML.ExtractInt(XMLRecord, "<Period>", "</Period>"))
            ' The stored integer is cast straight to the enum without a range check. A value that
            ' is not a member reaches CalcDueDate's Select Case and matches no branch.
            .RecurrenceType = CType(cXML.ExtractInt(XMLRecord, "<RecurrenceType>", "</RecurrenceType>"), eRecurrenceType)
            .Recurring = (cXML.ExtractBool(XMLRecord, "<Recurring>", "</Recurring>"))
            ' Goes through the StartDate setter, so only the date part is kept.
            .StartDate = (cXML.ExtractDate(XMLRecord, "<StartDate>", "</StartDate>"))
            .WeekDays = (cXML.ExtractInt(XMLRecord, "<WeekDays>", "</WeekDays>"))

            .SharedEvent = cXML.ExtractBool(XMLRecord, "<SharedEvent>", "</SharedEvent>")
            .SharedCategoryName = cXML.ExtractString(XMLRecord, "<SharedCategoryName>", "</SharedCategoryName>")

            .ExecFile = cXML.ExtractBool(XMLRecord, "<ExecFile>", "</ExecFile>")
            .Filename = cXML.ExtractString(XMLRecord, "<Filename>", "</Filename>")

            .ShareWithSpecific = cXML.ExtractBool(XMLRecord, "<ShareWithSpecific>", "</ShareWithSpecific>")
            .ShareNames = cXML.ExtractString(XMLRecord, "<ShareNames>", "</ShareNames>")

            .WavFile = cXML.ExtractString(XMLRecord, "<WavFile>", "</WavFile>")
            .PlayWav = cXML.ExtractBool(XMLRecord, "<PlayWav>", "</PlayWav>")
        End With
        XMLToData = True
        Exit Function
L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
    End Function
    ''' <summary>
    ''' Builds one event record wrapped in RMP2 and EVENT elements, one field per line, indented by
    ''' two tabs. Some fields go through cXML helpers and others are joined in raw. Errors are
    ''' logged and skipped, the same way as in XMLToData.
    ''' </summary>
    Public Function DataToXML() As String
        On Error GoTo L0

        Dim sb As New StringBuilder

        Dim tabs As String
        tabs = vbTab + vbTab
        sb.AppendLine("<RMP2>")
        sb.AppendLine(vbTab & "<EVENT>")
        With Me
            sb.AppendLine(tabs & cXML.EncloseString(.IDCode, "<IDCode>", "</IDCode>"))
            sb.AppendLine(tabs & cXML.EncloseBool(.AlarmSet, "<AlarmSet>", "</AlarmSet>"))
            sb.AppendLine(tabs & cXML.EncloseDate(.AlarmTime, "<AlarmTime>", "</AlarmTime>"))
            sb.AppendLine(tabs & "<DayNumber>" & .Daynumber & "</DayNumber>")

            sb.AppendLine(tabs & "<DayOfMonth>" & .DayOfMonth & "</DayOfMonth>")

            sb.AppendLine(tabs & "<DayOfWeek>" & .DayOfWeek & "</DayOfWeek>")

            sb.AppendLine(tabs & "<DaysWarning>" & .DaysWarning & "</DaysWarning>")

            sb.AppendLine(tabs & cXML.EncloseBool(.MailSent, "<MailSent>", "</MailSent>"))
            sb.AppendLine(tabs & cXML.EncloseString(.Desc, "<Desc>", "</Desc>"))
            sb.AppendLine(tabs & cXML.EncloseDate(.DueDate, "<DueDate>", "</DueDate>"))
            sb.AppendLine(tabs & cXML.EncloseDate(.DueTime, "<DueTime>", "</DueTime>"))
            sb.AppendLine(tabs & cXML.EncloseInt(LastsDays, "LastsDays"))

            sb.AppendLine(tabs & "<Category>" & .Category & "</Category>")
            sb.AppendLine(tabs & "<SharedCategoryName>" & .SharedCategoryName & "</SharedCategoryName>")

            sb.AppendLine(tabs & "<Email>" & .Email & "</Email>")
            sb.AppendLine(tabs & "<MinutesWarning>" & .MinutesWarning & "</MinutesWarning>")
            sb.AppendLine(tabs & "<MonthNumber>" & .MonthNumber & "</MonthNumber>")
            sb.AppendLine(tabs & "<Owner>" & .Owner & "</Owner>")
            sb.AppendLine(tabs & "<Period>" & .Period & "</Period>")
            ' Written as its integer value, which XMLToData casts back to the enum.
            sb.AppendLine(tabs & "<RecurrenceType>" & CInt(.RecurrenceType) & "</RecurrenceType>")
            sb.AppendLine(tabs & cXML.EncloseBool(.Recurring, "<Recurring>", "</Recurring>"))
            sb.AppendLine(tabs & cXML.EncloseDate(.StartDate, "<StartDate>", "</StartDate>"))
            sb.AppendLine(tabs & "<WeekDays>" & .WeekDays & "</WeekDays>")

            sb.AppendLine(tabs & cXML.EncloseBool(.SharedEvent, "<SharedEvent>", "</SharedEvent>"))
            sb.AppendLine(tabs & cXML.EncloseBool(.ExecFile, "<ExecFile>", "</ExecFile>"))

            sb.AppendLine(tabs & "<Filename>" & .Filename & "</Filename>")
            sb.AppendLine(tabs & "<WavFile>" & .WavFile & "</WavFile>")
            sb.AppendLine(tabs & cXML.EncloseBool(.PlayWav, "<PlayWav>", "</PlayWav>"))

            '*****Shared
            sb.AppendLine(tabs & cXML.EncloseBool(.ShareWithSpecific, "<ShareWithSpecific>", "</ShareWithSpecific>"))
            ' ShareNames is the one raw-joined field passed through cXML.HtmlEncode before it is
            ' written.
            sb.AppendLine(tabs & "<ShareNames>" & cXML.HtmlEncode(.ShareNames) & "</ShareNames>")

            sb.AppendLine(vbTab & "</EVENT>")


            sb.AppendLine("</RMP2>")

            DataToXML = sb.ToString

        End With

        Exit Function
L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next

    End Function

End Class


''' <summary>
''' Wraps a Collection of events. The field stays Nothing until a collection is assigned through
''' AllEvents.
''' </summary>
Class clsEvents

    Private mvarAllEvents As Collection
    Public Property AllEvents() As Collection

        Get
            AllEvents = mvarAllEvents
        End Get
        Set(ByVal vNewValue As Collection)
            mvarAllEvents = vNewValue
        End Set
    End Property

End Class
''' <summary>
''' Fixed table of category names, saved in settings under the keys Layer1, Layer2 and so on.
''' </summary>
Class clsCategories
    Const Modulename As String = "clsCategories"

    ''' <summary>
    ''' Raised after SaveCategories has written every name, so a listener can persist the settings.
    ''' </summary>
    Public Event SaveSettings()

    ''' <summary>
    ''' A VB array declared with bound cMaxLayers has cMaxLayers + 1 elements. The load and save
    ''' loops cover only elements 0 to cMaxLayers - 1.
    ''' </summary>
    Private mvarCat(RMPLibrary.Constants.cMaxLayers) As String
    ''' <summary>
    ''' The index is 1-based, so index n maps to element n - 1. Index 0 is treated as 1, and an
    ''' index at or above the array length is clamped to length - 1. A negative index is not
    ''' adjusted.
    ''' </summary>
    Default Public Property Item(Index As Integer) As String

        Get
            If Index = 0 Then
                Index = 1
            ElseIf Index >= mvarCat.Length Then
                Index = mvarCat.Length - 1
            End If
            Item = mvarCat(Index - 1)
        End Get
        Set(ByVal value As String)
            If Index = 0 Then
                Index = 1
            ElseIf Index >= mvarCat.Length Then
                Index = mvarCat.Length - 1
            End If
            mvarCat(Index - 1) = value
        End Set
    End Property
    ''' <summary>
    ''' Writes each name under the key "Layer" plus its 1-based number, then raises SaveSettings.
    ''' Errors are logged and the loop goes on.
    ''' </summary>
    Public Sub SaveCategories()

        On Error GoTo L0
        Dim i As Integer

        For i = 0 To RMPLibrary.Constants.cMaxLayers - 1
            cSettings.sSet("Layer" & i + 1, mvarCat(i))
        Next

        RaiseEvent SaveSettings()
        Exit Sub
L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
    End Sub
    Public Sub LoadCategories()
        On Error GoTo L0
        Dim i As Integer

        For i = 0 To RMPLibrary.Constants.cMaxLayers - 1
            ' A missing key gets the default "Layer n", with a space. SeekLayerIndex treats that
            ' default as a free slot.
            mvarCat(i) = cSettings.sGet("Layer" & i + 1, "Layer " & i + 1)
        Next
        Exit Sub
L0:
        cLog.AddAction(Err.Description, System.Reflection.MethodInfo.GetCurrentMethod)
        Resume Next
    End Sub
    ''' <summary>
    ''' Returns the 1-based number of the slot whose name matches under cText.StringsEqual. If none
    ''' matches, it takes the highest-numbered slot that still holds its default name and returns
    ''' that number. It returns -1 if every slot is in use.
    ''' </summary>
    Public Function SeekLayerIndex(Layername As String) As Integer
        Dim retval As Integer
        retval = -1
        Dim i As Integer
        For i = 0 To RMPLibrary.Constants.cMaxLayers - 1
            If cText.StringsEqual(mvarCat(i), Layername) Then
                retval = i + 1
                Exit For
            End If
        Next
        If retval = -1 Then

            'Still not found so replace an unused
            For i = RMPLibrary.Constants.cMaxLayers - 1 To 0 Step -1
                If mvarCat(i) = "Layer " & i + 1 Then
                    mvarCat(i) = Layername
                    retval = i + 1
                    ' Saved at once, so the claimed slot still exists after a reload.
                    SaveCategories()
                    Exit For
                End If
            Next
        End If
        Return retval
    End Function
End Class
