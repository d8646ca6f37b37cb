Imports www.serviciipeweb.ro.iafblog

Friend Class clsDatabase
    Public dbDriver As DatabaseDriver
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
        ' No bounds check here; callers must test isEOF before reading the current record.
        intCurrentRecord = intCurrentRecord + 1
    End Sub

    Public Sub MoveFirst()
        intCurrentRecord = 0
    End Sub

    ''' <summary>
    ''' Move to specified record number. Record number index starts at 0.
    ''' </summary>
    ''' <param name="intRecnum"></param>
    ''' <remarks></remarks>
    Public Sub MoveTo(intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub

    ''' <summary>
    ''' Record index is 0-based and intNumrec is a count, so EOF means index &gt;= count. With 3
    ''' records, index 3 is EOF, and an empty table is EOF at once.
    ''' </summary>
    Public Function isEOF() As Boolean

        ' If the current record pointer is past num records, we're at the end
        If intCurrentRecord + 1 > intNumrec Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Close a database connection.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Close()

        ' close database connection
        Try
            ' if connection exists, close it
            If Not dbCON Is Nothing Then
                ' State is late-bound, and ConnectionState.Closed is 0, so only a connection that
                ' is not closed gets closed.
                If dbCON.State Then
                    dbCON.Close()
                End If
            End If

            ' clear ref to connection
            dbCON = Nothing

            ' clear ado objects
            If Not rsTable1 Is Nothing Then
                rsTable1.Clear()
                rsTable1.Dispose()
            End If

        Catch ex As Exception
            ' Errors are logged and never rethrown, so Close does not throw to its caller.
            LogMessage("Error closing database connection: " & ex.Message, LogMessageEnum.eSystemError, True)
        End Try

    End Sub
End Class
