Imports System.Data.OleDb
Imports System.Text.RegularExpressions


''' <summary>
''' This is the OLE DB counterpart of DatabaseORACLE, with a single reader slot and no Query2.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLEmicrosoft


    ''' <summary>
    ''' Because this field is WithEvents, assigning a new connection in Open moves the InfoMessage
    ''' handler to that connection.
    ''' </summary>
    Dim WithEvents dbCon As OleDbConnection
    Dim dbRead As OleDbDataReader
    Dim dbTrans As OleDbTransaction

    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer


    Dim lOpen As Boolean
    Dim lDataSource As String
    Dim lUsername As String
    Dim lPassword As String
    Dim lErrorMessage As String

    Dim lReadOpen As Boolean

    ' Error Message returned for LastError Query
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ' Return list of all relevant tables in schema
    Public ReadOnly Property SchemaTables() As DataTable
        Get

            ' dbCon is Nothing until Open has run, so reading this property earlier throws
            ' NullReferenceException.
            SchemaTables = dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)

        End Get
    End Property

    ' Return list of all columns in all relevant tables "SELECT (column_name) FROM Information_Schema.Columns WHERE Table_Name like ..."
    Public ReadOnly Property SchemaColumns() As DataTable
        Get

            ' dbCon is Nothing until Open has run, so reading this property earlier throws
            ' NullReferenceException.
            SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)

        End Get
    End Property

    ' Return the OleDbConnection
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property


    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            lDataSource = value
        End Set
    End Property

    Public WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property
    Public WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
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
    ' Open Connection
    ' Returns True / False
    Public Function Open() As Boolean

        Try
            ' The reader flag is cleared before connecting, because the new connection starts with
            ' no reader.
            lReadOpen = False
            If True Then

                If Not dbCon Is Nothing Then dbCon.Close()
                dbCon = New OleDbConnection("Provider=MSDASQL;Driver={Microsoft ODBC for Oracle};Server=" & lDataSource & ";Uid=" & lUsername & ";Pwd=" & lPassword & ";Connect Timeout=" & dbConnectTimeout & ";")


            End If
            dbCon.Open()
        Catch ex As Exception

            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try

        ' lOpen is set only after Open succeeds, and a failed Open sets it back to False.
        lOpen = True
        Return True

    End Function

    ' Query the database
    ' Will auto CLOSE any previous query
    ' Note: does not return a Recordset but a *reader* - need to call Read() to iterate
    ' Returns True / Fals
    Public Function Query(ByVal sqlQuery As String) As Boolean

        Try

            ' Any earlier reader is closed before the new command runs. A reader the caller got
            ' from Read is closed from here on.
            If Not dbRead Is Nothing Then
                ' if there is an OPEN reader, better close it to avoid a huge memory leak on Exec reader#"
                ' At present need to manually close reader.
                If Not dbRead.IsClosed Then dbRead.Close()
            End If

            ' Next layer maybe...
            Dim dbCmd As New OleDbCommand(sqlQuery, dbCon)

            ' Set the timeout
            dbCmd.CommandTimeout = dbQueryTimeout

            ' If the reader is OPEN, the connection is unavailable...
            If lReadOpen Then
                ' Does this properly close the reader? 
                dbRead.Close()
            End If
            ' The match is case-sensitive and finds the words anywhere in the text. So lowercase
            ' "insert" does not match, and a column named LAST_UPDATE does.
            If Regex.IsMatch(sqlQuery, "INSERT|UPDATE|DELETE") Then
                ' For updates, deletes use executeNonQuery
                dbCmd.ExecuteNonQuery()

                lReadOpen = False

            Else
                ' A query type command to retrieve a recordset:
                dbRead = dbCmd.ExecuteReader()

                ' Set our MARKER to TEST elsewhere for READER not closed and avaliable
                lReadOpen = True

            End If


        Catch ex As Exception
            ' The message is kept for ErrorMessage and replaces any earlier one. The earlier
            ' reader may already have been closed above.
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True

    End Function

    ' Return the current reader
    Public Function Read() As OleDbDataReader

        ' This returns the same reader object, not a copy. It is Nothing until a reader has been
        ' created, and it is closed by the next Query.
        Read = dbRead

    End Function


    ''' <summary>
    ''' Server informational messages go to the normal log rather than ErrorMessage, so they never
    ''' make a call return False.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage

        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)

    End Sub


End Class

''' <summary>
''' Holds one ODP.NET connection and two separate reader slots, each with its own open flag. Query
''' and Read use the first slot, and Query2 and Read2 use the second.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLE


    ''' <summary>
    ''' Because this field is WithEvents, assigning a new connection in Open moves the InfoMessage
    ''' handler to that connection.
    ''' </summary>
    Dim WithEvents dbCon As Oracle.DataAccess.Client.OracleConnection
    Dim dbRead As Oracle.DataAccess.Client.OracleDataReader
    Dim dbRead2 As Oracle.DataAccess.Client.OracleDataReader

    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer


    Dim lOpen As Boolean
    Dim lDataSource As String
    Dim lUsername As String
    Dim lPassword As String
    Dim lErrorMessage As String

    Dim lReadOpen As Boolean
    Dim lReadOpen2 As Boolean

    ' Error Message returned for LastError Query
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ' Return list of all relevant tables in schema
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            'http://msdn.microsoft.com/en-us/library/system.data.selectcommand(v=vs.85).aspx
            'http://stackoverflow.com/questions/1289888/can-i-query-an-oledb-source-for-table-schema-info

            SchemaTables = dbCon.GetSchema("Tables")

        End Get
    End Property

    ' Return list of all columns in all relevant tables "SELECT (column_name) FROM Information_Schema.Columns WHERE Table_Name like ..."
    Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                ' An empty name, which is the default, asks for the Columns collection without any
                ' restriction.
                SchemaColumns = dbCon.GetSchema("Columns")
            Else
                ' Only the second (table) restriction is filled in, so only the table name narrows
                ' the result.
                SchemaColumns = dbCon.GetSchema("Columns", {Nothing, tableName, Nothing})
            End If


        End Get
    End Property

    ' Return the OracleConnection
    Public ReadOnly Property Connection() As Oracle.DataAccess.Client.OracleConnection
        Get
            Return dbCon
        End Get
    End Property


    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            lDataSource = value
        End Set
    End Property

    Public WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property
    Public WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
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
    ' Open Connection
    ' Returns True / False
    Public Function Open() As Boolean

        Try
            ' Both reader flags are cleared before connecting, because the new connection starts
            ' with no readers.
            lReadOpen = False
            lReadOpen2 = False

            ' The timeout and credentials go into the connection string exactly as they were set.
            ' An unset timeout adds 0.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New Oracle.DataAccess.Client.OracleConnection("Data Source=" & lDataSource & "; User Id=" & lUsername & "; Password=" & lPassword & "; Connect Timeout=" & dbConnectTimeout)
            dbCon.Open()
        Catch ex As Exception

            ' This prefix tells open failures apart from query failures, which store the bare
            ' message.
            lErrorMessage = "Open Connection: " & ex.Message
            lOpen = False
            Return False
        End Try

        ' lOpen is set only after Open succeeds, and a failed Open sets it back to False.
        lOpen = True
        Return True

    End Function

    ' Query the database
    ' Will auto CLOSE any previous query
    ' Note: does not return a Recordset but a *reader* - need to call Read() to iterate
    ' Returns True / Fals
    Public Function Query(ByVal sqlQuery As String) As Boolean

        Try

            ' Any earlier reader in this slot is closed before the new command runs. A reader the
            ' caller got from Read is closed from here on.
            If Not dbRead Is Nothing Then
                ' if there is an OPEN reader, better close it to avoid a huge memory leak on Exec reader#"
                ' At present need to manually close reader.
                If Not dbRead.IsClosed Then dbRead.Close()
            End If

            ' Next layer maybe...
            Dim dbCmd As New Oracle.DataAccess.Client.OracleCommand(sqlQuery, dbCon)

            ' Set the timeout
            dbCmd.CommandTimeout = dbQueryTimeout

            ' If the reader is OPEN, the connection is unavailable...
            If lReadOpen Then
                ' Does this properly close the reader? 
                dbRead.Close()
            End If
            ' The match is case-sensitive and finds the words anywhere in the text. So lowercase
            ' "insert" does not match, and a column named LAST_UPDATE does.
            If Regex.IsMatch(sqlQuery, "INSERT|UPDATE|DELETE") Then
                ' For updates, deletes use executeNonQuery
                dbCmd.ExecuteNonQuery()

                lReadOpen = False

            Else
                ' A query type command to retrieve a recordset:
                dbRead = dbCmd.ExecuteReader()

                ' Set our MARKER to TEST elsewhere for READER not closed and avaliable
                lReadOpen = True

            End If


        Catch ex As Exception
            ' The message is kept for ErrorMessage and replaces any earlier one. The slot's reader
            ' may already have been closed above.
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True

    End Function

    ' Return the current reader
    Public Function Read() As Oracle.DataAccess.Client.OracleDataReader

        ' This returns the same reader object, not a copy. It is Nothing until a reader has been
        ' created, and it is closed by the next Query.
        Read = dbRead

    End Function

    ' A second reader
    Public Function Query2(ByVal sqlQuery As String) As Boolean

        Try

            ' This only closes the second slot's reader. A reader open in the first slot is left
            ' alone.
            If Not dbRead2 Is Nothing Then
                ' if there is an OPEN reader, better close it to avoid a huge memory leak on Exec reader#"
                ' At present need to manually close reader.
                If Not dbRead2.IsClosed Then dbRead2.Close()
            End If

            ' Next layer maybe...
            Dim dbCmd As New Oracle.DataAccess.Client.OracleCommand(sqlQuery, dbCon)

            ' Set the timeout
            dbCmd.CommandTimeout = dbQueryTimeout

            ' If the reader is OPEN, the connection is unavailable...
            If lReadOpen2 Then
                ' Does this properly close the reader? 
                dbRead2.Close()
            End If
            If Regex.IsMatch(sqlQuery, "INSERT|UPDATE|DELETE") Then
                ' For updates, deletes use executeNonQuery
                dbCmd.ExecuteNonQuery()

                lReadOpen2 = False

            Else
                ' A query type command to retrieve a recordset:
                dbRead2 = dbCmd.ExecuteReader()

                ' Set our MARKER to TEST elsewhere for READER not closed and avaliable
                lReadOpen2 = True

            End If


        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True

    End Function

    Public Function Read2() As Oracle.DataAccess.Client.OracleDataReader

        ' This returns the second slot's reader. It is Nothing until Query2 has created one.
        Read2 = dbRead2

    End Function

    ''' <summary>
    ''' Server informational messages go to the normal log rather than ErrorMessage, so they never
    ''' make a call return False.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As Oracle.DataAccess.Client.OracleInfoMessageEventArgs) Handles dbCon.InfoMessage

        LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog, False)

    End Sub


End Class
