Option Explicit On

''' <summary>
''' Close, which the Decode XML tool calls on the linked DatabaseXML when it is done with a file.
''' </summary>
Partial Friend Class DatabaseXML

    Public Sub Close()
        xNAV = Nothing
        xDOC = Nothing
        lOpen = False
    End Sub

End Class
