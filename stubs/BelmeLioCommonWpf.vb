' Stand-in for BelmeLio.Common.WPF, which is no public package: the view model base and the
' close-window contract that the shell's view models use.
Imports System.ComponentModel

Namespace BelmeLio.Common.WPF

	Public Class ViewModelBase
		Implements INotifyPropertyChanged

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	End Class

	''' <summary>A view model whose view closes through CloseAction.</summary>
	Public Interface ICloseWindow
		Property CloseAction As Action
	End Interface

End Namespace
