' Writes a two-page sample report to the temp folder, describes its fields as setting records,
' writes those records to the settings file and answers the open-file dialog so the start form
' loads the report. OpenSalesReport runs these steps in order: start the program, write the
' settings, empty the output folder, then select the report. Columns in the records are 1-based
' and follow the fixed widths ReportLine produces.
Option Strict Off
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Linq

' A small two-page report, its settings block, and the selection of a report through the file dialog.
Module Reports
	Function ReportLine(ByVal item As String, ByVal qty As String, ByVal amount As String) As String
		' The widths are 10, 3 and 10. For Widget, 2, 10.50 the amount fills columns 14 to 23, so
		' its decimal point lands at column 21, as it does on every item line.
		Return String.Format("{0,-10}{1,3}{2,10}", item, qty, amount)
	End Function

	Function WriteReport() As String
		Dim report_path As String = Path.Combine(Path.GetTempPath(), "acme_sales.txt")
		Dim lines As String() = {
			"ACME SALES REPORT                Page 1",
			"Customer: 00123",
			ReportLine("Item", "Qty", "Amount"),
			ReportLine("Widget", "2", "10.50"),
			ReportLine("Gadget", "1", "3.25"),
			"Total     13.75",
			Chr(12) & "ACME SALES REPORT                Page 2",
			"Customer: 00456",
			ReportLine("Bolt", "5", "0.99"),
			"Total     0.99"}
		File.WriteAllText(report_path, String.Join(vbCrLf, lines) & vbCrLf)
		Return report_path
	End Function

	Function Record(ByVal sel_type As String, ByVal sel_text As String, ByVal row As Integer, ByVal col As Integer, ByVal len As Integer, Optional ByVal label As String = "", Optional ByVal list_name As String = "") As SelSt
		Return New SelSt With {.SelType = sel_type, .SelText = sel_text, .SelRow = row, .SelCol = col, .SelLen = len, .NbrChar = len, .selLabel = label, .ListName = list_name, .selRef = ""}
	End Function

	' The sales report's block: customer header, item lines found by their decimal point, total footer.
	Function SalesSettings(Optional ByVal detail_pivot As SelSt? = Nothing) As List(Of SelSt)
		' A detail pivot passed in replaces the default one, which is the point at row 4, column
		' 21. Either way the block holds nine records.
		Return New List(Of SelSt) From {
			Record("Title", "ACME SALES REPORT", 1, 0, 0, "Sales"),
			Record("HeaderPivot", "Customer:", 2, 1, 9),
			Record("Header", "00123", 2, 11, 5, "Customer"),
			If(detail_pivot, Record("DetailPivot", ".", 4, 21, 1)),
			Record("Detail", "Widget", 4, 1, 10, "Item"),
			Record("Detail", "2", 4, 11, 3, "Qty"),
			Record("Detail", "10.50", 4, 14, 10, "Amount"),
			Record("FooterPivot", "Total", 6, 1, 5),
			Record("Footer", "13.75", 6, 11, 5, "Total")}
	End Function

	' Writes the records as the settings file holds them.
	Sub WriteSettings(ByVal records As IEnumerable(Of SelSt))
		Dim order As Integer = 0
		FileOpen(20, FileSettings, OpenMode.Output)
		For Each r As SelSt In records
			order += 1
			' Each record goes on its own line. Row, column and length are stored times 3, 7 and
			' 11, so row 2, column 11, length 5 become 6, 77, 55. The order field numbers records
			' from 1 across all blocks.
			WriteLine(20, r.SelType, r.SelText, r.SelRow * 3, r.SelCol * 7, r.SelLen * 11, r.NbrChar, r.selLabel, r.ListName, r.selRef, r.RefRows, order)
		Next
		FileClose(20)
	End Sub

	Function AllControls(ByVal parent As Control) As List(Of Control)
		Dim found As New List(Of Control)
		' This is depth-first, with each control listed before its children. The parent itself is
		' not included.
		For Each c As Control In parent.Controls
			found.Add(c)
			found.AddRange(AllControls(c))
		Next
		Return found
	End Function

	' "Select a text report", answering the file dialog with the path.
	Sub SelectReport(ByVal start As frmStart, ByVal report_path As String)
		Dim timer As New Timer With {.Interval = 200}
		' Ticks run on the UI thread, so they can reach the dialog the click opens. The timer
		' stops first so no later tick acts again. The handler then fills the editable combo box
		' with the path and clicks Open, ignoring the & mnemonic.
		AddHandler timer.Tick, Sub()
								   For Each f As Form In Application.OpenForms
									   If f.GetType().Name = "DialogForm" Then
										   timer.Stop()
										   Dim dialog_controls As List(Of Control) = AllControls(f)
										   dialog_controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) And c.DropDownStyle = ComboBoxStyle.DropDown).Text = report_path
										   dialog_controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
										   Exit For
									   End If
								   Next
							   End Sub
		' The timer must be running before the click, because the dialog the handler answers
		' appears during the click.
		timer.Start()
		start.cmdOpenFile.PerformClick()
		timer.Dispose()
	End Sub

	' The sales report opened with its settings, the output folder emptied first.
	Function OpenSalesReport(Optional ByVal detail_pivot As SelSt? = Nothing) As frmStart
		Dim start As frmStart = FreshStart()
		WriteSettings(SalesSettings(detail_pivot))
		' Old output is removed so the tests read only files written after this point.
		For Each old_output As String In Directory.GetFiles(RootDirectory & "\XMLOutput")
			File.Delete(old_output)
		Next
		SelectReport(start, WriteReport())
		Return start
	End Function

	Function ReadRows(ByVal xml_path As String) As DataTable
		Dim report As New DataSet
		report.ReadXml(xml_path)
		' The result is Nothing when ReadXml inferred no table of that name.
		Return report.Tables("Report_Row")
	End Function
End Module
