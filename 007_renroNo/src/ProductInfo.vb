' Holds product settings as strings behind Friend properties, so only code in the same assembly
' can read them. Callers can change ApplicationID and ApplicationDATA, while Company, LicenseHive
' and ServiceName only expose their private fields.
Imports System.DirectoryServices.AccountManagement

''' <summary>
''' ComVisible(False) leaves this class out of the assembly's COM type library.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ProductInfo
    Friend ReadOnly Property LicenseHive As String
        Get
            ' Assigning to the property name sets the getter's return value, just as Return does
            ' in Company.
            LicenseHive = lLicenseHive
        End Get
    End Property

    Private lCompany As String
    Private lLicenseHive As String

    Private lServiceName As String

    Private lApplicationID As String
    Private lApplicationDATA As String
#Region "PROPERTIES---------------------------------------------------------------------------------------------------------------------------------"

    Friend ReadOnly Property ServiceName As String
        Get
            ServiceName = lServiceName
        End Get
    End Property

    Friend Property ApplicationDATA As String
        Get
            ApplicationDATA = lApplicationDATA
        End Get
        Set(value As String)
            ' The value is stored with no check, so Nothing or an empty string is kept as given.
            lApplicationDATA = value
        End Set

    End Property

    Friend Property ApplicationID As String
        Get
            ApplicationID = lApplicationID
        End Get
        Set(value As String)
            lApplicationID = value
        End Set

    End Property

    Friend ReadOnly Property Company() As String
        Get
            Return lCompany
        End Get


    End Property

#End Region


#Region "METHODES---------------------------------------------------------------------------------------------------------------------------------"


#End Region

    ''' <summary>
    ''' Shared, so it is called on the class without an instance, and it returns True on every call.
    ''' </summary>
    Friend Shared Function AlwaysTrue() As Boolean
        AlwaysTrue = True
    End Function
    Friend Shared Function AlwaysFalse() As Boolean
        AlwaysFalse = False
    End Function

End Class
