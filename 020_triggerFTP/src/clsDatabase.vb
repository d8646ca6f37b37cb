' Keeps one connection object and one result table, with a zero-based cursor that callers move
' through rows by index, bounded by the row count in intNumrec.
Imports System.Data
Imports System.Data.Odbc
Imports Oracle.DataAccess.Client

Class clsDatabase
    Public dbDriver As DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    ''' <summary>
    ''' Typed as Object, so State and Close below are resolved at run time.
    ''' </summary>
    Public dbCON As Object
    Public intConnectionTimeout As Integer
    Public intQueryTimeout As Integer

    Public rsTable1 As DataTable

    Public intNumrec As Long
    Public intNumrec2 As Long

    Public intCurrentRecord As Long

    Sub MoveNext()
        intCurrentRecord = intCurrentRecord + 1
    End Sub

    Sub MoveFirst()
        intCurrentRecord = 0
    End Sub

    Sub MoveTo(ByVal intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub

    Function isEOF() As Boolean
        ' With intNumrec = 3, index 2 is the last row and index 3 gives (3 + 1) > 3, so EOF.
        If (intCurrentRecord + 1) > intNumrec Then
            Return True
        End If

        Return False
    End Function

    Sub Close()
        Try
            If (dbCON IsNot Nothing) Then
                ' A state of Closed (zero) reads as False.
                If dbCON.State Then
                    dbCON.Close()
                End If
            End If

            dbCON = Nothing

            If (rsTable1 Is Nothing) = False Then
                rsTable1.Clear()
                rsTable1.Dispose()
            End If
        Catch ex As Exception
            ' Errors are logged, not rethrown.
            LogMessage("clsDatabase::Close ->" & ex.Message, LogMessageEnum.eSystemError, True)
        End Try
    End Sub
End Class
