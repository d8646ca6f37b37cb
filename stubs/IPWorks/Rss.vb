' Stand-in for the Rss component of nsoftware IPWorks (nsoftware.IPWorks.Rss), with only the members
' the parts call: Config, GetFeed, Items.Count and Items(i).Guid. The feed is read and parsed by
' System.ServiceModel.Syndication (RSS 2.0 and Atom 1.0).
Imports System.ServiceModel.Syndication
Imports System.Xml

Namespace nsoftware.IPWorks

    Public Class Rss

        Private ReadOnly lConfig As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly lItems As New List(Of RssItem)

        ''' <summary>
        ''' "name=value" stores a setting; "name" alone returns the stored value ("" when unset).
        ''' </summary>
        Public Function Config(ByVal configurationString As String) As String
            Dim pos As Integer = configurationString.IndexOf("="c)
            If pos < 0 Then
                Dim value As String = ""
                lConfig.TryGetValue(configurationString.Trim, value)
                Return value
            End If
            lConfig(configurationString.Substring(0, pos).Trim) = configurationString.Substring(pos + 1)
            Return ""
        End Function

        ''' <summary>
        ''' Downloads and parses the feed at url; Items then holds its items in feed order.
        ''' </summary>
        Public Sub GetFeed(ByVal url As String)
            Dim feed As SyndicationFeed
            lItems.Clear()
            Using reader As XmlReader = XmlReader.Create(url)
                feed = SyndicationFeed.Load(reader)
            End Using
            For Each item As SyndicationItem In feed.Items
                lItems.Add(New RssItem(If(item.Id, "")))
            Next
        End Sub

        Public ReadOnly Property Items() As List(Of RssItem)
            Get
                Return lItems
            End Get
        End Property

    End Class

    Public Class RssItem

        Private ReadOnly lGuid As String

        Public Sub New(ByVal guid As String)
            lGuid = guid
        End Sub

        Public ReadOnly Property Guid() As String
            Get
                Return lGuid
            End Get
        End Property

    End Class

End Namespace
