' Plain record of one named database configuration: driver, server, file, DSN, credentials,
' database or connection text, timeouts and authentication flags, which PresetOpenDatabase reads
' when connecting.
Imports System.Data

Class clsDBpreset
    Public dbName As String
    Public dbDescription As String


    Public dbDriver As modDatabaseObjects.DatabaseDriver

    Public dbServer As String
    Public dbMDB As String
    Public dbDSN As String
    Public dbUID As String

    Public dbPWD As String
    Public dbDB As String

    Public dbConnectionTimeout As Integer
    Public dbQueryTimeout As Integer
    Public dbType As String

    Public dbUseLogonIdentity As Boolean
    Public dbPersistSecurityInfo As Boolean

    Public dbTrustedConnection As Boolean
End Class
