Partial Public Class frmXMLconfiguration

    ' The tables of the external database, from its schema; none while it is not open.
    Private Sub LoadTables()
        lstTables.Items.Clear()
        Try
            For Each row As DataRow In xmlExternal.SchemaTables.Rows
                lstTables.Items.Add(row("TABLE_NAME").ToString())
            Next
        Catch ex As Exception
        End Try
    End Sub

    ' The columns of one table of the external database.
    Private Sub LoadFields(ByVal strTable As String)
        lstColumns.Items.Clear()
        Try
            For Each row As DataRow In xmlExternal.SchemaColumns(New String() {Nothing, Nothing, strTable, Nothing}).Rows
                lstColumns.Items.Add(row("COLUMN_NAME").ToString())
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
