Imports System
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic

''' <summary>
''' Wraps one SqlConnection. Set Server, Database, the credentials and the timeouts before Open,
''' because Open reads them only when it builds the connection string. Query keeps at most one
''' reader open at a time, and Read returns it.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseSQLSERVER
    '
    ' ********************** Kelas khusus database SQL SERVER ***************************'
    '   1. Kelas ini merupakan kelas koneksi ke database SQL Server
    '
    ' Variable2 Internal - SQL Server
    Private WithEvents dbCon             As SqlConnection
    Private dbTrans                       As SqlTransaction
    Private dbRead                       As SqlDataReader
    Private dbDataset                    As DataSet
    ' Pengaturan Koneksi
    Private dbConnectTimeout             As Integer
    Private dbQueryTimeout               As Integer
    Private dbUseLogonIdentity           As Boolean
    Private dbPersistSecurityInfo        As Boolean
    ' Class Internal
    Private lOpen                        As Boolean
    ' Variable2 Internal
    Private lServer                      As String
    Private lUsername                    As String
    Private lPassword                    As String
    Private lDatabase                    As String
    Private lErrorMessage                As String
    ' Eksekusi query
    Private lAffectedRecords             As Integer
    Private lIsNonquery                  As Boolean
    Private lLastTimeDuration            As Integer
    Private lReadOpen                    As Boolean
    '
    ' Fungsi2 yang bisa dipanggil diluar class ini adalah sebagai berikut :
    ' - .Open
    ' - .Query
    ' - .Read
    ' - .ErrorMessage
    ' - Property2 (.Server, .Username, .Password, .Database, ..)
    '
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
            ' Needs a successful Open first. Before that dbCon is Nothing.
            Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
        End Get
    End Property
    '
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If (tableName = "") Then
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            Else
                ' The restriction order is catalog, schema, table, column, so only the table name
                ' filters here. An empty name returns the columns of every table.
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    Public ReadOnly Property Connection() As SqlConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property Server() As String
        Set(value As String)
            lServer = value
        End Set
    End Property
    Public WriteOnly Property Username() As String
        Set(value As String)
            lUsername = value
        End Set
    End Property
    Public WriteOnly Property Password() As String
        Set(value As String)
            lPassword = value
        End Set
    End Property
    Public WriteOnly Property Database() As String
        Set(value As String)
            lDatabase = value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property UseLogonIdentity() As Boolean
        Set(value As Boolean)
            dbUseLogonIdentity = value
        End Set
    End Property
    '
    Public WriteOnly Property PersisSecurityInfo() As Boolean
        Set(value As Boolean)
            dbPersistSecurityInfo = value
        End Set
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
    Public Function Open() As Boolean
        ' Untuk koneksi ke database SQL SERVER

        Try
            Dim sSQLCOnnect               As String
            Dim startTime                 As DateTime
            ' Reset first so that a failed Open reports a duration of 0.
            lLastTimeDuration = 0

            ' Mulai koneksi
            startTime = Now

            ' Membentuk String Koneksi ke database
            sSQLCOnnect = "Connect Timeout=" + dbConnectTimeout.ToString + ";Data Source=" + lServer + ";Initial Catalog=" + lDatabase + ";"
            ' Tambahan untuk security info
            If dbPersistSecurityInfo Then
                ' With False the password is kept out of Connection.ConnectionString once the
                ' connection is open.
                sSQLCOnnect = sSQLCOnnect + "Persist Security Info=True;"
            Else
                sSQLCOnnect = sSQLCOnnect + "Persist Security Info=False;"
            End If
            ' Bisa menggunakan windows logon session atau tidak
            If dbUseLogonIdentity Then
                ' SSPI uses the Windows logon of the process, and Username and Password are
                ' ignored.
                sSQLCOnnect = sSQLCOnnect + "Integrated Security=SSPI"
            Else
                sSQLCOnnect = sSQLCOnnect + "User ID=" + lUsername + ";Password=" + lPassword + ""
            End If

            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New SqlConnection(sSQLCOnnect)
            ' lOpen becomes True only after this call succeeds. On failure it is set to False
            ' and ErrorMessage holds the reason.
            dbCon.Open()
            Dim difference = Now.Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(difference.TotalMilliseconds)
            ' Jika tidak ada error
            lOpen = True
            ' Return value (berhasil)
            Return True
        Catch ex As Exception
            ' Kesalahan
            lErrorMessage = "Unable to Open the database : " + ex.Message
            lOpen = False
            ' Return value (gagal)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns False and sets ErrorMessage on any failure. A reader-path result is fetched
    ''' afterwards through Read.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        ' Melakukan query
        ' Untuk membaca database
        Try
            ' SqlClient allows only one open reader per connection, so any earlier reader is
            ' closed before the new command runs.
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    ' Dibaca, jadi ditutup dulu (jika berurutan)
                    dbRead.Close()
                End If
            End If
            ' Reset dulu, baru kemudian disiapkan
            Dim sqlCMD As SqlCommand = New SqlCommand(sqlQuery, dbCon)
            ' Pengaturan timeout query
            sqlCMD.CommandTimeout = dbQueryTimeout

            ' Matching ignores case and can hit anywhere in the text. Only select, insert,
            ' update or show choose the reader path, and everything else runs through
            ' ExecuteNonQuery.
            If lReadOpen Then
                dbRead.Close()
            End If
            '
            ' Cek dulu:
            ' Apakah perintahnya merupakan perintah SELECT, INSERT, UPDATE, SHOW, atau yang lain. Jika yang lain, maka dijalankan dengan .ExecuteNonQuery() karena tidak harus menerima hasil
            '
            If Regex.IsMatch(sqlQuery, "select|insert|update|show", RegexOptions.IgnoreCase) = False Then
                ' Operasi ini tidak bisa menerima hasil, karena DDL, DML, dst.
                ' Eksekusi query
                lAffectedRecords = sqlCMD.ExecuteNonQuery()
                lIsNonquery = True
                ' Tutup pembacaan
                lReadOpen = False
                ' Selesai
            Else

                ' Operasi ini bisa menghasilkan suatu tempat penyimpanan data, karena DQL
                ' Disiapkan untuk dibaca datanya
                ' Eksekusi query
                dbRead = sqlCMD.ExecuteReader()
                lIsNonquery = False
                ' Tandai
                lReadOpen = True
            End If
            Return True
        Catch ex As Exception
            ' Kesalahan
            lErrorMessage = "Unable to Execute Query : " + ex.Message
            ' Return value (gagal)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the reader from the last reader-path Query, or Nothing before one has run. The next
    ''' Query call closes it.
    ''' </summary>
    Public Function Read() As SqlDataReader
        Return dbRead
    End Function
    '
    Private Sub dbCon_InfoMessage(sender As Object, e As SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Monitoring saat database melakukan cetakan2 -> info print
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class
