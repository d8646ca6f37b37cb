Imports System.Runtime.InteropServices
''' <summary>
''' ComVisible(False) hides this class from COM clients even when the assembly itself is exposed to
''' COM.
''' </summary>
<ComVisible(False)> _
Public Class ProductInfo
    ''' <summary>
    ''' The Friend properties are reachable only inside this assembly; the read-only ones return
    ''' their backing field unchanged.
    ''' </summary>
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

    ''' <summary>
    ''' The setter stores the value as given, with no check, so Nothing and empty strings pass
    ''' through.
    ''' </summary>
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
            ' Copying into a local first gives the same result as returning the field directly.
            Dim LocalCompany As String = Me.lCompany
            Return LocalCompany
        End Get
    End Property
    
    ''' <summary>
    ''' The fields start as Nothing, so a property read before any assignment returns Nothing rather
    ''' than an empty string.
    ''' </summary>
    Private lCompany As String
    Private lLicenseHive As String
    Private lServiceName As String
    Private lApplicationID As String
    Private lApplicationDATA As String

    ''' <summary>
    ''' The body is empty, so a call does nothing and no call order depends on it.
    ''' </summary>
    Friend Shared Sub InitializeRuntime()
        ' The obfuscator's runtime hook, which does not exist here: nothing to start.
        ' e1RlCAZENhFg7ngPa8.eGuiSFMLAeSD46WskY.UHhCH3mzG6hkM()
    End Sub

    ''' <summary>
    ''' These Shared functions need no instance and read no state, so their result never varies.
    ''' </summary>
    Friend Shared Function AlwaysTrue() As Boolean
        Return True
    End Function

    Friend Shared Function AlwaysFalse() As Boolean
        Return False
    End Function

End Class
