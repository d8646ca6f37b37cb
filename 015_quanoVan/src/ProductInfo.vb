''' <summary>
''' Holds product and service settings in private string fields and exposes them through Friend
''' properties, so only code in the same assembly can reach them; ApplicationID and ApplicationDATA
''' can be set, while Company, LicenseHive and ServiceName are read-only. ComVisible(False) hides
''' the class from COM clients.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ProductInfo

    Dim lCompany As String

    Dim lLicenseHive As String
    Dim lServiceName As String

    ' Do not localize application's ApplicationID property and value
    Dim lApplicationID As String
    Dim lApplicationDATA As String

#Region "Product and Service Information"

    ''' <summary>
    ''' Shared helper that returns a constant and needs no instance.
    ''' </summary>
    Friend Shared Function AlwaysTrue() As Boolean

        Return True

    End Function

    Friend Shared Function AlwaysFalse() As Boolean
        Return False
    End Function


    Friend Property ApplicationID() As String
        Set(ByVal Value As String)
            lApplicationID = Value
        End Set
        Get
            Return lApplicationID
        End Get
    End Property

    Friend ReadOnly Property Company() As String
        Get

            ' The local holds the same string reference as the field.
            Dim d As String = lCompany
            Return d

        End Get
    End Property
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
    ''' Settable like ApplicationID, with no validation, so any value, including Nothing, is stored
    ''' as given.
    ''' </summary>
    Friend Property ApplicationDATA() As String
        Set(ByVal Value As String)
            lApplicationDATA = Value
        End Set
        Get
            Return lApplicationDATA
        End Get
    End Property

#End Region

End Class
