''' <summary>
''' Holds string settings for a product and is hidden from COM. The license hive, service name and
''' company are read-only, and nothing in the class assigns them, so they read as Nothing. The
''' application ID and data can be set and read back by other code in the same assembly.
''' Construction calls the shared signature check and discards its result.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class ProductInfo

    Private lCompany As String
    Public Sub New()
        CheckSignature()
    End Sub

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
        Set(value As String)
            lApplicationDATA = value
        End Set
    End Property

    Friend Property ApplicationID() As String
        Get

            Return lApplicationID
        End Get
        Set(ByVal Value As String)

            lApplicationID = Value

        End Set
    End Property
    Friend ReadOnly Property Company() As String
        Get
            ' Assigning to the property name sets the Get's return value in Visual Basic.
            Company = lCompany
        End Get

    End Property

    Private lLicenseHive As String
    Private lServiceName As String
    ''' <summary>
    ''' The single As String clause types both fields.
    ''' </summary>
    Private lApplicationID, lApplicationDATA As String
#Region "Sign Block"
    Friend Shared Function CheckSignature() As Boolean

        ' Returns True unconditionally, so the constructor's call changes no state.
        Return True
    End Function

    Friend Shared Function CheckProduct() As Boolean

        ' Returns False for every call.
        Return False
    End Function

#End Region

End Class
