Imports System.IO

Namespace Infrastructure.Services
	''' <summary>
	''' Both methods match section and key names case-insensitively.
	''' </summary>
	Public Interface IIniFileService
		Function ReadValue(section As String, key As String) As String
		Sub WriteValue(section As String, key As String, value As String)
	End Interface

	''' <summary>
	''' Reads and writes the values of the program's INI file, StrikeRisk.ini in the Evdelia folder
	''' under the user's Personal folder, beside the log.
	''' </summary>
	Public Class IniFileService
		Implements IIniFileService

		''' <summary>
		''' Every call rereads this file, so nothing is cached between calls.
		''' </summary>
		Private ReadOnly _fileName As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Evdelia", "StrikeRisk.ini")

		''' <summary>
		''' The value under the key in the section, or an empty string when there is none.
		''' </summary>
		Public Function ReadValue(section As String, key As String) As String Implements IIniFileService.ReadValue
			Dim lines = ReadLines()
			Dim index = IndexOfKey(lines, section, key)
			' For the line "Width = 800", the text after the first '=' is trimmed to "800"; a
			' missing file, section or key gives an empty string.
			Return If(index < 0, String.Empty, lines(index).Substring(lines(index).IndexOf("="c) + 1).Trim())
		End Function

		Public Sub WriteValue(section As String, key As String, value As String) Implements IIniFileService.WriteValue
			Dim lines = ReadLines()
			Dim entry = key & "=" & value
			Dim index = IndexOfKey(lines, section, key)
			If index >= 0 Then
				' An existing entry is rewritten as key=value, dropping the spacing the old line
				' had around '='.
				lines(index) = entry
			Else
				Dim sectionIndex = lines.FindIndex(Function(line) IsSection(line, section))
				If sectionIndex < 0 Then
					lines.Add("[" & section & "]")
					lines.Add(entry)
				Else
					' A new key goes directly under the first matching section header, ahead of
					' that section's existing keys.
					lines.Insert(sectionIndex + 1, entry)
				End If
			End If
			' Creates the Evdelia folder on the first write, when it may not exist yet.
			Directory.CreateDirectory(Path.GetDirectoryName(_fileName))
			File.WriteAllLines(_fileName, lines)
		End Sub

		Private Function ReadLines() As List(Of String)
			Return If(File.Exists(_fileName), File.ReadAllLines(_fileName).ToList(), New List(Of String))
		End Function

		Private Shared Function IsSection(line As String, section As String) As Boolean
			Return String.Equals(line.Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase)
		End Function

		Private Shared Function IndexOfKey(lines As List(Of String), section As String, key As String) As Integer
			Dim inSection = False
			For i = 0 To lines.Count - 1
				Dim line = lines(i).Trim()
				' Any trimmed line starting with '[' switches sections, so keys under a different
				' header never match; lines before any header belong to no section.
				If line.StartsWith("[") Then
					inSection = IsSection(line, section)
				ElseIf inSection AndAlso line.Contains("=") AndAlso String.Equals(line.Substring(0, line.IndexOf("="c)).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
					Return i
				End If
			Next
			Return -1
		End Function
	End Class
End Namespace
