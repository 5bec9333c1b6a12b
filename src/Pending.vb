' TEMPORARY: placeholders so the build runs while the sale and challan-to-sale forms are finished.
' The helper that writes the real members deletes this file.
Public Class rtoW
    Public Shared Function RupeesToWord1(ByVal s As String) As String
        Return ""
    End Function
End Class
