Imports System.ComponentModel
Imports Microsoft.Practices.Unity
Imports Prism.Commands
Imports StrikeRisk.Infrastructure.Commands
Imports StrikeRisk.Shell.ViewModels
Imports Xunit

Public Class ShellWindowViewModelTests

	<Fact>
	Public Sub ShutdownCommand_CannotExecuteUntilRegistered_AndARegisteredCommandCanCancelTheClose()
		Dim container = TestBootstrapper.RunContainer()
		Dim viewModel = container.Resolve(Of ShellWindowViewModel)()
		Dim closing As New CancelEventArgs()

		' Until a command is registered with the global shutdown command, the shell's command
		' cannot run.
		Assert.False(viewModel.ShutdownCommand.CanExecute(closing))

		' The registered command cancels its arguments, so Cancel being set shows the same
		' CancelEventArgs passed from the view model to it.
		container.Resolve(Of IGlobalCommands)().ShutdownCommand.RegisterCommand(New DelegateCommand(Of CancelEventArgs)(Sub(e) e.Cancel = True))
		Assert.True(viewModel.ShutdownCommand.CanExecute(closing))
		viewModel.ShutdownCommand.Execute(closing)
		Assert.True(closing.Cancel)
	End Sub

	<Fact>
	Public Sub SaveSettings_PlacementIsReadBackByANewSettingsServiceFromTheFile()
		' A random left coordinate keeps a placement left in the file by an earlier run from
		' passing the test.
		Dim placement = $"{New Random().Next(1000)},20,800,450,Maximized"
		Dim viewModel = TestBootstrapper.RunContainer().Resolve(Of ShellWindowViewModel)()

		viewModel.ShellWindowPlacement = placement
		viewModel.SaveSettings()

		' A new container's settings service sees the placement only if SaveSettings wrote it to
		' the file.
		Assert.Equal(placement, TestBootstrapper.RunContainer().Resolve(Of Interfaces.ISettingsService)().ShellWindowPlacement)
	End Sub

	<Fact>
	Public Sub ShowSiteDataCommand_RunsWhatAModuleRegistered()
		Dim container = TestBootstrapper.RunContainer()
		Dim ran = False
		container.Resolve(Of IGlobalCommands)().ShowSiteDataCommand.RegisterCommand(New DelegateCommand(Of Object)(Sub(parameter) ran = True))

		' The shell exposes the global command, so running it runs whatever a module registered.
		container.Resolve(Of ShellWindowViewModel)().ViewApplicationCommands.ShowSiteDataCommand.Execute(Nothing)

		Assert.True(ran)
	End Sub
End Class
