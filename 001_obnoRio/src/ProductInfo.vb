''' <summary>
''' Holds fixed product identifiers (a company name, a license hive name and a service name),
''' exposed read-only inside the library. It also holds an application ID and an application data
''' string that library code sets and reads. No value is validated or derived, and each property
''' returns its field as stored.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ProductInfo

    Dim lCompany As String = "BranoNix"
    Dim lLicenseHive As String = "FST-Pro.NET"
    Dim lServiceName As String = "fstp7d"

    ''' <summary>
    ''' Both start as Nothing and stay so until library code assigns them.
    ''' </summary>
    Dim lApplicationID As String
    Dim lApplicationDATA As String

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
        Set(ByVal value As String)
            lApplicationDATA = value
        End Set
        Get
            Return lApplicationDATA
        End Get
    End Property

    Friend Property ApplicationID() As String
        Set(ByVal value As String)
            lApplicationID = value
        End Set
        Get
            Return lApplicationID
        End Get
    End Property

    Friend ReadOnly Property Company() As String
        Get
            Dim lApplication As String = lCompany
            Return lApplication
        End Get
    End Property

End Class
