Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Windows.Forms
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
	End Sub
	' Shifts each character code by 13.
	Public Function Encript(ByVal text As String) As String
		Dim result As String = ""
		For Each c As Char In text
			result = result & ChrW(AscW(c) + 13)
		Next
		Encript = result
	End Function

	Public Sub ReadUnix(ByVal file As String)
	End Sub
	Public Sub ExtendFile(ByVal file As String)
	End Sub
	Public Sub CreateListOfValues(ByVal list_name As String)
	End Sub
	Public Sub Settings_XML()
	End Sub
	Public Sub Create_Excel()
	End Sub
	Public Sub CreateCSV()
	End Sub
	Public Sub CreateXML()
	End Sub
	Public Sub CreateCSV_XML()
	End Sub
	Public Sub Create_DTD()
	End Sub
	Public Sub CreateCSV_DTD()
	End Sub
	Public Sub StyleTemplate()
	End Sub
	Public Sub Style_Template_CSV()
	End Sub
	Public Sub CreateHTML()
	End Sub
	Public Sub CreateCSV_HTML()
	End Sub
	Public Sub Create_DataSet()
	End Sub
	Public Sub Create_Crystal(ByVal kind As String)
	End Sub
End Module
