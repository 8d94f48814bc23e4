' Defines the activation-choice and run-mode enums and the contract a product-activation view
' model exposes: license settings, OK and Cancel commands, a close callback, and read-only
' results.
Imports StrikeRisk.Resources
Imports StrikeRisk.Resources.Enums
Imports System.Windows.Input

Namespace ViewModels
Public Enum SR_ACTIVATION_OPTION
    SR_ACTIVATION_OPTION_PURCHASE
    SR_ACTIVATION_OPTION_RUN
End Enum
Public Enum SR_RUN_OPTION
    SR_RUN_OPTION_DEMO
    SR_RUN_OPTION_DEMO_CONTINUE
    SR_RUN_OPTION_DEMO_EXPIRED
    SR_RUN_OPTION_FULL_LICENSE
End Enum



Public Interface IProductActivationViewModel
    ReadOnly Property ErrorCode As Enums.DD_ERRORCODE
    ReadOnly Property Cancel As Boolean


    ''' <summary>
    ''' Selects purchasing or running; settable, unlike the read-only result properties.
    ''' </summary>
    Property ActivationOption As SR_ACTIVATION_OPTION

    Property CloseAction As Action

    ReadOnly Property OKCommand As ICommand
    ReadOnly Property CancelCommand As ICommand


    ReadOnly Property IsLicenseValid As Boolean
    ReadOnly Property DaysLeft As Integer

    Property LicenseKey As String
    Property AutoDetectNetworkLicense As Boolean
    Property NetworkLicenseServer As String

    Property DemoFlag As Boolean

    ''' <summary>
    ''' Read-only outcome: demo, continued demo, expired demo or full license.
    ''' </summary>
    ReadOnly Property RunOption As SR_RUN_OPTION


End Interface
End Namespace
