Imports Microsoft.Practices.Unity
Imports StrikeRisk.Infrastructure.Helpers
Imports StrikeRisk.Infrastructure.Services
Imports StrikeRisk.Resources.Enums
Imports StrikeRisk.Shell.ViewModels
Imports Xunit

Public Class LicenseTests

	''' <summary>
	''' xUnit builds a new instance of this class for each test, so each test runs against a freshly
	''' started container.
	''' </summary>
	Private ReadOnly _container As IUnityContainer = TestBootstrapper.RunContainer()

	''' <summary>
	''' Writes the settings through the container's ini service under the section and keys the
	''' licence service defines; autoDetect is stored as the text of the Boolean.
	''' </summary>
	Private Sub SaveNetworkSettings(autoDetect As Boolean, server As String)
		Dim iniFileService = _container.Resolve(Of IIniFileService)()
		iniFileService.WriteValue(LicenseService2.LicenseSection, LicenseService2.AutoDetectNetworkLicenseKey, autoDetect.ToString())
		iniFileService.WriteValue(LicenseService2.LicenseSection, LicenseService2.NetworkLicenseServerKey, server)
	End Sub

	<Fact>
	Public Sub CheckLicense_RefusesForTheKeyAndForTheNetworkServer()
		Dim licenseService = _container.Resolve(Of ILicenseService2)()

		' With no network server saved, the check is expected to fail on the key itself.
		SaveNetworkSettings(False, String.Empty)
		Assert.Equal(DD_ERRORCODE.DD_KEY_NOT_FOUND, licenseService.CheckLicense("KEY-1234", False))
		Assert.False(licenseService.IsLicenseValid)

		' The same key now fails on the server instead, which shows the saved settings are read
		' again on each check.
		SaveNetworkSettings(False, "licence-server")
		Assert.Equal(DD_ERRORCODE.DD_SERVER_NOT_FOUND, licenseService.CheckLicense("KEY-1234", False))
		Assert.False(licenseService.IsLicenseValid)
	End Sub

	<Fact>
	Public Sub OK_WithRunAndAKey_LeavesTheLicenceInvalidAndClosesTheDialog()
		SaveNetworkSettings(False, String.Empty)
		Dim viewModel = _container.Resolve(Of IProductActivationViewModel)()
		Dim closed = False
		' The close action is replaced by a flag so closing can be seen without a window.
		viewModel.CloseAction = Sub() closed = True
		viewModel.ActivationOption = SR_ACTIVATION_OPTION.SR_ACTIVATION_OPTION_RUN
		viewModel.LicenseKey = "KEY-1234"

		' OK with the Run option checks the key, leaves the run option at demo-expired, does not
		' set Cancel and still closes.
		viewModel.OKCommand.Execute(Nothing)

		Assert.Equal(DD_ERRORCODE.DD_KEY_NOT_FOUND, viewModel.ErrorCode)
		Assert.False(viewModel.IsLicenseValid)
		Assert.Equal(SR_RUN_OPTION.SR_RUN_OPTION_DEMO_EXPIRED, viewModel.RunOption)
		Assert.False(viewModel.Cancel)
		Assert.True(closed)
	End Sub

	<Fact>
	Public Sub Cancel_SetsCancelAndClosesTheDialog()
		Dim viewModel = _container.Resolve(Of IProductActivationViewModel)()
		Dim closed = False
		viewModel.CloseAction = Sub() closed = True

		viewModel.CancelCommand.Execute(Nothing)

		Assert.True(viewModel.Cancel)
		Assert.True(closed)
	End Sub

	<Fact>
	Public Sub OK_SavesTheNetworkSettings_ReadBackByANewViewModel()
		SaveNetworkSettings(False, String.Empty)
		Dim viewModel = _container.Resolve(Of IProductActivationViewModel)()
		' An empty close action lets OK finish without anything to close.
		viewModel.CloseAction = Sub()
							   End Sub
		viewModel.AutoDetectNetworkLicense = True
		viewModel.NetworkLicenseServer = "licence-server"

		viewModel.OKCommand.Execute(Nothing)

		' A second container and view model read the settings back from the ini file, not from the
		' first view model.
		Dim newViewModel = TestBootstrapper.RunContainer().Resolve(Of IProductActivationViewModel)()
		Assert.True(newViewModel.AutoDetectNetworkLicense)
		Assert.Equal("licence-server", newViewModel.NetworkLicenseServer)
		' The first view model's error code matches the server failure, so OK ran the check with
		' the new server.
		Assert.Equal(DD_ERRORCODE.DD_SERVER_NOT_FOUND, viewModel.ErrorCode)
	End Sub

	<Fact>
	Public Sub OK_OpensThePurchaseOrDemoKeyPageReadFromTheIniFile()
		Dim iniFileService = _container.Resolve(Of IIniFileService)()
		iniFileService.WriteValue("Web", "PurchaseAddress", "https://shop.invalid/buy")
		iniFileService.WriteValue("Web", "DemoKeyAddress", "https://shop.invalid/demo")
		Dim opened As New List(Of String)
		' Registering the recorder replaces IProcessWrapper in the container, so the view models
		' resolved below launch nothing and each Start argument is kept in order.
		_container.RegisterInstance(Of IProcessWrapper)(New RecordingProcessWrapper(opened))

		Dim purchase = _container.Resolve(Of IProductActivationViewModel)()
		purchase.CloseAction = Sub()
							   End Sub
		purchase.ActivationOption = SR_ACTIVATION_OPTION.SR_ACTIVATION_OPTION_PURCHASE
		purchase.OKCommand.Execute(Nothing)

		Dim demo = _container.Resolve(Of IProductActivationViewModel)()
		demo.CloseAction = Sub()
						   End Sub
		' With DemoFlag set and no activation option chosen, OK opens the demo key page.
		demo.DemoFlag = True
		demo.OKCommand.Execute(Nothing)

		' Exactly two pages were opened, purchase first and demo second.
		Assert.Equal({"https://shop.invalid/buy", "https://shop.invalid/demo"}, opened)
		Assert.False(demo.IsLicenseValid)
	End Sub

	Private Class RecordingProcessWrapper
		Implements IProcessWrapper

		Private ReadOnly _opened As List(Of String)

		Public Sub New(opened As List(Of String))
			_opened = opened
		End Sub

		Public Sub Start(fileName As String) Implements IProcessWrapper.Start
			_opened.Add(fileName)
		End Sub
	End Class
End Class
