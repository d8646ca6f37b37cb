Class clsDatabase
    Public dbDriver As DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    Public dbCON As Object
    Public intConnectionTimeout As Int32 = 30
    Public intQueryTimeout As Int32 = 300
    Public rsTable1 As DataTable
    Public rsTable2 As DataTable
    Public intNumrec As Long            'total records executed by the last query
    Public intNumrec2 As Long           'total records loaded in the DataTable (for local queries only)
    Public intCurrentRecord As Long = 0   'not used unless for internal database query
    Public Sub MoveNext()
        Me.intCurrentRecord = Me.intCurrentRecord + 1
    End Sub
    Public Sub MoveFirst()
        Me.intCurrentRecord = 0
    End Sub
    Public Sub MoveTo(ByVal intRecnum As Integer)
        Me.intCurrentRecord = intRecnum
    End Sub
    Public Function isEOF() As Boolean
        If (Me.intCurrentRecord + 1) > Me.intNumrec Then
            Return True
        End If
        Return False
    End Function
End Class
