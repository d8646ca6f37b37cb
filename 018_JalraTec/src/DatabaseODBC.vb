Option Strict Off

Imports System.Data.Odbc
Imports System.Text.RegularExpressions
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseODBC
	Private WithEvents dbCon As OdbcConnection
	Private dbRead As OdbcDataReader
    Private dbTrans As OdbcTransaction
    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300
	
	Private lOpen As Boolean = False
	Private lDataSource As String = ""
	Private lUsername As String = ""
	Private lPassword As String = ""
	Private lDatabase As String = ""
	Private lErrorMessage As String = ""
	Private lConnString As String = ""
	Private lAffectedRecords As Integer = 0
	Private lIsNonquery As Boolean
	Private lLastTimeDuration As Integer
	Private lTransaction As Boolean = False
	Private lReadOpen As Boolean = False
	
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
	
	''' <summary>
	''' Needs an open connection, because dbCon is created only by Open.
	''' </summary>
	Public ReadOnly Property SchemaTables() As DataTable
		Get
            Try
                SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
            Catch ex As ArgumentNullException
                SchemaTables = CatalogTable(False)
            End Try
		End Get
	End Property
	
	Public ReadOnly Property SchemaColumns() As DataTable
		Get
            Try
                SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Catch ex As ArgumentNullException
                SchemaColumns = CatalogTable(True)
            End Try
		End Get
	End Property
	
	' Mono's System.Data holds no ODBC metadata, so GetSchema throws there (ArgumentNullException,
	' xmlStream); the tables and columns are then read with the driver manager's catalog calls.
	Private Declare Ansi Function SQLAllocHandle Lib "odbc32.dll" (ByVal HandleType As Short, ByVal InputHandle As IntPtr, ByRef OutputHandle As IntPtr) As Short
	Private Declare Ansi Function SQLSetEnvAttr Lib "odbc32.dll" (ByVal env As IntPtr, ByVal attribute As Integer, ByVal value As IntPtr, ByVal length As Integer) As Short
	Private Declare Ansi Function SQLDriverConnect Lib "odbc32.dll" (ByVal dbc As IntPtr, ByVal hwnd As IntPtr, ByVal inConn As String, ByVal inLen As Short, ByVal outConn As IntPtr, ByVal outMax As Short, ByRef outLen As Short, ByVal completion As UShort) As Short
	Private Declare Ansi Function SQLTables Lib "odbc32.dll" (ByVal stmt As IntPtr, ByVal cat As IntPtr, ByVal catLen As Short, ByVal schem As IntPtr, ByVal schemLen As Short, ByVal table As IntPtr, ByVal tableLen As Short, ByVal type As IntPtr, ByVal typeLen As Short) As Short
	Private Declare Ansi Function SQLColumns Lib "odbc32.dll" (ByVal stmt As IntPtr, ByVal cat As IntPtr, ByVal catLen As Short, ByVal schem As IntPtr, ByVal schemLen As Short, ByVal table As IntPtr, ByVal tableLen As Short, ByVal column As IntPtr, ByVal columnLen As Short) As Short
	Private Declare Ansi Function SQLFetch Lib "odbc32.dll" (ByVal stmt As IntPtr) As Short
	Private Declare Ansi Function SQLGetData Lib "odbc32.dll" (ByVal stmt As IntPtr, ByVal column As UShort, ByVal targetType As Short, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPArray)> ByVal buffer As Byte(), ByVal bufferLen As IntPtr, ByRef indicator As IntPtr) As Short
	Private Declare Ansi Function SQLDisconnect Lib "odbc32.dll" (ByVal dbc As IntPtr) As Short
	Private Declare Ansi Function SQLFreeHandle Lib "odbc32.dll" (ByVal HandleType As Short, ByVal handle As IntPtr) As Short

	''' <summary>
	''' SQLTables (TABLE_CAT, TABLE_SCHEM, TABLE_NAME, TABLE_TYPE) or SQLColumns (TABLE_CAT,
	''' TABLE_SCHEM, TABLE_NAME, COLUMN_NAME) of the open data source, as GetSchema names them.
	''' </summary>
	Private Function CatalogTable(ByVal lColumns As Boolean) As DataTable
		Dim dt As New DataTable
		For Each strName As String In {"TABLE_CAT", "TABLE_SCHEM", "TABLE_NAME", If(lColumns, "COLUMN_NAME", "TABLE_TYPE")}
			dt.Columns.Add(strName)
		Next
		Dim env, dbc, stmt As IntPtr
		Dim outLen As Short
		Dim indicator As IntPtr
		Dim buffer(1023) As Byte
		SQLAllocHandle(1, IntPtr.Zero, env)
		SQLSetEnvAttr(env, 200, New IntPtr(3), 0)
		SQLAllocHandle(2, env, dbc)
		Try
			If SQLDriverConnect(dbc, IntPtr.Zero, lConnString, -3, IntPtr.Zero, 0, outLen, 0) < 0 Then Throw New InvalidOperationException("ODBC catalog: cannot connect to " & lDataSource)
			SQLAllocHandle(3, dbc, stmt)
			If lColumns Then
				SQLColumns(stmt, IntPtr.Zero, 0, IntPtr.Zero, 0, IntPtr.Zero, 0, IntPtr.Zero, 0)
			Else
				SQLTables(stmt, IntPtr.Zero, 0, IntPtr.Zero, 0, IntPtr.Zero, 0, IntPtr.Zero, 0)
			End If
			' SQL_SUCCESS (0) or SQL_SUCCESS_WITH_INFO (1) per row; SQL_NO_DATA (100) or an error ends it.
			Dim rc As Short = SQLFetch(stmt)
			While rc = 0 Or rc = 1
				Dim row As DataRow = dt.NewRow
				For i As Integer = 0 To 3
					' SQL_C_CHAR (1); a negative indicator is NULL.
					rc = SQLGetData(stmt, CUShort(i + 1), 1, buffer, New IntPtr(buffer.Length), indicator)
					If (rc = 0 Or rc = 1) AndAlso indicator.ToInt64 >= 0 Then
						row(i) = System.Text.Encoding.UTF8.GetString(buffer, 0, CInt(Math.Min(indicator.ToInt64, buffer.Length - 1)))
					End If
				Next
				dt.Rows.Add(row)
				rc = SQLFetch(stmt)
			End While
		Finally
			SQLFreeHandle(3, stmt)
			SQLDisconnect(dbc)
			SQLFreeHandle(2, dbc)
			SQLFreeHandle(1, env)
		End Try
		Return dt
	End Function

	Public ReadOnly Property Connection() As OdbcConnection
		Get
			Connection = dbCon
		End Get
	End Property
	
	Public WriteOnly Property DataSource() As String
		Set(ByVal Value As String)
			lDataSource = Value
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
	
	''' <summary>
	''' Errors are not raised: a failure leaves lTransaction False and its text in ErrorMessage.
	''' </summary>
	Public Sub BeginTransaction()
		On Error Resume Next
		
		dbTrans = dbCon.BeginTransaction()
		lTransaction = (Err.Number = 0)
		If Not lTransaction Then lErrorMessage = Err.Description
	End Sub
	
	Public Sub CommitTransaction()
		On Error Resume Next
		
		dbTrans.Commit()
		If Err.Number <> 0 Then lErrorMessage = Err.Description
		lTransaction = False
	End Sub
	
	Public Sub RollbackTransaction()
		On Error Resume Next
		
		dbTrans.Rollback()
		lTransaction = False
	End Sub
	
	Public Function Open() As Boolean

        Try
            ' reset the read open flag
            lReadOpen = False
            ' reset the time control
            lLastTimeDuration = 0
            ' get the start time
            Dim startTime As DateTime = Now
            ' initialize connect string
            Dim connString As String = "DSN=" & lDataSource & ";"
            ' add the new values
            If lUsername <> "" Then connString &= "UID=" & lUsername & ";"
            If lPassword <> "" Then connString &= "PWD=" & lPassword & ";"
            If lDatabase <> "" Then connString &= "DATABASE=" & lDatabase & ";"
            ' connect to the database
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(connString)
            lConnString = connString
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
            ' calculate the duration
            Dim duration As TimeSpan = Now.Subtract(startTime)
            ' finally save the connection time (milliseconds)
            lLastTimeDuration= CInt(duration.TotalMilliseconds)
        Catch ex As Exception
            ' ErrorMessage keeps the last failure text and is never cleared on success.
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try

        ' everything went fine
        lOpen = True
        Return True
    End Function
	
	Public Sub Close()
        ' Errors are ignored so that a missing reader (dbRead Nothing) does not stop the
        ' connection from being closed and disposed.
        On Error Resume Next

        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
	
	Public Function Query(ByVal sqlQuery As String) As Boolean

        Try
            ' reset the time control
            lLastTimeDuration = 0
            ' get the start time
            Dim startTime As DateTime = Now

            ' create the query command
            Dim dbComm As New OdbcCommand(sqlQuery, dbCon)
            ' set the connection default timeout
            dbComm.CommandTimeout = dbQueryTimeout
            ' set the transaction for further operations
            If lTransaction Then dbComm.Transaction = dbTrans
            ' close the eventually opened reading
            If lReadOpen Then dbRead.Close()

            ' determine the type of operation (using a RegExp on the statement start)
            If Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
                ' it is not a query
                lIsNonquery = True
                ' non-row returning, run the command
                lAffectedRecords = dbComm.ExecuteNonQuery
                ' set the reading flag off
                lReadOpen = False
            Else
                ' it is a query
                lIsNonquery = False
                ' it's a row-returning query, run it
                dbRead = dbComm.ExecuteReader
                ' set the reading flag on
                lReadOpen = True
            End If

            ' calculate the duration
            Dim duration As TimeSpan = Now.Subtract(startTime)
            ' finally save the execution time (milliseconds)
            lLastTimeDuration = CInt(duration.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        ' everything went fine
        Return True
    End Function
	
	Public Function Read() As OdbcDataReader
		Read = dbRead
	End Function
	
	''' <summary>
	''' The array arguments run in parallel by index, with colName setting the count. colType and
	''' colDirection must be exact OdbcType and ParameterDirection member names: Enum.Parse is
	''' case-sensitive here, and an unknown name throws, so the call returns False.
	''' </summary>
	Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        Try
            ' reset the time control
            lLastTimeDuration = 0
            ' get the start time
            Dim startTime As DateTime = Now

            ' create the query command
            Dim dbComm As New OdbcCommand(colSPname, dbCon)
            ' set the command type
            dbComm.CommandType = CommandType.StoredProcedure
            If lTransaction Then dbComm.Transaction = dbTrans
            If lReadOpen Then dbRead.Close() : lReadOpen = False
            ' --- define all parameter (INPUT and OUTPUT) ---
            Dim i As Integer
            Dim OdbcParameterType As OdbcType
            For i = 0 To colName.Length - 1
                OdbcParameterType = System.Enum.Parse(GetType(OdbcType), colType(i))
                dbComm.Parameters.Add(colName(i), OdbcParameterType, Convert.ToInt32(colSize(i)))
                dbComm.Parameters.Item(colName(i)).Direction = System.Enum.Parse(GetType(ParameterDirection), colDirection(i))
                ' if INPUT, initialize the value
                If colDirection(i) = "Input" Then
                    ' log the parameter
                    modManagerCommon.LogMessage("add parameter " & colName(i) & "=" & colValue(i), LogMessageEnum.eNormal, modManagerCommon.gAutoLog)
                    ' Types not listed here leave the parameter without a value. "Numeric" goes
                    ' through Decimal, so fractional text such as "1.5" is kept.
                    Select Case colType(i)
                        Case "Char"
                            dbComm.Parameters.Item(colName(i)).Value = colValue(i)
                        Case "Date"
                            dbComm.Parameters.Item(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "Decimal"
                            dbComm.Parameters.Item(colName(i)).Value = CDec(colValue(i))
                        Case "Double"
                            dbComm.Parameters.Item(colName(i)).Value = CDbl(colValue(i))
                        Case "Int"
                            dbComm.Parameters.Item(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "Numeric"
                            dbComm.Parameters.Item(colName(i)).Value = CDec(colValue(i))
                        Case "VarChar"
                            dbComm.Parameters.Item(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next


            ' it is not a query
            lIsNonquery = True
            ' non-row returning, run the command
            lAffectedRecords = dbComm.ExecuteNonQuery

            ' calculate the duration
            Dim duration As TimeSpan = Now.Subtract(startTime)
            ' finally save the execution time (milliseconds)
            lLastTimeDuration = CInt(duration.TotalMilliseconds)

            ' read all output parameters and store them into UserVar
            For i = 0 To colDirection.Length - 1
                ' if OUTPUT, assign it to the UserVar
                If colDirection(i) = "Output" Then
                    ' log the output parameter
                    modManagerCommon.LogMessage("output parameter " & colName(i) & "=" & dbComm.Parameters.Item(colName(i)).Value.ToString, LogMessageEnum.eNormal, modManagerCommon.gAutoLog)
                    ' refresh the user var with output variables values
                    modManagerCommon.SetUserVar(colVariable(i), Convert.ToString(dbComm.Parameters.Item(colName(i)).Value))
                End If
            Next
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        ' everything went fine
        Return True
    End Function

    Public Function CheckCreatePartnerTable(strTable As String) As Boolean
        On Error GoTo L0
        Dim strNames() As String
        Dim bFound As Boolean = False


        ' get the structure
        ' Splitting on "_" gives the required column names STRSERVER and STRINSTANCE.
        strNames = "STRSERVER_STRINSTANCE".Split("_".Chars(0))

        ' check the ODBC schema of the columns
        Dim dtColumns As DataTable = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        ' check if the table is in there
        For Each row As DataRow In dtColumns.Rows
            ' check 3rd column got table name
            If row.Item(2).ToString.ToUpper = strTable.ToUpper Then
                bFound = True
                Exit For
            End If
        Next

        ' if the table was found, check if the field exist
        If bFound Then
            ' A table that has all the listed columns counts as found even if it has extra
            ' columns. The first missing column stops the check.
            For Each tmpName As String In strNames
                bFound = False
                For Each row As DataRow In dtColumns.Rows
                    ' check 3rd column got table name and 4th column got field name
                    If row.Item(2).ToString.ToUpper = strTable.ToUpper AndAlso row.Item(3).ToString.ToUpper = tmpName.ToUpper Then
                        bFound = True
                        Exit For
                    End If
                Next
                ' exit on first check failed
                If bFound = False Then Exit For
            Next
        End If

        ' if the table is not there, try to create it
        If bFound = False Then
            ' drop the old table, if any
            Query("DROP TABLE " & strTable)
            ' Query catches its own errors, so a failed CREATE returns False here without reaching
            ' L0. L0 handles schema-read failures, such as a closed connection.
            If Query("CREATE TABLE " & strTable & " (strServer VarChar(50), strInstance VarChar(2))") Then
                modManagerCommon.LogMessage(">>> Created Pairing Partner table [" & strTable & "]", LogMessageEnum.eSystemNormal, True)
                Return True
            Else
                Return False
            End If
        End If

        Return True
L0:
        modManagerCommon.LogMessage(">>> ERROR in CheckCreatePartnerTable: " & Err.Description, LogMessageEnum.eSystemError, True)
        Return False
    End Function
    Public Function CheckCreateHashingTable(strTable As String) As Boolean
        On Error GoTo L0
        Dim strNames() As String
        Dim bFound As Boolean = False


        ' get the structure
        ' Splitting on "_" gives the required column names STRHASH, STRSERVER and STRINSTANCE.
        strNames = "STRHASH_STRSERVER_STRINSTANCE".Split("_".Chars(0))

        ' check the ODBC schema of the columns
        Dim dtColumns As DataTable = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        ' check if the table is in there
        For Each row As DataRow In dtColumns.Rows
            ' check 3rd column got table name
            If row.Item(2).ToString.ToUpper = strTable.ToUpper Then
                bFound = True
                Exit For
            End If
        Next

        ' if the table was found, check if the field exist
        If bFound Then
            For Each tmpName As String In strNames
                bFound = False
                For Each row As DataRow In dtColumns.Rows
                    ' check 3rd column got table name and 4th column got field name
                    If row.Item(2).ToString.ToUpper = strTable.ToUpper AndAlso row.Item(3).ToString.ToUpper = tmpName.ToUpper Then
                        bFound = True
                        Exit For
                    End If
                Next
                ' exit on first check failed
                If bFound = False Then Exit For
            Next
        End If

        ' if the table is not there, try to create it
        If bFound = False Then
            ' drop the old table, if any
            Query("DROP TABLE " & strTable)
            If Query("CREATE TABLE " & strTable & " (strHash VarChar(50), strServer VarChar(50), strInstance VarChar(2))") Then
                modManagerCommon.LogMessage(">>> Created Pairing Hashing table [" & strTable & "]", LogMessageEnum.eSystemNormal, True)
                Return True
            Else
                Return False
            End If
        End If

        Return True
L0:
        modManagerCommon.LogMessage(">>> ERROR in CheckCreateHashingTable: " & Err.Description, LogMessageEnum.eSystemError, True)
        Return False
    End Function

	''' <summary>
	''' Logs the informational messages the driver sends through the InfoMessage event.
	''' </summary>
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        modManagerCommon.LogMessage(e.Message, LogMessageEnum.eNormal, modManagerCommon.gAutoLog)
	End Sub
End Class
