' Stand-in for the product's numbered text look-up ts(n) of the FTP commands, which no part holds.
' It decodes nothing and holds no table: each look-up returns its key as text.
Public Module TextTable

    Public Function ts(ByVal key As Integer) As String
        Return CStr(key)
    End Function

End Module
