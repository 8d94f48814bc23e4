' Stand-in for Fluent.Ribbon, which NuGet does not serve here: the ribbon window and controls that
' ShellWindow uses, as plain WPF controls, and the ScreenTip with its F1 help event.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Markup

<Assembly: XmlnsDefinition("urn:fluent-ribbon", "Fluent")>

Namespace Fluent

	Public Class RibbonWindow
		Inherits Window

		Public Shared ReadOnly CaptionVisibilityProperty As DependencyProperty =
			DependencyProperty.Register("CaptionVisibility", GetType(Boolean), GetType(RibbonWindow), New PropertyMetadata(True))

		Public Property CaptionVisibility As Boolean
			Get
				Return CBool(GetValue(CaptionVisibilityProperty))
			End Get
			Set(value As Boolean)
				SetValue(CaptionVisibilityProperty, value)
			End Set
		End Property
	End Class

	Public Class Ribbon
		Inherits TabControl
	End Class

	''' <summary>
	''' A ribbon tab, its groups side by side.
	''' </summary>
	<ContentProperty("Groups")>
	Public Class RibbonTabItem
		Inherits TabItem

		Private ReadOnly _panel As New StackPanel With {.Orientation = Orientation.Horizontal}

		Public Sub New()
			Content = _panel
		End Sub

		Public ReadOnly Property Groups As UIElementCollection
			Get
				Return _panel.Children
			End Get
		End Property
	End Class

	''' <summary>
	''' A group of ribbon controls, laid out side by side under its header.
	''' </summary>
	<ContentProperty("Items")>
	Public Class RibbonGroupBox
		Inherits GroupBox

		Private ReadOnly _panel As New StackPanel With {.Orientation = Orientation.Horizontal}

		Public Sub New()
			Content = _panel
		End Sub

		Public ReadOnly Property Items As UIElementCollection
			Get
				Return _panel.Children
			End Get
		End Property
	End Class

	Public Class Button
		Inherits System.Windows.Controls.Button

		Public Property Header As Object
			Get
				Return Content
			End Get
			Set(value As Object)
				Content = value
			End Set
		End Property
	End Class

	Public Class ColorGallery
		Inherits ListBox
	End Class

	Public Class ScreenTipHelpEventArgs
		Inherits EventArgs

		Public Sub New(helpTopic As Object)
			Me.HelpTopic = helpTopic
		End Sub

		Public ReadOnly Property HelpTopic As Object
	End Class

	''' <summary>
	''' A tooltip with a help topic: F1 pressed in any window while it is open raises HelpPressed.
	''' </summary>
	Public Class ScreenTip
		Inherits ToolTip

		Private Shared _openScreenTip As ScreenTip

		Public Shared Event HelpPressed As EventHandler(Of ScreenTipHelpEventArgs)

		Shared Sub New()
			EventManager.RegisterClassHandler(GetType(Window), Keyboard.PreviewKeyDownEvent, New KeyEventHandler(AddressOf OnWindowPreviewKeyDown))
		End Sub

		Public Property HelpTopic As Object

		Protected Overrides Sub OnOpened(e As RoutedEventArgs)
			MyBase.OnOpened(e)
			_openScreenTip = Me
		End Sub

		Protected Overrides Sub OnClosed(e As RoutedEventArgs)
			MyBase.OnClosed(e)
			If _openScreenTip Is Me Then _openScreenTip = Nothing
		End Sub

		Private Shared Sub OnWindowPreviewKeyDown(sender As Object, e As KeyEventArgs)
			Dim screenTip = _openScreenTip
			If e.Key = Key.F1 AndAlso screenTip IsNot Nothing Then
				e.Handled = True
				RaiseEvent HelpPressed(screenTip, New ScreenTipHelpEventArgs(screenTip.HelpTopic))
			End If
		End Sub
	End Class

End Namespace
