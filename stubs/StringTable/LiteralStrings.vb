' Stand-in for the product's other obfuscated string table (class LiteralStrings.Lookup, used by 006).
' It decodes nothing and holds no table: each look-up returns its key as text.
Namespace LiteralStrings

    Public Class Lookup

        Public Shared Function eacsfnmlb(ByVal key As Integer) As String
            Return CStr(key)
        End Function

    End Class

End Namespace
