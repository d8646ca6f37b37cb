''' <summary>
''' Network identity of a computer; the daemon logs the local one's domain at startup.
''' </summary>
Friend Class NetworkInformation

    Private lDomainName As String = ""

    Friend Shared ReadOnly Property LocalComputer() As NetworkInformation
        Get
            Dim netInfo As New NetworkInformation
            ' The domain of the account the daemon runs under, or the computer name for a local
            ' account.
            netInfo.lDomainName = Environment.UserDomainName
            Return netInfo
        End Get
    End Property

    Friend ReadOnly Property DomainName() As String
        Get
            Return lDomainName
        End Get
    End Property

End Class
