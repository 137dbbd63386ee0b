' Drives the forms behind the Tools menu items: deleting one block from the settings list,
' importing a settings file, emptying the working folders and showing the about box. Each test
' starts the program fresh and then checks files or label texts.
Option Strict Off
Imports System.IO
Imports System.Linq

Public Class ToolsTests
	<Fact>
	Sub ReportsSettingsList_DeletesOnlyTheSelectedBlock()
		Dim start As frmStart = FreshStart()
		Dim other_block = {Record("Title", "OTHER REPORT", 1, 0, 0, "Other"), Record("HeaderPivot", "Branch:", 2, 1, 7)}
		' The file is two lines, the nine sales lines, then the same two lines again, thirteen
		' lines in all. It is listed as three title###label entries, with the other report twice.
		WriteSettings(other_block.Concat(SalesSettings()).Concat(other_block))
		Dim old_lines As String() = File.ReadAllLines(FileSettings)
		MenuItemOf(start.Menu, "Reports Settings List").PerformClick()
		Dim list As frmManagement = OpenedForm(Of frmManagement)()
		Assert.Equal({"OTHER REPORT###Other", "ACME SALES REPORT###Sales", "OTHER REPORT###Other"}, list.lstReports.Items.Cast(Of String)().ToArray())
		' With nothing selected, Delete leaves the file unchanged.
		list.cmdDelete.PerformClick()
		Assert.Equal(old_lines, File.ReadAllLines(FileSettings))
		list.lstReports.SelectedIndex = 1
		list.cmdDelete.PerformClick()
		Assert.Equal(old_lines.Take(2).Concat(old_lines.Skip(11)), File.ReadAllLines(FileSettings))
		Assert.Equal(2, list.lstReports.Items.Count)
	End Sub

	<Fact>
	Sub ImportSettings_MakesTheReportFindable()
		Dim start As frmStart = FreshStart()
		WriteSettings(SalesSettings())
		Dim other_file As String = Path.Combine(Path.GetTempPath(), "other.fss")
		' The copy overwrites any earlier file of that name, and then the original settings file
		' is removed.
		File.Copy(FileSettings, other_file, True)
		File.Delete(FileSettings)
		MenuItemOf(start.Menu, "Import Settings").PerformClick()
		Dim import As frmImport = OpenedForm(Of frmImport)()
		import.txtFile.Text = other_file
		Answering(Sub() import.cmdImport.PerformClick())
		SelectReport(start, WriteReport())
		Assert.Equal("ACME SALES REPORT###Sales", start.cmbTitles.Text)
	End Sub

	<Fact>
	Sub CleanFsFolders_EmptiesBothFoldersAndSaysHowMany()
		Dim start As frmStart = FreshStart()
		' Both folders are emptied first so that the count reported is exactly the three files
		' written next.
		For Each old_output As String In Directory.GetFiles(RootDirectory & "\XMLOutput").Concat(Directory.GetFiles(RootDirectory & "\InputFiles"))
			File.Delete(old_output)
		Next
		File.WriteAllText(RootDirectory & "\InputFiles\a.txt", "a")
		File.WriteAllText(RootDirectory & "\XMLOutput\b.csv", "b")
		File.WriteAllText(RootDirectory & "\XMLOutput\c.xml", "c")
		MenuItemOf(start.Menu, "Clean FS Folders").PerformClick()
		Dim clean As frmCleanFiles = OpenedForm(Of frmCleanFiles)()
		clean.cmdClean.PerformClick()
		Assert.Equal("3 files deleted", clean.lblClean.Text)
		Assert.Empty(Directory.GetFiles(RootDirectory & "\InputFiles"))
		Assert.Empty(Directory.GetFiles(RootDirectory & "\XMLOutput"))
	End Sub

	<Fact>
	Sub About_ShowsNameAndVersion()
		MenuItemOf(FreshStart().Menu, "About").PerformClick()
		Dim about As frmAbout = OpenedForm(Of frmAbout)()
		Assert.Equal("ZenneNor", about.lblName.Text)
		Assert.Equal("Version 10.B02", about.lblVersion.Text)
	End Sub
End Class
