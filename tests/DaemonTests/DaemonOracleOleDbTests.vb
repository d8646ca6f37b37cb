Imports Xunit
Imports lantetra

''' <summary>
''' The daemon's Oracle and OLE DB drivers, as its CommitTransaction command calls them (and logs
''' what they throw). Mono has no OLE DB provider and there is no Oracle client, so only what runs
''' without a connection is tried.
''' </summary>
Public Class DaemonOracleOleDbTests

    <Fact>
    Public Sub CommitThatFailsIsReportedToTheCaller()
        ' No transaction could be begun, so the commit fails; the caller must not take the data as committed.
        Dim microsoft As New DatabaseORACLEmicrosoft
        microsoft.BeginTransaction()
        Assert.ThrowsAny(Of Exception)(Sub() microsoft.CommitTransaction())
        Dim oracleOledb As New DatabaseORACLEoledb
        oracleOledb.BeginTransaction()
        Assert.ThrowsAny(Of Exception)(Sub() oracleOledb.CommitTransaction())
        Dim oracle As New DatabaseORACLE
        oracle.BeginTransaction()
        Assert.ThrowsAny(Of Exception)(Sub() oracle.CommitTransaction())
        Dim oledb As New DatabaseOLEDB
        oledb.BeginTransaction()
        Assert.ThrowsAny(Of Exception)(Sub() oledb.CommitTransaction())
    End Sub

End Class
