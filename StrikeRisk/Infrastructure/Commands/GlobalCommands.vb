Imports Prism.Commands

Namespace Infrastructure.Commands
	''' <summary>
	''' The application-wide commands that the program's modules register into.
	''' </summary>
	Public Interface IGlobalCommands
		''' <summary>
		''' Both properties are read-only, so every module that registers into them shares the same
		''' two CompositeCommand instances.
		''' </summary>
		ReadOnly Property ShutdownCommand As CompositeCommand
		ReadOnly Property ShowSiteDataCommand As CompositeCommand
	End Interface

	Public Class GlobalCommands
		Implements IGlobalCommands

		''' <summary>
		''' A CompositeCommand with nothing registered reports that it cannot execute, so it stays
		''' disabled until a module registers into it.
		''' </summary>
		Public ReadOnly Property ShutdownCommand As New CompositeCommand() Implements IGlobalCommands.ShutdownCommand
		Public ReadOnly Property ShowSiteDataCommand As New CompositeCommand() Implements IGlobalCommands.ShowSiteDataCommand
	End Class
End Namespace
