Namespace DAL
	' Registered by the shell's bootstrapper for the program's modules; nothing in the shell calls
	' them.

	Public Interface ISRDataSerializer
	End Interface

	Public Class SRDataSerializer
		Implements ISRDataSerializer
	End Class

	Public Interface ISRDataRepository
	End Interface

	Public Class SRDataRepository
		Implements ISRDataRepository
	End Class
End Namespace
