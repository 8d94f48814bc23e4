' Adapts Prism's logging interface to an Enterprise Library LogWriter built from the application's
' configuration. The category name is passed as text and the priority as its integer value.
Imports Microsoft.Practices.EnterpriseLibrary.Logging
Imports Prism.Logging

Namespace Logging
	Public Class EnterpriseLibraryLoggerAdapter
		Implements ILoggerFacade

#Region "Private Variables"

		Private ReadOnly _logWriter As LogWriter

#End Region 'Private Variables

#Region "Constructors"

		Public Sub New()
			Dim logWriterFactory As New LogWriterFactory()
			_logWriter = logWriterFactory.Create()
		End Sub

#End Region 'Constructors

#Region "Methods"

		Public Sub Log(message As String, category As Prism.Logging.Category, priority As Prism.Logging.Priority) Implements Prism.Logging.ILoggerFacade.Log
			' Messages are dropped when logging is disabled in configuration.
			If _logWriter.IsLoggingEnabled() Then
				_logWriter.Write(message, category.ToString(), CInt(priority))
			End If
		End Sub

#End Region 'Methods

	End Class
End Namespace
