Namespace Interfaces
	''' <summary>
	''' The shell's settings, read at start and written by Save.
	''' </summary>
	Public Interface ISettingsService
		Property ShellWindowPlacement As String
		Sub Save()
	End Interface
End Namespace
