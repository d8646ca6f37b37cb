' Keeps one database connection and a result table, and walks the table's rows through a
' zero-based index that callers advance by hand and test against a stored record count; closing
' ends the connection and releases the table.
Imports Oracle.DataAccess.Client
Imports MySql.Data.MySqlClient

Class clsDatabase

    Public dbDriver As modDatabaseObjects.DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    Public dbCON As Object
    Public intConnectionTimeout As Integer
    Public intQueryTimeout As Integer
    Public rsTable1 As DataTable

    Public intNumrec As Long
    Public intNumrec2 As Long
    Public intCurrentRecord As Long
    Public Sub MoveNext()
        intCurrentRecord += 1
    End Sub

    Public Sub MoveFirst()
        intCurrentRecord = 0
    End Sub

    Public Sub MoveTo(intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub

    Public Function isEOF() As Boolean

        ' The index is zero-based, so with intNumrec = 3 the last row is 2; at index 3, 3 + 1 > 3
        ' gives True.
        If intCurrentRecord + 1 > intNumrec Then
            Return True
        End If
        Return False

    End Function

    Public Sub Close()
        Try
            If Not dbCON Is Nothing Then
                ' Any nonzero connection state counts as open; State and close are resolved at run
                ' time because dbCON is typed Object.
                If CBool(dbCON.State) Then
                    dbCON.close()
                End If
            End If
            dbCON = Nothing
            If rsTable1 IsNot Nothing Then
                rsTable1.Clear()
                rsTable1.Dispose()
            End If
        Catch ex As Exception
            LogMessage("Database: Close: " & ex.Message, LogMessageEnum.eSystemError, True)
        End Try
    End Sub


End Class
