''' <summary>
''' These capability flags are constants and never depend on feed data or settings.
''' </summary>
Friend Module modBranoNix
    'Module related functions
    Friend Sub PluginInit()

        gInfo.ApplicationDATA = "workflow\events"

    End Sub

    'Class must implement ISMEventTrigger
    Friend Function ImplementsEventTrigger() As Boolean

        Return True

    End Function

    'Only return TRUE if an implementation is done for GetMonitoredObject
    Friend Function ImplementsGetMonitoredObject() As Boolean

        Return False

    End Function

End Module
