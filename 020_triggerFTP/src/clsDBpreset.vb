''' <summary>
'''     Class clsDBpreset.
''' </summary>
Class clsDBpreset
    ''' <summary>
    '''     The database name
    ''' </summary>
    Public dbName As String

    ''' <summary>
    '''     The database description
    ''' </summary>
    Public dbDescription As String

    ''' <summary>
    '''     The database driver
    ''' </summary>
    Public dbDriver As modDatabaseObjects.DatabaseDriver

    ''' <summary>
    '''     The database server
    ''' </summary>
    Public dbServer As String

    ''' <summary>
    '''     The database MDB
    ''' </summary>
    Public dbMDB As String

    ''' <summary>
    '''     The database DSN
    ''' </summary>
    Public dbDSN As String

    ''' <summary>
    '''     The database user name
    ''' </summary>
    Public dbUID As String

    ''' <summary>
    '''     The database pwd
    ''' </summary>
    Public dbPWD As String

    ''' <summary>
    '''     The database db
    ''' </summary>
    Public dbDB As String

    ''' <summary>
    '''     The database connection timeout
    ''' </summary>
    Public dbConnectionTimeout As Integer

    ''' <summary>
    '''     The database query timeout
    ''' </summary>
    Public dbQueryTimeout As Integer

    ''' <summary>
    '''     The database type
    ''' </summary>
    Public dbType As String

    ''' <summary>
    '''     The database use logon identity
    ''' </summary>
    Public dbUseLogonIdentity As Boolean

    ''' <summary>
    '''     The database persist security information
    ''' </summary>
    Public dbPersistSecurityInfo As Boolean

    ''' <summary>
    '''     The database trusted connection
    ''' </summary>
    Public dbTrustedConnection As Boolean
End Class
