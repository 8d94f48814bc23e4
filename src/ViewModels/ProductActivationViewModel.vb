Imports BelmeLio.Common.WPF
Imports Prism.Commands
Imports System.Windows.Input
Imports StrikeRisk.Infrastructure.Helpers
Imports StrikeRisk.Infrastructure.Services
Imports StrikeRisk.Resources.Enums

Namespace ViewModels
Public Class ProductActivationViewModel
    Inherits ViewModelBase
    Implements IProductActivationViewModel, ICloseWindow

    ' The web pages' addresses are read from StrikeRisk.ini; none is built in.
    Private Const WebSection As String = "Web"
    Private Const PurchaseAddressKey As String = "PurchaseAddress"
    Private Const DemoKeyAddressKey As String = "DemoKeyAddress"

    Private ReadOnly _licenseService As ILicenseService2
    Private ReadOnly _iniFileService As IIniFileService
    Private ReadOnly _processWrapper As IProcessWrapper

    ''' <summary>
    ''' Reads the saved network licence settings, selects Run as the default option and takes a
    ''' first snapshot of the licence state, so the dialog opens showing the current licence.
    ''' </summary>
    Public Sub New(licenseService As ILicenseService2, iniFileService As IIniFileService, processWrapper As IProcessWrapper)
        _licenseService = licenseService
        _iniFileService = iniFileService
        _processWrapper = processWrapper
        OKCommand = New DelegateCommand(Of Object)(AddressOf OnOK)
        CancelCommand = New DelegateCommand(Of Object)(AddressOf OnCancel)
        Dim autoDetect As Boolean
        ' TryParse leaves autoDetect False when the key is missing or its value is not "True" or
        ' "False" (case ignored); OnOK writes the value back with ToString, so it reads back the
        ' same.
        Boolean.TryParse(_iniFileService.ReadValue(LicenseService2.LicenseSection, LicenseService2.AutoDetectNetworkLicenseKey), autoDetect)
        AutoDetectNetworkLicense = autoDetect
        NetworkLicenseServer = _iniFileService.ReadValue(LicenseService2.LicenseSection, LicenseService2.NetworkLicenseServerKey)
        ActivationOption = SR_ACTIVATION_OPTION.SR_ACTIVATION_OPTION_RUN
        ' Commands and settings are set first; this call fills ErrorCode, IsLicenseValid, DaysLeft
        ' and RunOption from the service.
        UpdateLicenseState()
    End Sub

    Public Property ErrorCode As DD_ERRORCODE Implements IProductActivationViewModel.ErrorCode
    Public Property Cancel As Boolean Implements IProductActivationViewModel.Cancel
    Public Property ActivationOption As SR_ACTIVATION_OPTION Implements IProductActivationViewModel.ActivationOption
    Public ReadOnly Property OKCommand As ICommand Implements IProductActivationViewModel.OKCommand
    Public ReadOnly Property CancelCommand As ICommand Implements IProductActivationViewModel.CancelCommand
    Public Property IsLicenseValid As Boolean Implements IProductActivationViewModel.IsLicenseValid
    Public Property DaysLeft As Integer Implements IProductActivationViewModel.DaysLeft
    Public Property LicenseKey As String Implements IProductActivationViewModel.LicenseKey
    Public Property AutoDetectNetworkLicense As Boolean Implements IProductActivationViewModel.AutoDetectNetworkLicense
    Public Property NetworkLicenseServer As String Implements IProductActivationViewModel.NetworkLicenseServer
    Public Property DemoFlag As Boolean Implements IProductActivationViewModel.DemoFlag
    Public Property RunOption As SR_RUN_OPTION Implements IProductActivationViewModel.RunOption

    ''' <summary>
    ''' Starts as Nothing; the view fills it in with its own Close call.
    ''' </summary>
    Public Property CloseAction As System.Action Implements ICloseWindow.CloseAction, IProductActivationViewModel.CloseAction

    ''' <summary>
    ''' Purchase opens the purchase page. Run saves the network licence settings and checks the
    ''' licence again with the key typed, as a demo after opening the demo-key page when DemoFlag is
    ''' set. Then the dialog closes.
    ''' </summary>
    Private Sub OnOK(parameter As Object)
        ' The Purchase path only opens a page: it saves no settings and leaves the licence state
        ' as it was.
        If ActivationOption = SR_ACTIVATION_OPTION.SR_ACTIVATION_OPTION_PURCHASE Then
            OpenPage(PurchaseAddressKey)
        Else
            ' Both settings are stored before the check, so the next dialog's constructor reads
            ' back what was entered here.
            _iniFileService.WriteValue(LicenseService2.LicenseSection, LicenseService2.AutoDetectNetworkLicenseKey, AutoDetectNetworkLicense.ToString())
            _iniFileService.WriteValue(LicenseService2.LicenseSection, LicenseService2.NetworkLicenseServerKey, NetworkLicenseServer)
            ' The demo-key page opens before the check runs, and the key checked is still
            ' LicenseKey as typed.
            If DemoFlag Then OpenPage(DemoKeyAddressKey)
            _licenseService.CheckLicense(LicenseKey, DemoFlag)
            ' Refreshes the state after the check, so RunOption reflects its result when the
            ' dialog closes.
            UpdateLicenseState()
        End If
        ' Both OK paths close the dialog, so the view must have set CloseAction before either
        ' command runs.
        CloseAction.Invoke()
    End Sub

    Private Sub OnCancel(parameter As Object)
        ' Cancel lets the caller tell this apart from OK; the licence state keeps its earlier
        ' values.
        Cancel = True
        CloseAction.Invoke()
    End Sub

    Private Sub OpenPage(addressKey As String)
        Dim address = _iniFileService.ReadValue(WebSection, addressKey)
        ' In VB, Nothing equals String.Empty, so a missing or blank address starts nothing.
        If address <> String.Empty Then _processWrapper.Start(address)
    End Sub

    ''' <summary>
    ''' The order of checks matters: a valid licence with negative DaysLeft counts as full, so a
    ''' valid one with DaysLeft = -1 gives FULL_LICENSE. A valid one with DaysLeft = 12 gives DEMO
    ''' on first run and DEMO_CONTINUE after that. Any invalid licence gives DEMO_EXPIRED whatever
    ''' DaysLeft is.
    ''' </summary>
    Private Sub UpdateLicenseState()
        ErrorCode = _licenseService.ErrorCode
        IsLicenseValid = _licenseService.IsLicenseValid
        DaysLeft = _licenseService.DaysLeft
        If Not IsLicenseValid Then
            RunOption = SR_RUN_OPTION.SR_RUN_OPTION_DEMO_EXPIRED
        ElseIf DaysLeft < 0 Then
            RunOption = SR_RUN_OPTION.SR_RUN_OPTION_FULL_LICENSE
        ElseIf _licenseService.IsFirstRun Then
            RunOption = SR_RUN_OPTION.SR_RUN_OPTION_DEMO
        Else
            RunOption = SR_RUN_OPTION.SR_RUN_OPTION_DEMO_CONTINUE
        End If
    End Sub
End Class
End Namespace
