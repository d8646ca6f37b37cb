Class clsDBpreset
    Public dbName As String
    Public dbDescription As String
    Public dbDriver As DatabaseDriver
    Public dbServer As String         'only for SQLSERVER
    Public dbMDB As String            'only for ACCESS
    Public dbDSN As String            'only for ODBC
    Public dbUID As String            'only for ODBC, SQLSERVER, ORACLE, ORACLE_MS
    Public dbPWD As String            'only for ODBC, SQLSERVER, ORACLE, ORACLE_MS
    Public dbDB As String             'only for ODBC, SQLSERVER. ORACLE, ORACLE_MS (DataSource)
    Public dbConnectionTimeout As Int32 = 30
    Public dbQueryTimeout As Int32 = 300
    Public dbType As String           'only for SQLSERVER
    Public dbUseLogonIdentity As Boolean  'only for SQLSERVER
    Public dbPersistSecurityInfo As Boolean   'only for SQLSERVER
    Public dbTrustedConnection As Boolean     'only for ORACLE
End Class
