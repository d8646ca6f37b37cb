' Stand-in for the product's numbered language table, read as gLangRes.Strings(n). The product hides
' these texts behind numbers; this stand-in decodes nothing and holds no table: each look-up returns
' its key as text.
Public Class LanguageStrings

    Public ReadOnly Property Strings(ByVal key As Integer) As String
        Get
            Return CStr(key)
        End Get
    End Property

End Class
