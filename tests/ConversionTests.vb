' Each test opens the sales report through the start window, presses one output button and reads
' the file it writes to XMLOutput under RootDirectory, and sometimes the text shown in frmBrowser.
' Settings saved after the report is opened still apply, because they take effect at the button
' press. The CSV tests show two rules: each detail line becomes a row that repeats its customer
' and its footer total, and a value whose first character is 0 gets an apostrophe unless
' LeadingZeroes is "no". The last two tests show a report being dropped when its pivot is absent,
' and detail lines being filtered by a saved list of values.
Option Strict Off
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions

Public Class ConversionTests
	<Fact>
	Sub CsvExcel_WritesARowADetailLineWithItsHeader()
		Dim start As frmStart = OpenSalesReport()
		' Each combo item is the report's title line and its name joined by ###.
		Assert.Equal("ACME SALES REPORT###Sales", start.cmbTitles.Text)
		start.cmdProcess.PerformClick()
		' Both 00123 rows carry 13.75, the total from that customer's footer; 10.50 keeps no
		' apostrophe because it starts with 1.
		Assert.Equal({"Customer,Item,Qty,Amount,Total", "'00123,Widget,2,10.50,13.75", "'00123,Gadget,1,3.25,13.75", "'00456,Bolt,5,'0.99,'0.99"},
					 File.ReadAllLines(RootDirectory & "\XMLOutput\Sales.csv"))
	End Sub

	<Fact>
	Sub CsvExcel_WithoutLeadingZeroApostrophe_KeepsValues()
		Dim start As frmStart = OpenSalesReport()
		SaveSetting("Dorvitia Stream", "Startup", "LeadingZeroes", "no")
		start.cmdProcess.PerformClick()
		Assert.Equal("00123,Widget,2,10.50,13.75", File.ReadAllLines(RootDirectory & "\XMLOutput\Sales.csv")(1))
	End Sub

	<Fact>
	Sub Xml_WritesReportRowsWithFootersDtdAndLog_AndShowsThem()
		Dim start As frmStart = OpenSalesReport()
		SaveSetting("Dorvitia Stream", "Startup", "CreateDTD", "yes")
		SaveSetting("Dorvitia Stream", "Startup", "GenerateLog", "yes")
		start.cmdXMLOutput.PerformClick()
		Assert.Contains("<!DOCTYPE Sales SYSTEM ""Sales.dtd"">", File.ReadAllText(RootDirectory & "\XMLOutput\Sales.xml"))
		Assert.Contains("<!ELEMENT Report_Row (Customer?, Item?, Qty?, Amount?, Total?)>", File.ReadAllText(RootDirectory & "\XMLOutput\Sales.dtd"))
		Assert.EndsWith("Sales.xml", File.ReadAllLines(LogFilePath).Last())
		' The XML keeps values without apostrophes, and the footer total is copied into each
		' Report_Row.
		Dim rows = ReadRows(RootDirectory & "\XMLOutput\Sales.xml").Rows.Cast(Of DataRow)()
		Assert.Equal({"Widget", "Gadget", "Bolt"}, rows.Select(Function(r) CStr(r("Item"))).ToArray())
		Assert.Equal({"13.75", "13.75", "0.99"}, rows.Select(Function(r) CStr(r("Total"))).ToArray())
		Assert.Contains("<Customer>00456</Customer>", frmBrowser.DefInstance.txtOutput.Text)
	End Sub

	<Fact>
	Sub XmlWithStyleSheets_LinksTheXsl()
		Dim start As frmStart = OpenSalesReport()
		start.cmdXMLandXSLT.PerformClick()
		Assert.Contains("<?xml-stylesheet type=""text/xsl"" href=""Sales.xsl""?>", File.ReadAllText(RootDirectory & "\XMLOutput\Sales.xml"))
		Assert.Contains("<xsl:value-of select=""Amount""/>", File.ReadAllText(RootDirectory & "\XMLOutput\Sales.xsl"))
	End Sub

	<Fact>
	Sub Html_ShowsTheRowsAsATable()
		Dim start As frmStart = OpenSalesReport()
		start.cmdHTML.PerformClick()
		' Whitespace between tags is removed so the assertion does not depend on indentation.
		Dim html As String = Regex.Replace(File.ReadAllText(RootDirectory & "\XMLOutput\Sales.html"), ">\s+<", "><")
		Assert.Contains("<td>00123</td><td>Gadget</td><td>1</td><td>3.25</td><td>13.75</td>", html)
		Assert.Contains("<td>Bolt</td>", OpenedForm(Of frmBrowser)().txtOutput.Text)
	End Sub

	<Fact>
	Sub Report_WhosePivotIsAbsent_IsNotListed()
		' The pivot "$" never occurs in the report, so no title is listed and Process stays
		' disabled.
		Dim start As frmStart = OpenSalesReport(Record("DetailPivot", "$", 4, 21, 1))
		Assert.Equal(0, start.cmbTitles.Items.Count)
		Assert.False(start.cmdProcess.Enabled)
	End Sub

	<Fact>
	Sub DetailPivot_MatchesTheValuesOfTheListSavedInListOfValues()
		Dim start As frmStart = FreshStart()
		' The list file is deleted so the grid starts empty.
		File.Delete(XML_ListOfValues)
		MenuItemOf(start.Menu, "List of Values").PerformClick()
		Dim lists As frmListValues = OpenedForm(Of frmListValues)()
		Dim values As DataTable = lists.grdValues.DataSource
		' The blank row and the list named Other must not add items; the trailing spaces of "Bolt
		' " don't stop it matching.
		values.Rows.Add()
		values.Rows.Add("Parts", "Widget")
		values.Rows.Add("Parts", "Bolt  ")
		values.Rows.Add("Other", "Gadget")
		Answering(Sub() lists.cmdSave.PerformClick())
		start = OpenSalesReport(Record("DetailPivot", "Nut", 4, 1, 6, "", "Parts"))
		start.cmdXMLOutput.PerformClick()
		Dim rows = ReadRows(RootDirectory & "\XMLOutput\Sales.xml").Rows.Cast(Of DataRow)()
		' Gadget belongs only to Other, so only the Parts items remain.
		Assert.Equal({"Widget", "Bolt"}, rows.Select(Function(r) CStr(r("Item"))).ToArray())
	End Sub
End Class
