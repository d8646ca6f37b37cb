' Stand-in for the product's obfuscated string table (namespace esmiSECghiXXOHjvrI, class eNQ3Jf6G6vENo1KFlF).
' The product hides its texts behind numbered look-ups; this stand-in decodes nothing and holds no table:
' each look-up returns its key as text.
Namespace esmiSECghiXXOHjvrI

    Public Class eNQ3Jf6G6vENo1KFlF

        Public Shared Function eacsfnmlb(ByVal key As Integer) As String
            Return CStr(key)
        End Function

        Public Shared Function e43h13kh9(ByVal key As Integer) As String
            Return CStr(key)
        End Function

    End Class

End Namespace
