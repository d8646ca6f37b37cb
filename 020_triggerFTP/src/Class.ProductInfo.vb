Imports System
Imports System.Runtime.InteropServices

''' <summary>
''' ComVisible(False) hides this class from COM callers, and its members are Friend, so only code in
''' the same assembly can reach them.
''' </summary>
<ComVisible(False)> Public Class ProductInfo

#Region " Properties .. "

    Private lCompany As String
    ''' <summary>
    ''' Has no setter, so its value can only come from the field lCompany inside this class.
    ''' </summary>
    Friend ReadOnly Property Company() As String
        Get
            Return lCompany
        End Get
    End Property
    Private lLicenseHive As String
    Friend ReadOnly Property LicenseHive() As String
        Get
            Return lLicenseHive
        End Get
    End Property
    Private lServiceName As String
    Friend ReadOnly Property ServiceName() As String
        Get
            Return lServiceName
        End Get
    End Property
    Private lApplicationID As String
    ''' <summary>
    ''' Unlike the three read-only properties above, any code in the assembly can set this one, and
    ''' the value is stored with no checks.
    ''' </summary>
    Friend Property ApplicationID() As String
        Get
            Return lApplicationID
        End Get
        Set(ByVal Value As String)
            lApplicationID = Value
        End Set
    End Property
    Private lApplicationDATA As String
    ''' <summary>
    ''' The value is stored and returned unchanged, as with ApplicationID.
    ''' </summary>
    Friend Property ApplicationDATA() As String
        Get
            Return lApplicationDATA
        End Get
        Set(ByVal Value As String)
            lApplicationDATA = Value
        End Set
    End Property

#End Region
End Class
