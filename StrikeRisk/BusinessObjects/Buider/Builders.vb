Namespace BusinessObjects.Buider
	' Registered by the shell's bootstrapper for the program's modules; nothing in the shell calls
	' them.

	Public Interface IProjectBuilder
	End Interface

	''' <summary>
	''' ProjectBuilder and each builder below implement an interface that declares no members, so an
	''' empty class body satisfies it.
	''' </summary>
	Public Class ProjectBuilder
		Implements IProjectBuilder
	End Class

	Public Interface ICaseBuilder
	End Interface

	''' <summary>
	''' CaseBuilder, like its siblings, holds no state, so any two instances behave the same.
	''' </summary>
	Public Class CaseBuilder
		Implements ICaseBuilder
	End Class

	Public Interface IStructureBuilder
	End Interface

	Public Class StructureBuilder
		Implements IStructureBuilder
	End Class

	Public Interface ILineBuilder
	End Interface

	Public Class LineBuilder
		Implements ILineBuilder
	End Class

	Public Interface IZoneBuilder
	End Interface

	Public Class ZoneBuilder
		Implements IZoneBuilder
	End Class

	Public Interface ILineSectionBuilder
	End Interface

	Public Class LineSectionBuilder
		Implements ILineSectionBuilder
	End Class
End Namespace
