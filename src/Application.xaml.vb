' Routes the event source's events into JSON log files, and also to the console when a debugger is
' attached, then starts the Prism bootstrapper that builds the shell. Logging is set up in the
' constructor, so it is active before OnStartup writes its Startup event. Both listeners are
' disabled and disposed in OnExit.
Imports System.Diagnostics
Imports System.Diagnostics.Tracing
Imports System.IO
Imports System.Windows
Imports Logging
Imports Microsoft.Practices.EnterpriseLibrary.SemanticLogging
Imports Microsoft.Practices.EnterpriseLibrary.SemanticLogging.Formatters
Imports Microsoft.Practices.EnterpriseLibrary.SemanticLogging.Sinks

Partial Public Class Application
	Inherits System.Windows.Application

#Region "Private Variables"

	''' <summary>
	''' Win32 error codes, compared against the low 16 bits of an exception's HResult to detect a
	''' log file that another process holds open.
	''' </summary>
	Private Const ERROR_SHARING_VIOLATION As Long = 32
	Private Const ERROR_LOCK_VIOLATION As Long = 33

	Private ReadOnly _consoleListener As ObservableEventListener
	Private ReadOnly _fileListener As ObservableEventListener

#End Region 'Private Variables

#Region "Constructors"

	Public Sub New()
		_consoleListener = New ObservableEventListener
		_fileListener = New ObservableEventListener
		ConfigureLogging()
	End Sub

#End Region 'Constructors

#Region "Methods"

	Private Sub ConfigureLogging()
		If Debugger.IsAttached Then
			' Console output happens only while debugging; the file listener below uses the same
			' level and keyword mask.
			_consoleListener.EnableEvents(EvdeliaStrikeRiskEventSource.Log, EventLevel.LogAlways, CType(12L, EventKeywords))
			ConsoleLog.LogToConsole(_consoleListener)
		End If

		_fileListener.EnableEvents(EvdeliaStrikeRiskEventSource.Log, EventLevel.LogAlways, CType(12L, EventKeywords))
		Dim logFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Evdelia", "StrikeRisk.log")
		' If the log file is locked, for example by another running instance, each retry moves to
		' a new name: StrikeRisk_1.log, then StrikeRisk_2.log, and so on. Any other error is
		' rethrown and fails construction of the application.
		Dim i As Integer = 1
		Do
			Try
				' Rolls at 5000 KB or weekly, keeps 4 archives, and writes indented JSON entries.
				RollingFlatFileLog.LogToRollingFlatFile(_fileListener, logFile, 5000, "dd-MM-yyyy", RollFileExistsBehavior.Increment, RollInterval.Week, New JsonEventTextFormatter(EventTextFormatting.Indented), 4)
				Exit Do
			Catch ex As Exception
				Dim errorCode As Long = ex.HResult And &HFFFFL
				If errorCode = ERROR_SHARING_VIOLATION OrElse errorCode = ERROR_LOCK_VIOLATION Then
					logFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Evdelia", $"StrikeRisk_{i}.log")
					i += 1
				Else
					Throw
				End If
			End Try
		Loop
	End Sub

	Private Sub DisposeLogging()
		Try
			_consoleListener.DisableEvents(EvdeliaStrikeRiskEventSource.Log)
			_consoleListener.Dispose()
			_fileListener.DisableEvents(EvdeliaStrikeRiskEventSource.Log)
			_fileListener.Dispose()
		Catch ex As Exception
			' One time exit so we don't care about this exception don't log it as it won't get out
		End Try
	End Sub

	Protected Overrides Sub OnStartup(ByVal e As StartupEventArgs)
		EvdeliaStrikeRiskEventSource.Log.Startup()

		MyBase.OnStartup(e)
		If Not Debugger.IsAttached Then
			Dim splash As New SplashScreen("SplashScreen3.jpg")
			splash.Show(True, True)
		End If
		Dim shellBootstrapper = New Bootstrapper()
		shellBootstrapper.Run()
	End Sub

	Protected Overrides Sub OnExit(e As ExitEventArgs)
		DisposeLogging()
		MyBase.OnExit(e)
	End Sub

#End Region 'Methods

End Class
