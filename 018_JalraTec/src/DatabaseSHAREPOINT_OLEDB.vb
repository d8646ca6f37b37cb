' Wraps an OLE DB connection to a SharePoint source whose provider, data source and list catalogue
' are set through the Mode, Server and List properties. Open turns List into a table of list names
' and IDs and opens a first connection. Query then rewrites list names in the SQL through
' QueryInterpreter and reopens the connection with the matched list ID. It either runs the
' statement as a non-query or fills a DataSet for ReadDataset. Failures are caught and reported
' through ErrorMessage and a False result. Open must run before Query, because QueryInterpreter
' reads the schema table that Open builds.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseSHAREPOINT_OLEDB
    ''' <summary>
    ''' Declared WithEvents so dbCon_InfoMessage stays attached each time Open or Query assigns a
    ''' new connection.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    Private dbAdapter As OleDbDataAdapter
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 5 * 60
    Private lOpen As Boolean = False
    Private lDataSource As String = ""
    Private lErrorMessage As String = ""
    Private lAffectedRecords As Integer = 0
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lServer As String = ""
    Private lList As String = ""
    Private lMode As String = ""
    Private lSchemaTable As DataTable
    Private lSchemaColumns As DataTable
    Private lInternalQuery As String = ""
    Private lCurrentListID As String = ""

    Public WriteOnly Property Server As String
        Set(value As String)
            lServer = value
        End Set
    End Property
    Public WriteOnly Property List As String
        Set(value As String)
            lList = System.Text.RegularExpressions.Regex.Replace(value, "^http(s)?://(.)+/", "")
        End Set
    End Property
    Public WriteOnly Property Mode As String
        Set(value As String)
            lMode = value
        End Set
    End Property
    Public ReadOnly Property LastDuration As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property
    Public ReadOnly Property AffectedRecords As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property
    Public ReadOnly Property ErrorMessage As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property
    Public ReadOnly Property SchemaTables As DataTable
        Get
            SchemaTables = lSchemaTable
        End Get
    End Property
    ''' <summary>
    ''' Each read yields a fresh DataTable with no columns or rows, whatever tableName is passed.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            SchemaColumns = New Data.DataTable
        End Get
    End Property
    Public ReadOnly Property Connection As OleDbConnection
        Get
            Connection = dbCon
        End Get
    End Property
    Public ReadOnly Property isOpen As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
    ''' <summary>
    ''' The transaction methods only set ErrorMessage and return nothing, so a caller can detect the
    ''' refusal only by reading ErrorMessage.
    ''' </summary>
    Public Sub BeginTransaction()
        lErrorMessage = "BeginTransaction is not supported for this DBMS type"
    End Sub
    Public Sub CommitTransaction()
        lErrorMessage = "CommitTransaction is not supported for this DBMS type"
    End Sub
    Public Sub RollbackTransaction()
        lErrorMessage = "RollbackTransaction is not supported for this DBMS type"
    End Sub
    Public Function Open() As Boolean
        Dim dRow As DataRow
        Dim newstring As String
        Try
            ' The schema table is rebuilt on every Open, so list entries from an earlier Open do
            ' not carry over.
            lSchemaTable = New Data.DataTable
            lSchemaTable.Columns.Add("ListPath")
            lSchemaTable.Columns.Add("ListName")
            lSchemaTable.Columns.Add("ListID")
            If lList <> "" Then
                Try
                    ' lList holds entries of the form Name/ID separated by backslashes. An entry
                    ' without "/" throws, and the catch passes the error on, so Open fails.
                    For Each newstring In lList.Split("\")
                        ' Empty entries from doubled or trailing backslashes are skipped.
                        If newstring <> "" Then
                            dRow = lSchemaTable.NewRow()
                            dRow("ListPath") = "/"
                            dRow("ListName") = newstring.Split("/")(0)
                            ' Parts after a second slash are ignored; "Tasks/abc/x" yields the ID
                            ' "abc".
                            dRow("ListID") = newstring.Split("/")(1)
                            lSchemaTable.Rows.Add(dRow)
                        End If
                    Next
                Catch e As Exception
                    Throw
                End Try
            End If
            ' Gets its three columns here but no rows are ever added to it.
            lSchemaColumns = New Data.DataTable
            lSchemaColumns.Columns.Add("ListColumnName")
            lSchemaColumns.Columns.Add("ListColumnType")
            lSchemaColumns.Columns.Add("ListColumnSize")
            lLastTimeDuration = 0
            Dim startTime As Date = Now
            If Not dbCon Is Nothing Then dbCon.Close()
            ' This connection carries no List key; Query adds one when it reconnects.
            dbCon = New OleDbConnection("Provider=" & lMode & ";Data Source=" & lServer & ";Connect Timeout=" & dbConnectTimeout.ToString & ";")
            dbCon.Open()
            Dim lTime As TimeSpan = Now.Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(lTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Open Error: " + ex.Message
            lOpen = False
            Return False
        End Try
        ' Reached only when no exception occurred above, so isOpen is True only after a successful
        ' connect.
        lOpen = True
        Open = True
    End Function
    ''' <summary>
    ''' Returns True only when the rewrite, the reconnect and the execution all succeed. A False
    ''' result leaves the reason in ErrorMessage, whether it came from QueryInterpreter or from the
    ''' catch below.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean


        Try
            If QueryInterpreter(sqlQuery) Then
                lLastTimeDuration = 0
                Dim startTime As Date = Now

                dbAdapter = New OleDb.OleDbDataAdapter
                ' The list ID is part of the connection string, so every query drops the old
                ' connection and opens a new one. Errors while closing are swallowed so they
                ' cannot stop the reconnect.
                If dbCon IsNot Nothing Then
                    Try
                        dbCon.Close()
                        dbCon.Dispose()
                    Catch e As Exception

                    End Try
                End If
                ' lCurrentListID comes from the last list name QueryInterpreter matched. If
                ' nothing matched, it keeps the value from an earlier query, or "" before any
                ' match.
                dbCon = New OleDbConnection("Provider=" & lMode & ";Data Source=" & lServer & ";" & "List=" & lCurrentListID & ";Connect Timeout=" & dbConnectTimeout.ToString & ";")
                dbCon.Open()
                ' A query that starts with one of these keywords, after optional brackets
                ' or spaces, runs through ExecuteNonQuery. Any other query is filled into
                ' dbDataset.
                If System.Text.RegularExpressions.Regex.IsMatch(lInternalQuery, "^([(\s+])*(insert|delete|update|create|alter|drop|truncate|rename)([(\s+])+", System.Text.RegularExpressions.RegexOptions.IgnoreCase) = True Then
                    lIsNonquery = True
                    ' The adapter only holds the command here; ExecuteNonQuery runs it directly
                    ' and no adapter update takes place.
                    dbAdapter.UpdateCommand = New OleDb.OleDbCommand(lInternalQuery, dbCon)
                    dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                    lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
                Else
                    lIsNonquery = False
                    dbAdapter.SelectCommand = New OleDb.OleDbCommand(lInternalQuery, dbCon)
                    dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                    ' Only this branch replaces dbDataset, so after a non-query ReadDataset still
                    ' returns the last SELECT result.
                    dbDataset = New DataSet
                    dbAdapter.Fill(dbDataset)
                    ' With no tables returned, lAffectedRecords keeps its previous value.
                    If dbDataset.Tables.Count > 0 Then
                        lAffectedRecords = dbDataset.Tables(0).Rows.Count
                    End If
                End If
                ' ExecuteNonQuery returns -1 for statements without a row count, and this clamps
                ' that to 0.
                If lAffectedRecords < 0 Then lAffectedRecords = 0
                Dim lTime As TimeSpan = Now.Subtract(startTime)
                lLastTimeDuration = CInt(lTime.TotalMilliseconds)
            Else
                Return False
            End If

        Catch ex As Exception
            ' Any values already set before the failure, such as lIsNonquery, are left as they
            ' were.
            lErrorMessage = "Query error: " + ex.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Every row Open creates has ListPath "/", so every list name takes part in the match. Only
    ''' single spaces separate tokens, so a name next to a tab or a newline is not recognised.
    ''' </summary>
    Private Function QueryInterpreter(ByVal strQuery As String) As Boolean
        Dim newString As String = ""
        Try

            ' Splits on commas, then on single spaces. A token that equals a ListName, ignoring
            ' case, becomes "//" and sets the list ID; the last match wins. Each token gets a
            ' trailing space and each segment a trailing comma, so "SELECT * FROM TASKS" with a
            ' TASKS row becomes "SELECT * FROM // ,".
            For Each doc As String In Split(strQuery, ",", -1, CompareMethod.Text)
                For Each el As String In doc.Split(" ")
                    Dim fFound As Boolean = False
                    For Each fRow As DataRow In lSchemaTable.Rows
                        ' With Option Strict Off, the Object field is compared to the string by
                        ' late binding.
                        If fRow("ListPath") = "/" Then
                            If el.ToUpper = CStr(fRow("ListName")).ToUpper Then
                                lCurrentListID = CStr(fRow("ListID"))
                                newString = newString & "/" & "/"
                                fFound = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not fFound Then newString = newString & el
                    newString = newString & " "
                Next
                newString = newString & ","
            Next

            ' Stored for Query to execute. Returns True whether or not any list name matched.
            lInternalQuery = newString
            Return True
        Catch ex As Exception
            lErrorMessage = "Got error in Query Interpeter: " & ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Always fails and sets ErrorMessage, without touching the file.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "XML streaming no longer supported. Please turn off connection option"
        Return False
    End Function
    Public Function ReadDataset() As DataSet
        ReadDataset = dbDataset
    End Function
    ''' <summary>
    ''' Always fails and sets ErrorMessage; none of the parameters is read.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "Stored procedures not supported for this DBMS type"
        Return False
    End Function
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Provider info messages are logged only while the global flag gDatabaseShowInfoMessage is
        ' set.
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
