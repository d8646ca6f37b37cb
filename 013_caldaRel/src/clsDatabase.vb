''' <summary>
''' Holds the settings of a named database preset, plus a database entry that keeps the opened
''' connection object, two result tables and a zero-based record cursor. MoveFirst, MoveNext and
''' MoveTo set that cursor, and isEOF tests it against intNumrec.
''' </summary>
Friend Class clsDBpreset

    Public dbName As String
    Public dbDescription As String
    Public dbDriver As DatabaseDriver
    Public dbServer As String
    Public dbMDB As String
    Public dbDSN As String
    Public dbUID As String
    Public dbPWD As String
    Public dbDB As String
    Public dbConnectionTimeout As Integer
    Public dbQueryTimeout As Integer
    Public dbType As String

    Public dbUseLogonIdentity As Boolean
    Public dbPersistSecurityInfo As Boolean
    Public dbTrustedConnection As Boolean
End Class

Friend Class clsDatabase

    Public dbDriver As DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    Public dbCON As Object
    Public intConnectionTimeout As Integer
    Public intQueryTimeout As Integer

    Public rsTable1 As DataTable
    Public rsTable2 As DataTable
    Public intNumrec As Long
    Public intNumrec2 As Long
    Public intCurrentRecord As Long

    Public Sub MoveNext()
        intCurrentRecord = intCurrentRecord + 1
    End Sub
    Public Sub MoveFirst()
        intCurrentRecord = 0
    End Sub
    Public Sub MoveTo(ByVal intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub
    ''' <summary>
    ''' The cursor is zero-based. With intNumrec = 3, record 2 gives 3 &gt; 3, which is not EOF, and
    ''' record 3 gives EOF; with intNumrec = 0 it is EOF at once.
    ''' </summary>
    Public Function isEOF() As Boolean
        If intCurrentRecord + 1 > intNumrec Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
