' Stand-in for the product's numbered language look-up modLanguage.GetLang, which no part holds. It decodes
' nothing and holds no table: each look-up returns its key as text.
Public Module modLanguage

    Public Function GetLang(ByVal id As Integer) As String
        Return CStr(id)
    End Function

End Module
