' Stand-in for Enterprise Library Logging, which NuGet does not serve here: the log writer that
' EnterpriseLibraryLoggerAdapter uses, writing each entry to System.Diagnostics.Trace.

Namespace Microsoft.Practices.EnterpriseLibrary.Logging

	Public Class LogWriterFactory
		Public Function Create() As LogWriter
			Return New LogWriter()
		End Function
	End Class

	Public Class LogWriter

		''' <summary>Logging is enabled while Trace has a listener to write to.</summary>
		Public Function IsLoggingEnabled() As Boolean
			Return Trace.Listeners.Count > 0
		End Function

		Public Sub Write(message As Object, category As String, priority As Integer)
			Trace.WriteLine($"{DateTime.Now:O} [{priority}] {message}", category)
		End Sub
	End Class

End Namespace
