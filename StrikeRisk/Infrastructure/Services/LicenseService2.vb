Imports LicenceProtection
Imports StrikeRisk.Resources.Enums

Namespace Infrastructure.Services
	Public Interface ILicenseService2
		ReadOnly Property ErrorCode As DD_ERRORCODE
		ReadOnly Property IsLicenseValid As Boolean
		ReadOnly Property DaysLeft As Integer
		ReadOnly Property IsFirstRun As Boolean
		Function CheckLicense(licenseKey As String, demo As Boolean) As DD_ERRORCODE
	End Interface

	''' <summary>
	''' The licence check, through the licence protection: the key device, then the network licence
	''' server that the settings in StrikeRisk.ini name or auto-detect. No licence is valid until a
	''' check grants one.
	''' </summary>
	Public Class LicenseService2
		Implements ILicenseService2

		Public Const LicenseSection As String = "License"
		Public Const AutoDetectNetworkLicenseKey As String = "AutoDetectNetworkLicense"
		Public Const NetworkLicenseServerKey As String = "NetworkLicenseServer"

		Private ReadOnly _iniFileService As IIniFileService
		Private _errorCode As DD_ERRORCODE
		Private _isLicenseValid As Boolean
		Private _daysLeft As Integer
		Private _isFirstRun As Boolean

		Public Sub New(iniFileService As IIniFileService)
			_iniFileService = iniFileService
		End Sub

		Public ReadOnly Property ErrorCode As DD_ERRORCODE Implements ILicenseService2.ErrorCode
			Get
				Return _errorCode
			End Get
		End Property

		Public ReadOnly Property IsLicenseValid As Boolean Implements ILicenseService2.IsLicenseValid
			Get
				Return _isLicenseValid
			End Get
		End Property

		''' <summary>Days left on a time-restricted (demo) licence; -1 when it has no time limit.</summary>
		Public ReadOnly Property DaysLeft As Integer Implements ILicenseService2.DaysLeft
			Get
				Return _daysLeft
			End Get
		End Property

		Public ReadOnly Property IsFirstRun As Boolean Implements ILicenseService2.IsFirstRun
			Get
				Return _isFirstRun
			End Get
		End Property

		Public Function CheckLicense(licenseKey As String, demo As Boolean) As DD_ERRORCODE Implements ILicenseService2.CheckLicense
			Dim autoDetect As Boolean
			Boolean.TryParse(_iniFileService.ReadValue(LicenseSection, AutoDetectNetworkLicenseKey), autoDetect)
			Dim server = _iniFileService.ReadValue(LicenseSection, NetworkLicenseServerKey)
			_errorCode = CType(ProtectionCheck.CheckLicence(licenseKey, demo, autoDetect, server, _daysLeft, _isFirstRun), DD_ERRORCODE)
			_isLicenseValid = _errorCode = DD_ERRORCODE.DD_SUCCESS
			Return _errorCode
		End Function
	End Class
End Namespace
