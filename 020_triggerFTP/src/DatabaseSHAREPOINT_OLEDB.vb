' Wraps an OLE DB connection to list data behind a query-and-result interface. Open turns the
' backslash-separated List setting into an in-memory table of list names and IDs, then opens a
' connection built from Mode, Server and ConnectionTimeout. Query must follow Open:
' QueryInterpreter matches the words of the query against that table to pick the current list ID
' and rewrite the text, and Query then reconnects with that list and either runs a statement or
' fills a DataSet. Failures return False and leave text in ErrorMessage.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseSHAREPOINT_OLEDB

    ''' <summary>
    ''' Declared WithEvents, so each new connection assigned in Open or Query has its InfoMessage
    ''' raised to dbCon_InfoMessage.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    Private dbAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Filled only by the select branch of Query, so ReadDataset keeps returning the last select
    ''' result even after a later insert, update or delete.
    ''' </summary>
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Zero until set; this value becomes each command's CommandTimeout, where zero means no limit.
    ''' </summary>
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lServer As String
    Private lList As String
    Private lMode As String

    ''' <summary>
    ''' Rows of list name and list ID built by Open; QueryInterpreter searches it, so it stays
    ''' Nothing and parsing fails until Open has run.
    ''' </summary>
    Private lSchemaTable As DataTable
    Private lSchemaColumns As DataTable

    Private lInternalQuery As String
    ''' <summary>
    ''' Set by QueryInterpreter to the ID of the matched list; if no word matches, it keeps the
    ''' value from the previous query.
    ''' </summary>
    Private lCurrentListID As String

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Provider messages are logged only while the global switch gDatabaseShowInfoMessage is
        ' on.
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

    Public WriteOnly Property Server() As String
        Set(ByVal value As String)
            lServer = value
        End Set
    End Property

    Public WriteOnly Property List() As String
        Set(ByVal value As String)
            ' Trailing slashes are stripped, so "Tasks/ID//" is stored as "Tasks/ID".
            lList = Regex.Replace(value, "[/]+$", "")
        End Set
    End Property

    Public WriteOnly Property Mode() As String
        Set(ByVal value As String)
            lMode = value
        End Set
    End Property

    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return lSchemaTable
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return New DataTable
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return Me.dbCon
        End Get
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return Me.lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Sub BeginTransaction()
        ' Only records the message in ErrorMessage; no transaction is started or tracked, and the
        ' same holds for commit and rollback below.
        lErrorMessage = "NOT APPLICABLE"
    End Sub

    Public Sub CommitTransaction()
        lErrorMessage = "NOT APPLICABLE"
    End Sub

    Public Sub RollbackTransaction()
        lErrorMessage = "NOT APPLICABLE"
    End Sub

    Public Function Open() As Boolean
        Dim lStart As DateTime
        Dim lTimeDuration As TimeSpan

        Try

            ' Rebuilt on every Open, so entries from an earlier List value do not survive.
            lSchemaTable = New DataTable
            lSchemaTable.Columns.Add("URL")
            lSchemaTable.Columns.Add("LISTNAME")
            lSchemaTable.Columns.Add("LISTID")

            ' List holds backslash-separated "NAME/ID" entries. An entry without "/" throws on the
            ' index 1 lookup; the inner catch passes the error on, so Open fails.
            If lList <> "" Then
                Try
                    Dim lSPList() As String
                    Dim xlist As String
                    lSPList = lList.Split("\")
                    For Each xlist In lSPList
                        If xlist <> "" Then
                            Dim rrow As DataRow = lSchemaTable.NewRow
                            ' URL is left empty so that QueryInterpreter, which only matches rows
                            ' with an empty URL, considers every entry.
                            rrow("URL") = ""
                            rrow("LISTNAME") = xlist.Split("/")(0)
                            rrow("LISTID") = xlist.Split("/")(1)
                            lSchemaTable.Rows.Add(rrow)
                        End If
                    Next
                Catch ex As Exception
                    Throw
                End Try
            End If

            lSchemaColumns = New DataTable
            lSchemaColumns.Columns.Add("TABLENAME")
            lSchemaColumns.Columns.Add("COLUMNNAME")
            lSchemaColumns.Columns.Add("DATATYPE")

            lLastTimeDuration = 0
            lStart = Now
            ' Closing before reassignment keeps an earlier connection from staying open; on the
            ' first call there is nothing to close.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Unlike the connection string in Query, this one has no LIST entry.
            dbCon = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.14.0;WSS;" & _
                    "DATABASE=" & lMode & ";" & _
                    "Jet OLEDB:System database=" & lServer & ";" & _
                    "Persist Security Info=True;" & _
                    "User ID=YOUR_USER;" & _
                    "Password=YOUR_PASSWORD;" & _
                    "Connect Timeout=" & dbConnectTimeout.ToString() & _
                    ";" _
                    )
            dbCon.Open()

            lTimeDuration = Now.Subtract(lStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(lTimeDuration.TotalMilliseconds)

        Catch ex As Exception
            ' Any failure, including a List entry without a slash, ends here with isOpen False.
            lErrorMessage = "ERROR ON OPENING: " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function


    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim lStart As DateTime
        Dim lTimeDuration As TimeSpan

        Try

            ' Parsing sets lInternalQuery and lCurrentListID, which the connection string and
            ' commands below depend on.
            If QueryInterpreter(sqlQuery) = False Then Return False
            lLastTimeDuration = 0
            lStart = Now

            dbAdapter = New OleDbDataAdapter()

            If dbCon IsNot Nothing Then
                Try
                    ' Errors while closing the old connection are ignored so that the fresh
                    ' connection is still attempted.
                    Me.dbCon.Close()
                    dbCon.Dispose()
                Catch ex As Exception

                End Try
            End If
            ' The list ID picked by QueryInterpreter goes inside braces in the LIST entry, so each
            ' query reconnects to the list it names.
            dbCon = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.14.0;WSS;" & _
                    "DATABASE=" & lMode & ";" & _
                    "Jet OLEDB:System database=" & lServer & ";" & _
                    "LIST={" & lCurrentListID & "};" & _
                    "Persist Security Info=True;" & _
                    "User ID=YOUR_USER;" & _
                    "Password=YOUR_PASSWORD;" & _
                    "Connect Timeout=" & dbConnectTimeout.ToString() & _
                    ";" _
                    )

            dbCon.Open()

            ' The rewritten text counts as a statement when, after leading spaces, it begins with
            ' insert, update or delete followed by a space, dot or asterisk; "  UPDATE Tasks ..."
            ' runs through ExecuteNonQuery, anything else is filled into a DataSet.
            If Regex.IsMatch(lInternalQuery, "^[ ]*(insert|update|delete)[ .*]+", RegexOptions.IgnoreCase) = True Then

                lIsNonquery = True
                dbAdapter.UpdateCommand = New OleDbCommand(lInternalQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else

                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDbCommand(lInternalQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout

                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)

                ' When the fill yields no table, AffectedRecords keeps its earlier value.
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If

            End If

            ' ExecuteNonQuery gives -1 for statements that report no count; this turns it into 0.
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            lTimeDuration = Now.Subtract(lStart)
            ' Hours are included here as well.
            lLastTimeDuration = CInt(lTimeDuration.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "ERROR ON QUERY: " & ex.Message
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Rebuilds the query text: it splits on "{variable:" ignoring case, then each piece on single
    ''' spaces, and each word equal to a stored LISTNAME is replaced by "{variable:" and makes that
    ''' row's LISTID current, the last match winning. Every word is followed by a space and every
    ''' piece by a line break; with a list named Tasks, "SELECT * FROM Tasks" becomes "SELECT * FROM
    ''' {variable: " plus a line break.
    ''' </summary>
    Private Function QueryInterpreter(ByVal strQuery As String) As Boolean

        Dim retStr As String = ""
        Try
            Dim strKeyword As String
            For Each strKeyword In Split(strQuery, "{variable:", -1, CompareMethod.Text)
                Dim strVariable As String
                For Each strVariable In strKeyword.Split(" ")
                    Dim varAddFlag As Boolean = False
                    For Each r As DataRow In lSchemaTable.Rows
                        ' Both the word and the stored LISTNAME are upper-cased, so case does not
                        ' matter.
                        If r("URL") = "" AndAlso strVariable.ToUpper = CStr(r("LISTNAME")).ToUpper Then
                            lCurrentListID = r("LISTID")
                            retStr += "{variable:"
                            varAddFlag = True
                            Exit For
                        End If
                    Next
                    If varAddFlag = False Then
                        retStr += strVariable
                    End If
                    retStr += " "
                Next
                retStr += vbCrLf
            Next
            lInternalQuery = retStr
            Return True
        Catch ex As Exception
            lErrorMessage = "ERROR IN INTERNAL QUERY PARSING: " + ex.Message
            Return False
        End Try
    End Function


    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        ' XMLfile is never written; the call always fails with this message.
        lErrorMessage = "NOT AVAILABLE"
        Return False

    End Function

    Public Function ReadDataset() As DataSet
        ' Returns Nothing until a select has run.
        Return dbDataset
    End Function

    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        ' None of the arguments are read; the call only records the message and returns False.
        lErrorMessage = "NOT APPLICABLE"
        Return False

    End Function


End Class
