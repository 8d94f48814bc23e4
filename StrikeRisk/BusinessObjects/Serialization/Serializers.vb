Namespace BusinessObjects.Serialization
	' Registered by the shell's bootstrapper for the program's modules; nothing in the shell calls
	' them.

	Public Interface IProjectXmlSerializer
	End Interface

	Public Class ProjectXmlSerializer
		Implements IProjectXmlSerializer
	End Class

	Public Interface ISR1ProjectXmlSerializer
	End Interface

	Public Class SR1ProjectXmlSerializer
		Implements ISR1ProjectXmlSerializer
	End Class

	Public Interface ISR1CaseXmlSerializer
	End Interface

	Public Class SR1CaseXmlSerializer
		Implements ISR1CaseXmlSerializer
	End Class
End Namespace
