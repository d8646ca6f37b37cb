Partial Module modManagerCommon

    ''' <summary>
    ''' Opens a preset database under its own name as handle, gDatabase(lDatabase.dbName), the way
    ''' OpenLogDatabase opens LOGGING, and tells whether its connection is open. A failed open shows
    ''' OpenDatabaseC's message and leaves no handle; the caller closes an open one with
    ''' dbCloseHandle. The two flags the callers pass change nothing here.
    ''' </summary>
    Friend Function OpenWEBDatabase(ByVal lDatabase As clsDBpreset, ByVal bFlag1 As Boolean, Optional ByVal bFlag2 As Boolean = False) As Boolean
        OpenDatabaseC(lDatabase)
        Return HandleUsed(lDatabase.dbName) AndAlso gDatabase(lDatabase.dbName).dbCON.isOpen
    End Function

End Module
