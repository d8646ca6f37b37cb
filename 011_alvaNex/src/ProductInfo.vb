''' <summary>
''' Holds fixed identity strings (company, license hive and service name) that callers inside the
''' assembly can read but not change, plus two assembly-settable values for application ID and data.
''' The ComVisible(False) attribute hides the class from COM clients.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Public Class ProductInfo

#Region "Const Variables"

	Private lCompany As String = "Welvelor Software Technologies"
	Private lLicenseHive As String = "alvaNex"
	Private lServiceName As String = "nImaging Import Service"
	''' <summary>
	''' Neither field has an initializer, so each reads Nothing until its property setter runs.
	''' </summary>
	Private lApplicationID As String
	Private lApplicationDATA As String

#End Region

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
		Set(value As String)
			lApplicationID = value
		End Set
	End Property

	Friend ReadOnly Property Company() As String
		Get
			Return lCompany
		End Get
	End Property

	''' <summary>
	''' These return constants and touch no instance state.
	''' </summary>
	Friend Shared Function AlwaysTrue() As Boolean
		Return True
	End Function

	Friend Shared Function AlwaysFalse() As Boolean
		Return False
	End Function

End Class
