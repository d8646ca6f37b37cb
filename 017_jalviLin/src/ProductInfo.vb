''' <summary>
''' Holds five product-related strings for use inside the same assembly, since every property is
''' Friend and ComVisible(False) keeps the class out of COM type exports. ApplicationID and
''' ApplicationDATA can be both read and set, while LicenseHive, ServiceName and Company are
''' read-only and return their backing fields unchanged, with no validation or defaulting.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Public Class ProductInfo

    Private lCompany As String
    Private lLicenseHive As String
    Private lServiceName As String
    Private lApplicationID As String
    Private lApplicationDATA As String

    Friend ReadOnly Property LicenseHive() As String
        Get
            Return lLicenseHive
        End Get
    End Property

    Friend ReadOnly Property ServiceName() As String
        Get
            Return lServiceName
        End Get
    End Property

    Friend Property ApplicationDATA() As String
        Get
            Return lApplicationDATA
        End Get
        Set(ByVal value As String)
            lApplicationDATA = value
        End Set
    End Property

    Friend Property ApplicationID() As String
        Get
            Return lApplicationID
        End Get
        Set(ByVal value As String)
            lApplicationID = value
        End Set
    End Property

    Friend ReadOnly Property Company() As String
        Get
            Dim st As String
            st = lCompany
            Return st
        End Get
    End Property
End Class
