' Wraps an ODBC connection to an Access .mdb file and runs SQL through it. Database,
' ConnectionTimeout and QueryTimeout are set first, then Open builds a fresh connection from them.
' Query sends each statement either to a data reader or to ExecuteNonQuery, depending on whether
' it starts with SELECT or EXEC. The last reader stays in dbRead, so Read can hand it out until
' the next Query closes it. Failures are caught and kept for ErrorMessage rather than thrown.
Imports System.Data
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseACCESS

    Private dbCon As System.Data.Odbc.OdbcConnection
    Private dbRead As System.Data.Odbc.OdbcDataReader
    Private dbTrans As System.Data.Odbc.OdbcTransaction
    ''' <summary> 
    ''' timeout in seconds 
    ''' </summary> 
    Private dbConnectTimeout As Integer

    ''' <summary> 
    ''' timeout in seconds 
    ''' </summary> 
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean

    Private lMDB As String

    Private lErrorMessage As String
    ''' <summary>
    ''' True only while dbRead holds a reader from the last successful SELECT or EXEC; Open and
    ''' non-reading statements set it back to False.
    ''' </summary>
    Private lReadOpen As Boolean

    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property

    ReadOnly Property Connection() As System.Data.Odbc.OdbcConnection
        Get
            Return dbCon
        End Get
    End Property

    WriteOnly Property Database() As String
        Set(ByVal value As String)
            lMDB = value
        End Set
    End Property

    ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property ConnectionTimeout() As Integer

        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    WriteOnly Property QueryTimeout() As Integer

        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Function Open() As Boolean

        Try
            lReadOpen = False

            If Not dbCon Is Nothing Then dbCon.Close()
            ' Any earlier connection is closed first, so repeated Open calls do not leave old
            ' connections open. The lMDB path goes straight into DBQ, so Database must be set
            ' before this call.
            dbCon = New System.Data.Odbc.OdbcConnection("DRIVER={Microsoft Access Driver (*.mdb)};DBQ=" & lMDB & ";")

            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()

        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True

        Return True
    End Function
    Function Query(ByVal sqlQuery As String) As Boolean

        Dim ocnd As Odbc.OdbcCommand

        Try

            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then dbRead.Close()
            End If

            ocnd = New System.Data.Odbc.OdbcCommand(sqlQuery, dbCon)
            ocnd.CommandTimeout = dbQueryTimeout

            If lReadOpen Then
                dbRead.Close()
            End If

            ' For example, "  SELECT * FROM t" or "exec proc" match and return rows through
            ' dbRead, while "UPDATE t SET x=1" does not match and runs as a non-query that returns
            ' True with no reader.
            If Not Regex.IsMatch(sqlQuery, _QUERYREG) Then
                lReadOpen = False
                Try
                    ocnd.ExecuteNonQuery()
                Finally
                    ocnd.Dispose()
                End Try
                Return True
            End If

            dbRead = ocnd.ExecuteReader
            lReadOpen = True

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns the reader from the latest reading Query, or Nothing before any such call; the next
    ''' Query closes it, so the caller must finish reading first.
    ''' </summary>
    Function Read() As System.Data.Odbc.OdbcDataReader
        Return dbRead

    End Function

End Class
