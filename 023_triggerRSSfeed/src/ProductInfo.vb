''' <summary>
''' Holds product identity strings in private fields behind Friend properties, so only code in the
''' same assembly can read them; ComVisible(False) keeps the class hidden from COM clients.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ProductInfo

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

    ''' <summary>
    ''' ApplicationDATA and ApplicationID are the only values with setters, so callers can change
    ''' them at run time.
    ''' </summary>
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

    ''' <summary>
    ''' One Dim declares all five String fields, and each starts as Nothing until assigned.
    ''' </summary>
    Dim lCompany, lLicenseHive, lServiceName, lApplicationID, lApplicationDATA As String


    Friend ReadOnly Property Company() As String
        Get
            Return lCompany
        End Get
    End Property

End Class
