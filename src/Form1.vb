' Finds duplicate files in one or more folders, typed one per line, by grouping them on size, file
' name, last-write time and creation time. The submit handler reads the options from the form and
' gathers paths through the recursive GetDirContents, which appends every hit to one shared list
' passed by reference. It then fills four dictionaries from that list and prints only the groups
' that hold more than one file, each section split by a "---" line. The copy button puts that
' output on the clipboard.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class Form1
	Public Sub ButtonSubmit_Click(sender As Object, e As EventArgs) Handles ButtonSubmit.Click
		Dim searchIn As String = Me.TextBoxSearchIn.Text
		Dim filter As String = Me.TextBoxFilter.Text
		Dim recursive As Boolean = Me.CheckBoxRecursive.Checked
		Dim getSizes As Boolean = Me.CheckBoxSizes.Checked
		Dim getNames As Boolean = Me.CheckBoxNames.Checked
		Dim getDateModified As Boolean = Me.CheckBoxDateModified.Checked
		Dim getDateCreated As Boolean = Me.CheckBoxDateCreated.Checked
		Dim useRegex As Boolean = Me.CheckBoxUsingRegex.Checked
		Dim caseSensitive As Boolean = Me.CheckBoxCaseSensitive.Checked

		If Not String.IsNullOrEmpty(searchIn) Then
			' Only full line breaks split the input and blank lines are dropped, so each remaining
			' line is one folder.
			Dim paths As List(Of String) = searchIn.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries).ToList()

			Dim allFiles As New List(Of String)

			For Each searchPath In paths
				' Only quote marks at the ends are stripped, so a pasted "C:\My Files" becomes
				' C:\My Files; a path that doesn't exist is skipped without a message.
				searchPath = searchPath.Trim(ControlChars.Quote)
				If Directory.Exists(searchPath) Then
					Try
						' Passing allFiles and storing the result keeps one list growing across
						' all the folders, with no exclusions and files as well as folders.
						allFiles = GetDirContents(searchPath, recursive, filter, New List(Of String), New List(Of String), False, allFiles, useRegex, caseSensitive)
					Catch ex As ArgumentException
						' A search text that is not a valid pattern ends the search with its message.
						Me.TextBoxOutput.Text = ex.Message
						Return
					End Try
				End If
			Next

			' Each dictionary maps one property to the full paths sharing it; date keys must match
			' to the exact tick to group.
			Dim sizeDictionary As New Dictionary(Of Long, List(Of String))
			Dim nameDictionary As New Dictionary(Of String, List(Of String))
			Dim dateModifiedDictionary As New Dictionary(Of Date, List(Of String))
			Dim dateCreatedDictionary As New Dictionary(Of Date, List(Of String))

			For Each fileString In allFiles
				' Without recursion the sub folders come back as entries too; only files are grouped.
				If Directory.Exists(fileString) Then Continue For
				Dim fi As New FileInfo(fileString)
				Dim fileSize As Long = fi.Length
				Dim fileName As String = Path.GetFileName(fileString)
				Dim dateModified As Date = fi.LastWriteTime
				Dim dateCreated As Date = fi.CreationTime

				If Not sizeDictionary.ContainsKey(fileSize) Then
					sizeDictionary(fileSize) = New List(Of String)
				End If

				If Not nameDictionary.ContainsKey(fileName) Then
					nameDictionary(fileName) = New List(Of String)
				End If

				If Not dateModifiedDictionary.ContainsKey(dateModified) Then
					dateModifiedDictionary(dateModified) = New List(Of String)
				End If

				If Not dateCreatedDictionary.ContainsKey(dateCreated) Then
					dateCreatedDictionary(dateCreated) = New List(Of String)
				End If

				sizeDictionary(fileSize).Add(fileString)
				nameDictionary(fileName).Add(fileString)
				dateModifiedDictionary(dateModified).Add(fileString)
				dateCreatedDictionary(dateCreated).Add(fileString)

			Next

			Dim sizeStringBuilder As New Text.StringBuilder
			If getSizes Then
				For Each pair In sizeDictionary
					' Only keys with two or more paths are duplicates; sizes 10, 10 and 20 give
					' one "10:" heading with two paths under it.
					If pair.Value.Count > 1 Then
						sizeStringBuilder.AppendLine($"{pair.Key}:")
						For Each s In pair.Value
							sizeStringBuilder.AppendLine(s)
						Next
					End If
				Next
			End If

			Dim nameStringBuilder As New Text.StringBuilder
			If getNames Then
				For Each pair In nameDictionary
					If pair.Value.Count > 1 Then
						nameStringBuilder.AppendLine($"{pair.Key}:")
						For Each s In pair.Value
							nameStringBuilder.AppendLine(s)
						Next
					End If
				Next
			End If

			Dim dateModifiedStringBuilder As New Text.StringBuilder
			If getDateModified Then
				For Each pair In dateModifiedDictionary
					If pair.Value.Count > 1 Then
						dateModifiedStringBuilder.AppendLine($"Modified {pair.Key}:")
						For Each s In pair.Value
							dateModifiedStringBuilder.AppendLine(s)
						Next
					End If
				Next
			End If

			Dim dateCreatedStringBuilder As New Text.StringBuilder
			If getDateCreated Then
				For Each pair In dateCreatedDictionary
					If pair.Value.Count > 1 Then
						dateCreatedStringBuilder.AppendLine($"Created {pair.Key}:")
						For Each s In pair.Value
							dateCreatedStringBuilder.AppendLine(s)
						Next
					End If
				Next
			End If

			' Unchecked options give empty sections, yet their separators stay; Trim only strips
			' whitespace at both ends of the joined text.
			Me.TextBoxOutput.Text = String.Join(ControlChars.NewLine & "---" & ControlChars.NewLine, {
				sizeStringBuilder.ToString(),
				nameStringBuilder.ToString(),
				dateModifiedStringBuilder.ToString(),
				dateCreatedStringBuilder.ToString()
			}).Trim()
		End If
	End Sub

	''' <summary>
	''' Returns the list it filled; when a results list is passed in, that same list is appended to
	''' and returned.
	''' </summary>
	Public Function GetDirContents(dir As String, Optional recursive As Boolean = True, Optional filter As String = "", Optional exclusions As List(Of String) = Nothing, Optional pathExclusions As List(Of String) = Nothing, Optional onlyDirs As Boolean = False, Optional ByRef results As List(Of String) = Nothing, Optional useRegex As Boolean = True, Optional caseSensitive As Boolean = True) As List(Of String)
		If results Is Nothing Then results = New List(Of String)
		If exclusions Is Nothing Then exclusions = New List(Of String)
		If pathExclusions Is Nothing Then pathExclusions = New List(Of String)

		Dim pds As String()
		Try
			' Files and folders come back together and are split by Directory.Exists just below.
			pds = Directory.GetFileSystemEntries(dir)
		Catch ex As UnauthorizedAccessException
			' A folder that can't be read is skipped, so the rest of the scan goes on.
			Return results
		End Try

		Dim dirs As New List(Of String)
		Dim files As New List(Of String)

		For Each pd As String In pds
			If Directory.Exists(pd) Then
				dirs.Add(pd)
			Else
				files.Add(pd)
			End If
		Next

		' Files come before folders, so a folder's own files are listed before anything from its
		' sub folders; onlyDirs drops files entirely.
		Dim allSorted As List(Of String) = If(onlyDirs, dirs, files.Concat(dirs).ToList)

		For Each sortedPd As String In allSorted
			Dim exclusionFound As Boolean = False

			' Path exclusions test the full path and name exclusions test only the last part, both
			' as case-sensitive patterns.
			For Each pathExclusion In pathExclusions
				If Regex.IsMatch(sortedPd, pathExclusion) Then
					exclusionFound = True
					Exit For
				End If
			Next

			If exclusionFound Then Continue For

			Dim filename As String = Path.GetFileName(sortedPd)

			For Each exclusion In exclusions
				If Regex.IsMatch(filename, exclusion) Then
					exclusionFound = True
					Exit For
				End If
			Next

			If exclusionFound Then Continue For

			' Without recursion every entry is a candidate; with it only files are, and folders
			' are walked into instead.
			If Not recursive OrElse Not Directory.Exists(sortedPd) Then
				' The filter tests the full path, so a folder name in it can match; an empty
				' filter takes everything.
				If String.IsNullOrEmpty(filter) Then
					results.Add(sortedPd)
				Else
					If useRegex Then
						Dim options As RegexOptions = If(caseSensitive, RegexOptions.None, RegexOptions.IgnoreCase)
						If Regex.IsMatch(sortedPd, filter, options) Then
							results.Add(sortedPd)
						End If
					Else
						' The plain search is a substring match, ordinal either exact or ignoring
						' case.
						Dim comparison As StringComparison = If(caseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
						If sortedPd.IndexOf(filter, comparison) >= 0 Then
							results.Add(sortedPd)
						End If
					End If
				End If
			ElseIf Directory.Exists(sortedPd) Then
				If onlyDirs Then results.Add(sortedPd)
				' The return value is not needed since the call fills the same results list.
				GetDirContents(sortedPd, recursive, filter, exclusions, pathExclusions, onlyDirs, results, useRegex, caseSensitive)
			End If
		Next

		Return results
	End Function

	Private Sub ButtonCopy_Click(sender As Object, e As EventArgs) Handles ButtonCopy.Click
		' Clipboard.SetText rejects an empty string, so nothing is copied until there is output.
		If Not String.IsNullOrEmpty(Me.TextBoxOutput.Text) Then
			Clipboard.SetText(Me.TextBoxOutput.Text)
		End If
	End Sub

	Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
	End Sub
End Class
