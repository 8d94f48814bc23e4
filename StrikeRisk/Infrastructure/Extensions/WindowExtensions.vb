Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Windows

Namespace Infrastructure.Extensions
	''' <summary>
	''' A window's placement as text: "left,top,width,height,state" in the invariant culture.
	''' </summary>
	Public Module WindowExtensions

		<Extension()>
		Public Function GetPlacement(window As Window) As String
			Dim bounds = If(window.WindowState = WindowState.Normal, New Rect(window.Left, window.Top, window.ActualWidth, window.ActualHeight), window.RestoreBounds)
			' A minimized window comes back in its normal state.
			Dim state = If(window.WindowState = WindowState.Minimized, WindowState.Normal, window.WindowState)
			Return String.Join(",", bounds.Left.ToString(CultureInfo.InvariantCulture), bounds.Top.ToString(CultureInfo.InvariantCulture),
							   bounds.Width.ToString(CultureInfo.InvariantCulture), bounds.Height.ToString(CultureInfo.InvariantCulture), state)
		End Function

		''' <summary>
		''' An empty or unreadable placement leaves the window as it is.
		''' </summary>
		<Extension()>
		Public Sub SetPlacement(window As Window, placement As String)
			Dim parts = If(placement, String.Empty).Split(","c)
			Dim values(3) As Double
			Dim state As WindowState
			If parts.Length <> 5 OrElse Not [Enum].TryParse(parts(4), state) Then Return
			For i = 0 To 3
				If Not Double.TryParse(parts(i), NumberStyles.Float, CultureInfo.InvariantCulture, values(i)) Then Return
			Next
			window.Left = values(0)
			window.Top = values(1)
			window.Width = values(2)
			window.Height = values(3)
			window.WindowState = state
		End Sub

	End Module
End Namespace
