Imports System.Security.Cryptography
''' <summary>
''' Holds fixed settings exposed through read-only properties, plus two values the caller sets at
''' run time. ComVisible(False) keeps the class hidden from COM clients.
''' </summary>
<Runtime.InteropServices.ComVisible(False)> Public Class ProductInfo

	Private lCompany As String = "GALMEVEL Solutions"
	''' <summary>
	''' Full registry key path with the root hive as its first segment. LicenseHive returns it
	''' unchanged.
	''' </summary>
	Private lLicenseHive As String = "HKEY_CURRENT_USER\Software\Briratix\VeeamTools"
	Private lServiceName As String = "Veeam Trigger Mail Service"
	Private lApplicationID As String
	Private lApplicationDATA As String

	Sub New()
		MyBase.New()
	End Sub

	Friend ReadOnly Property Company As String
		Get
			Return lCompany
		End Get
	End Property

	Friend REadOnly Property LicenseHive As String
		Get
			Return lLicenseHive
		End Get
	End Property
	Friend ReadOnly Property ServiceName As String
		Get
			Return lServiceName
		End Get
	End Property

	''' <summary>
	''' ApplicationID and ApplicationDATA stay Nothing until assigned, and their setters store any
	''' value without checks.
	''' </summary>
	Friend Property ApplicationID As String
		Get
				Return lApplicationID
		End Get
		Set(ByVal value As String)
				lApplicationID = value
		End Set
	End Property

	Friend Property ApplicationDATA As String
		Get
				Return lApplicationDATA
		End Get
		Set(ByVal value As String)
				lApplicationDATA = value
		End Set
	End Property


End Class
