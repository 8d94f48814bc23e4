Imports Microsoft.Practices.ServiceLocation
Imports Microsoft.Practices.Unity
Imports Xunit

Public Class BootstrapperTests

	<Fact>
	Public Sub ConfigureContainer_ResolvesEveryRegisteredInterfaceToItsClass()
		' Each call runs the whole start-up sequence on a new bootstrapper, so each test gets its
		' own container.
		Dim container = TestBootstrapper.RunContainer()

		Assert.Same(container, ServiceLocator.Current.GetInstance(Of IUnityContainer)())
		' Each registration is resolved under its own name, so named mappings are checked as well
		' as default ones.
		For Each registration In container.Registrations
			Dim instance = container.Resolve(registration.RegisteredType, registration.Name)
			Assert.IsAssignableFrom(registration.MappedToType, instance)
			' Only container-controlled registrations must give back the same instance twice; the
			' rest may build a new one per call.
			If TypeOf registration.LifetimeManager Is ContainerControlledLifetimeManager Then
				Assert.Same(instance, container.Resolve(registration.RegisteredType, registration.Name))
			End If
		Next
		' The loop passes on an empty registration list, so this proves at least the global
		' commands were registered.
		Assert.Contains(container.Registrations, Function(registration) registration.RegisteredType Is GetType(Infrastructure.Commands.IGlobalCommands))
	End Sub

	<Fact>
	Public Sub Run_HandsPrismLogMessagesToTheLogWriter()
		Dim listener As New StringTraceListener()
		Trace.Listeners.Add(listener)
		Try
			TestBootstrapper.RunContainer()
		Finally
			' Trace.Listeners is shared by the whole process, so the listener is removed even when
			' Run throws.
			Trace.Listeners.Remove(listener)
		End Try

		Assert.Contains("Debug: ", listener.Text.ToString())
		Assert.Contains("Bootstrapper sequence completed.", listener.Text.ToString())
	End Sub

	<Fact>
	Public Sub Run_LooksForModulesBesideTheExecutableWhateverTheWorkingDirectory()
		Dim workingDirectory = Environment.CurrentDirectory
		' With the working directory moved to the temp folder, a module path taken relative to it
		' would not land beside the executable.
		Environment.CurrentDirectory = IO.Path.GetTempPath()
		Try
			Dim catalog = TestBootstrapper.RunContainer().Resolve(Of Prism.Modularity.IModuleCatalog)()

			' GetFullPath resolves a relative ModulePath against the current directory, still the
			' temp folder here, so only a path anchored at the base directory passes.
			Dim modulePath = IO.Path.GetFullPath(DirectCast(catalog, Prism.Modularity.DirectoryModuleCatalog).ModulePath)
			Assert.Equal(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Modules"), modulePath)
		Finally
			' The working directory is process-wide and is put back for the tests that follow.
			Environment.CurrentDirectory = workingDirectory
		End Try
	End Sub

	Private Class StringTraceListener
		Inherits TraceListener

		Public ReadOnly Property Text As New Text.StringBuilder()

		Public Overrides Sub Write(message As String)
			Text.Append(message)
		End Sub

		Public Overrides Sub WriteLine(message As String)
			Text.AppendLine(message)
		End Sub
	End Class
End Class
