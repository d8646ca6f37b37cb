Partial Class clsDBpreset

    ' Database identifier
    Public dbName As String

    ' Database description
    Public dbDescription As String

    ' Database driver
    Public dbDriver As modMain.DatabaseDriver

    ' Database server
    Public dbServer As String

    ' MDB driver database file
    Public dbMDB As String

    ' DSN for ODBC connection
    Public dbDSN As String

    ' Server username
    Public dbUID As String

    ' Server password
    Public dbPWD As String

    ' Server database to use
    Public dbDB As String


    ' Database connection settings
    Public dbConnectionTimeout As Integer
    Public dbQueryTimeout As Integer
    Public dbType As String
    Public dbUseLogonIdentity As Boolean
    Public dbPersistSecurityInfo As Boolean
    Public dbTrustedConnection As Boolean

    Sub New()
        ' Runs first, so the two timeouts below always replace whatever it sets.
        InitializePreset(Me)
        dbConnectionTimeout = 30
        ' Seconds each: 30 to connect, 300, or five minutes, per query.
        dbQueryTimeout = 300
    End Sub

End Class
