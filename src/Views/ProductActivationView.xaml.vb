' Binds the activation window to its view model and supplies a close action when none is set.
Imports StrikeRisk.Shell.ViewModels

Namespace Views
Public Class ProductActivationView

    Public Sub New(viewModel As IProductActivationViewModel)
        InitializeComponent()

        DataContext = viewModel

        If viewModel.CloseAction Is Nothing Then
            viewModel.CloseAction = Sub() Me.Close()
        End If

    End Sub

End Class
End Namespace
