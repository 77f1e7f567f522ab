' Runs startup for the events component and holds the state the rest of it shares. StartComp
' records the data path and settings file, then calls RunMain. RunMain makes sure an owner setting
' exists, stores the data path and loads categories. It then builds the event, expired and shared
' database objects and fills them through LoadEverything. Finally it zips the data into an
' Autobackups folder. modRMPSubs works on the same module fields, so RunMain must finish before
' any of them are used.
Imports LibSpacejockWin
Imports LibSpacejockWin.Globals
Imports CYVABEX.RMPLibrary.modRMP2Constants
Module modRMP

#Region "Module Level Declarations"

    Private Const Modulename As String = "modRMP"
    Public Initialised As Boolean
    ''' <summary>
    ''' Set by StartComp before RunMain runs. It is the fallback when the Datapath or SharedDatapath
    ''' settings are absent, and the parent folder of Autobackups.
    ''' </summary>
    Public DataPath As String = ""
    Public RegName As String = "", RegSerial As String = ""
    Public Registered As Boolean = False

    Public Categories As New clsCategories
    ''' <summary>
    ''' These are created only in RunMain, and only when an owner setting exists, so they are
    ''' Nothing until then. modRMPSubs reads and writes all three.
    ''' </summary>
    Public DBEvents As clsDbXml
    Public DBShared As clsDbXml
    Public DBExpired As clsDbXml

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Order matters here: the path and settings file must be set before RunMain, which stores
    ''' DataPath in the settings and reads settings back.
    ''' </summary>
    Public Sub StartComp(RuntimePath As String, WithSplash As Boolean, strSettingsFile As String)
        DataPath = RuntimePath
        RMPVar.SettingsFile = strSettingsFile
        RunMain(WithSplash)
    End Sub

    ''' <summary>
    ''' This only replaces the file name; paths and databases that are already loaded are not
    ''' rebuilt.
    ''' </summary>
    Public Sub OverrideSettingsFile(strNewSettingsFile As String)
        RMPVar.SettingsFile = strNewSettingsFile
    End Sub

    Private Sub RunMain(WithSplash As Boolean)
        ' Any error is logged and execution resumes at the next statement, so one failed step does
        ' not stop the rest of startup.
        On Error GoTo SubError

        Dim Splash As New frmSplash(My.Resources.RMP3_Splash)
        cLog.AddAction("RMP3 component startup")

        If WithSplash Then
            If Not cSettings.sGet("SilentStart", False) Then
                Splash.Show()
                cDelay.DoEvents()
            End If

            Splash.lblStatus.Text = "Initialising"
            cDelay.DoEvents()
        End If

        cLog.AddAction("Loading category names")

        ' A missing owner becomes "Single". Both branches store DataPath and mark the module
        ' initialised.
        If cSettings.sGet("Owner", "Not Set") = "Not Set" Then
            cLog.AddAction("Forcing single user mode")
            cSettings.sSet("Owner", "Single")
            cSettings.sSet("DataPath", DataPath)
            Initialised = True
        Else
            cLog.AddAction("Not forcing single user mode")
            cSettings.sSet("DataPath", DataPath)
            Initialised = True
        End If

        Categories.LoadCategories()

        ' The shared file name comes from the owner, so owner "Single" gives "Shared_Single.xml".
        ' File paths use the Datapath setting and fall back to DataPath, so "data" gives
        ' "data\Events.xml".
        If cSettings.sGet("Owner", "Not Set") <> "Not Set" Then
            SharedFileNoPath = "Shared_" & cSettings.sGet("Owner", "Single") & ".xml"
            cLog.AddAction("Shared DB file: " & SharedFileNoPath)

            DBFilename = System.IO.Path.Combine(cSettings.sGet("Datapath", DataPath), "Events.xml")
            ExpiredFilename = System.IO.Path.Combine(cSettings.sGet("Datapath", DataPath), "Expired.xml")
            cLog.AddAction("DB file: " & DBFilename)
            cLog.AddAction("Expired DB file: " & ExpiredFilename)

            ' The databases must exist before LoadEverything, which dereferences all three of
            ' them.
            DBEvents = New clsDbXml
            DBShared = New clsDbXml
            DBExpired = New clsDbXml

            LoadEverything(Splash, WithSplash)

            ' The backup runs after loading. A False result is simply not logged.
            Dim strAutoPath As String = IO.Path.Combine(DataPath, "Autobackups")
            Dim blnBackupSuccess As Boolean = BackupDataToZip(strAutoPath, "Autobackup")
            If blnBackupSuccess Then
                cLog.AddAction("Data automatically zipped to Autobackups folder in " & DataPath)
            End If
        End If

        If WithSplash Then
            Splash.Hide()
            cDelay.DoEvents()
        End If

        Exit Sub


SubError:
        cLog.AddAction(Err.Description, Reflection.MethodBase.GetCurrentMethod)
        Resume Next

    End Sub

    ''' <summary>
    ''' Loads local events, then expired events, then shared events, but the shared ones only when
    ''' the Networked setting is on. Otherwise DBShared stays empty. Splash is touched only when
    ''' WithSplash is True.
    ''' </summary>
    Public Sub LoadEverything(ByRef Splash As frmSplash, WithSplash As Boolean)
        If WithSplash Then
            Splash.lblStatus.Text = "Loading local events"
            cDelay.DoEvents()
        End If
        ' Each database gets its role flag before its load call.
        DBEvents.IsEventsDB = True
        DBEvents.LoadDB(DBFilename, False, False)
        cLog.AddAction("Local events loaded")

        If WithSplash Then
            Splash.lblStatus.Text = "Loading expired events"
            cDelay.DoEvents()
        End If
        DBExpired.IsExpiredDB = True
        DBExpired.LoadDB(ExpiredFilename, False, False)
        cLog.AddAction("Expired events loaded")

        If cSettings.sGet("Networked", False) Then
            If WithSplash Then
                Splash.lblStatus.Text = "Loading shared events"
                cDelay.DoEvents()
            End If
            DBShared.IsSharedDB = True
            ' Shared events are loaded through RMPShared.ini in the SharedDatapath folder, or in
            ' DataPath if that setting is unset, rather than from one XML file.
            DBShared.LoadMultiple(System.IO.Path.Combine(cSettings.sGet("SharedDatapath", DataPath), "RMPShared.ini"))
            cLog.AddAction("Shared events loaded")
        End If

    End Sub


    Public Sub EndProgram()

    End Sub

#End Region


End Module

#Region "Public Declarations"

    Public Enum eRecurrenceType
        Daily = 0
        NormalMonthly = 1
        RecurringMonthly = 2
        RecurringWeekly = 3
        SpecialMonthly = 4
        RecurringDaily = 5
    End Enum

    ''' <summary>
    ''' Which occurrence of a weekday in the month; frmEvent stores the list index + 1.
    ''' </summary>
    Public Enum eDayCountNumbers
        First = 1
        Second = 2
        Third = 3
        Fourth = 4
        Last = 5
    End Enum

    ''' <summary>
    ''' Any means every month.
    ''' </summary>
    Public Enum eMonthNumbers
        Any = 0
        January = 1
        February = 2
        March = 3
        April = 4
        May = 5
        June = 6
        July = 7
        August = 8
        September = 9
        October = 10
        November = 11
        December = 12
    End Enum

    Public Module Constants
        Public Const cMaxLayers As Integer = 20
    End Module

#End Region
