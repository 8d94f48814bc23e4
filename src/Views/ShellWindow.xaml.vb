' Hosts the main window around its view model and links screen-tip help to help topics. On
' closing, it runs the shutdown command, which may cancel the close through the event args. Only a
' close that goes ahead stores the window placement, saves settings and logs shutdown. The
' placement is restored when the native window is created.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Fluent
Imports Prism
Imports StrikeRisk.Help
Imports StrikeRisk.Infrastructure
Imports StrikeRisk.Infrastructure.Commands
Imports StrikeRisk.Infrastructure.Extensions
Imports Logging

Namespace Views
Public Class ShellWindow

    Private ReadOnly _ShellWindowViewModel As ShellWindowViewModel

    Public Sub New(viewModel As ShellWindowViewModel)
        _ShellWindowViewModel = viewModel
        InitializeComponent()

        DataContext = _ShellWindowViewModel

        AddHandler _ShellWindowViewModel.ShutdownCommand.CanExecuteChanged, AddressOf OnShutdownCanExecuteChanged

        ' Screen tips click for help event
        AddHandler ScreenTip.HelpPressed, AddressOf OnScreenTipHelpPressed

        If _ShellWindowViewModel.CloseAction Is Nothing Then
            _ShellWindowViewModel.CloseAction = Sub() Me.Close()
        End If

    End Sub

    Private Sub OnScreenTipHelpPressed(sender As Object, e As ScreenTipHelpEventArgs)
        HelpProvider.ShowHelpTopic(CStr(e.HelpTopic))
    End Sub

    Private Sub ShellWindow_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' The CancelEventArgs is the command parameter, so the shutdown command can set Cancel and
        ' keep the window open.
        If _ShellWindowViewModel.ShutdownCommand.CanExecute(e) Then
            _ShellWindowViewModel.ShutdownCommand.Execute(e)
        End If

        ' A cancelled shutdown skips saving, so stored placement and settings stay unchanged.
        If e.Cancel = False Then
            _ShellWindowViewModel.ShellWindowPlacement = Me.GetPlacement()
            _ShellWindowViewModel.SaveSettings()
            Logging.EvdeliaStrikeRiskEventSource.Log.Shutdown()
        End If

    End Sub

    Private Sub OnShutdownCanExecuteChanged(sender As Object, e As EventArgs)
        'no problem if shutdown can't execute
    End Sub

    Private Sub ShellWindow_SourceInitialized(sender As Object, e As EventArgs) Handles Me.SourceInitialized
        ' SourceInitialized fires once the native window handle exists, before the window is first
        ' shown.
        Me.SetPlacement(_ShellWindowViewModel.ShellWindowPlacement)
    End Sub

    Private Sub QuickSaveButton_Click(sender As Object, e As RoutedEventArgs) Handles QuickSaveButton.Click
        ' Raising LostFocus on the focused element runs its lost-focus handlers without focus
        ' actually moving.
        If Keyboard.FocusedElement IsNot Nothing Then
            Keyboard.FocusedElement.RaiseEvent(New RoutedEventArgs With {.RoutedEvent = UIElement.LostFocusEvent})
        End If
    End Sub

    Private Sub ShellWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        _ShellWindowViewModel.CheckLicense2()
    End Sub
End Class
End Namespace
