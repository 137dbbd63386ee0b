Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Odbc
Imports System.IO
Imports System.Security
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Xsl
Module modMain
	Public Structure SelSt
		Dim SelType As String
		Dim SelText As String
		Dim SelRow As Integer
		Dim SelCol As Integer
		Dim SelLen As Integer
		Dim NbrChar As Integer
		Dim selLabel As String
		Dim ListName As String
		Dim selRef As String
		Dim RefRows As Integer
		Dim OrdNbr As Integer
	End Structure
	Public ST(), STY(), STV() As SelSt
	Public Certif_List(), ListOfValues() As String
	Public RootDirectory, FileSettings, filex, LogFilePath, FS_Settings_XML, XML_ListOfValues As String
	Public FSI_Parameters, Certified_Reports, CsvFile, ExcelFileOutput, PDFFileOutput As String
	Public ExcelCrFileOutput, WordFileOutput, AppTitleY, MyTitleY, XMLFileOutput, HTMLFileOutput As String
	Public STPosition, YearRepVar As Integer
	Public Prog_folder As Object
	Public NewSettingsVal, ExcelExist, XSLTExist, XMLBrowser, HTMLBrowser, CSV_XMLBrowser As Boolean
	Public CSV_HTMLBrowser, DelimFile, Certif_val, OpenCrystalOutput As Boolean
	Public CrystalData As DataSet

	Public Sub Main()
		SetPaths()
		frmStart.DefInstance.Show()
		Application.Run(frmMain.DefInstance)
	End Sub
	' The paths as form1_Load builds them, and the working folders under RootDirectory.
	Public Sub SetPaths()
		Prog_folder = 38
		Prog_folder = Environment.GetFolderPath(Prog_folder)
		RootDirectory = Prog_folder & "\Dorvitia Stream\ZenneNor"
		LogFilePath = RootDirectory & "\Log\ZenneNor.log"
		FS_Settings_XML = RootDirectory & "\SetFiles\Settings_XML.xml"
		XML_ListOfValues = RootDirectory & "\SetFiles\ListOfValues.xml"
		FileSettings = RootDirectory & "\SetFiles\DorvitiaSet.fss"
		FSI_Parameters = RootDirectory & "\SetFiles\FSI_Parameters.xml"
		Certified_Reports = RootDirectory & "\SetFiles\Certified_Reports.xml"
		For Each sub_folder As String In New String() {"SetFiles", "InputFiles", "XMLOutput", "Log", "Bin"}
			Directory.CreateDirectory(RootDirectory & "\" & sub_folder)
		Next
		File.AppendAllText(FileSettings, "") ' an empty settings file on a fresh install
	End Sub
	' Shifts each character code by 13.
	Public Function Encript(ByVal text As String) As String
		Dim result As String = ""
		For Each c As Char In text
			result = result & ChrW(AscW(c) + 13)
		Next
		Encript = result
	End Function

	' Rewrites LF line ends as CR LF.
	Public Sub ReadUnix(ByVal file_path As String)
		File.WriteAllText(file_path, Replace(File.ReadAllText(file_path, Encoding.Default), vbLf, vbCrLf), Encoding.Default)
	End Sub
	' Pads every line with spaces to the longest line's length.
	Public Sub ExtendFile(ByVal file_path As String)
		Dim lines() As String = File.ReadAllLines(file_path, Encoding.Default)
		Dim longest As Integer = 0
		For Each line As String In lines
			longest = Math.Max(longest, Len(line))
		Next
		For i As Integer = 0 To UBound(lines)
			lines(i) = lines(i).PadRight(longest)
		Next
		File.WriteAllText(file_path, String.Join(vbCrLf, lines) & vbCrLf, Encoding.Default)
	End Sub
	' Fills ListOfValues(1..n) with the values of the named list in XML_ListOfValues.
	Public Sub CreateListOfValues(ByVal list_name As String)
		ReDim ListOfValues(0)
		Try
			Dim lists As New DataSet
			lists.ReadXml(XML_ListOfValues)
			For Each row As DataRow In lists.Tables(0).Rows
				If IsDBNull(row("ListName")) OrElse IsDBNull(row("ListValue")) Then Continue For
				If Trim(row("ListName")) = Trim(list_name) Then
					ReDim Preserve ListOfValues(UBound(ListOfValues) + 1)
					ListOfValues(UBound(ListOfValues)) = row("ListValue")
				End If
			Next
		Catch ex As Exception
		End Try
	End Sub
	' Writes the chosen report's settings (ST) to FS_Settings_XML.
	Public Sub Settings_XML()
		Dim settings As New DataSet("Settings")
		Dim table As DataTable = settings.Tables.Add("Setting")
		For Each column_name As String In New String() {"SelType", "SelText", "SelRow", "SelCol", "SelLen", "NbrChar", "selLabel", "ListName", "selRef", "RefRows", "OrdNbr"}
			table.Columns.Add(column_name)
		Next
		For i As Integer = 1 To UBound(ST)
			With ST(i)
				table.Rows.Add(.SelType, .SelText, .SelRow, .SelCol, .SelLen, .NbrChar, .selLabel, .ListName, .selRef, .RefRows, .OrdNbr)
			End With
		Next
		settings.WriteXml(FS_Settings_XML)
	End Sub

	' Every record of the settings file, in file order, with SelRow, SelCol and SelLen as read.
	Public Function ReadSettingsFile() As List(Of SelSt)
		Dim records As New List(Of SelSt)
		Dim record As SelSt
		If Not File.Exists(FileSettings) Then Return records
		FileOpen(15, FileSettings, OpenMode.Input)
		Do While Not EOF(15)
			Input(15, record.SelType)
			Input(15, record.SelText)
			Input(15, record.SelRow)
			Input(15, record.SelCol)
			Input(15, record.SelLen)
			Input(15, record.NbrChar)
			Input(15, record.selLabel)
			Input(15, record.ListName)
			Input(15, record.selRef)
			Input(15, record.RefRows)
			Input(15, record.OrdNbr)
			record.SelRow = Int(record.SelRow / 3)
			record.SelCol = Int(record.SelCol / 7)
			record.SelLen = Int(record.SelLen / 11)
			records.Add(record)
		Loop
		FileClose(15)
		Return records
	End Function
	' Writes the records in the settings file's form, replacing the file or appended to it.
	Public Sub WriteSettingsFile(ByVal records As IEnumerable(Of SelSt), ByVal mode As OpenMode)
		FileOpen(15, FileSettings, mode)
		For Each r As SelSt In records
			WriteLine(15, r.SelType, r.SelText, r.SelRow * 3, r.SelCol * 7, r.SelLen * 11, r.NbrChar, r.selLabel, r.ListName, r.selRef, r.RefRows, r.OrdNbr)
		Next
		FileClose(15)
	End Sub
	' The block of the report named label: its Title record, then the records up to the next Title.
	Public Function ReportRecords(ByVal label As String) As List(Of SelSt)
		Dim block As New List(Of SelSt)
		Dim in_report As Boolean = False
		For Each record As SelSt In ReadSettingsFile()
			If record.SelType = "Title" Then in_report = Trim(record.selLabel) = Trim(label)
			If in_report Then block.Add(record)
		Next
		Return block
	End Function
	' The field records (Header, Detail, Footer) of the report named label.
	Public Function ReportFields(ByVal label As String) As List(Of SelSt)
		Return ReportRecords(label).FindAll(Function(r) r.SelType = "Header" Or r.SelType = "Detail" Or r.SelType = "Footer")
	End Function
	' The labels of the reports of the settings file.
	Public Function ReportLabels() As List(Of String)
		ReportLabels = New List(Of String)
		For Each record As SelSt In ReadSettingsFile()
			If record.SelType = "Title" Then ReportLabels.Add(Trim(record.selLabel))
		Next
	End Function
	' Removes the block that starts at the Title record of text###label (up to the next Title) and
	' returns where it stood, or -1 where there is none.
	Public Function DropBlock(ByVal records As List(Of SelSt), ByVal title_text As String, ByVal title_label As String) As Integer
		Dim first As Integer = records.FindIndex(Function(r) r.SelType = "Title" And Trim(r.SelText) = Trim(title_text) And Trim(r.selLabel) = Trim(title_label))
		If first < 0 Then Return -1
		Dim last As Integer = first + 1
		Do While last < records.Count AndAlso records(last).SelType <> "Title"
			last += 1
		Loop
		records.RemoveRange(first, last - first)
		Return first
	End Function

	' The chosen report's name: its Title's label, or the delimited file's.
	Private Function ReportName() As String
		If DelimFile Then Return Trim(STV(1).selLabel)
		Return Trim(ST(1).selLabel)
	End Function
	Private Function OutputPath(ByVal extension As String) As String
		Return RootDirectory & "\XMLOutput\" & ReportName() & "." & extension
	End Function
	' Appends a dated line naming the written file to the activity log, when Options asks for it.
	Private Sub WriteLog(ByVal written As String)
		If GetSetting("Dorvitia Stream", "Startup", "GenerateLog", "") = "yes" Then
			File.AppendAllText(LogFilePath, Format(Now, "yyyy-MM-dd HH:mm:ss") & "  " & written & vbCrLf)
		End If
	End Sub

	' The rows of filex under the chosen report's settings: a column for each field record (ST) in
	' block order, or for each name in the first line of a delimited file (STV(1)).
	Public Function ReportTable() As DataTable
		Dim table As New DataTable("Report_Row")
		Dim lines() As String = File.ReadAllLines(filex, Encoding.Default)
		For i As Integer = 0 To UBound(lines)
			If Right(lines(i), 1) = Chr(12) Then lines(i) = Mid(lines(i), 1, Len(lines(i)) - 1)
			If Left(lines(i), 1) = Chr(12) Then lines(i) = Mid(lines(i), 2)
		Next
		If DelimFile Then
			For Each column_name As String In Split(lines(0), STV(1).ListName)
				table.Columns.Add(Trim(column_name))
			Next
			For i As Integer = 1 To UBound(lines)
				If Trim(lines(i)) <> "" Then
					Dim cells() As String = Split(lines(i), STV(1).ListName)
					ReDim Preserve cells(table.Columns.Count - 1)
					table.Rows.Add(Array.ConvertAll(cells, Function(cell) Trim(cell)))
				End If
			Next
			Return table
		End If

		Dim DecimalSep As String = GetSetting("Dorvitia Stream", "Startup", "DecimalSep", ".")
		Dim DateSep As String = GetSetting("Dorvitia Stream", "Startup", "DateSep", "/")
		Dim fields As New List(Of SelSt)
		Dim pivots As New List(Of SelSt)
		Dim pivot_lists As New List(Of List(Of String))
		For i As Integer = 2 To UBound(ST)
			Dim record As SelSt = ST(i)
			Select Case record.SelType
				Case "Header", "Detail", "Footer"
					fields.Add(record)
					table.Columns.Add(Trim(record.selLabel))
				Case "HeaderPivot", "DetailPivot", "FooterPivot"
					ReDim ListOfValues(0)
					If record.SelType = "DetailPivot" Then
						If record.SelText = "." Then record.SelText = DecimalSep
						If record.SelText = "/" Then record.SelText = DateSep
						If record.ListName <> "" Then CreateListOfValues(record.ListName)
					End If
					pivots.Add(record)
					pivot_lists.Add(New List(Of String)(ListOfValues))
					pivot_lists(pivot_lists.Count - 1).RemoveAt(0)
			End Select
		Next

		Dim values(fields.Count - 1) As String
		Dim footer_from As Integer = 0
		For n As Integer = 0 To UBound(lines)
			For p As Integer = 0 To pivots.Count - 1
				Dim found As String = Mid(lines(n), pivots(p).SelCol, pivots(p).SelLen)
				If found <> pivots(p).SelText And Not pivot_lists(p).Contains(found) Then Continue For
				Dim section As String = Replace(pivots(p).SelType, "Pivot", "")
				For f As Integer = 0 To fields.Count - 1
					If fields(f).SelType = section Then
						Dim at As Integer = n + fields(f).RefRows
						values(f) = If(at <= UBound(lines), Trim(Mid(lines(at), fields(f).SelCol, fields(f).SelLen)), "")
					End If
				Next
				If section = "Detail" Then
					Dim row As DataRow = table.NewRow()
					For f As Integer = 0 To fields.Count - 1
						row(f) = If(fields(f).SelType = "Footer", "", values(f))
					Next
					table.Rows.Add(row)
				ElseIf section = "Footer" Then
					For r As Integer = footer_from To table.Rows.Count - 1
						For f As Integer = 0 To fields.Count - 1
							If fields(f).SelType = "Footer" Then table.Rows(r)(f) = values(f)
						Next
					Next
					footer_from = table.Rows.Count
				End If
			Next
		Next
		Return table
	End Function

	' CSV: a line of column names, then a line a row.
	Public Sub Create_Excel(Optional ByVal output_name As String = "")
		Dim table As DataTable = ReportTable()
		If output_name = "" Then output_name = ReportName()
		CsvFile = output_name & ".csv"
		ExcelFileOutput = RootDirectory & "\XMLOutput\" & CsvFile
		Dim apostrophe As Boolean = GetSetting("Dorvitia Stream", "Startup", "LeadingZeroes", "") = "yes"
		Using writer As New StreamWriter(ExcelFileOutput, False, Encoding.Default)
			Dim cells As New List(Of String)
			For Each column As DataColumn In table.Columns
				cells.Add(CsvCell(column.ColumnName))
			Next
			writer.Write(String.Join(",", cells) & vbCrLf)
			For Each row As DataRow In table.Rows
				cells.Clear()
				For Each value As String In row.ItemArray
					If apostrophe And Left(value, 1) = "0" Then value = "'" & value
					cells.Add(CsvCell(value))
				Next
				writer.Write(String.Join(",", cells) & vbCrLf)
			Next
		End Using
		WriteLog(ExcelFileOutput)
	End Sub
	Private Function CsvCell(ByVal value As String) As String
		If value.IndexOfAny(New Char() {","c, """"c, vbCr, vbLf}) < 0 Then Return value
		Return """" & Replace(value, """", """""") & """"
	End Function
	Public Sub CreateCSV()
		Create_Excel()
	End Sub

	' XML: a DataSet named after the report with its Report_Row table.
	Public Sub CreateXML()
		Dim report As New DataSet(ReportName())
		report.Tables.Add(ReportTable())
		XMLFileOutput = OutputPath("xml")
		Using writer As New XmlTextWriter(XMLFileOutput, Encoding.UTF8)
			writer.Formatting = Formatting.Indented
			writer.WriteStartDocument()
			If GetSetting("Dorvitia Stream", "Startup", "CreateDTD", "") = "yes" Then
				writer.WriteDocType(XmlConvert.EncodeLocalName(report.DataSetName), Nothing, ReportName() & ".dtd", Nothing)
			End If
			If XSLTExist Then
				writer.WriteProcessingInstruction("xml-stylesheet", "type=""text/xsl"" href=""" & ReportName() & ".xsl""")
			End If
			report.WriteXml(writer)
		End Using
		WriteLog(XMLFileOutput)
	End Sub
	Public Sub CreateCSV_XML()
		CreateXML()
	End Sub

	' The element names of the report's XML: its root, then a name a column.
	Private Function XmlNames() As List(Of String)
		Dim names As New List(Of String) From {XmlConvert.EncodeLocalName(ReportName())}
		For Each column As DataColumn In ReportTable().Columns
			names.Add(XmlConvert.EncodeLocalName(column.ColumnName))
		Next
		Return names
	End Function
	Public Sub Create_DTD()
		Dim names As List(Of String) = XmlNames()
		Dim dtd As New StringBuilder
		dtd.AppendLine("<!ELEMENT " & names(0) & " (Report_Row*)>")
		dtd.AppendLine("<!ELEMENT Report_Row (" & String.Join("?, ", names.GetRange(1, names.Count - 1)) & If(names.Count > 1, "?", "") & ")>")
		For Each name As String In names.GetRange(1, names.Count - 1)
			dtd.AppendLine("<!ELEMENT " & name & " (#PCDATA)>")
		Next
		File.WriteAllText(OutputPath("dtd"), dtd.ToString())
		WriteLog(OutputPath("dtd"))
	End Sub
	Public Sub CreateCSV_DTD()
		Create_DTD()
	End Sub

	' XSL that shows the Report_Row rows as an HTML table.
	Public Sub StyleTemplate()
		Dim names As List(Of String) = XmlNames()
		Dim title As String = SecurityElement.Escape(ReportName())
		Dim xsl As New StringBuilder
		xsl.AppendLine("<?xml version=""1.0""?>")
		xsl.AppendLine("<xsl:stylesheet version=""1.0"" xmlns:xsl=""http://www.w3.org/1999/XSL/Transform"">")
		xsl.AppendLine("<xsl:template match=""/"">")
		xsl.AppendLine("<html><head><title>" & title & "</title></head><body><h2>" & title & "</h2>")
		xsl.Append("<table border=""1""><tr>")
		For Each name As String In names.GetRange(1, names.Count - 1)
			xsl.Append("<th>" & SecurityElement.Escape(XmlConvert.DecodeName(name)) & "</th>")
		Next
		xsl.AppendLine("</tr>")
		xsl.Append("<xsl:for-each select=""*/Report_Row""><tr>")
		For Each name As String In names.GetRange(1, names.Count - 1)
			xsl.Append("<td><xsl:value-of select=""" & name & """/></td>")
		Next
		xsl.AppendLine("</tr></xsl:for-each>")
		xsl.AppendLine("</table></body></html>")
		xsl.AppendLine("</xsl:template>")
		xsl.AppendLine("</xsl:stylesheet>")
		File.WriteAllText(OutputPath("xsl"), xsl.ToString())
		WriteLog(OutputPath("xsl"))
	End Sub
	Public Sub Style_Template_CSV()
		StyleTemplate()
	End Sub

	' HTML: the report's XML run through its XSL.
	Public Sub CreateHTML()
		StyleTemplate()
		Dim transform As New XslCompiledTransform
		transform.Load(OutputPath("xsl"))
		HTMLFileOutput = OutputPath("html")
		Using reader As XmlReader = XmlReader.Create(XMLFileOutput, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore})
			Using writer As New StreamWriter(HTMLFileOutput)
				transform.Transform(reader, Nothing, writer)
			End Using
		End Using
		WriteLog(HTMLFileOutput)
	End Sub
	Public Sub CreateCSV_HTML()
		CreateHTML()
	End Sub
	' The connection saved in Database Connection.
	Public Function OpenDatabase() As OdbcConnection
		OpenDatabase = New OdbcConnection(GetSetting("Dorvitia Stream", "Startup", "DbConnection", ""))
		OpenDatabase.Open()
	End Function
	' A table or column name quoted for SQL.
	Public Function SqlName(ByVal name As String) As String
		Return """" & Replace(Trim(name), """", """""") & """"
	End Function
	' A column type such as VARCHAR(10), NUMERIC(10,2), DATE or DOUBLE PRECISION.
	Public Function SqlTypeOk(ByVal sql_type As String) As Boolean
		Return Regex.IsMatch(sql_type, "^\s*[A-Za-z][A-Za-z ]*(\(\s*\d+\s*(,\s*\d+\s*)?\))?\s*$")
	End Function

	' The types chosen in Change Dataset Fields Types: a row (Report, Field, FieldType) a field.
	Public Function FieldsTypesPath() As String
		Return RootDirectory & "\SetFiles\DataSetFieldsTypes.xml"
	End Function
	Public Function ReadFieldsTypes() As DataSet
		ReadFieldsTypes = New DataSet("FieldsTypes")
		If File.Exists(FieldsTypesPath()) Then ReadFieldsTypes.ReadXml(FieldsTypesPath())
		If ReadFieldsTypes.Tables.Count = 0 Then ReadFieldsTypes.Tables.Add("FieldType").Columns.AddRange(New DataColumn() {New DataColumn("Report"), New DataColumn("Field"), New DataColumn("FieldType")})
	End Function
	' The type saved for a report's field, String where none is.
	Public Function SavedFieldType(ByVal types As DataSet, ByVal report As String, ByVal field As String) As String
		Dim saved() As DataRow = types.Tables(0).Select("Report = '" & Replace(report, "'", "''") & "' AND Field = '" & Replace(field, "'", "''") & "'")
		Return If(saved.Length > 0, saved(0)("FieldType"), "String")
	End Function
	' Reads the report's XML into the DataSet for Crystal Reports, each column of the type saved
	' for it (String where none is).
	Public Sub Create_DataSet()
		Dim raw As New DataSet
		raw.ReadXml(XMLFileOutput)
		Dim types As DataSet = ReadFieldsTypes()
		CrystalData = raw.Clone()
		For Each column As DataColumn In CrystalData.Tables("Report_Row").Columns
			column.DataType = Type.GetType("System." & SavedFieldType(types, ReportName(), column.ColumnName))
		Next
		For Each row As DataRow In raw.Tables("Report_Row").Rows
			Dim typed As DataRow = CrystalData.Tables("Report_Row").NewRow()
			For Each column As DataColumn In raw.Tables("Report_Row").Columns
				If Not IsDBNull(row(column)) AndAlso row(column) <> "" Then typed(column.ColumnName) = row(column)
			Next
			CrystalData.Tables("Report_Row").Rows.Add(typed)
		Next
	End Sub
	' Exports CrystalData through <Crystal Reports Folder>\<report name>.rpt as "PDF", "ExcelCr" or "WordCr".
	Public Sub Create_Crystal(ByVal kind As String)
		OpenCrystalOutput = False
		Dim report As New ReportDocument
		report.Load(GetSetting("Dorvitia Stream", "Startup", "Crystal_Reports_Path", "") & "\" & ReportName() & ".rpt")
		report.SetDataSource(CrystalData)
		Select Case kind
			Case "PDF"
				PDFFileOutput = OutputPath("pdf")
				report.ExportToDisk(ExportFormatType.PortableDocFormat, PDFFileOutput)
				WriteLog(PDFFileOutput)
			Case "ExcelCr"
				ExcelCrFileOutput = OutputPath("xls")
				report.ExportToDisk(ExportFormatType.Excel, ExcelCrFileOutput)
				WriteLog(ExcelCrFileOutput)
			Case "WordCr"
				WordFileOutput = OutputPath("doc")
				report.ExportToDisk(ExportFormatType.WordForWindows, WordFileOutput)
				WriteLog(WordFileOutput)
		End Select
		report.Close()
		OpenCrystalOutput = True
	End Sub
End Module
