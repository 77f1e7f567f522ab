''' <summary>
''' Holds one module-wide settings file path string, starting out empty.
''' </summary>
Module RMPVar
    Public SettingsFile As String = ""

End Module
