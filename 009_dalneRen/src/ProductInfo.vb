Imports System.ComponentModel

<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Public Class ProductInfo
    ''' <summary>
    ''' Company, licence hive and service name are fixed at creation and have no setters, so callers
    ''' can only read them.
    ''' </summary>
    Private lCompany As String = "BranoNix"
    Private lLicenseHive As String = "FST-Pro.NET"
    Private lServiceName As String = "fstp7d"
    ''' <summary>
    ''' ApplicationID and ApplicationDATA stay Nothing until something assigns them.
    ''' </summary>
    Private lApplicationID As String
    ''' <summary>
    ''' Only ApplicationID and ApplicationDATA have setters, and as Friend members they can be
    ''' assigned only from within the same assembly.
    ''' </summary>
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
            Dim rV As String = lCompany
            Return rV
        End Get
    End Property

    ' The product's key under the company's registry key, named as the licence hive.
    Friend ReadOnly Property Product() As String
        Get
            ' Reads the same field as LicenseHive, so the two values always agree.
            Return lLicenseHive
        End Get
    End Property
End Class
