Partial Friend Class DatabaseODBCxml

    ' Called first by the constructor: the class starts with no error text.
    Private Sub ClearErrorMessage()
        lErrorMessage = ""
    End Sub

End Class
