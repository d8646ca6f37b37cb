Partial Friend Class DatabaseODBCxml

    ' Called first by the constructor: the class starts with no error text.
    Private Sub appendErrore()
        lErrorMessage = ""
    End Sub

End Class
