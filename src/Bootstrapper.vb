' Configures the Prism application on a Unity container. Run calls these overrides to create the
' logger, the module catalog, the container registrations and finally the shell window.
' Registrations with ContainerControlledLifetimeManager give one shared instance per container,
' while the rest yield a new instance on each resolve. Modules are discovered from a folder at run
' time, so they can resolve any of these registrations.
Imports System.Windows
Imports Microsoft.Practices.ServiceLocation
Imports Microsoft.Practices.Unity
Imports Prism.Modularity
Imports Prism.Unity
Imports StrikeRisk.BusinessObjects.Buider
Imports StrikeRisk.BusinessObjects.Serialization
Imports StrikeRisk.DAL
Imports StrikeRisk.Infrastructure.Commands
Imports StrikeRisk.Infrastructure.Helpers
Imports StrikeRisk.Infrastructure.Localisation
Imports StrikeRisk.Infrastructure.Services
Imports StrikeRisk.Shell.Services
Imports StrikeRisk.Shell.ViewModels
Imports StrikeRisk.Shell.Views

Public Class Bootstrapper
	Inherits UnityBootstrapper

#Region "Overrides"

	''' <summary>
	''' Prism writes its own bootstrapping messages through this logger, which forwards them to
	''' Enterprise Library.
	''' </summary>
	Protected Overrides Function CreateLogger() As Prism.Logging.ILoggerFacade
		Return New Logging.EnterpriseLibraryLoggerAdapter()
	End Function

	''' <summary>
	''' Resolving through the service locator lets the container inject the shell window's
	''' constructor dependencies.
	''' </summary>
	Protected Overrides Function CreateShell() As DependencyObject
		Return ServiceLocator.Current.GetInstance(Of ShellWindow)()
	End Function

	''' <summary>
	''' MainWindow is set before Show, so WPF treats the shell as the application's main window.
	''' </summary>
	Protected Overrides Sub InitializeShell()
		MyBase.InitializeShell()
		System.Windows.Application.Current.MainWindow = CType(Shell, Window)
		System.Windows.Application.Current.MainWindow.Show()
	End Sub

	Protected Overrides Function CreateModuleCatalog() As IModuleCatalog
		' The Modules folder beside the executable, whatever the current working directory.
		Return New DirectoryModuleCatalog() With {.ModulePath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Modules")}
	End Function

	Protected Overrides Sub ConfigureContainer()
		MyBase.ConfigureContainer()

		' The resource manager, global commands, license, MRU list, settings and data repository
		' are singletons, each shared by every consumer; the dialog, serializer and builder
		' services are transient.
		Container.RegisterType(Of IResourceManagerService, ResourceManagerService)(New ContainerControlledLifetimeManager())

		Container.RegisterType(Of IGlobalCommands, GlobalCommands)(New ContainerControlledLifetimeManager())

		' Services
		Container.RegisterType(Of ISaveFileDialogService, SaveFileDialogService)()
		Container.RegisterType(Of IOpenFileDialogService, OpenFileDialogService)()
		Container.RegisterType(Of IFolderBrowserDialogService, FolderBrowserDialogService)()
		Container.RegisterType(Of IModalDialogService, ModalDialogService)()
		Container.RegisterType(Of IMessageBoxService, MessageBoxService)()

		' Project Loading/Saving
		Container.RegisterType(Of IProjectXmlSerializer, ProjectXmlSerializer)()
		Container.RegisterType(Of ISR1ProjectXmlSerializer, SR1ProjectXmlSerializer)()
		Container.RegisterType(Of ISR1CaseXmlSerializer, SR1CaseXmlSerializer)()

		' Project Builders
		Container.RegisterType(Of IProjectBuilder, ProjectBuilder)()
		Container.RegisterType(Of ICaseBuilder, CaseBuilder)()
		Container.RegisterType(Of IStructureBuilder, StructureBuilder)()
		Container.RegisterType(Of ILineBuilder, LineBuilder)()
		Container.RegisterType(Of IZoneBuilder, ZoneBuilder)()
		Container.RegisterType(Of ILineSectionBuilder, LineSectionBuilder)()

		Container.RegisterType(Of IProcessWrapper, ProcessWrapper)()
		Container.RegisterType(Of IProductActivationViewModel, ProductActivationViewModel)()

		Container.RegisterType(Of IIniFileService, IniFileService)()
		Container.RegisterType(Of ILicenseService2, LicenseService2)(New ContainerControlledLifetimeManager())

		Container.RegisterType(Of IMRUService, MRUService)(New ContainerControlledLifetimeManager())

		Container.RegisterType(Of Interfaces.ISettingsService, Services.SettingsService)(New ContainerControlledLifetimeManager())

		Container.RegisterType(Of ISRDataSerializer, SRDataSerializer)()

		Container.RegisterType(Of ISRDataRepository, SRDataRepository)(New ContainerControlledLifetimeManager())

		' Register the applications command line args dictionary
		Dim commandLineArgs As String() = {}

		' ActivationData is populated only when the application is launched through ClickOnce
		' activation; otherwise the arguments stay an empty array, never Nothing.
		Dim domainSetup As AppDomainSetup = AppDomain.CurrentDomain.SetupInformation
		If (Not IsNothing(domainSetup.ActivationArguments)) AndAlso (Not IsNothing(domainSetup.ActivationArguments.ActivationData)) Then
			commandLineArgs = domainSetup.ActivationArguments.ActivationData
		End If

		' Registered as an instance, so every consumer gets this same object.
		Container.RegisterInstance(Of ICommandLineArguments)(New CommandLineArguments(commandLineArgs))

		' Resolves the singleton registered above, so every later consumer can see the
		' ShellStrings manager; this call must follow that registration.
		Container.Resolve(Of IResourceManagerService)().RegisterManager("ShellStrings", Resources.ShellStrings.ResourceManager)
	End Sub

#End Region 'Overrides

End Class
