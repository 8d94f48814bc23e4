Imports BelmeLio.Common.WPF
Imports Microsoft.Practices.ServiceLocation
Imports Prism.Commands
Imports StrikeRisk.Infrastructure.Commands
Imports StrikeRisk.Infrastructure.Services
Imports StrikeRisk.Shell.Views

Namespace ViewModels
	''' <summary>
	''' The main window's view model.
	''' </summary>
	Public Class ShellWindowViewModel
		Inherits ViewModelBase

		Private ReadOnly _settingsService As Interfaces.ISettingsService
		Private ReadOnly _licenseService As ILicenseService2

		Public Sub New(globalCommands As IGlobalCommands, settingsService As Interfaces.ISettingsService, licenseService As ILicenseService2)
			ViewApplicationCommands = globalCommands
			_settingsService = settingsService
			_licenseService = licenseService
		End Sub

		Public ReadOnly Property Title As String = Resources.ShellStrings.ShellWindowViewModel_StrikeRisk

		Public ReadOnly Property CaptionVisibility As Boolean = True

		''' <summary>The global commands, which the window's key bindings run.</summary>
		Public ReadOnly Property ViewApplicationCommands As IGlobalCommands

		''' <summary>Runs when the window closes; a registered command may cancel the close.</summary>
		Public ReadOnly Property ShutdownCommand As CompositeCommand
			Get
				Return ViewApplicationCommands.ShutdownCommand
			End Get
		End Property

		Public Property CloseAction As Action

		Public Property ShellWindowPlacement As String
			Get
				Return _settingsService.ShellWindowPlacement
			End Get
			Set(value As String)
				_settingsService.ShellWindowPlacement = value
			End Set
		End Property

		Public Sub SaveSettings()
			_settingsService.Save()
		End Sub

		''' <summary>
		''' Without a valid licence the product activation dialog asks what to do; when it is
		''' cancelled or the licence is still not valid, the main window closes.
		''' </summary>
		Public Sub CheckLicense2()
			_licenseService.CheckLicense(String.Empty, False)
			If _licenseService.IsLicenseValid Then Return
			Dim activation = ServiceLocator.Current.GetInstance(Of IProductActivationViewModel)()
			Dim view As New ProductActivationView(activation) With {.Owner = System.Windows.Application.Current.MainWindow}
			view.ShowDialog()
			If activation.Cancel OrElse Not _licenseService.IsLicenseValid Then CloseAction.Invoke()
		End Sub
	End Class
End Namespace
