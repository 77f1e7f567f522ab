Public Module modRMP2Constants
    Const Modulename As String = "modRMP2Constants"
    Public Const MainWindowTitle As String = "Remind Me Please 2 - Bluefield Apps"

    Public Const rmpFileNotFoundError As Integer = 13000
    Public Const rmpObjectNotCreatedError As Integer = 13001
    Public Const rmpDatabaseNameNotSet As Integer = 13002
    Public Const rmpRecordNotFoundError As Integer = 23002

    Public Const RevisionLetter As String = ""

    Public Const NOT_FOUND As Integer = -1

    Public Const OPTIONS_FILE As String = "Rmp.ini" 'File for setting and applying ini variables
    Public Const EVENT_FILE As String = "Events.dat" '  Name of event file
    Public Const EXPIRED_FILE As String = "Expired.dat" ' name of Expired events file
    
    Public Const EVENT_FILE_XML As String = "Events.xml" '  Name of event file
    Public Const EXPIRED_FILE_XML As String = "Expired.xml" ' name of Expired events file

    Public DBFilename As String
    Public ExpiredFilename As String
    Public SharedFileNoPath As String

    Public RunningAsExe As Boolean = False

    Public Const rmpOwnerString As String = "Owner" ' Ini file location of owners string
    ''' <summary>
    ''' Settings key that DefaultWavFile reads and rewrites; renaming it loses the stored sound
    ''' choice.
    ''' </summary>
    Public Const rmpWavFile As String = "WavFile"

    Public Const rmpNetworked As String = "Networked"
    Public Const rmpNoSounds As String = "NoSounds"

    Public Const rmpNotSet As String = "Not Set"
    
    ''' <summary>
    ''' Categories run 1 to 20 inclusive; 0 is reserved to mean all categories, so it must stay
    ''' outside this range.
    ''' </summary>
    Public Const FirstCat As Integer = 1
    Public Const LastCat As Integer = 20
    Public Const rmpAllCategories As Integer = 0 ' Zero means all categories

End Module
