' Stand-in for the Crystal Reports runtime, with only the members ZenneNor calls: a ReportDocument
' that loads a report file, takes a DataSet and exports it to disk. It renders no layout: the
' export writes the DataSet's rows as plain text into the named file.
Imports System.Data
Imports System.IO
Imports System.Text

Namespace CrystalDecisions.Shared
	Public Enum ExportFormatType
		PortableDocFormat
		Excel
		WordForWindows
	End Enum
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
	Public Class ReportDocument
		Private report_file As String
		Private data As DataSet

		Public Sub Load(ByVal filename As String)
			If Not File.Exists(filename) Then Throw New IOException("Load report failed: " & filename)
			report_file = filename
		End Sub

		Public Sub SetDataSource(ByVal dataSet As DataSet)
			data = dataSet
		End Sub

		' A line naming the report and the format, then for each table its columns (with their types)
		' and its rows, tab-separated.
		Public Sub ExportToDisk(ByVal formatType As CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
			If report_file Is Nothing Then Throw New InvalidOperationException("No report is loaded")
			Dim text As New StringBuilder
			text.AppendLine(Path.GetFileName(report_file) & " " & formatType.ToString())
			For Each table As DataTable In data.Tables
				Dim cells As New List(Of String)
				For Each column As DataColumn In table.Columns
					cells.Add(column.ColumnName & " (" & column.DataType.Name & ")")
				Next
				text.AppendLine(String.Join(vbTab, cells))
				For Each row As DataRow In table.Rows
					text.AppendLine(String.Join(vbTab, row.ItemArray))
				Next
			Next
			File.WriteAllText(fileName, text.ToString())
		End Sub

		Public Sub Close()
			report_file = Nothing
			data = Nothing
		End Sub
	End Class
End Namespace
