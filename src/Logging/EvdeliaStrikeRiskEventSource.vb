Imports System.Diagnostics.Tracing

Namespace Logging
	''' <summary>
	''' The program's events, written to the log by the listeners that Application sets up.
	''' </summary>
	<EventSource(Name:="Evdelia-StrikeRisk")>
	Public NotInheritable Class EvdeliaStrikeRiskEventSource
		Inherits EventSource

		Public Shared ReadOnly Property Log As New EvdeliaStrikeRiskEventSource()

		Public NotInheritable Class Keywords
			''' <summary>Inside the keyword mask 12 that Application enables.</summary>
			Public Const Application As EventKeywords = CType(4L, EventKeywords)
		End Class

		Private Sub New()
		End Sub

		<[Event](1, Message:="Application started", Level:=EventLevel.Informational, Keywords:=Keywords.Application)>
		Public Sub Startup()
			WriteEvent(1)
		End Sub

		<[Event](2, Message:="Application shut down", Level:=EventLevel.Informational, Keywords:=Keywords.Application)>
		Public Sub Shutdown()
			WriteEvent(2)
		End Sub
	End Class
End Namespace
