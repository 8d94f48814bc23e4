Namespace Infrastructure.Helpers
	Public Interface IProcessWrapper
		Sub Start(fileName As String)
	End Interface

	''' <summary>
	''' Starts a program, or opens a document or web address in the program the system gives it.
	''' </summary>
	Public Class ProcessWrapper
		Implements IProcessWrapper

		Public Sub Start(fileName As String) Implements IProcessWrapper.Start
			Process.Start(fileName)
		End Sub
	End Class
End Namespace
