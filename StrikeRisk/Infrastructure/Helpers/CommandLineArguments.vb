Namespace Infrastructure.Helpers
	Public Interface ICommandLineArguments
	End Interface

	''' <summary>
	''' The arguments the program was started with.
	''' </summary>
	Public Class CommandLineArguments
		Implements ICommandLineArguments

		Private ReadOnly _arguments As String()

		Public Sub New(arguments As String())
			_arguments = arguments
		End Sub
	End Class
End Namespace
