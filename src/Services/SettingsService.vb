Imports StrikeRisk.Infrastructure.Services

Namespace Services
	''' <summary>
	''' Keeps the shell's settings in StrikeRisk.ini.
	''' </summary>
	Public Class SettingsService
		Implements Interfaces.ISettingsService

		Private Const SettingsSection As String = "Settings"
		Private Const ShellWindowPlacementKey As String = "ShellWindowPlacement"

		Private ReadOnly _iniFileService As IIniFileService

		Public Sub New(iniFileService As IIniFileService)
			_iniFileService = iniFileService
			' The placement is read once, at construction; a missing value gives an empty string,
			' which SetPlacement treats as leaving the window as it is.
			ShellWindowPlacement = _iniFileService.ReadValue(SettingsSection, ShellWindowPlacementKey)
		End Sub

		Public Property ShellWindowPlacement As String Implements Interfaces.ISettingsService.ShellWindowPlacement

		Public Sub Save() Implements Interfaces.ISettingsService.Save
			' Writes the in-memory value; changes made after construction reach the file only when
			' Save runs.
			_iniFileService.WriteValue(SettingsSection, ShellWindowPlacementKey, ShellWindowPlacement)
		End Sub
	End Class
End Namespace
