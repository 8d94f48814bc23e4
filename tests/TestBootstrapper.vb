Imports System.Windows
Imports Microsoft.Practices.Unity
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's Bootstrapper with only the shell's creation set aside: WPF does not run here.
''' </summary>
Friend Class TestBootstrapper
	Inherits Bootstrapper

	Protected Overrides Function CreateShell() As DependencyObject
		Return Nothing
	End Function

	''' <summary>Runs the start-up sequence and returns its container.</summary>
	Public Shared Function RunContainer() As IUnityContainer
		Dim bootstrapper As New TestBootstrapper()
		bootstrapper.Run()
		Return bootstrapper.Container
	End Function
End Class
