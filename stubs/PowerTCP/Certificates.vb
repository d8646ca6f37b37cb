' Stand-in for the certificate types of the Briderix.PowerTCP FTP component (namespace Briderix.PowerTCP.Ftp).
' The stores are the machine's own X.509 stores (System.Security.Cryptography.X509Certificates).
Imports System.Security.Cryptography.X509Certificates

Namespace Briderix.PowerTCP.Ftp

    Public Enum CertificateStoreLocation
        CurrentUser
        LocalMachine
        CurrentService
        Services
        Users
        CurrentUserGroupPolicy
        LocalMachineGroupPolicy
        LocalMachineEnterprise
    End Enum

    Public Enum CertificateStoreName
        None
        My
        AddressBook
        AuthRoot
        Authrootstore = AuthRoot
        CA
        CertificateAuthority = CA
        Disallowed
        Request
        Root
        SmartCardRoot
        Trust
        TrustedPeople
        TrustedPublisher
        Untrusted
        UserDS
        Dns
        Host
        Address
        Mail
        Remote
        Revoked
        ClientAuthIssuer
    End Enum

    ''' <summary>An X.509 certificate.</summary>
    Public Class Certificate
        Private ReadOnly lCert As X509Certificate2

        Public Sub New(ByVal certificate As X509Certificate2)
            lCert = certificate
        End Sub

        Friend ReadOnly Property X509() As X509Certificate2
            Get
                Return lCert
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return lCert.GetNameInfo(X509NameType.SimpleName, False)
            End Get
        End Property

        Public ReadOnly Property IssuedTo() As String
            Get
                Return lCert.Subject
            End Get
        End Property

        Public ReadOnly Property IssuerName() As String
            Get
                Return lCert.GetNameInfo(X509NameType.SimpleName, True)
            End Get
        End Property

        Public ReadOnly Property ExpirationDate() As Date
            Get
                Return lCert.NotAfter
            End Get
        End Property

        Public ReadOnly Property EmailAddress() As String
            Get
                Return lCert.GetNameInfo(X509NameType.EmailName, False)
            End Get
        End Property

        Public ReadOnly Property KeyUsage() As String
            Get
                For Each e As X509Extension In lCert.Extensions
                    If TypeOf e Is X509KeyUsageExtension Then Return CType(e, X509KeyUsageExtension).KeyUsages.ToString()
                Next
                Return ""
            End Get
        End Property

        Public ReadOnly Property SerialNumber() As String
            Get
                Return lCert.SerialNumber
            End Get
        End Property
    End Class

    ''' <summary>The certificates of one store of the machine.</summary>
    Public Class CertificateStore
        Implements IEnumerable

        Private ReadOnly lLocation As CertificateStoreLocation
        Private ReadOnly lName As CertificateStoreName
        Private ReadOnly lCertificates As New List(Of Certificate)

        Public Sub New()
            Me.New(CertificateStoreLocation.CurrentUser, CertificateStoreName.None)
        End Sub

        Public Sub New(ByVal location As CertificateStoreLocation, ByVal name As CertificateStoreName)
            lLocation = location
            lName = name
            Dim lStoreName As String = name.ToString()
            ' None is the default store, the personal one.
            If name = CertificateStoreName.None Then lStoreName = "My"
            Dim lStore As New X509Store(lStoreName, If(location.ToString().StartsWith("CurrentUser"), StoreLocation.CurrentUser, StoreLocation.LocalMachine))
            lStore.Open(OpenFlags.ReadOnly Or OpenFlags.OpenExistingOnly)
            Try
                For Each c As X509Certificate2 In lStore.Certificates
                    lCertificates.Add(New Certificate(c))
                Next
            Finally
                lStore.Close()
            End Try
        End Sub

        Public ReadOnly Property Location() As CertificateStoreLocation
            Get
                Return lLocation
            End Get
        End Property

        Public ReadOnly Property Name() As CertificateStoreName
            Get
                Return lName
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return lCertificates.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lCertificates.GetEnumerator()
        End Function
    End Class

End Namespace
