' Each test drives the batch and HTML-interface windows through their own buttons and menu items,
' then checks the label text and the files left in the XMLOutput folder under RootDirectory.
' OpenBatch resets the registry and open windows before it writes the report settings, so the
' settings and the empty folder must exist before frmBatch is opened and its first report chosen.
Option Strict Off
Imports System.IO

Public Class BatchTests
	Private Function OpenBatch(ByVal folder As String) As frmBatch
		Dim start As frmStart = FreshStart()
		WriteSettings(SalesSettings())
		' The folder is deleted with its contents and made again, so files from an earlier run
		' can't raise the converted count.
		If Directory.Exists(folder) Then Directory.Delete(folder, True)
		Directory.CreateDirectory(folder)
		MenuItemOf(start.Menu, "Generate Batch").PerformClick()
		Dim batch As frmBatch = OpenedForm(Of frmBatch)()
		batch.cmbReports.SelectedIndex = 0
		batch.txtFolder.Text = folder
		Return batch
	End Function

	<Fact>
	Sub GenerateBatch_ConvertsEachFileOfTheFolderToCsv()
		Dim folder As String = Path.Combine(Path.GetTempPath(), "batch")
		Dim batch As frmBatch = OpenBatch(folder)
		' Output takes each input's base name with a .csv extension and lands in XMLOutput, not in
		' the batch folder; north.csv has 4 lines, a header and three rows.
		File.Copy(WriteReport(), Path.Combine(folder, "north.txt"))
		File.WriteAllText(Path.Combine(folder, "south.txt"), "ACME SALES REPORT" & vbLf & "Customer: 00789" & vbLf & ReportLine("Nut", "9", "0.10") & vbLf)
		batch.cmdGenerate.PerformClick()
		Assert.Equal("2 files converted", batch.lblResult.Text)
		Assert.Equal(4, File.ReadAllLines(RootDirectory & "\XMLOutput\north.csv").Length)
		' No Total column value is given here, so the row ends with an empty field; 00789 and 0.10
		' start with a zero and get an apostrophe.
		Assert.Equal({"Customer,Item,Qty,Amount,Total", "'00789,Nut,9,'0.10,"}, File.ReadAllLines(RootDirectory & "\XMLOutput\south.csv"))
	End Sub

	<Fact>
	Sub GenerateBatch_OnAnEmptyFolder_ConvertsNone()
		Dim batch As frmBatch = OpenBatch(Path.Combine(Path.GetTempPath(), "empty_batch"))
		batch.cmdGenerate.PerformClick()
		Assert.Equal("0 files converted", batch.lblResult.Text)
	End Sub

	<Fact>
	Sub CreateHtmlInterface_LinksTheOutputFiles()
		Dim start As frmStart = OpenSalesReport()
		start.cmdProcess.PerformClick()
		start.cmdXMLOutput.PerformClick()
		MenuItemOf(start.Menu, "Create HTML Interface").PerformClick()
		Dim web As frmWeb = OpenedForm(Of frmWeb)()
		web.cmdCreate.PerformClick()
		Dim index As String = RootDirectory & "\XMLOutput\index.html"
		Assert.Equal("Written: " & index, web.lblResult.Text)
		Dim page As String = File.ReadAllText(index)
		Assert.Contains("<li><a href=""Sales.csv"">Sales.csv</a></li>", page)
		Assert.Contains("<li><a href=""Sales.xml"">Sales.xml</a></li>", page)
		' The index lists every file found in XMLOutput except itself.
		Assert.DoesNotContain("index.html", page)
	End Sub
End Class
