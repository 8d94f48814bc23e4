Imports System.IO
Imports System.Windows.Forms

Namespace Help
	Public NotInheritable Class HelpProvider

		Private Sub New()
		End Sub

		''' <summary>
		''' Opens the program's help file, StrikeRisk.chm beside the program, at the topic.
		''' </summary>
		Public Shared Sub ShowHelpTopic(topic As String)
			Dim helpFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StrikeRisk.chm")
			System.Windows.Forms.Help.ShowHelp(Nothing, helpFile, HelpNavigator.Topic, topic)
		End Sub

	End Class
End Namespace
