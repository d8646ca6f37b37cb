Imports System
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

''' <summary>
''' Wraps one MySqlConnection. Server, Database, the credentials and the timeouts are read only by
''' Open, so set them first. Unlike the SQL Server class, this class records no connect duration and
''' logs no server messages.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseMYSQL
    '
    ' ********************** Kelas khusus database MySQL ***************************'
    '   1. Kelas ini merupakan kelas koneksi ke database MySQL
    '
    '
    ' Variable2 Internal
    Private dbCon                        As MySqlConnection
    Private dbTrans                      As MySqlTransaction
    Private dbAdapter                    As MySqlDataAdapter
    Private dbRead                       As MySqlDataReader
    Private dbDataset                    As DataSet
    ' Pengaturan Koneksi
    Private dbConnectTimeout             As Integer
    Private dbQueryTimeout               As Integer
    ' Variable2 Internal
    Private lOpen                        As Boolean
    Private lServer                      As String
    Private lUsername                    As String
    Private lPassword                    As String
    Private lDatabase                    As String
    Private lErrorMessage                As String
    Private lReadOpen                    As Boolean
    '
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs a successful Open first, because dbCon is Nothing before that.
            Return dbCon.GetSchema("TABLES")
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If (tableName = "") Then
                Return dbCon.GetSchema("COLUMNS")
            Else
                ' Restrictions follow the order catalog, schema, table, column, so only the table
                ' name filters here. An empty name returns all columns.
                Return dbCon.GetSchema("COLUMNS", New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    Public ReadOnly Property Connection() As MySqlConnection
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
        ' Untuk koneksi ke database MySQL

        Try
            Dim sSQLCOnnect               As String
            ' Mulai koneksi
            Dim strSQLConnectPort         As String
            Dim strSQLConnectHost         As String

            ' Pastikan reader dalam posisi tertutup
            lReadOpen = False

            ' Membentuk String Koneksi ke database
            strSQLConnectPort = ""
            ' A server given as host:port is split at the colon. For example, "db1:3307" gives
            ' host db1 and port 3307, and any text after a second colon is dropped.
            strSQLConnectHost = lServer
            If (lServer.Contains(":") = True) Then
                ' Terdapat port
                strSQLConnectHost = lServer.Split(":"c)(0)
                strSQLConnectPort = lServer.Split(":"c)(1)
            End If
            ' Menyiapkan string koneksi
            sSQLCOnnect = "server='" + strSQLConnectHost + "';user='" + lUsername + "';password='" + lPassword + "';database='" + lDatabase + "'"
            ' Apakah ada port?
            If (strSQLConnectPort <> "") Then
                ' The port is appended only when one was given, otherwise the connector default
                ' applies.
                sSQLCOnnect = sSQLCOnnect + ";port='" + strSQLConnectPort + "'"
            End If
            ' Menambahkan connection timeout dan query timeout
            sSQLCOnnect = sSQLCOnnect + ";connect timeout=" + dbConnectTimeout.ToString + ";default command timeout=" + dbQueryTimeout.ToString
            ' Both timeouts also go into the connection string, while Query sets the command
            ' timeout again on each command.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySqlConnection(sSQLCOnnect)
            ' lOpen becomes True only after this call succeeds. On failure ErrorMessage holds the
            ' reason.
            dbCon.Open()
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
    Public Function Query(ByVal sqlQuery As String) As Boolean
        ' Melakukan query
        ' Untuk membaca database
        Try
            ' The connector allows one open reader per connection, so the previous reader is
            ' closed before the next command runs.
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    ' Dibaca, jadi ditutup dulu (jika berurutan)
                    dbRead.Close()
                End If
            End If

            ' Disiapkan untuk dibaca datanya
            Dim sqlCMD As MySqlCommand = New MySqlCommand(sqlQuery, dbCon)
            ' Pengaturan timeout query
            sqlCMD.CommandTimeout = dbQueryTimeout

            ' Matching ignores case and can hit anywhere in the text. Select or show in any case
            ' choose the reader path, and insert and update run through ExecuteNonQuery
            ' here.
            If lReadOpen Then
                dbRead.Close()
            End If

            ' Mulai eksekusi sekarang
            If Regex.IsMatch(sqlQuery, "select|show", RegexOptions.IgnoreCase) = False Then
                '
                ' Bukan menampilkan / select, tetapi lainnya (insert, update, delete dll)
                ' Dieksekusi, karena hasilnya tidak ditampung ke tempat penampungan
                sqlCMD.ExecuteNonQuery()
                ' Tutup pembacaan
                lReadOpen = False
            Else
                ' Eksekusi untuk membaca; show / select
                dbRead = sqlCMD.ExecuteReader()
                ' Tandai pembacaan terbuka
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
    ''' Returns the reader from the last select or show Query, or Nothing before one has run. The
    ''' next Query call closes it.
    ''' </summary>
    Public Function Read() As MySqlDataReader
        Return dbRead
    End Function
End Class
