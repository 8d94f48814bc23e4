Imports BelmeLio.Common.WPF
Imports Prism.Commands

Namespace ViewModels
Public Class ProductActivationViewModel
    Inherits ViewModelBase
    Implements IProductActivationViewModel

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Starts as Nothing; the view fills it in with its own Close call.
    ''' </summary>
    Public Property CloseAction As System.Action Implements ICloseWindow.CloseAction
End Class
End Namespace
