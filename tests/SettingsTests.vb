' Drives the settings forms as a user would: select text in the shown report, pick a record type
' and label, add it, save, then reopen the report and check the title found and the CSV or XML
' written. A Detail is refused before its DetailPivot, and saving is refused before a Title
' exists. Changing one report's block leaves the neighbouring blocks line for line as they were.
' The delimited tests write their own three-line file and make its settings through the
' delimited-file form.
Option Strict Off
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Linq

Public Class SettingsTests
	' Selects the text at line, column and length in the shown report, then adds it as a record.
	Private Function AddRecord(ByVal settings As frmSettings, ByVal line As Integer, ByVal col As Integer, ByVal len As Integer, ByVal sel_type As String, Optional ByVal label As String = "") As List(Of String)
		Dim at As Integer = 0
		For i As Integer = 2 To line
			at = settings.rtbReport.Text.IndexOf(vbLf, at) + 1
		Next
		settings.rtbReport.Select(at + col - 1, len)
		settings.cmbType.Text = sel_type
		settings.txtLabel.Text = label
		' The strings Answering collects during the click are what the tests compare with expected
		' messages.
		Return Answering(Sub() settings.cmdAdd.PerformClick())
	End Function

	' A fresh program folder: no settings file until the program starts.
	Private Function OpenWithoutSettings(ByVal report_path As String) As frmStart
		SetPaths()
		' The settings file is removed before the program starts, so the start finds none.
		File.Delete(FileSettings)
		Dim start As frmStart = FreshStart()
		SelectReport(start, report_path)
		Return start
	End Function

	<Fact>
	Sub NewSettings_ThenReopen_ListsAndConvertsTheReport()
		Dim start As frmStart = OpenWithoutSettings(WriteReport())
		Assert.Equal(0, start.cmbTitles.Items.Count)
		Assert.True(MenuItemOf(start.Menu, "New Text Report Settings").Enabled)
		MenuItemOf(start.Menu, "New Text Report Settings").PerformClick()
		Dim settings As frmSettings = frmSettings.DefInstance
		AddRecord(settings, 1, 1, 17, "Title", "Sales")
		AddRecord(settings, 2, 1, 9, "HeaderPivot")
		AddRecord(settings, 2, 11, 5, "Header", "Customer")
		' The DetailPivot goes in before the Detail fields, which are refused without it.
		AddRecord(settings, 4, 21, 1, "DetailPivot")
		AddRecord(settings, 4, 1, 10, "Detail", "Item")
		AddRecord(settings, 4, 14, 10, "Detail", "Amount")
		Assert.Equal({"The report settings have been saved"}, Answering(Sub() settings.cmdSave.PerformClick()).ToArray())
		SelectReport(start, WriteReport())
		Assert.Equal("ACME SALES REPORT###Sales", start.cmbTitles.Text)
		start.cmdProcess.PerformClick()
		' Each detail row repeats its own page's customer, and there is no Qty column because no
		' Qty field was added. Values starting with 0, such as 00123 and 0.99, get a leading
		' apostrophe, while 10.50 does not. The file takes the label's name.
		Assert.Equal({"Customer,Item,Amount", "'00123,Widget,10.50", "'00123,Gadget,3.25", "'00456,Bolt,'0.99"},
					 File.ReadAllLines(RootDirectory & "\XMLOutput\Sales.csv"))
	End Sub

	<Fact>
	Sub ChangeSettings_ReplacesOnlyThatReportsBlock()
		Dim start As frmStart = FreshStart()
		Dim before_block = {Record("Title", "OTHER REPORT", 1, 0, 0, "Other"), Record("HeaderPivot", "Branch:", 2, 1, 7)}
		Dim after_block = {Record("Title", "LAST REPORT", 1, 0, 0, "Last"), Record("DetailPivot", "-", 3, 5, 1)}
		WriteSettings(before_block.Concat(SalesSettings()).Concat(after_block))
		Dim old_lines As String() = File.ReadAllLines(FileSettings)
		SelectReport(start, WriteReport())
		MenuItemOf(start.Menu, "Change Text Report Settings").PerformClick()
		Dim settings As frmSettings = frmSettings.DefInstance
		' Index 6 is the Amount detail. The final header has no Amount, and the field re-added as
		' Price comes after Total, at the end of the block.
		settings.lstRecords.SelectedIndex = 6
		settings.cmdRemove.PerformClick()
		AddRecord(settings, 4, 14, 10, "Detail", "Price")
		Answering(Sub() settings.cmdSave.PerformClick())
		Dim new_lines As String() = File.ReadAllLines(FileSettings)
		Assert.Equal(old_lines.Take(2), new_lines.Take(2))
		Assert.Equal(old_lines.Skip(11), new_lines.Skip(11))
		SelectReport(start, WriteReport())
		start.cmdProcess.PerformClick()
		Assert.Equal("Customer,Item,Qty,Total,Price", File.ReadAllLines(RootDirectory & "\XMLOutput\Sales.csv")(0))
	End Sub

	<Fact>
	Sub Settings_RefuseAFieldWithoutItsPivotAndASaveWithoutTitle()
		Dim start As frmStart = OpenWithoutSettings(WriteReport())
		MenuItemOf(start.Menu, "New Text Report Settings").PerformClick()
		Dim settings As frmSettings = frmSettings.DefInstance
		Assert.Equal({"Please add the DetailPivot first"}, AddRecord(settings, 4, 1, 10, "Detail", "Item").ToArray())
		AddRecord(settings, 2, 1, 9, "HeaderPivot")
		Assert.Equal({"Please add the Title first"}, Answering(Sub() settings.cmdSave.PerformClick()).ToArray())
		' After both refusals the settings file exists but is still empty.
		Assert.Equal("", File.ReadAllText(FileSettings))
	End Sub

	' Delimited file settings made in their form, then the file reopened.
	Private Function OpenDelimited(ByVal delimiter As String, ByVal typed_delimiter As String) As frmStart
		Dim report_path As String = Path.Combine(Path.GetTempPath(), "parts.txt")
		File.WriteAllText(report_path, String.Join(delimiter, {"Code", "Part Name", "Price"}) & vbCrLf &
						  String.Join(delimiter, {"0042", "Bolt", "0.99"}) & vbCrLf & String.Join(delimiter, {"0043", "Nut", "1.10"}) & vbCrLf)
		Dim start As frmStart = OpenWithoutSettings(report_path)
		MenuItemOf(start.Menu, "CSV and Delimited files Settings").PerformClick()
		Dim csv_settings As frmCsvSettings = OpenedForm(Of frmCsvSettings)()
		csv_settings.txtIdent.Text = "Part Name"
		' The tab test types T here while its file uses a tab character.
		csv_settings.txtDelimiter.Text = typed_delimiter
		csv_settings.txtName.Text = "Parts"
		Answering(Sub() csv_settings.cmdSave.PerformClick())
		SelectReport(start, report_path)
		Assert.Equal("Delimited File###Parts", start.cmbTitles.Text)
		Return start
	End Function

	<Fact>
	Sub DelimitedFile_ToCsvAndXml()
		Dim start As frmStart = OpenDelimited(";", ";")
		start.cmdProcess.PerformClick()
		Assert.Equal({"Code,Part Name,Price", "'0042,Bolt,'0.99", "'0043,Nut,1.10"}, File.ReadAllLines(RootDirectory & "\XMLOutput\Parts.csv"))
		start.cmdXMLOutput.PerformClick()
		Dim rows = ReadRows(RootDirectory & "\XMLOutput\Parts.xml").Rows.Cast(Of DataRow)()
		' The header line names the XML columns, keeping the space. Only the two data lines become
		' rows.
		Assert.Equal({"Bolt", "Nut"}, rows.Select(Function(r) CStr(r("Part Name"))).ToArray())
	End Sub

	<Fact>
	Sub TabDelimitedFile_ToCsv()
		Dim start As frmStart = OpenDelimited(vbTab, "T")
		start.cmdProcess.PerformClick()
		Assert.Equal("'0043,Nut,1.10", File.ReadAllLines(RootDirectory & "\XMLOutput\Parts.csv")(2))
	End Sub
End Class
