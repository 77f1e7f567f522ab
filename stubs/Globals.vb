' Stand-in for the outside LibSpacejock library's global objects. Every caller reaches them
' through LibSpacejockWin.Globals; LibSpacejock.Globals holds none, so no name is ambiguous where a
' file imports both.
Namespace LibSpacejockWin.Globals
    Public Module modGlobals
        Public cLog As New LibSpacejock.clsLog
        Public cSettings As New LibSpacejock.clsSettings
        Public cSettingsW As New clsSettingsW
        Public cFile As New LibSpacejock.SJFile.clsFile
        Public cDelay As New LibSpacejock.clsDelay
        Public cText As New LibSpacejock.clsText
        Public cXML As New LibSpacejock.clsXML
        Public cDateSubs As New LibSpacejock.clsDateSubs
        Public cFileSel As New clsFileSel
        Public cSpecialFolders As New LibSpacejock.clsSpecialFolders
        Public cDecrypt As New LibSpacejock.clsDecrypt
        Public cGetDate As New clsGetDate
        Public cFormFont As New clsFormFont
        Public cUIFont As New clsUIFont
        Public cWWW As New clsWWW
    End Module
End Namespace

Namespace LibSpacejock.Globals
    Public Module modGlobals
    End Module
End Namespace
