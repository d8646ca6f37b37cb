' Stand-in for JRO (Microsoft Jet and Replication Objects): JetEngine and its class JetEngineClass.
' The Jet database engine is a Windows component that no package serves, so compacting cannot be
' done here: CompactDatabase fails with a clear error, as JRO does when the engine is missing.
Namespace JRO

    Public Interface JetEngine
        Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
    End Interface

    Public Class JetEngineClass
        Implements JetEngine

        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String) Implements JetEngine.CompactDatabase
            Throw New NotSupportedException("The Jet database engine is not available on this machine.")
        End Sub

    End Class

End Namespace
