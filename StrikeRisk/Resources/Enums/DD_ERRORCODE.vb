Imports LicenceProtection

Namespace Resources.Enums
	''' <summary>
	''' The result codes of the licence check.
	''' </summary>
	Public Enum DD_ERRORCODE
		DD_SUCCESS = 0
		DD_KEY_NOT_FOUND = ProtectionCheck.KeyNotFound
		DD_SERVER_NOT_FOUND = ProtectionCheck.ServerNotFound
	End Enum
End Namespace
