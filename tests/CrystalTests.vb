' The three export buttons pass the report's rows to ReportDocument, whose ExportToDisk writes one
' line naming the .rpt file and the format, then a header of columns with their types, then
' tab-separated rows. OpenWithCrystalReport saves the report folder after the start window has
' opened, so the folder is read when a button is pressed. The field-type test saves a type through
' its own window first, and that type then reaches the DataSet handed to the report.
Option Strict Off
Imports System.Data
Imports System.IO

Public Class CrystalTests
	Private Function OpenWithCrystalReport() As frmStart
		Dim crystal_folder As String = Path.Combine(Path.GetTempPath(), "crystal")
		Directory.CreateDirectory(crystal_folder)
		' An empty file is enough, since Load only checks that the file exists.
		File.WriteAllText(Path.Combine(crystal_folder, "Sales.rpt"), "")
		Dim start As frmStart = OpenSalesReport()
		SaveSetting("Dorvitia Stream", "Startup", "Crystal_Reports_Path", crystal_folder)
		Return start
	End Function

	<Fact>
	Sub PdfExcelAndWord_ExportTheRowsThroughTheReport()
		Dim start As frmStart = OpenWithCrystalReport()
		start.cmdPDF.PerformClick()
		start.cmdExcelCr.PerformClick()
		start.cmdWord.PerformClick()
		For Each output As String() In {New String() {"pdf", "PortableDocFormat"}, New String() {"xls", "Excel"}, New String() {"doc", "WordForWindows"}}
			Dim exported As String() = File.ReadAllLines(RootDirectory & "\XMLOutput\Sales." & output(0))
			Assert.Equal("Sales.rpt " & output(1), exported(0))
			Assert.Equal("00456" & vbTab & "Bolt" & vbTab & "5" & vbTab & "0.99" & vbTab & "0.99", exported(4))
		Next
		Assert.True(OpenCrystalOutput)
	End Sub

	<Fact>
	Sub SavedFieldType_ReachesTheDataSet()
		Dim start As frmStart = FreshStart()
		WriteSettings(SalesSettings())
		MenuItemOf(start.Menu, "Change Dataset Fields Types").PerformClick()
		Dim types As frmDatSetFieldsType = OpenedForm(Of frmDatSetFieldsType)()
		types.cmbReports.SelectedIndex = 0
		Dim fields As DataTable = types.grdFields.DataSource
		' Row 3 is Amount, the fourth field; Money is refused with a message naming the four
		' accepted types, and the grid keeps it until Decimal replaces it.
		fields.Rows(3)("FieldType") = "Money"
		Assert.Equal({"The type of Amount must be String, Decimal, DateTime or Int32"}, Answering(Sub() types.cmdSave.PerformClick()).ToArray())
		fields.Rows(3)("FieldType") = "Decimal"
		Answering(Sub() types.cmdSave.PerformClick())
		start = OpenWithCrystalReport()
		start.cmdPDF.PerformClick()
		Assert.Equal(GetType(Decimal), CrystalData.Tables("Report_Row").Columns("Amount").DataType)
		' Only Amount changes type; the other fields stay String.
		Assert.Equal("Customer (String)" & vbTab & "Item (String)" & vbTab & "Qty (String)" & vbTab & "Amount (Decimal)" & vbTab & "Total (String)",
					 File.ReadAllLines(RootDirectory & "\XMLOutput\Sales.pdf")(1))
	End Sub
End Class
