' Holds a product's identifying strings for code in the same assembly: company, license hive and
' service name are exposed read-only, while application ID and data can be read and written. Two
' shared helpers return fixed boolean results.
Imports ComponentFactory.Krypton.Navigator
''' <summary>
''' Keeps this class hidden from COM callers even if the assembly as a whole is COM-visible.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ProductInfo
    Private lCompany As String
    Private lLicenseHive As String
    Private lServiceName As String
    Private lApplicationID As String
    Private lApplicationDATA As String

    Friend ReadOnly Property LicenseHive() As String
        Get
            Return Me.lLicenseHive
        End Get
    End Property
    Friend ReadOnly Property ServiceName() As String
        Get
            Return Me.lServiceName
        End Get
    End Property
    Friend Property ApplicationDATA() As String
        Get
            Return Me.lApplicationDATA
        End Get
        Set(ByVal Value As String)
            Me.lApplicationDATA = Value
        End Set
    End Property
    Friend Property ApplicationID() As String
        Get
            Return Me.lApplicationID
        End Get
        Set(ByVal Value As String)
            Me.lApplicationID = Value
        End Set
    End Property

    Friend ReadOnly Property Company() As String
        Get
            Dim lCompany_ As String = Me.lCompany
            Return lCompany_
        End Get
    End Property

    ''' <summary>
    ''' Returns a constant, so callers get the same result without any instance state.
    ''' </summary>
    Friend Shared Function AlwaysTrue() As Boolean
        Return True
    End Function

    Friend Shared Function AlwaysFalse() As Boolean
        Return False
    End Function

End Class
