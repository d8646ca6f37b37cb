''' <summary>
''' Holds one instance's product settings: a fixed company name, a registry license path and a
''' service name, plus an application ID and data values that callers set and read back.
''' ComVisible(False) hides the class from COM clients.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class ProductInfo
    Private lCompany As String = "Example Software Company"

    ''' <summary>
    ''' The path is built once, when the instance is created, by appending the text of
    ''' GetVolumeSerial to the fixed prefix, so LicenseHive always returns that same string.
    ''' </summary>
    Private lLicenseHive As String = "Software\ixvolorPPDFTools7\" & GetVolumeSerial.ToString

    Private lServiceName As String = "PDFserverManager"
    ''' <summary>
    ''' Both stay Nothing until a caller assigns them.
    ''' </summary>
    Private lApplicationID As String
    Private lApplicationDATA As String

    Friend ReadOnly Property LicenseHive As String
        Get
            Return lLicenseHive
        End Get
    End Property
    Friend ReadOnly Property ServiceName As String
        Get
            Return lServiceName
        End Get
    End Property
    Friend Property ApplicationDATA As String
        Get
            Return lApplicationDATA
        End Get
        Set(value As String)
            lApplicationDATA = value
        End Set
    End Property
    Friend Property ApplicationID As String
        Get
            Return lApplicationID
        End Get
        Set(value As String)
            lApplicationID = value
        End Set
    End Property

    Friend ReadOnly Property Company As String
        Get
            Return lCompany
        End Get
    End Property

    Friend Shared Function ReturnsTrue() As Boolean
        Return True
    End Function

    Friend Shared Function ReturnsFalse() As Boolean
        Return False
    End Function

End Class
