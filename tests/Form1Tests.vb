Imports System.IO
Imports System.Windows.Forms
Imports GetDupeFiles
Imports Xunit

Public Class Form1Tests
	Implements IDisposable

	''' <summary>
	''' Each test instance gets its own randomly named temp folder, and Dispose deletes it
	''' recursively, so tests never see each other's files.
	''' </summary>
	Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Private ReadOnly form As New Form1()
	Private ReadOnly nl As String = Environment.NewLine

	Public Sub New()
		Directory.CreateDirectory(root)
		' The form is shown so its buttons count as visible, because PerformClick does nothing on
		' a control that can't be selected.
		form.Show()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		form.Dispose()
		Directory.Delete(root, True)
	End Sub

	' Writes a file under the test's folder and returns its full path.
	Private Function MakeFile(relative As String, content As String) As String
		Dim full As String = Path.Combine(root, relative)
		Directory.CreateDirectory(Path.GetDirectoryName(full))
		File.WriteAllText(full, content)
		Return full
	End Function

	' The form's control of that name, late bound.
	Private Function Ctl(name As String) As Object
		' Only the form's direct child controls are searched by name, and the result is typed
		' Object so members such as Checked and PerformClick bind late.
		Return form.Controls(name)
	End Function

	' Lists the folders in "Search in", clicks Search and returns the output.
	Private Function Search(ParamArray folders As String()) As String
		' Each name is made absolute under the test folder, one per line, so Search() with no
		' arguments leaves the box empty.
		Ctl("TextBoxSearchIn").Text = String.Join(nl, folders.Select(Function(f) Path.Combine(root, f)))
		Ctl("ButtonSubmit").PerformClick()
		Return Ctl("TextBoxOutput").Text
	End Function

	<Fact>
	Public Sub FormOpensWithItsIcon()
		Assert.Equal(16, form.Icon.Width)
		Assert.Equal("GetDupeFiles", form.Text)
	End Sub

	<Fact>
	Public Sub SearchGroupsSameSizesAndNamesAcrossFoldersAndSubFolders()
		Dim one = MakeFile("a/one.txt", "abc")
		Dim subSame = MakeFile("a/sub/same.txt", "12345")
		Dim two = MakeFile("b/two.txt", "xyz")
		Dim same = MakeFile("b/same.txt", "1234567")
		Ctl("CheckBoxNames").Checked = True
		' A sub folder that can't be read is skipped (root reads it anyway).
		Dim locked = Directory.CreateDirectory(Path.Combine(root, "a/locked")).FullName
		' On Unix, mode 000 makes the folder unreadable; it is unlocked again right after the
		' search, before any assert can fail, so Dispose can still delete it.
		Process.Start("chmod", "000 " & locked).WaitForExit()

		Dim output = Search("a", "b")
		Process.Start("chmod", "700 " & locked).WaitForExit()
		' "abc" and "xyz" are both 3 bytes, so one.txt and two.txt share the "3:" group; the
		' same.txt files are 5 and 7 bytes and group only by name.
		Assert.Contains($"3:{nl}{one}{nl}{two}{nl}", output)
		Assert.Contains($"same.txt:{nl}{subSame}{nl}{same}{nl}", output)
		' The single 5-byte file has no partner, so no "5:" group appears.
		Assert.DoesNotContain("5:", output)

		' An empty folder list must leave the previous output unchanged.
		Assert.Equal(output, Search())
	End Sub

	<Fact>
	Public Sub SearchWithoutSubFoldersGroupsOnlyTopLevelFiles()
		Dim one = MakeFile("a/one.txt", "abc")
		Dim two = MakeFile("b/two.txt", "xyz")
		MakeFile("a/sub/inner.txt", "12345")
		MakeFile("b/sub/inner.txt", "67890")
		Ctl("CheckBoxRecursive").Checked = False

		Dim output = Search("a", "b")
		Assert.Contains($"3:{nl}{one}{nl}{two}{nl}", output)
		Assert.DoesNotContain("sub", output)
	End Sub

	<Fact>
	Public Sub DateModifiedGroupsFilesWithTheSameWriteTime()
		Dim time As New Date(2020, 5, 17, 10, 30, 0)
		Dim one = MakeFile("a/one.txt", "a")
		Dim two = MakeFile("b/two.txt", "bb")
		Dim other = MakeFile("b/other.txt", "ccc")
		File.SetLastWriteTime(one, time)
		File.SetLastWriteTime(two, time)
		File.SetLastWriteTime(other, time.AddDays(1))
		' With sizes off, the 1- and 2-byte files group by write time alone, and the heading shows
		' the date as Date's default text.
		Ctl("CheckBoxSizes").Checked = False
		Ctl("CheckBoxDateModified").Checked = True

		Dim output = Search("a", "b")
		Assert.Contains($"Modified {time}:{nl}{one}{nl}{two}{nl}", output)
		Assert.DoesNotContain(other, output)
	End Sub

	<Fact>
	Public Sub SearchTextIsPlainAnyCaseUnlessTickedAndAPatternWithRegex()
		Dim upper = MakeFile("a/Apple.txt", "abc")
		Dim lower = MakeFile("b/apple.txt", "abc")
		Dim pear = MakeFile("b/pear.txt", "abc")
		' "APPLE" keeps both apple files but drops pear.txt, even though pear.txt is also 3 bytes.
		Ctl("TextBoxFilter").Text = "APPLE"
		Dim output = Search("a", "b")
		Assert.Contains($"3:{nl}{upper}{nl}{lower}{nl}", output)
		Assert.DoesNotContain(pear, output)

		Ctl("CheckBoxCaseSensitive").Checked = True
		Ctl("TextBoxFilter").Text = "apple"
		' A case-sensitive "apple" keeps only one file, which leaves no pair to group.
		Assert.DoesNotContain("3:", Search("a", "b"))

		Ctl("CheckBoxCaseSensitive").Checked = False
		Ctl("CheckBoxUsingRegex").Checked = True
		' ".TXT" still matches ".txt", so the regex is also applied without regard to case.
		Ctl("TextBoxFilter").Text = "(apple|pear)\.TXT$"
		output = Search("a", "b")
		Assert.Contains(upper, output)
		Assert.Contains(lower, output)
		Assert.Contains(pear, output)

		' A search text that is no valid pattern gives its error as the output.
		Ctl("TextBoxFilter").Text = "(apple"
		Assert.Contains("(apple", Search("a", "b"))
	End Sub

	<Fact>
	Public Sub CopyPutsTheOutputOnTheClipboard()
		Dim copy = Ctl("ButtonCopy")
		Ctl("TextBoxOutput").Text = "3:" & nl & "one.txt"
		copy.PerformClick()
		Assert.Equal("3:" & nl & "one.txt", Clipboard.GetText())

		Clipboard.SetText("before")
		Ctl("TextBoxOutput").Text = ""
		' Copying an empty output leaves the clipboard as it was.
		copy.PerformClick()
		Assert.Equal("before", Clipboard.GetText())
	End Sub

	<Fact>
	Public Sub GetDirContentsAppliesExclusionsPathExclusionsAndOnlyDirs()
		Dim kept = MakeFile("keep.txt", "a")
		MakeFile("drop.log", "a")
		Dim nested = MakeFile("sub/nested.txt", "a")
		MakeFile("skip/hidden.txt", "a")

		Dim found = form.GetDirContents(root, exclusions:=New List(Of String) From {"\.log$"}, pathExclusions:=New List(Of String) From {"skip"})
		' Files in the top folder come before files in sub folders, and the "skip" path exclusion
		' removes skip/hidden.txt.
		Assert.Equal({kept, nested}, found)

		Dim dirs = form.GetDirContents(root, onlyDirs:=True)
		' The directories are sorted because their order isn't checked, and "skip" is listed here
		' since no exclusions are passed.
		Assert.Equal({Path.Combine(root, "skip"), Path.Combine(root, "sub")}, dirs.OrderBy(Function(d) d))
	End Sub
End Class
