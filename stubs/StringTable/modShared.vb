' Stand-in for the product's hidden-string look-up modShared.esmi, which no part holds. It decodes
' nothing and holds no table: each look-up returns its key as text.
Public Module modShared

    Public Function esmi(ByVal key As String) As String
        Return key
    End Function

End Module
