Module modLocals
    
    Public ReadOnly Property XMLHeader() As String
        Get
            ' An attempt to use the system default encoding
            Dim Charset As String = System.Text.Encoding.Default.BodyName
            ' BodyName is the charset label, e.g. "utf-8" on a UTF-8 system.
            XMLHeader = "<?xml version=""1.0"" encoding=""" & Charset & """?>"
        End Get
    End Property
    
End Module
