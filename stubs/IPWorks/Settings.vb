' Part of the stand-in for nsoftware IPWorks: the Config("name=value") store that every component has, and
' the server names the components take.
Namespace nsoftware.IPWorks

    ''' <summary>A server name as "host" or "host:port"; the port reaches a server that is not on its protocol's own.</summary>
    Friend Module ServerName

        Friend Function HostOf(ByVal server As String) As String
            Return If(server.Count(Function(c) c = ":"c) = 1, server.Split(":"c)(0), server)
        End Function

        Friend Function PortOf(ByVal server As String, ByVal defaultPort As Integer) As Integer
            Return If(server.Count(Function(c) c = ":"c) = 1, CInt(server.Split(":"c)(1)), defaultPort)
        End Function

    End Module

    Friend Class Settings

        Private ReadOnly lValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>
        ''' "name=value" stores a setting; "name" alone returns the stored value ("" when unset).
        ''' </summary>
        Public Function Config(ByVal configurationString As String) As String
            If configurationString Is Nothing Then Return ""
            Dim pos As Integer = configurationString.IndexOf("="c)
            If pos < 0 Then
                Dim value As String = ""
                lValues.TryGetValue(configurationString.Trim, value)
                Return value
            End If
            lValues(configurationString.Substring(0, pos).Trim) = configurationString.Substring(pos + 1)
            Return ""
        End Function

    End Class

End Namespace
