' Stand-in for Prism (Prism.Unity, Prism.Wpf, Prism.Core), which NuGet does not serve here: the Unity
' bootstrapper, the directory module catalog, the logging facade, the commands and the region name
' that the shell uses.
Imports System.IO
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Markup
Imports Microsoft.Practices.ServiceLocation
Imports Microsoft.Practices.Unity
Imports Prism.Logging
Imports Prism.Modularity

<Assembly: XmlnsDefinition("http://www.codeplex.com/prism", "Prism.Regions")>

Namespace Prism.Logging

	Public Enum Category
		Debug
	End Enum

	Public Enum Priority
		None
		High
		Medium
		Low
	End Enum

	Public Interface ILoggerFacade
		Sub Log(message As String, category As Category, priority As Priority)
	End Interface

End Namespace

Namespace Prism.Modularity

	Public Interface IModule
		Sub Initialize()
	End Interface

	Public Interface IModuleCatalog
		''' <summary>The IModule types that the catalog finds.</summary>
		Function GetModuleTypes() As IEnumerable(Of Type)
	End Interface

	''' <summary>
	''' Finds the modules in the assemblies of a folder; a missing folder holds none.
	''' </summary>
	Public Class DirectoryModuleCatalog
		Implements IModuleCatalog

		Public Property ModulePath As String

		Public Function GetModuleTypes() As IEnumerable(Of Type) Implements IModuleCatalog.GetModuleTypes
			If Not Directory.Exists(ModulePath) Then Return Enumerable.Empty(Of Type)()
			Return From file In Directory.GetFiles(ModulePath, "*.dll")
				   From type In Assembly.LoadFrom(file).GetExportedTypes()
				   Where GetType(IModule).IsAssignableFrom(type) AndAlso type.IsClass AndAlso Not type.IsAbstract
				   Select type
		End Function
	End Class

End Namespace

Namespace Prism.Unity

	''' <summary>
	''' Runs the start-up sequence: logger, module catalog, container, shell, modules.
	''' </summary>
	Public MustInherit Class UnityBootstrapper

		Public Property Logger As ILoggerFacade
		Public Property ModuleCatalog As IModuleCatalog
		Public Property Container As IUnityContainer
		Public Property Shell As DependencyObject

		Public Sub Run()
			Logger = CreateLogger()
			Logger.Log("Logger was created successfully.", Category.Debug, Priority.Low)
			ModuleCatalog = CreateModuleCatalog()
			Container = New UnityContainer()
			Logger.Log("Configuring the Unity container.", Category.Debug, Priority.Low)
			ConfigureContainer()
			Logger.Log("Creating the shell.", Category.Debug, Priority.Low)
			Shell = CreateShell()
			If Shell IsNot Nothing Then
				Logger.Log("Initializing the shell.", Category.Debug, Priority.Low)
				InitializeShell()
			End If
			For Each moduleType In ModuleCatalog.GetModuleTypes()
				Logger.Log("Initializing module " & moduleType.FullName & ".", Category.Debug, Priority.Low)
				DirectCast(Container.Resolve(moduleType), IModule).Initialize()
			Next
			Logger.Log("Bootstrapper sequence completed.", Category.Debug, Priority.Low)
		End Sub

		Protected MustOverride Function CreateLogger() As ILoggerFacade

		Protected MustOverride Function CreateModuleCatalog() As IModuleCatalog

		Protected MustOverride Function CreateShell() As DependencyObject

		Protected Overridable Sub ConfigureContainer()
			Container.RegisterInstance(Of ILoggerFacade)(Logger)
			Container.RegisterInstance(Of IModuleCatalog)(ModuleCatalog)
			Dim locator As New UnityContainerServiceLocator(Container)
			ServiceLocator.SetLocatorProvider(Function() locator)
		End Sub

		''' <summary>
		''' Called once the shell is created; a derived bootstrapper shows it.
		''' </summary>
		Protected Overridable Sub InitializeShell()
		End Sub
	End Class

	''' <summary>
	''' The service locator over the container. Unity's own UnityServiceLocator is built against
	''' CommonServiceLocator 1.2, which is not served here beside 1.0.
	''' </summary>
	Friend Class UnityContainerServiceLocator
		Inherits ServiceLocatorImplBase

		Private ReadOnly _container As IUnityContainer

		Public Sub New(container As IUnityContainer)
			_container = container
		End Sub

		Protected Overrides Function DoGetInstance(serviceType As Type, key As String) As Object
			Return _container.Resolve(serviceType, key)
		End Function

		Protected Overrides Function DoGetAllInstances(serviceType As Type) As IEnumerable(Of Object)
			Return _container.ResolveAll(serviceType)
		End Function
	End Class

End Namespace

Namespace Prism.Commands

	Public Class DelegateCommand(Of T)
		Implements ICommand

		Private ReadOnly _execute As Action(Of T)

		Public Sub New(execute As Action(Of T))
			_execute = execute
		End Sub

		Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

		Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
			Return True
		End Function

		Public Sub Execute(parameter As Object) Implements ICommand.Execute
			_execute(CType(parameter, T))
		End Sub
	End Class

	''' <summary>
	''' Runs every registered command; it can execute only when commands are registered and all of
	''' them can.
	''' </summary>
	Public Class CompositeCommand
		Implements ICommand

		Private ReadOnly _commands As New List(Of ICommand)

		Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

		Public Sub RegisterCommand(command As ICommand)
			_commands.Add(command)
			AddHandler command.CanExecuteChanged, AddressOf OnCommandCanExecuteChanged
			OnCommandCanExecuteChanged(command, EventArgs.Empty)
		End Sub

		Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
			Return _commands.Count > 0 AndAlso _commands.All(Function(command) command.CanExecute(parameter))
		End Function

		Public Sub Execute(parameter As Object) Implements ICommand.Execute
			For Each registered In _commands.ToList()
				registered.Execute(parameter)
			Next
		End Sub

		Private Sub OnCommandCanExecuteChanged(sender As Object, e As EventArgs)
			RaiseEvent CanExecuteChanged(Me, e)
		End Sub
	End Class

End Namespace

Namespace Prism.Regions

	''' <summary>
	''' Names the region that a control hosts, for the program's modules.
	''' </summary>
	Public NotInheritable Class RegionManager

		Public Shared ReadOnly RegionNameProperty As DependencyProperty =
			DependencyProperty.RegisterAttached("RegionName", GetType(String), GetType(RegionManager))

		Public Shared Function GetRegionName(element As DependencyObject) As String
			Return CStr(element.GetValue(RegionNameProperty))
		End Function

		Public Shared Sub SetRegionName(element As DependencyObject, value As String)
			element.SetValue(RegionNameProperty, value)
		End Sub
	End Class

End Namespace
