Namespace Infrastructure.Services
	' Registered by the shell's bootstrapper for the program's modules; nothing in the shell calls
	' them.

	Public Interface ISaveFileDialogService
	End Interface

	''' <summary>
	''' SaveFileDialogService and the other service classes below implement interfaces that declare
	''' no members, so each class is complete with an empty body.
	''' </summary>
	Public Class SaveFileDialogService
		Implements ISaveFileDialogService
	End Class

	Public Interface IOpenFileDialogService
	End Interface

	Public Class OpenFileDialogService
		Implements IOpenFileDialogService
	End Class

	Public Interface IFolderBrowserDialogService
	End Interface

	Public Class FolderBrowserDialogService
		Implements IFolderBrowserDialogService
	End Class

	Public Interface IModalDialogService
	End Interface

	Public Class ModalDialogService
		Implements IModalDialogService
	End Class

	Public Interface IMessageBoxService
	End Interface

	Public Class MessageBoxService
		Implements IMessageBoxService
	End Class

	Public Interface IMRUService
	End Interface

	''' <summary>
	''' MRUService, like the others here, keeps no state, so instances created separately behave the
	''' same.
	''' </summary>
	Public Class MRUService
		Implements IMRUService
	End Class
End Namespace
