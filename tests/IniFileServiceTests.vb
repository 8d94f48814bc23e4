Imports StrikeRisk.Infrastructure.Services
Imports Xunit

Public Class IniFileServiceTests

	<Fact>
	Public Sub WriteValue_KeepsEachKeyInItsOwnSection_AndReplacesItInPlace()
		Dim iniFileService As New IniFileService()
		iniFileService.WriteValue("TestA", "Key", "first")
		iniFileService.WriteValue("TestB", "Key", "second")
		' Writing TestA again after TestB checks that the value is replaced inside its own
		' section.
		iniFileService.WriteValue("TestA", "Key", "third")

		Dim readBack As New IniFileService()
		Assert.Equal("third", readBack.ReadValue("TestA", "Key"))
		Assert.Equal("second", readBack.ReadValue("TestB", "Key"))
		' A key that was never written reads back as an empty string.
		Assert.Equal(String.Empty, readBack.ReadValue("TestA", "Missing"))
	End Sub
End Class
