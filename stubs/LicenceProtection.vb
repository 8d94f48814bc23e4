' Stand-in for the licence protection behind DD_ERRORCODE: a licence key device on this machine and a
' network licence server, neither of which is rebuilt here. It always refuses, with an error code; no
' key, server, setting or date makes it grant a licence.

Namespace LicenceProtection

	Public Module ProtectionCheck

		''' <summary>No licence key device answered on this machine.</summary>
		Public Const KeyNotFound As Integer = 1

		''' <summary>No network licence server answered.</summary>
		Public Const ServerNotFound As Integer = 2

		''' <summary>
		''' Asks the key device for a licence (a demo licence when demo is set), then the network
		''' licence server when autoDetectServer is set or a server is named. Returns 0 when a licence
		''' is granted, with its daysLeft (-1 when it has no time limit) and whether this is its first
		''' run; else an error code.
		''' </summary>
		Public Function CheckLicence(licenceKey As String, demo As Boolean, autoDetectServer As Boolean, serverName As String, ByRef daysLeft As Integer, ByRef firstRun As Boolean) As Integer
			daysLeft = 0
			firstRun = False
			Return If(autoDetectServer OrElse Not String.IsNullOrEmpty(serverName), ServerNotFound, KeyNotFound)
		End Function

	End Module

End Namespace
