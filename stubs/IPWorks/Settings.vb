' Part of the stand-in for nsoftware IPWorks: the Config("name=value") store that every component has.
Namespace nsoftware.IPWorks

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
