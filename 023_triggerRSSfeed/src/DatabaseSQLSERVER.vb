' Wraps one SQL Server connection whose settings come from write-only properties, then Open builds
' a connection string from them and replaces any earlier connection. Query, RunStoredProcedure and
' XMLoutput run commands on that connection and record their outcome in shared fields: error text,
' affected count, non-query flag and elapsed milliseconds. Errors are caught and turned into a
' False return with lErrorMessage set, so callers must check the Boolean and then read
' ErrorMessage. The expected order is to set properties, call Open, optionally call
' BeginTransaction, run commands, then commit or roll back. The two table checks read column
' metadata and rebuild a table when expected columns are missing.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.IO

<Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseSQLSERVER
    ''' <summary>
    ''' Declared WithEvents so dbCon_InfoMessage receives server info messages; when Open assigns a
    ''' new SqlConnection, VB moves the handler to the new instance.
    ''' </summary>
    Private WithEvents dbCon As SqlConnection

    ''' <summary>
    ''' Set only by BeginTransaction. Query attaches it to every command it builds, while
    ''' RunStoredProcedure attaches it only while lTransaction is True.
    ''' </summary>
    Private dbTrans As SqlTransaction
    ''' <summary>
    ''' Recreated on each Query call; XMLoutput reruns the SelectCommand left here by the last
    ''' SELECT or WITH query.
    ''' </summary>
    Private dbAdapter As SqlDataAdapter
    ''' <summary>
    ''' Holds the result of the last SELECT or WITH query. Non-queries do not replace it, so
    ''' ReadDataset returns the last filled set even after later non-queries.
    ''' </summary>
    Private dbDataset As DataSet

    ''' <summary>
    ''' Both timeouts are in seconds and stay 0 if never set; for a command's CommandTimeout, 0
    ''' means no time limit.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private dbUseLogonIdentity As Boolean
    Private dbPersistSecurityInfo As Boolean

    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String

    ''' <summary>
    ''' Only written on failure and never cleared on success, so it can hold a message from an
    ''' earlier call.
    ''' </summary>
    Private lErrorMessage As String
    ''' <summary>
    ''' Row count of the first filled table, or the rows affected by a non-query, clamped to at
    ''' least 0.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds for the last Open, Query or RunStoredProcedure; reset to 0 at the start, so a
    ''' failed call reports 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' Controls whether RunStoredProcedure enlists its command in dbTrans; Open, Commit and
    ''' Rollback all clear it.
    ''' </summary>
    Private lTransaction As Boolean
    Public ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property
#Region "Database Structure Information"
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' GetSchema needs an open connection, so this throws if Open has not succeeded.
            SchemaTables = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)

            Else
                ' The Columns restriction array holds catalog, owner, table and column; only the
                ' third slot is filled, so columns of that table are returned from any schema.
                SchemaColumns = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String(3) {Nothing, Nothing, tableName, Nothing})
            End If

        End Get
    End Property
#End Region
    Public ReadOnly Property Connection() As SqlConnection
        Get
            Connection = dbCon
        End Get
    End Property
    Public WriteOnly Property Server() As String
        Set(ByVal Value As String)
            lServer = Value

        End Set
    End Property
    Public WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value

        End Set
    End Property
    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value

        End Set
    End Property
    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lDatabase = Value

        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property
    Public WriteOnly Property UseLogonIdentity() As Boolean
        Set(ByVal Value As Boolean)
            dbUseLogonIdentity = Value

        End Set
    End Property
    Public WriteOnly Property PersisSecurityInfo() As Boolean
        Set(ByVal Value As Boolean)
            dbPersistSecurityInfo = Value

        End Set
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value

        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value

        End Set
    End Property
    Public Sub BeginTransaction()
        Try
            ' Throws if the connection is not open; the catch records the message and leaves
            ' lTransaction False.
            dbTrans = dbCon.BeginTransaction

            lTransaction = True
        Catch e As Exception
            lErrorMessage = e.Message
            lTransaction = False
        End Try
    End Sub
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        ' Cleared even when Commit throws, so later stored procedures stop attaching dbTrans.
        lTransaction = False
    End Sub
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        lTransaction = False
    End Sub
    ''' <summary>
    ''' lOpen is set only after a successful Open, and set back to False when an Open fails.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lTransaction = False

            Dim sCon As String
            Dim timeMark As Date

            lLastTimeDuration = 0
            timeMark = Now
            ' With timeout 15, server "S" and database "D" this yields "Connect Timeout=15;Data
            ' Source=S;Initial Catalog=D;", and the security parts are appended after it.
            sCon = "Connect Timeout=" & dbConnectTimeout.ToString & ";Data Source=" & lServer & ";Initial Catalog=" & lDatabase & ";"
            If dbPersistSecurityInfo = True Then
                sCon &= "Persist Security Info=True;"
            Else
                sCon &= "Persist Security Info=False;"
            End If

            If dbUseLogonIdentity = True Then
                sCon &= "Integrated Security=SSPI;"
            Else
                sCon = sCon & ";User ID=" & lUsername & ";Password=" & lPassword & ";"
            End If

            ' The old connection is closed before being replaced, so calling Open again does not
            ' leave a connection open; any transaction on it ends with it.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New SqlConnection(sCon)
            dbCon.Open()

            ' Save connection time
            lLastTimeDuration = CInt(Now.Subtract(timeMark).TotalMilliseconds)

        Catch e As Exception
            lErrorMessage = "Unable to open connection. " & e.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            lLastTimeDuration = 0

            Dim timeMark As Date
            timeMark = Now

            dbAdapter = New SqlDataAdapter
            ' The match ignores case and looks only at the first keyword. A statement that starts
            ' with SELECT or WITH is filled into a DataSet; anything else runs as a non-query.
            If Not System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^\s*(SELECT|WITH)\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                lIsNonquery = True

                ' The new adapter's UpdateCommand merely holds the statement. SelectCommand stays
                ' Nothing on this path, so an XMLoutput call after a non-query fails and returns
                ' False.
                dbAdapter.UpdateCommand = New SqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                ' ExecuteNonQuery returns -1 for statements that report no row count, such as
                ' CREATE TABLE; the clamp below turns that into 0.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False

                dbAdapter.SelectCommand = New SqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet

                dbAdapter.Fill(dbDataset)
                ' When the query yields no table, lAffectedRecords keeps the value from the
                ' previous call.
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If

            If lAffectedRecords < 0 Then lAffectedRecords = 0

            ' Save time duration
            lLastTimeDuration = CInt(Now.Subtract(timeMark).TotalMilliseconds)

        Catch e As Exception
            lErrorMessage = "Unable to execute SQL Query. " & e.Message
            Return False
        End Try

        Return True
    End Function
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        Dim outStream As String = Nothing
        Try
            modCommon.LogMessage("Starting XML creation in temporary file", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

            outStream = Path.GetTempFileName
            Using document As XmlWriter = XmlWriter.Create(outStream)
                ' Re-executes the stored SELECT command, so that statement must return XML, such
                ' as a FOR XML query.
                Using reader As XmlReader = dbAdapter.SelectCommand.ExecuteXmlReader
                    ' Copies the reader's whole content into the temporary file; False skips
                    ' writing default attributes.
                    document.WriteNode(reader, False)
                End Using

            End Using
            modCommon.LogMessage("XML file created", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

            Dim doc As New XmlDocument
            ' With no resolver, loading the document does not fetch external resources it refers
            ' to.
            doc.XmlResolver = Nothing
            ' The temporary file is read back with the system default encoding and reparsed, then
            ' Save writes it to XMLfile.
            Using stream As New StreamReader(outStream, System.Text.Encoding.Default)
                doc.LoadXml(stream.ReadToEnd)

            End Using
            modCommon.LogMessage("Removing temporary file", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

            doc.Save(XMLfile)
            Return True
        Catch e As Exception
            lErrorMessage = "Unable to create XML file. " & e.Message
            Return False
        Finally
            ' outStream is set only once GetTempFileName succeeds; the temporary file is removed
            ' on both success and failure.
            If outStream IsNot Nothing Then File.Delete(outStream)
        End Try
    End Function
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function
    ''' <summary>
    ''' The arrays are parallel and indexed together: colType holds SqlDbType names ("Integer" maps
    ''' to Int), colSize is parsed as Int32, and colDirection holds ParameterDirection names. The
    ''' others must be at least as long as colName, or indexing throws and the call returns False.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, _
                                       ByVal colName() As String, _
                                       ByVal colType() As String, _
                                       ByVal colSize() As String, _
                                       ByVal colValue() As String, _
                                       ByVal colDirection() As String, _
                                       ByVal colVariable() As String _
                                       ) As Boolean
        Try
            lLastTimeDuration = 0
            Dim dbComm As SqlCommand
            Dim timeMark As Date
            timeMark = Now
            dbComm = New SqlCommand(colSPname, dbCon)

            Dim i As Integer
            dbComm.CommandType = CommandType.StoredProcedure
            If lTransaction Then dbComm.Transaction = dbTrans
            For i = 0 To colName.Length - 1
                Dim paramType As System.Data.SqlDbType
                Select Case colType(i)
                    Case "Integer"
                        paramType = System.Data.SqlDbType.Int
                    Case Else
                        ' Enum.Parse here is case-sensitive, so "varchar" throws; the catch
                        ' reports it as a stored procedure failure.
                        paramType = System.Enum.Parse(GetType(System.Data.SqlDbType), colType(i))
                End Select


                ' For example, name "@id", type "Integer", size "4" adds an Int parameter of size
                ' 4.
                dbComm.Parameters.Add(colName(i), paramType, Convert.ToInt32(colSize(i)))
                dbComm.Parameters(colName(i)).Direction = System.Enum.Parse(GetType(System.Data.ParameterDirection), colDirection(i))

                ' Only parameters whose direction is exactly "Input" receive a value, and only for
                ' the six types listed; other types are sent without a value.
                If colDirection(i) = "Input" Then
                    modCommon.LogMessage("Setting input value for parameter " & colName(i) & ": " & colValue(i), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
                    Select Case colType(i)
                        Case "Char"
                            dbComm.Parameters(colName(i)).Value = colValue(i)
                        Case "DateTime"
                            dbComm.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "Decimal"
                            dbComm.Parameters(colName(i)).Value = CType(colValue(i), Decimal)
                        Case "Double"
                            dbComm.Parameters(colName(i)).Value = CType(colValue(i), Double)
                        Case "Int", "Integer"
                            dbComm.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "VarChar"
                            dbComm.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next
            lIsNonquery = True

            ' Output parameter values are filled in only after execution, which is why copying
            ' them out follows this call.
            lAffectedRecords = dbComm.ExecuteNonQuery()

            ' Save time duration
            lLastTimeDuration = CInt(Now.Subtract(timeMark).TotalMilliseconds)

            Dim ii As Integer
            ' Each "Output" parameter's value is copied as a string into the user variable named
            ' at the same index of colVariable; other directions are not copied.
            For ii = 0 To colDirection.Length - 1
                If colDirection(ii) = "Output" Then
                    modCommon.LogMessage("Setting output value for return parameter " & colName(ii) & ": " & dbComm.Parameters(colName(ii)).Value.ToString, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
                    modRSSfeed.SetUserVar(colVariable(ii), Convert.ToString(dbComm.Parameters(colName(ii)).Value))
                End If
            Next
        Catch e As Exception
            lErrorMessage = "Unable to execute Stored Procedure. " & e.Message
            Return False
        End Try
        Return True
    End Function
#Region "Table Checks"
    ''' <summary>
    ''' Returns True when strTable already has all four expected columns; otherwise it drops and
    ''' recreates the table, which discards any rows it held.
    ''' </summary>
    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
        Try

            Dim blnFound As Boolean = False
            Dim strIndex As String = "FNFile_5DTfilename_directory_href"


            Dim arrIndexColumns() As String = strIndex.Split("_"c)


            Dim dsSCHcols As DataTable = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            Dim rowSCHcol As DataRow
            ' In the Columns collection, item 2 is the table name and item 3 the column name;
            ' table names must match exactly, while column names are compared without regard to
            ' case.
            For Each rowSCHcol In dsSCHcols.Rows

                If rowSCHcol.Item(2).ToString() = strTable Then
                    blnFound = True
                    Exit For
                End If
            Next


            If blnFound = True Then
                For Each idxColumn As String In arrIndexColumns
                    blnFound = False
                    For Each rowSCHcol In dsSCHcols.Rows
                        If rowSCHcol.Item(2).ToString() = strTable AndAlso rowSCHcol.Item(3).ToString().ToUpper() = idxColumn.ToUpper() Then
                            blnFound = True
                            Exit For
                        End If
                    Next
                    ' Stops at the first missing column, leaving blnFound False, which triggers
                    ' the rebuild below.
                    If blnFound = False Then Exit For
                Next
            End If


            If blnFound = False Then
                ' Goes through Query, so a failure here also sets lErrorMessage and the method
                ' returns False without logging.
                If Query("DROP TABLE IF EXISTS " & strTable) Then
                    'UPDATED 4.0.1 - REMOVED THIS.FN, THIS.5DT INDEX FIELDS
                    If Query("CREATE TABLE " & strTable & " (FNFile VARCHAR(100), 5DTfilename VARCHAR(300), directory VARCHAR(300), href VARCHAR(1000))") Then
                        modCommon.LogMessage("Create table " & strTable & " to handle hash partnership", modCommon.LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                'TABLE EXISTS ALREADY LOG NOTHING
                Return True
            End If
        Catch e As Exception
            modCommon.LogMessage("Error in code while verifying external partner table " & e.Message, modCommon.LogMessageEnum.eSystemError, True)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same check-and-rebuild sequence as CheckCreatePartnerTable, but with three columns of
    ''' different widths.
    ''' </summary>
    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
        Try

            Dim blnFound As Boolean = False
            Dim strIndex As String = "FNFile_5DTfilename_directory"


            ' The index string splits into "FNFile", "5DTfilename" and "directory", the columns
            ' created below. All must exist as columns of strTable.
            Dim arrIndexColumns() As String = strIndex.Split("_"c)


            Dim dsSCHcols As DataTable = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            Dim rowSCHcol As DataRow
            For Each rowSCHcol In dsSCHcols.Rows

                If rowSCHcol.Item(2).ToString() = strTable Then
                    blnFound = True
                    Exit For
                End If
            Next


            If blnFound = True Then
                For Each idxColumn As String In arrIndexColumns
                    blnFound = False
                    For Each rowSCHcol In dsSCHcols.Rows
                        If rowSCHcol.Item(2).ToString() = strTable AndAlso rowSCHcol.Item(3).ToString().ToUpper() = idxColumn.ToUpper() Then
                            blnFound = True
                            Exit For
                        End If
                    Next
                    If blnFound = False Then Exit For
                Next
            End If


            If blnFound = False Then
                If Query("DROP TABLE IF EXISTS " & strTable) Then
                    'UPDATED 4.0.1 - REMOVED THIS.FN, THIS.5DT INDEX FIELDS
                    If Query("CREATE TABLE " & strTable & " (FNFile VARCHAR(300), 5DTfilename VARCHAR(300), directory VARCHAR(100))") Then
                        modCommon.LogMessage("Create table " & strTable & " to handle hash partnership", modCommon.LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                'TABLE EXISTS ALREADY LOG NOTHING
                Return True
            End If
        Catch e As Exception
            modCommon.LogMessage("Error in code while verifying hashing table " & e.Message, modCommon.LogMessageEnum.eSystemError, True)
            Return False
        End Try
    End Function
#End Region
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server info messages, such as PRINT output, are logged only while the
        ' gDatabaseShowInfoMessage flag is on.
        If modDatabaseObjects.gDatabaseShowInfoMessage Then
            modCommon.LogMessage(e.Message, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

        End If
    End Sub
End Class
