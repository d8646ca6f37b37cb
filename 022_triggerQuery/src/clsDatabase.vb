' Keeps one database connection held as a plain Object, a result table and a record cursor that
' callers reset with MoveFirst or MoveTo, advance with MoveNext and test with isEOF, then release
' with Close.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports www.serviciipeweb.ro.iafblog

Friend Class clsDatabase
    Public dbDriver As modDatabaseObjects.DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    Public dbCON  As Object

    Public intConnectionTimeout As Integer
    Public intQueryTimeout As Integer
    Public rsTable1 As DataTable
    Public intNumrec As Long
    Public intNumrec2 As Long
    Public intCurrentRecord As Long
    ' Trecerea la urmatoarea inregistrare
    Public Sub MoveNext()
        intCurrentRecord += 1
    End Sub
    ' Trecerea la prima inregistrare
    Public Sub MoveFirst()
        intCurrentRecord = 0
    End Sub
    ' Trecerea la o inregistrare specifacta
    Public Sub MoveTo(intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub
    Public Function isEOF() As Boolean
        ' The cursor is zero-based and intNumrec is a count, so with 3 records positions 0 to 2
        ' are inside and position 3 gives 3 + 1 > 3, end of file.
        If intCurrentRecord + 1 > intNumrec Then
            Return True
        Else
            Return False
        End If
    End Function
    ' Exportul datasetului
    ' Inchiderea conexiunii
    Public Sub Close()
        Try
            If Not dbCON Is Nothing Then
                'Close the connection
                If dbCON.State Then
                    dbCON.Close()
                End If
            End If

            ' Clean up for good measure
            dbCON = Nothing

            If rsTable1 IsNot Nothing Then
                rsTable1.Clear()
                rsTable1.Dispose()
            End If
        Catch ex As Exception
            ' Errors are logged here rather than raised to the caller.
            LogMessage("Exceptie: " + ex.Message, LogMessageEnum.eSystemError, True)
        End Try
    End Sub
End Class
