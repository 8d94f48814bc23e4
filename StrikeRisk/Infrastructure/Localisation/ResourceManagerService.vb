Imports System.Resources

Namespace Infrastructure.Localisation
	Public Interface IResourceManagerService
		Sub RegisterManager(name As String, manager As ResourceManager)
	End Interface

	''' <summary>
	''' Keeps the program's resource managers, each under its name.
	''' </summary>
	Public Class ResourceManagerService
		Implements IResourceManagerService

		''' <summary>
		''' Names are compared with the default case-sensitive comparer, so "Shell" and "shell" are
		''' separate entries.
		''' </summary>
		Private ReadOnly _managers As New Dictionary(Of String, ResourceManager)

		Public Sub RegisterManager(name As String, manager As ResourceManager) Implements IResourceManagerService.RegisterManager
			' Assigning through the indexer replaces a manager already registered under that name
			' rather than throwing as Add would; a null name throws.
			_managers(name) = manager
		End Sub
	End Class
End Namespace
