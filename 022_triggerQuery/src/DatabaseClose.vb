''' <summary>
''' Close, which modQuery calls on every database class once its queries have run, for the classes
''' of this part that lack it: the connection is closed and released.
''' </summary>
Partial Class DatabaseACCESS
    Public Sub Close()
        ' Errors are ignored, so a connection that never opened is simply skipped.
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
End Class

Partial Class DatabaseORACLEoledb
    Public Sub Close()
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
End Class

Partial Class DatabaseORACLEmicrosoft
    Public Sub Close()
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
End Class

Partial Class DatabaseMYSQL
    Public Sub Close()
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
End Class

Partial Class DatabaseXML
    ''' <summary>The XML file is read whole into a dataset; closing drops it.</summary>
    Public Sub Close()
        dbDataset = Nothing
        lOpen = False
    End Sub
End Class

Partial Class DatabaseOLEDB
    Public Sub Close()
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
End Class

Partial Class DatabaseSHAREPOINT_OLEDB
    Public Sub Close()
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
End Class

Partial Class DatabaseODBC
    Public Sub Close()
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
End Class

Partial Class DatabaseSQLSERVER
    Public Sub Close()
        On Error Resume Next
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
End Class
