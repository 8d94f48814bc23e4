' Stand-in for Enterprise Library Semantic Logging, which NuGet does not serve here: the observable
' event listener, the console and rolling flat-file sinks and the JSON formatter that Application uses.
Imports System.Diagnostics.Tracing
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Microsoft.Practices.EnterpriseLibrary.SemanticLogging.Formatters
Imports Microsoft.Practices.EnterpriseLibrary.SemanticLogging.Sinks
Imports Newtonsoft.Json

Namespace Microsoft.Practices.EnterpriseLibrary.SemanticLogging

	''' <summary>
	''' An event listener that hands each event it receives to the sinks subscribed to it.
	''' </summary>
	Public Class ObservableEventListener
		Inherits EventListener

		Private ReadOnly _sinks As New List(Of EventSink)

		Friend Sub Subscribe(sink As EventSink)
			SyncLock _sinks
				_sinks.Add(sink)
			End SyncLock
		End Sub

		Protected Overrides Sub OnEventWritten(eventData As EventWrittenEventArgs)
			SyncLock _sinks
				For Each sink In _sinks
					sink.Write(eventData)
				Next
			End SyncLock
		End Sub

		Public Overrides Sub Dispose()
			MyBase.Dispose()
			SyncLock _sinks
				For Each sink In _sinks
					sink.Close()
				Next
				_sinks.Clear()
			End SyncLock
		End Sub
	End Class

	Public Enum RollFileExistsBehavior
		Overwrite
		Increment
	End Enum

	''' <summary>How often the log file rolls; each value is its length in days.</summary>
	Public Enum RollInterval
		Week = 7
	End Enum

	Public Module ConsoleLog
		<Extension()>
		Public Sub LogToConsole(listener As ObservableEventListener)
			listener.Subscribe(New ConsoleSink())
		End Sub
	End Module

	Public Module RollingFlatFileLog
		''' <summary>
		''' Opens the file at once, so a file that another process holds fails here with its
		''' sharing violation.
		''' </summary>
		<Extension()>
		Public Sub LogToRollingFlatFile(listener As ObservableEventListener, fileName As String, rollSizeKB As Integer, timestampPattern As String, rollFileExistsBehavior As RollFileExistsBehavior, rollInterval As RollInterval, formatter As JsonEventTextFormatter, maxArchivedFiles As Integer)
			listener.Subscribe(New RollingFlatFileSink(fileName, rollSizeKB, timestampPattern, rollFileExistsBehavior, rollInterval, formatter, maxArchivedFiles))
		End Sub
	End Module

End Namespace

Namespace Microsoft.Practices.EnterpriseLibrary.SemanticLogging.Formatters

	Public Enum EventTextFormatting
		None
		Indented
	End Enum

	Public Class JsonEventTextFormatter

		Private ReadOnly _formatting As EventTextFormatting

		Public Sub New(formatting As EventTextFormatting)
			_formatting = formatting
		End Sub

		Public Sub WriteEvent(eventData As EventWrittenEventArgs, writer As TextWriter)
			Dim payload As New Dictionary(Of String, Object)
			For i = 0 To If(eventData.Payload?.Count, 0) - 1
				payload(eventData.PayloadNames(i)) = eventData.Payload(i)
			Next
			Dim entry As New Dictionary(Of String, Object) From {
				{"ProviderName", eventData.EventSource.Name},
				{"EventId", eventData.EventId},
				{"EventName", eventData.EventName},
				{"Keywords", CLng(eventData.Keywords)},
				{"Level", eventData.Level.ToString()},
				{"Message", eventData.Message},
				{"Timestamp", DateTime.Now},
				{"Payload", payload}}
			writer.WriteLine(JsonConvert.SerializeObject(entry, If(_formatting = EventTextFormatting.Indented, Formatting.Indented, Formatting.None)))
		End Sub
	End Class

End Namespace

Namespace Microsoft.Practices.EnterpriseLibrary.SemanticLogging.Sinks

	Friend MustInherit Class EventSink
		Public MustOverride Sub Write(eventData As EventWrittenEventArgs)

		''' <summary>Called when the listener is disposed.</summary>
		Public Overridable Sub Close()
		End Sub
	End Class

	Friend Class ConsoleSink
		Inherits EventSink

		Public Overrides Sub Write(eventData As EventWrittenEventArgs)
			Console.WriteLine($"{DateTime.Now:O} {eventData.Level} {eventData.EventName}: {eventData.Message}")
		End Sub
	End Class

	''' <summary>
	''' Writes each event to a file that it holds open, and rolls the file when it passes its size or
	''' interval: the old file is archived under a name with the timestamp, keeping at most
	''' maxArchivedFiles archives.
	''' </summary>
	Friend Class RollingFlatFileSink
		Inherits EventSink

		Private ReadOnly _fileName As String
		Private ReadOnly _rollSizeBytes As Long
		Private ReadOnly _timestampPattern As String
		Private ReadOnly _rollFileExistsBehavior As RollFileExistsBehavior
		Private ReadOnly _rollInterval As RollInterval
		Private ReadOnly _formatter As JsonEventTextFormatter
		Private ReadOnly _maxArchivedFiles As Integer
		Private _writer As StreamWriter
		Private _rollAt As DateTime

		Public Sub New(fileName As String, rollSizeKB As Integer, timestampPattern As String, rollFileExistsBehavior As RollFileExistsBehavior, rollInterval As RollInterval, formatter As JsonEventTextFormatter, maxArchivedFiles As Integer)
			_fileName = Path.GetFullPath(fileName)
			_rollSizeBytes = rollSizeKB * 1024L
			_timestampPattern = timestampPattern
			_rollFileExistsBehavior = rollFileExistsBehavior
			_rollInterval = rollInterval
			_formatter = formatter
			_maxArchivedFiles = maxArchivedFiles
			Directory.CreateDirectory(Path.GetDirectoryName(_fileName))
			Open()
		End Sub

		Private Sub Open()
			If Not File.Exists(_fileName) Then
				File.Create(_fileName).Dispose()
				' A file made again under a name just archived may keep the old creation time.
				File.SetCreationTime(_fileName, DateTime.Now)
			End If
			_writer = New StreamWriter(New FileStream(_fileName, FileMode.Append, FileAccess.Write, FileShare.Read))
			_rollAt = File.GetCreationTime(_fileName).AddDays(_rollInterval)
		End Sub

		Public Overrides Sub Write(eventData As EventWrittenEventArgs)
			SyncLock Me
				If _writer.BaseStream.Length >= _rollSizeBytes OrElse DateTime.Now >= _rollAt Then Roll()
				_formatter.WriteEvent(eventData, _writer)
				_writer.Flush()
			End SyncLock
		End Sub

		Private Sub Roll()
			_writer.Dispose()
			Dim folder = Path.GetDirectoryName(_fileName)
			Dim name = Path.GetFileNameWithoutExtension(_fileName)
			Dim extension = Path.GetExtension(_fileName)
			Dim archive = Path.Combine(folder, $"{name}.{DateTime.Now.ToString(_timestampPattern)}{extension}")
			If _rollFileExistsBehavior = RollFileExistsBehavior.Increment Then
				Dim counter = 1
				Do While File.Exists(archive)
					archive = Path.Combine(folder, $"{name}.{DateTime.Now.ToString(_timestampPattern)}.{counter}{extension}")
					counter += 1
				Loop
			Else
				File.Delete(archive)
			End If
			File.Move(_fileName, archive)
			For Each oldArchive In New DirectoryInfo(folder).GetFiles($"{name}.*{extension}").
				Where(Function(file) Not file.FullName.Equals(_fileName, StringComparison.OrdinalIgnoreCase)).
				OrderByDescending(Function(file) file.LastWriteTime).Skip(_maxArchivedFiles)
				oldArchive.Delete()
			Next
			Open()
		End Sub

		Public Overrides Sub Close()
			SyncLock Me
				_writer.Dispose()
			End SyncLock
		End Sub
	End Class

End Namespace
