' Runs the start screen as an MDI child of frmMain. On load it runs the licence check in
' Expire_Date, builds the menu and reads the certified-report list. The Open File button matches a
' chosen text file against the report definitions in FileSettings: it copies the input to a temp
' file, reads its first 50 lines, tests every stored Title and its pivot records, lists the
' passing titles in cmbTitles, reloads the shared ST array with the first passing report's records
' and calls Settings_XML. The output buttons stay disabled until that pass finds a report. They
' then call generator routines that work from the shared ST, STV, DelimFile and Certif_val state,
' so Open File must run before any output is produced.
Option Strict Off
Option Explicit On
Imports System
Imports CrystalDecisions.Web
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.IO
Imports Microsoft.Win32
Imports System.Collections
Imports Microsoft.VisualBasic
Imports System.Xml.Xsl
Imports System.EventArgs
Imports System.Windows.Forms
Friend Class frmStart
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Reusable buffer for one settings-file record. Every read loop fills its eleven fields with
	''' Input calls in the same fixed order, so the field order here must match the order the
	''' records were written in. The buffer always holds the most recently read record, and the
	''' loops append it to ST or STV.
	''' </summary>
	Dim VarSTX As SelSt
	''' <summary>
	''' The menu objects are created with the form but only attached when CreateMyMenu runs from
	''' Load. The Load, Open File and settings handlers toggle their Enabled flags to follow the
	''' licence state and whether a report matched.
	''' </summary>
	Dim mainMenu1 As New MainMenu
	Dim menuItem1 As New MenuItem("&File")
	Dim mCleanFolders As New MenuItem("&Clean FS Folders")
	Dim mRegional As New MenuItem("&Options")
	Dim mexitProgram As New MenuItem("E&xit")
	Dim menuItem2 As New MenuItem("&Tools")
	Dim mChgSettings As New MenuItem("&Change Text Report Settings")
	Dim mNewSettings As New MenuItem("&New Text Report Settings")
	Dim mCsvSettings As New MenuItem("C&SV and Delimited files Settings")
	Dim mImportSettings As New MenuItem("&Import Settings")
	Dim mChangeList As New MenuItem("&List of Values")
	Dim mManagement As New MenuItem("&Reports Settings List")
	Dim mGenerateBatch As New MenuItem("&Generate Batch")
	Dim mCreateHTMLInterface As New MenuItem("Create &HTML Interface")
	Dim mDatabaseConnection As New MenuItem("&Database Connection")
	Dim mCreateAppendTable As New MenuItem("Create &Append Table")
	Dim mChangeDatSetTypes As New MenuItem("Change Dataset &Fields Types ")
	Dim mChangeTableTypes As New MenuItem("Change Table Fields Types - &Append Table ")
	Dim menuItem3 As New MenuItem("&Help")
	Dim mhelp As New MenuItem("&Help")
	Dim about As New MenuItem("&About")
	Dim register As New MenuItem("&Register")
	''' <summary>
	''' Form-level wait window, shown while Open File scans and hidden at its end. The output
	''' handlers declare their own local frmWait with the same name, so they never show or close
	''' this instance.
	''' </summary>
	Dim fWaitEx As New frmWait
	''' <summary>
	''' Byte length of the working input file, set by Check_file_size and used only to build the
	''' size text in lblSelectedFile.
	''' </summary>
	Dim maxfilesize As Long
	''' <summary>
	''' Set by Expire_Date. When False, Load disables Open File and most Tools items, and
	''' cmdOpenFile_Click exits before showing the file dialog. A Boolean field starts False, so any
	''' exception in Expire_Date before it assigns this leaves the copy treated as invalid.
	''' </summary>
	Dim ValidCopy As Boolean
	''' <summary>
	''' Scratch string in Expire_Date: it holds a "Mon d,yyyy" text handed to CDate and is also
	''' reused to hold today's date when a stored value is rewritten.
	''' </summary>
	Dim DateVar As String
	Dim ExcelWasNotRunning As Boolean
	Dim TrialCopy As Boolean
	Dim ProdID As Double
	Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As Long) As Long
	Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Long, ByVal wMsg As Long, ByVal wParam As Long, ByVal lParam As Long) As Long
	''' <summary>
	''' Default-instance setup: if no default exists yet, this instance becomes the default when
	''' DefInstance is the one creating it, or when this form type is the program's entry type. A
	''' library assembly has no EntryPoint, so that test throws and the empty Catch simply skips it.
	''' </summary>
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Setting MdiParent ties this form to frmMain's default instance and creates that instance
		' if needed. The parent is shown before the child, so building a frmStart always brings up
		' the whole MDI frame.
		Me.MdiParent = frmMain.DefInstance
		frmMain.DefInstance.Show()
		Me.Show()
	End Sub
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmStart
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates the default instance, and recreates it after the old one was disposed. The
	''' flag set around New makes the constructor take its first branch and register itself, instead
	''' of testing the entry point.
	''' </summary>
	Public Shared Property DefInstance() As frmStart
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmStart
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmStart)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	''' <summary>
	''' Starts a blank export definition: ST is cut back to the single unused slot 0 and STPosition
	''' reset to 0 before the settings form opens. The output buttons are disabled because ST no
	''' longer describes the matched report.
	''' </summary>
	Private Sub cmdNewExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

		ReDim ST(0)
		Try

			cmdXMLOutput.Enabled = False
			cmdHTML.Enabled = False
			cmdXMLandXSLT.Enabled = False
			cmdProcess.Enabled = False
			cmdPDF.Enabled = False
			cmdExcelCr.Enabled = False
			cmdWord.Enabled = False
			STPosition = 0
			frmSettings.DefInstance.Show()
			frmSettings.DefInstance.Text = "Settings"
		Catch ex As Exception
		End Try

	End Sub
	''' <summary>
	''' cmdProcess_Click sets ExcelExist True; clearing it here when focus moves away keeps a later
	''' output from seeing a stale True.
	''' </summary>
	Private Sub cmdProcess_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProcess.Leave
		ExcelExist = False
	End Sub
	''' <summary>
	''' Opens the settings form for the selected report. The combo text has the form "&lt;title
	''' text&gt;###&lt;label&gt;": for "SALES REPORT###Monthly" InStr returns 13, so AppTitleY =
	''' Mid(text,1,12) = "SALES REPORT" and MyTitleY = Mid(text,16) = "Monthly". Without "###", Mid
	''' gets a length of -1 and throws; the empty Catch then swallows it and the settings form does
	''' not open.
	''' </summary>
	Private Sub cmdSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

		Try
			cmdXMLOutput.Enabled = False
			cmdHTML.Enabled = False
			cmdXMLandXSLT.Enabled = False
			cmdProcess.Enabled = False
			cmdPDF.Enabled = False
			cmdExcelCr.Enabled = False
			cmdWord.Enabled = False

			If cmbTitles.Text <> "" Then
				AppTitleY = Mid(cmbTitles.Text, 1, InStr(1, cmbTitles.Text, "###") - 1)
				MyTitleY = Mid(cmbTitles.Text, InStr(1, cmbTitles.Text, "###") + 3)
			End If

			frmSettings.DefInstance.Show()
			frmSettings.DefInstance.Text = "Settings"
		Catch ex As Exception
		End Try

	End Sub
	''' <summary>
	''' XSLTExist is set True by cmdXMLandXSLT_Click and is not reset there, so this Leave handler
	''' is what clears it, together with XMLBrowser.
	''' </summary>
	Private Sub cmdXMLandXSLT_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdXMLandXSLT.Leave
		Try
			XSLTExist = False
			XMLBrowser = False
		Catch ex As Exception
		End Try

	End Sub
	Private Sub cmdXMLOutput_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdXMLOutput.Leave
		XMLBrowser = False
	End Sub
	''' <summary>
	''' Start-up order matters: the output buttons are disabled first, then Expire_Date sets
	''' ValidCopy, and only after that do the two ValidCopy checks decide which features stay
	''' available.
	''' </summary>
	Private Sub frmStart_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		WindowState = FormWindowState.Maximized

		mChgSettings.Enabled = False
		cmdProcess.Enabled = False
		mNewSettings.Enabled = False
		mCsvSettings.Enabled = False
		mGenerateBatch.Enabled = True
		mCreateHTMLInterface.Enabled = True
		mDatabaseConnection.Enabled = True
		mCreateAppendTable.Enabled = True
		cmdXMLOutput.Enabled = False
		cmdHTML.Enabled = False
		cmdXMLandXSLT.Enabled = False
		cmdViewTextFile.Enabled = False
		cmdPDF.Enabled = False
		cmdExcelCr.Enabled = False
		cmdWord.Enabled = False
		Me.Height = 1000
		Me.Width = 1200
		' The panel is sized from the width set just above: 1200 * 0.95 = 1140.
		Panel1.Width = Me.Width * 0.95

		Expire_Date()
		If ValidCopy = False Then
			cmdOpenFile.Enabled = False
		End If
		CreateMyMenu()
		' The link covers the first 20 characters of the label text. Its link data is what
		' LinkLabel1_LinkClicked passes to Process.Start.
		LinkLabel1.Links.Add(0, 20, "www.reportco.example")

		If ValidCopy = False Then
			cmdViewTextFile.Enabled = False
			mImportSettings.Enabled = False
			mCsvSettings.Enabled = False
			mChangeList.Enabled = False
			mGenerateBatch.Enabled = False
			mCreateHTMLInterface.Enabled = False
			mDatabaseConnection.Enabled = False
			mCreateAppendTable.Enabled = False
		Else
			' Certif_List begins with one slot, and each row grows the array before writing at
			' UBound - 1. With 2 rows the array ends as indexes 0..2, with names at 0 and 1 and
			' the last slot left empty. The certification check in cmdOpenFile_Click relies on
			' this and tests only indexes below UBound.
			ReDim Certif_List(0)
			Try
				Dim dssttDD As New System.Data.DataSet
				' Column 0 of each "Report_Row" row is taken as a certified report name. If the
				' file or the table is missing, the exception is swallowed and the list keeps
				' whatever it had, at the least its one empty slot.
				dssttDD.ReadXml(Certified_Reports)
				Dim dtJC As System.Data.DataTable
				dtJC = dssttDD.Tables("Report_Row")
				Dim drEx As System.Data.DataRow
				drEx = dtJC.NewRow()
				Dim ee As System.Collections.IEnumerator
				ee = dtJC.Rows.GetEnumerator()
				While ee.MoveNext()

					drEx = CType(ee.Current, System.Data.DataRow)

					ReDim Preserve Certif_List(UBound(Certif_List) + 1)
					Certif_List(UBound(Certif_List) - 1) = drEx(0)
				End While


			Catch xEx As System.Exception
			End Try

		End If


	End Sub
	''' <summary>
	''' Builds File, Tools and Help and attaches one click handler per item. AddHandler adds a new
	''' delegate on each call, so a second call would run every click handler twice. Load is the
	''' only caller here.
	''' </summary>
	Public Sub CreateMyMenu()
		mainMenu1.MenuItems.Add(menuItem1)
		mainMenu1.MenuItems.Add(menuItem2)
		mainMenu1.MenuItems.Add(menuItem3)
		menuItem1.MenuItems.Add(mRegional)
		menuItem1.MenuItems.Add(mCleanFolders)
		menuItem1.MenuItems.Add(mexitProgram)
		menuItem2.MenuItems.Add(mChgSettings)
		menuItem2.MenuItems.Add(mNewSettings)
		menuItem2.MenuItems.Add(mCsvSettings)
		menuItem2.MenuItems.Add(mImportSettings)
		menuItem2.MenuItems.Add(mChangeList)
		menuItem2.MenuItems.Add(mManagement)
		menuItem2.MenuItems.Add(mGenerateBatch)
		menuItem2.MenuItems.Add(mCreateHTMLInterface)
		menuItem2.MenuItems.Add(mDatabaseConnection)
		menuItem2.MenuItems.Add(mCreateAppendTable)
		menuItem2.MenuItems.Add(mChangeDatSetTypes)
		menuItem2.MenuItems.Add(mChangeTableTypes)
		menuItem3.MenuItems.Add(mhelp)
		menuItem3.MenuItems.Add(about)
		menuItem3.MenuItems.Add(register)

		AddHandler mManagement.Click, AddressOf Me.mManagement_Click
		AddHandler mRegional.Click, AddressOf Me.mRegional_Click
		AddHandler mCleanFolders.Click, AddressOf Me.mCleanFolders_Click
		AddHandler mexitProgram.Click, AddressOf Me.mexitProgram_Click
		AddHandler mChgSettings.Click, AddressOf Me.mChgSettings_Click
		AddHandler mNewSettings.Click, AddressOf Me.mNewSettings_Click
		AddHandler mImportSettings.Click, AddressOf Me.mImportSettings_Click
		AddHandler mCsvSettings.Click, AddressOf Me.mCsvSettings_Click
		AddHandler mChangeList.Click, AddressOf Me.mChangeList_Click
		AddHandler mGenerateBatch.Click, AddressOf Me.mGenerateBatch_Click
		AddHandler mCreateHTMLInterface.Click, AddressOf Me.mCreateHTMLInterface_Click
		AddHandler mDatabaseConnection.Click, AddressOf Me.mDatabaseConnection_Click
		AddHandler mCreateAppendTable.Click, AddressOf Me.mCreateAppendTable_Click
		AddHandler mChangeDatSetTypes.Click, AddressOf Me.mChangeDatSetTypes_Click
		AddHandler mChangeTableTypes.Click, AddressOf Me.mChangeTableTypes_Click
		AddHandler mhelp.Click, AddressOf Me.mhelp_Click
		AddHandler about.Click, AddressOf Me.about_Click
		AddHandler register.Click, AddressOf Me.register_Click

		Me.Menu = mainMenu1
	End Sub
	''' <summary>
	''' Each menu handler creates a new form instance on every click, so repeated clicks open more
	''' windows. Most of them show any construction error in a message box; the clean-folders,
	''' import, list-of-values and about handlers have no Try.
	''' </summary>
	Private Sub mManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim mMngmentForm As New frmManagement
			mMngmentForm.Show()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub    'mManagement_Click
	Private Sub mCleanFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim cCleanFormApp As New frmCleanFiles
		cCleanFormApp.Show()
	End Sub    'mCleanFolders_Click
	Private Sub mRegional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim cmRegionalApp As New frmRegional
			cmRegionalApp.Show()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' Application.Exit closes all open forms, the MDI parent included, and ends the message loop.
	''' </summary>
	Private Sub mexitProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Application.Exit()
	End Sub    'mexitProgram_Click
	Private Sub register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim rRegistrationApp As New form1
			rRegistrationApp.Show()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	Private Sub mCreateHTMLInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim wwHTML_Interface As New frmWeb
			wwHTML_Interface.Show()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	Private Sub mDatabaseConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim ddatabaseApp As New frmDbConnection
			ddatabaseApp.Show()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub

	Private Sub mGenerateBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim ggBatch As New frmBatch
			ggBatch.Show()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	Private Sub mCreateAppendTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim aappTable As New frmAppendTable
			aappTable.Show()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	Private Sub mChangeDatSetTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim cdatSetApp As New frmDatSetFieldsType
			cdatSetApp.Show()

		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	Private Sub mChangeTableTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim ctableApp As New frmDbTableFldTypes
			ctableApp.Show()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	''' <summary>
	''' Edits the current definition. Unlike mNewSettings_Click, it keeps ST and STY as Open File or
	''' cmbTitles_Leave loaded them, and it sets NewSettingsVal False. The title text is split on
	''' "###" in the same way as in cmdSettings_Click.
	''' </summary>
	Private Sub mChgSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			NewSettingsVal = False
			cmdXMLOutput.Enabled = False
			cmdHTML.Enabled = False
			cmdXMLandXSLT.Enabled = False
			cmdProcess.Enabled = False
			cmdPDF.Enabled = False
			cmdExcelCr.Enabled = False
			cmdWord.Enabled = False
			If cmbTitles.Text <> "" Then
				AppTitleY = Mid(cmbTitles.Text, 1, InStr(1, cmbTitles.Text, "###") - 1)
				MyTitleY = Mid(cmbTitles.Text, InStr(1, cmbTitles.Text, "###") + 3)
			End If
			frmSettings.DefInstance.Show()
			frmSettings.DefInstance.Text = "Settings"
		Catch ex As Exception
		End Try

	End Sub    'mChgSettings_Click
	''' <summary>
	''' New definition: ST and STY are cut back to slot 0, STPosition is reset and NewSettingsVal is
	''' True before the shared settings form opens.
	''' </summary>
	Private Sub mNewSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		ReDim ST(0)
		ReDim STY(0)
		Try
			NewSettingsVal = True
			cmdXMLOutput.Enabled = False
			cmdHTML.Enabled = False
			cmdXMLandXSLT.Enabled = False
			cmdProcess.Enabled = False
			cmdPDF.Enabled = False
			cmdExcelCr.Enabled = False
			cmdWord.Enabled = False
			STPosition = 0
			frmSettings.DefInstance.Show()
			frmSettings.DefInstance.Text = "Settings"
		Catch ex As Exception
		End Try
	End Sub    'mNewSettings_Click
	Private Sub mImportSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim fImportSettings As New frmImport
		fImportSettings.Show()

	End Sub
	''' <summary>
	''' Same reset as mNewSettings_Click, but it opens a new frmCsvSettings instance instead of the
	''' frmSettings default instance. The form is created before the Try, so a construction error is
	''' not caught here.
	''' </summary>
	Private Sub mCsvSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim fCsvSettings As New frmCsvSettings
		ReDim ST(0)
		ReDim STY(0)
		Try
			NewSettingsVal = True
			cmdXMLOutput.Enabled = False
			cmdHTML.Enabled = False
			cmdXMLandXSLT.Enabled = False
			cmdProcess.Enabled = False
			cmdPDF.Enabled = False
			cmdExcelCr.Enabled = False
			cmdWord.Enabled = False
			STPosition = 0
			fCsvSettings.Show()
		Catch ex As Exception
		End Try

	End Sub    'mCsvSettings_Click
	Private Sub mChangeList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim fListApp As New frmListValues

		fListApp.Show()

	End Sub    'mChangeList_Click
	''' <summary>
	''' Opens a compiled help file under RootDirectory\bin. A missing file or a bad path is silently
	''' ignored by the empty Catch.
	''' </summary>
	Private Sub mhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			System.Windows.Forms.Help.ShowHelp(Me, RootDirectory & "\bin\ZenneNor Help.chm")
		Catch ex As Exception

		End Try
	End Sub    'mhelp_Click

	Private Sub about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		Dim fAbout As New frmAbout
		fAbout.Show()

	End Sub
	''' <summary>
	''' Reloads ST with the records of the report picked in cmbTitles. Collecting starts at the
	''' Title record whose trimmed text and label both equal the two halves of the combo text, and
	''' stops at the next Title. If settings hold Title A (records 1-3), Title B (4-6) and "B" is
	''' picked, ST gets records 4-6 at indexes 1..3; index 0 stays empty.
	''' </summary>
	Private Sub cmbTitles_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTitles.Leave
		Dim Myrecord, MyTitle As String
		Dim ActiveReportFlag As Boolean
		Try
			Myrecord = Mid(cmbTitles.Text, 1, InStr(cmbTitles.Text, "###") - 1)
			MyTitle = Mid(cmbTitles.Text, InStr(cmbTitles.Text, "###") + 3)
			FileOpen(6, FileSettings, OpenMode.Input)
			ReDim ST(0)
			ActiveReportFlag = False
			Do While Not EOF(6)
				' The eleven fields are read in the same order as every other settings loop, so
				' the file format is shared by cmbTitles_Leave, cmdOpenFile_Click and whatever
				' writes FileSettings.
				Input(6, VarSTX.SelType)
				Input(6, VarSTX.SelText)
				Input(6, VarSTX.SelRow)
				Input(6, VarSTX.SelCol)
				Input(6, VarSTX.SelLen)
				Input(6, VarSTX.NbrChar)
				Input(6, VarSTX.selLabel)
				Input(6, VarSTX.ListName)
				Input(6, VarSTX.selRef)
				Input(6, VarSTX.RefRows)
				Input(6, VarSTX.OrdNbr)
				' Row, column and length are stored multiplied and are divided back here with Int:
				' a stored SelRow of 36 becomes 12, SelCol 70 becomes 10, SelLen 55 becomes 5. The
				' same three divisions appear in every settings loop and must stay identical.
				VarSTX.SelRow = Int(VarSTX.SelRow / 3)
				VarSTX.SelCol = Int(VarSTX.SelCol / 7)
				VarSTX.SelLen = Int(VarSTX.SelLen / 11)
				' The exit test comes before the match test. The matching Title itself is
				' therefore collected, and the loop stops at the following report's Title.
				If VarSTX.SelType = "Title" And ActiveReportFlag Then
					Exit Do
				End If
				If Trim(VarSTX.SelText) = Trim(Myrecord) And Trim(VarSTX.selLabel) = Trim(MyTitle) Then
					ActiveReportFlag = True
				End If
				If ActiveReportFlag Then
					ReDim Preserve ST(UBound(ST) + 1)
					ST(UBound(ST)) = VarSTX
				End If
			Loop
			FileClose(6)
		Catch ex As Exception

		End Try


	End Sub

	''' <summary>
	''' Marks the link visited and starts the link data with Process.Start, which hands it to the
	''' shell's default handler.
	''' </summary>
	Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
		LinkLabel1.Links(LinkLabel1.Links.IndexOf(e.Link)).Visited = True
		' Navigates to the URL 
		System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
	End Sub

	''' <summary>
	''' Stores the file's length in bytes. FileInfo.Length throws when the file does not exist; the
	''' caller's Try swallows that and the size label is not updated.
	''' </summary>
	Sub Check_file_size(ByVal filewatch As Object)
		Dim FileSizeIn As New FileInfo(CStr(filewatch))
		maxfilesize = FileSizeIn.Length
	End Sub
	Public Sub Expire_Date_old()
		Dim kTest As Long
		Dim ipmon As String
		Dim ipsec As String
		Dim ipyr As String
		Dim tstyr As String

		Dim mMonth() As String = {"Null", "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

		Try

			Dim SettingKeyFirst As String = GetSetting("VB_Winset", "Setup", "Value1", "")
			Dim SettingKeySecond As String = GetSetting("VB_Winset", "Setup", "Value2", "")
			Dim KeyVar As Boolean
			KeyVar = False
			If Len(SettingKeyFirst) = 16 Then
				KeyVar = True
			Else
				KeyVar = False
			End If

			ValidCopy = True
			If KeyVar Then
				If GetSetting("Dorvitia Stream", "Startup", "CreateDTD", "") = "" Then SaveSetting("Dorvitia Stream", "Startup", "CreateDTD", "no")
				SettingKeyFirst = CStr(CLng(SettingKeyFirst) / 13)
				If CInt(Mid(SettingKeyFirst, 1, 2)) - 22 <> (CInt(Mid(SettingKeyFirst, 5, 2)) - 11) Or CInt(Mid(SettingKeyFirst, 1, 2)) - 22 <> (CInt(Mid(SettingKeyFirst, 9, 2)) - 33) Then
					'key was changed 
					ValidCopy = False
					lblComment.Text = "Please Register Dorvitia Stream Reports"
					Exit Sub
				End If

				ipmon = Mid(SettingKeyFirst, 3, 2)
				ipsec = Mid(SettingKeyFirst, 7, 2)
				ipyr = Mid(SettingKeyFirst, 11, 2)
				DateVar = mMonth(CInt(ipmon) - 13) & " " & CStr(CInt(ipsec) - 13) & ","
				If Len(CStr(CInt(ipyr) - 13)) = 2 Then
					DateVar = DateVar & "20" & CStr(CInt(ipyr) - 13)
				Else
					DateVar = DateVar & "200" & CStr(CInt(ipyr) - 13)
				End If

				kTest = DateDiff(DateInterval.Day, CDate(DateVar), Date.Today)
				If kTest > 30 Then
					lblComment.Text = "Dorvitia Stream Reports - Evaluation Copy expired"
					MsgBox("Dorvitia Stream Reports - Evaluation Copy expired")
					ValidCopy = False
				End If
				If kTest < 30 And kTest > 15 Then
					lblComment.Text = "The Evaluation Copy will expire in " & CStr(30 - kTest) & " days. To register your software please contact Dorvitia Stream Software "

				End If
				SettingKeySecond = CStr(CLng(SettingKeySecond) / 13)
				If (Mid(SettingKeySecond, 13)) = "999" Then
					If CInt(Mid(SettingKeySecond, 1, 2)) - 22 <> (CInt(Mid(SettingKeySecond, 5, 2)) - 11) Or CInt(Mid(SettingKeySecond, 1, 2)) - 22 <> (CInt(Mid(SettingKeySecond, 9, 2)) - 33) Then
						'key was changed 
						ValidCopy = False
						Exit Sub
					End If

					ipmon = Mid(SettingKeySecond, 3, 2)
					ipsec = Mid(SettingKeySecond, 7, 2)
					ipyr = Mid(SettingKeySecond, 11, 2)
					DateVar = mMonth(CInt(ipmon) - 13) & " " & CStr(CInt(ipsec) - 13) & ","
					If Len(CStr(CInt(ipyr) - 13)) = 2 Then
						DateVar = DateVar & "20" & CStr(CInt(ipyr) - 13)
					Else
						DateVar = DateVar & "200" & CStr(CInt(ipyr) - 13)
					End If

					kTest = DateDiff(DateInterval.Day, CDate(DateVar), Date.Today)
					If kTest < 0 Then
						lblComment.Text = "Dorvitia Stream - Evaluation Copy expired"
						MsgBox("Dorvitia Stream - Evaluation Copy expired")
						ValidCopy = False
					Else
						DateVar = Date.Today
						ipmon = Trim(Month(DateVar))
						If Len(ipmon) = 1 Then ipmon = "0" & ipmon
						ipsec = Trim(Microsoft.VisualBasic.DateAndTime.Day(DateVar))
						If Len(ipsec) = 1 Then ipsec = "0" & ipsec
						ipyr = Year(DateVar)
						ipyr = Mid(ipyr, 3)
						tstyr = CInt(CDbl(ipsec) + 22) & CInt(CDbl(ipmon) + 13) & CInt(CDbl(ipsec) + 11) & CInt(CDbl(ipsec) + 13) & CInt(CDbl(ipsec) + 33) & CInt(CDbl(ipyr) + 13) & 999
						SaveSetting("Dorvitia Stream", "Startup", "SecondKey", Trim(CStr(CLng(tstyr) * 13)))
						SaveSetting("VB_Winset", "Setup", "Value2", Trim(CStr(CLng(tstyr) * 13)))
					End If
					Exit Sub
				End If

			Else

				DateVar = Date.Today
				ipmon = Trim(Month(DateVar))
				If Len(ipmon) = 1 Then ipmon = "0" & ipmon
				ipsec = Trim(Microsoft.VisualBasic.DateAndTime.Day(DateVar))
				If Len(ipsec) = 1 Then ipsec = "0" & ipsec
				ipyr = Year(DateVar)
				ipyr = Mid(ipyr, 3)

				tstyr = CInt(CDbl(ipsec) + 22) & CInt(CDbl(ipmon) + 13) & CInt(CDbl(ipsec) + 11) & CInt(CDbl(ipsec) + 13) & CInt(CDbl(ipsec) + 33) & CInt(CDbl(ipyr) + 13) & 999

				SaveSetting("Dorvitia Stream", "Startup", "EnterKey", Trim(CStr(CLng(tstyr) * 13)))

				SaveSetting("Dorvitia Stream", "Startup", "SecondKey", Trim(CStr(CLng(tstyr) * 13)))

				SaveSetting("VB_Winset", "Setup", "Value1", Trim(CStr(CLng(tstyr) * 13)))
				SaveSetting("VB_Winset", "Setup", "Value2", Trim(CStr(CLng(tstyr) * 13)))
				SaveSetting("Dorvitia Stream", "Startup", "DecimalSep", ".")
				SaveSetting("Dorvitia Stream", "Startup", "DateSep", "/")
				SaveSetting("Dorvitia Stream", "Startup", "CreateDTD", "no")
				SaveSetting("Dorvitia Stream", "Startup", "LeadingZeroes", "yes")

			End If

		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Opens a text file and finds which stored report definitions fit it, in three stages: copy
	''' and read the file, scan FileSettings marking each Title as passed or failed, then reload ST
	''' for the first passing Title and compute Certif_val. The output buttons and the settings menu
	''' items end up enabled only when at least one Title passes, or when a delimited definition
	''' matches.
	''' </summary>
	Private Sub cmdOpenFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenFile.Click
		Dim cnt As Integer
		Dim ListCompare, ChkDefaultDec, ValuesFound As Boolean
		Dim XField As String
		Dim rowx As Short
		Dim rowY As Integer
		Dim filexInt As Integer
		Dim i As Integer
		Dim xxq As Integer
		Dim VarTitle As SelSt
		Dim lines(50) As String
		Dim fLines(0), fTitles(0) As String
		Dim DecimalSep, DateSep As String
		' The separators default to "." and "/" and are replaced from the registry when a
		' DecimalSep setting exists. DetailPivot texts that are exactly "." or "/" are translated
		' with them before comparing.
		DecimalSep = "."
		DateSep = "/"
		If GetSetting("Dorvitia Stream", "Startup", "DecimalSep", "") <> "" Then
			DecimalSep = GetSetting("Dorvitia Stream", "Startup", "DecimalSep", "")
			DateSep = GetSetting("Dorvitia Stream", "Startup", "DateSep", "")
		End If
		STPosition = 0
		Dim ST_Start As Boolean = False
		ListCompare = False
		ChkDefaultDec = True
		mChgSettings.Enabled = False
		mNewSettings.Enabled = False
		cmbTitles.Visible = True
		cmdProcess.Enabled = False
		cmdXMLOutput.Enabled = False
		cmdHTML.Enabled = False
		cmdXMLandXSLT.Enabled = False
		cmdViewTextFile.Enabled = True
		cmbTitles.Text = ""
		lblComment.Visible = False
		cmdPDF.Enabled = False
		cmdExcelCr.Enabled = False
		cmdWord.Enabled = False
		' The wait window is shown only for a valid copy. An invalid copy leaves at the ValidCopy
		' test below, before the file dialog opens.
		If ValidCopy = True Then
			fWaitEx.Show()
		End If
		Dim CopyFileTmp As String
		Dim CopyFile As String
		Try
			' All later reads, ReadUnix, ExtendFile and the Notepad view use this copy's path. The
			' label still shows the path the user picked, kept in CopyFile.
			CopyFileTmp = RootDirectory & "\InputFiles\tmp_filex.txt"
			cmbTitles.Items.Clear()
			If ValidCopy = False Then
				cmdViewTextFile.Enabled = False
				Exit Sub
			End If

			lblComment.Text = ""
			CommonDialog1.InitialDirectory = RootDirectory
			CommonDialog1.ShowDialog()
			filex = CommonDialog1.FileName
			CopyFile = filex

		Catch ex As Exception

		End Try
		Try
			' If the copy fails, filex keeps the picked path and the rest of the pass works on the
			' original file.
			FileCopy(filex, CopyFileTmp)
			filex = CopyFileTmp
		Catch ex As Exception

		End Try
		Try
			Me.Refresh()
			Check_file_size(filex)
			' Size in KB is rounded from bytes / 1023 + 1: 10230 bytes gives 10 + 1 = 11 KB, and
			' an empty file shows 1 KB.
			lblSelectedFile.Text = CopyFile & " ( Size:" & CStr(Math.Round(maxfilesize / 1023 + 1)) & " KB)"
		Catch ex As Exception

		End Try
		Dim AppTitle, MyTitle As String
		Try

			Dim IfUnixVar As Boolean
			Dim NextChar As String
			Dim OrdCounter As Integer = 0
			' Samples the start of the file one character at a time. OrdCounter is raised before
			' each read, so up to 601 characters are checked. IfUnixVar turns True if any of them
			' is a carriage return (Chr 13); that case goes to ExtendFile, otherwise ReadUnix
			' runs.
			IfUnixVar = False
			FileOpen(7, filex, OpenMode.Input)
			Do While Not EOF(7)
				OrdCounter += 1
				NextChar = InputString(7, 1)
				If NextChar = Chr(13) Then
					IfUnixVar = True
				End If
				If OrdCounter > 600 Then
					Exit Do
				End If
			Loop
			FileClose(7)

			If IfUnixVar = False Then
				ReadUnix(filex)
			Else
				ExtendFile(filex)
			End If
			' Keeps only the first 50 lines, in lines(1)..lines(50); lines(0) is never filled.
			' Shorter files leave the remaining slots as Nothing, which Mid and InStr treat as
			' empty.
			FileOpen(5, filex, OpenMode.Input)
			rowx = 0
			filexInt = 0
			Do While Not EOF(5) And rowx < 50
				Dim Temp As String = LineInput(5)
				rowx = rowx + 1
				lines(rowx) = Temp
			Loop
			FileClose(5)
			' Second stage: ST, STV, DelimFile, the title list and the fLines status array all
			' start empty before the scan. New and CSV settings become available from here on.
			FileOpen(6, FileSettings, OpenMode.Input)
			ReDim ST(0)
			DelimFile = False
			ReDim STV(1)
			Dim ValuesList(0) As SelSt
			ValuesFound = False
			ReDim fTitles(0)
			mNewSettings.Enabled = True
			mCsvSettings.Enabled = True
			Do While Not EOF(6)
				Input(6, VarSTX.SelType)
				Input(6, VarSTX.SelText)
				Input(6, VarSTX.SelRow)
				Input(6, VarSTX.SelCol)
				Input(6, VarSTX.SelLen)
				Input(6, VarSTX.NbrChar)
				Input(6, VarSTX.selLabel)
				Input(6, VarSTX.ListName)
				Input(6, VarSTX.selRef)
				Input(6, VarSTX.RefRows)
				Input(6, VarSTX.OrdNbr)

				VarSTX.SelRow = Int(VarSTX.SelRow / 3)
				VarSTX.SelCol = Int(VarSTX.SelCol / 7)
				VarSTX.SelLen = Int(VarSTX.SelLen / 11)
				' ST_Start marks "inside a Title whose text was found". Every Title record clears
				' it first, and it is set again only when that Title's text appears in its own
				' stored row among the first 50 lines.
				If VarSTX.SelType = "Title" And ST_Start = True Then
					ST_Start = False
				End If
				If VarSTX.SelType = "Title" Or VarSTX.SelType = "DetailPivot" Or VarSTX.SelType = "HeaderPivot" Or VarSTX.SelType = "FooterPivot" Then
					If VarSTX.SelType = "Title" Then
						' lines is indexed by the scaled SelRow, so a stored row that scales
						' outside 0..50 throws here. The outer Catch then ends the whole scan.
						If InStr(lines(VarSTX.SelRow), VarSTX.SelText) > 0 Then
							ST_Start = True
							' fTitles and fLines grow together, with fLines kept one slot longer.
							' The new Title's status starts as "A". A pivot test can move it from
							' A to B on a match; any failed test sets C, and C never changes back.
							' Only "B" titles are listed later, so a Title with no pivot records,
							' which stays "A", is never offered.
							ReDim Preserve fTitles(UBound(fTitles) + 1)
							ReDim Preserve fLines(UBound(fTitles) + 1)
							fTitles(UBound(fTitles)) = VarSTX.SelText & "###" & VarSTX.selLabel
							fLines(UBound(fTitles)) = "A"
						End If
					End If
					If VarSTX.SelType = "HeaderPivot" And ST_Start = True Then
						ListCompare = False
						rowx = 1
						' Looks for the header text at column SelCol, SelLen characters wide, in
						' each of the 50 cached lines, after stripping a form feed (Chr 12) from
						' either end. A line that started with a form feed is therefore shifted
						' one column left before the test. SelCol must be 1 or more after scaling,
						' since Mid throws on a start of 0.
						Do
							If Microsoft.VisualBasic.Right(lines(rowx), 1) = Chr(12) Then
								lines(rowx) = Mid(lines(rowx), 1, Strings.Len(lines(rowx)) - 1)
							End If
							If Microsoft.VisualBasic.Left(lines(rowx), 1) = Chr(12) Then
								lines(rowx) = Mid(lines(rowx), 2)
							End If
							If Mid(lines(rowx), VarSTX.SelCol, VarSTX.SelLen) = VarSTX.SelText Then
								ListCompare = True
								VarSTX.SelRow = rowx
							End If
							rowx = rowx + 1

						Loop Until rowx > 50
						' Only when none of the cached lines match is the whole file read again
						' under file number 8, line by line, stopping at the first match.
						If ListCompare = False Then
							FileOpen(8, filex, OpenMode.Input)
							Do While Not EOF(8)
								Dim Temp As String = LineInput(8)
								If Microsoft.VisualBasic.Right(Temp, 1) = Chr(12) Then
									Temp = Mid(Temp, 1, Strings.Len(Temp) - 1)
								End If
								If Microsoft.VisualBasic.Left(Temp, 1) = Chr(12) Then
									Temp = Mid(Temp, 2)
								End If
								If Mid(Temp, VarSTX.SelCol, VarSTX.SelLen) = VarSTX.SelText Then
									ListCompare = True
									Exit Do
								End If

							Loop
							FileClose(8)

						End If
						If ListCompare = True And fLines(UBound(fTitles)) <> "C" Then
							fLines(UBound(fTitles)) = "B"
						Else
							fLines(UBound(fTitles)) = "C"
						End If
					End If
					' Footer pivots use exactly the same two-step search and status update as
					' header pivots.
					If VarSTX.SelType = "FooterPivot" And ST_Start = True Then
						ListCompare = False
						rowx = 1
						Do
							If Microsoft.VisualBasic.Right(lines(rowx), 1) = Chr(12) Then
								lines(rowx) = Mid(lines(rowx), 1, Strings.Len(lines(rowx)) - 1)
							End If
							If Microsoft.VisualBasic.Left(lines(rowx), 1) = Chr(12) Then
								lines(rowx) = Mid(lines(rowx), 2)
							End If

							If Mid(lines(rowx), VarSTX.SelCol, VarSTX.SelLen) = VarSTX.SelText Then
								ListCompare = True
								VarSTX.SelRow = rowx
							End If
							rowx = rowx + 1

						Loop Until rowx > 50
						If ListCompare = False Then
							FileOpen(8, filex, OpenMode.Input)
							Do While Not EOF(8)
								Dim Temp As String = LineInput(8)
								If Microsoft.VisualBasic.Right(Temp, 1) = Chr(12) Then
									Temp = Mid(Temp, 1, Strings.Len(Temp) - 1)
								End If
								If Microsoft.VisualBasic.Left(Temp, 1) = Chr(12) Then
									Temp = Mid(Temp, 2)
								End If
								If Mid(Temp, VarSTX.SelCol, VarSTX.SelLen) = VarSTX.SelText Then
									ListCompare = True
									Exit Do
								End If

							Loop
							FileClose(8)

						End If
						If ListCompare = True And fLines(UBound(fTitles)) <> "C" Then
							fLines(UBound(fTitles)) = "B"
						Else
							fLines(UBound(fTitles)) = "C"
						End If
					End If

					' Each DetailPivot clears ListOfValues, and CreateListOfValues runs only when
					' ValuesList has just reached one entry, that is, for the first DetailPivot of
					' the whole scan and only if it names a list. A line then matches either the
					' translated SelText or any entry from index 1 of ListOfValues.
					If VarSTX.SelType = "DetailPivot" And ST_Start = True Then
						ListCompare = False
						ReDim Preserve ValuesList(UBound(ValuesList) + 1)
						ValuesList(UBound(ValuesList)) = ST(cnt)
						ValuesFound = True
						ReDim ListOfValues(0)
						If VarSTX.ListName <> "" And UBound(ValuesList) = 1 Then
							CreateListOfValues(VarSTX.ListName)
						End If
						rowx = 1
						Do
							XField = VarSTX.SelText
							' With DecimalSep "," a record whose SelText is "." is compared
							' against ",", so stored definitions keep "." and "/" no matter what
							' the regional setting is.
							If XField = "." Then XField = DecimalSep
							If XField = "/" Then XField = DateSep

							If Microsoft.VisualBasic.Right(lines(rowx), 1) = Chr(12) Then
								lines(rowx) = Mid(lines(rowx), 1, Strings.Len(lines(rowx)) - 1)
							End If
							If Microsoft.VisualBasic.Left(lines(rowx), 1) = Chr(12) Then
								lines(rowx) = Mid(lines(rowx), 2)
							End If

							If Mid(lines(rowx), VarSTX.SelCol, VarSTX.SelLen) = XField Then
								ListCompare = True
								VarSTX.SelRow = rowx
							End If
							If UBound(ListOfValues) >= 1 Then
								For i = 1 To UBound(ListOfValues)
									If Mid(lines(rowx), VarSTX.SelCol, VarSTX.SelLen) = ListOfValues(i) Then
										ListCompare = True
										VarSTX.SelRow = rowx
									End If
								Next
							End If
							rowx = rowx + 1
						Loop Until rowx > 50
						If ListCompare = False Then
							FileOpen(8, filex, OpenMode.Input)
							Do While Not EOF(8)
								Dim Temp As String = LineInput(8)
								If Microsoft.VisualBasic.Right(Temp, 1) = Chr(12) Then
									Temp = Mid(Temp, 1, Strings.Len(Temp) - 1)
								End If
								If Microsoft.VisualBasic.Left(Temp, 1) = Chr(12) Then
									Temp = Mid(Temp, 2)
								End If
								If Mid(Temp, VarSTX.SelCol, VarSTX.SelLen) = XField Then
									ListCompare = True
									Exit Do
								End If
								' In the whole-file fallback, a list-value match sets ListCompare
								' but does not exit, so reading continues to the end of the file.
								' Only a SelText match stops the loop early.
								If UBound(ListOfValues) >= 1 Then
									For i = 1 To UBound(ListOfValues)
										If Mid(Temp, VarSTX.SelCol, VarSTX.SelLen) = ListOfValues(i) Then
											ListCompare = True
										End If
									Next
								End If
							Loop
							FileClose(8)

						End If
						If ListCompare = True And fLines(UBound(fTitles)) <> "C" Then
							fLines(UBound(fTitles)) = "B"
						Else
							fLines(UBound(fTitles)) = "C"
						End If
					End If

					' Delimited definitions are Titles whose text starts with "Delimited_". The
					' key is the trimmed text from position 11, at most 20 characters, and it must
					' be longer than 5 characters and appear in one of the first 50 lines. For
					' "Delimited_ORDER_ID,NAME" the key is "ORDER_ID,NAME".
					If VarSTX.SelType = "Title" And Mid(VarSTX.SelText, 1, 10) = "Delimited_" Then
						rowx = 1
						Do
							If Microsoft.VisualBasic.Right(lines(rowx), 1) = Chr(12) Then
								lines(rowx) = Mid(lines(rowx), 1, Strings.Len(lines(rowx)) - 1)
							End If
							If Microsoft.VisualBasic.Left(lines(rowx), 1) = Chr(12) Then
								lines(rowx) = Mid(lines(rowx), 2)
							End If
							If InStr(lines(rowx), Trim(Mid(VarSTX.SelText, 11, 20))) > 0 AndAlso Strings.Len(Trim(Mid(VarSTX.SelText, 11, 20))) > 5 Then
								DelimFile = True
								' A list name of "T" stands for a tab delimiter and is converted
								' before the record is stored in STV(1).
								If VarSTX.ListName = "T" Then VarSTX.ListName = vbTab

								STV(1) = VarSTX

								ST_Start = True
								cmbTitles.Items.Add("Delimited File###" & STV(1).selLabel)
								cmbTitles.SelectedIndex = 0
								Exit Do
							End If
							rowx = rowx + 1
						Loop Until rowx > 50
					End If
				End If

				' Once a delimited Title matches, records are appended to ST while ST_Start holds,
				' beginning with that Title itself at ST(1). The next Title found when ST is no
				' longer empty clears ChkDefaultDec for good, so later reports are not appended.
				' The output buttons are enabled on every record after the match.
				If DelimFile Then
					If VarSTX.SelType = "Title" And UBound(ST) > 0 Then
						ChkDefaultDec = False
					End If
					If ChkDefaultDec And ST_Start = True Then
						ReDim Preserve ST(UBound(ST) + 1)
						ST(UBound(ST)) = VarSTX
					End If
					cmdProcess.Enabled = True
					cmdXMLOutput.Enabled = True
					cmdHTML.Enabled = True
					cmdXMLandXSLT.Enabled = True
					cmdPDF.Enabled = True
					cmdExcelCr.Enabled = True
					cmdWord.Enabled = True
				End If
			Loop
			FileClose(6)
			' The combo is rebuilt from the "B" titles only, which also removes any "Delimited
			' File" entry added above. If no title reached "B" the combo is empty, setting
			' SelectedIndex to 0 throws, and the Catch leaves every button disabled.
			If UBound(fTitles) > 0 Then
				cmbTitles.Items.Clear()
				ListCompare = False
				For rowY = 1 To UBound(fTitles)
					If fLines(rowY) = "B" Then
						cmbTitles.Items.Add(fTitles(rowY))
						ListCompare = True

					End If
				Next rowY
				cmbTitles.SelectedIndex = 0
				If ListCompare = True Then
					cmdProcess.Enabled = True
					mChgSettings.Enabled = True
					cmdXMLOutput.Enabled = True
					cmdHTML.Enabled = True
					cmdXMLandXSLT.Enabled = True
					cmdPDF.Enabled = True
					cmdExcelCr.Enabled = True
					cmdWord.Enabled = True
				End If
			End If
			lblComment.Visible = False
		Catch ex As Exception
			FileClose(6, 8)
		End Try
		' Third stage: the first "B" title is split on "###" and its records are reloaded into ST
		' in the same way as cmbTitles_Leave. The ST built in the scan above is replaced.
		Try
			If UBound(fTitles) > 0 Then
				For rowY = 1 To UBound(fTitles)
					If fLines(rowY) = "B" Then
						AppTitle = Mid(fTitles(rowY), 1, InStr(fTitles(rowY), "###") - 1)
						MyTitle = Mid(fTitles(rowY), InStr(fTitles(rowY), "###") + 3)
						Exit For
					End If
				Next
			End If
			FileOpen(6, FileSettings, OpenMode.Input)
			ReDim ST(0)
			Dim ActiveReportFlag As Boolean
			ActiveReportFlag = False
			Do While Not EOF(6)
				Input(6, VarSTX.SelType)
				Input(6, VarSTX.SelText)
				Input(6, VarSTX.SelRow)
				Input(6, VarSTX.SelCol)
				Input(6, VarSTX.SelLen)
				Input(6, VarSTX.NbrChar)
				Input(6, VarSTX.selLabel)
				Input(6, VarSTX.ListName)
				Input(6, VarSTX.selRef)
				Input(6, VarSTX.RefRows)
				Input(6, VarSTX.OrdNbr)
				VarSTX.SelRow = Int(VarSTX.SelRow / 3)
				VarSTX.SelCol = Int(VarSTX.SelCol / 7)
				VarSTX.SelLen = Int(VarSTX.SelLen / 11)
				If VarSTX.SelType = "Title" And ActiveReportFlag Then
					Exit Do
				End If
				If Trim(VarSTX.SelText) = Trim(AppTitle) And Trim(VarSTX.selLabel) = Trim(MyTitle) Then
					ActiveReportFlag = True
				End If
				If ActiveReportFlag Then
					ReDim Preserve ST(UBound(ST) + 1)
					ST(UBound(ST)) = VarSTX
				End If
			Loop
			FileClose(6)
			' Because the reload stops at the next Title, ST holds one Title record, and VarTitle
			' ends as that record. If ST is empty it keeps its default value.
			For cnt = 1 To UBound(ST)
				If ST(cnt).SelType = "Title" Then
					VarTitle = ST(cnt)
				End If
			Next cnt
			' Certif_val is True unless YearRepVar is 71..80; Expire_Date sets YearRepVar only for
			' "888" keys. In that range, only the first YearRepVar - 70 entries of Certif_List are
			' searched for the report's title text. With 73, indexes 0..2 are checked, and the
			' index < UBound test skips the empty last slot.
			Certif_val = True
			If YearRepVar > 70 And YearRepVar <= 80 Then
				Certif_val = False
				For xxq = 0 To CInt(YearRepVar - 70 - 1)
					If xxq < UBound(Certif_List) Then
						If Certif_List(xxq) = VarTitle.SelText Then
							Certif_val = True
						End If
					End If
				Next xxq
			End If
			' Settings_XML runs last, when ST already holds the selected report's records.
			Settings_XML()
		Catch ex As Exception
		End Try
		fWaitEx.Hide()
	End Sub
	''' <summary>
	''' Runs when the Process button gets focus, before a click, and deletes the CSV* copies that
	''' earlier cmdProcess_Click runs left in InputFiles. Kill throws when nothing matches the
	''' pattern, and that is swallowed.
	''' </summary>
	Private Sub cmdProcess_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcess.Enter
		Try
			Kill(RootDirectory & "\InputFiles\CSV*.csv")
		Catch ex As Exception
		End Try

	End Sub
	''' <summary>
	''' Licence check run from Load. It reads two stored values from the Setup registry section,
	''' Value3 and Value4. If both are empty it treats this as a first run, writes fresh values and
	''' the default separator and leading-zero settings, and leaves ValidCopy True. A first value of
	''' any length other than 0 or 16 is rejected at once. Any conversion error is shown in a
	''' message box and leaves ValidCopy at its previous value.
	''' </summary>
	Public Sub Expire_Date()
		Dim kTest As Long
		Dim ipmon As String
		Dim ipsec As String
		Dim ipyr As String
		Dim tstyr As String

		Dim mMonth() As String = {"Null", "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

		Try


			Dim SettingKeyFirst As String = Microsoft.VisualBasic.GetSetting("VB_Winset", "Setup", "Value3", "")
			Dim SettingKeySecond As String = Microsoft.VisualBasic.GetSetting("VB_Winset", "Setup", "Value4", "")
			If Len(SettingKeyFirst) = 0 Or Len(SettingKeyFirst) = 16 Then
				If Len(SettingKeyFirst) = 16 Then
					' A 16-digit stored value is converted with CLng and divided by 13. Only a
					' result whose text is 15 characters long counts as a key; anything else takes
					' the first-run branch below.
					SettingKeyFirst = CStr(CLng(SettingKeyFirst) / 13)
				End If
				If Len(SettingKeySecond) = 16 Then
					SettingKeySecond = CStr(CLng(SettingKeySecond) / 13)
				End If

			Else
				lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"
				ValidCopy = False
				Exit Sub
			End If
			Dim macname As String
			Dim mm As String
			Dim mm1 As String
			Dim mm2 As String
			Dim KeyVar As Boolean
			' The last three characters of the machine name tie an "888" key to this computer:
			' their character codes must appear at fixed places in the key. A machine name shorter
			' than three characters makes Mid throw, and the Catch reports it.
			macname = System.Environment.MachineName.ToString
			mm = Mid(macname, Len(macname), 1)
			mm1 = Mid(macname, Len(macname) - 1, 1)
			mm2 = Mid(macname, Len(macname) - 2, 1)

			KeyVar = False
			If Len(SettingKeyFirst) = 15 Then
				KeyVar = True
			Else
				KeyVar = False
			End If
			ValidCopy = True
			TrialCopy = True
			If KeyVar Then
				' Only keys ending in "999" or "888" are accepted; any other ending rejects the
				' copy.
				If Mid(SettingKeyFirst, 13) <> "999" And Mid(SettingKeyFirst, 13) <> "888" Then
					ValidCopy = False
					lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"
					Exit Sub
				End If
				If Mid(SettingKeyFirst, 13) = "888" Then
					If Mid(SettingKeyFirst, 3, 2) <> CStr(Asc(mm)) Or Mid(SettingKeyFirst, 7, 2) <> CStr(Asc(mm1)) Or Mid(SettingKeyFirst, 11, 2) <> CStr(Asc(mm2)) Then
						'key was changed 
						ValidCopy = False
						lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"
						Exit Sub
					End If

					ipmon = Mid(SettingKeyFirst, 1, 2)
					ipsec = Mid(SettingKeyFirst, 5, 2)
					ipyr = Mid(SettingKeyFirst, 9, 2)
					' The "888" branch also sets YearRepVar from the key, which cmdOpenFile_Click
					' later uses to limit the certified-report check.
					YearRepVar = CInt(ipyr) - 13
					' The date text is built as a month abbreviation from mMonth, the day, a comma
					' and a four-digit year. A one-digit year value gets the prefix "200", and a
					' two-digit value gets "20".
					DateVar = mMonth(CInt(ipmon) - 13) & " " & CStr(CInt(ipsec) - 13) & ","

					If Len(CStr(CInt(ipyr) - 13)) = 2 Then
						DateVar = DateVar & "20" & CStr(CInt(ipyr) - 13)
					Else
						DateVar = DateVar & "200" & CStr(CInt(ipyr) - 13)
					End If
					' kTest is the number of days from the key's date to today. A future date
					' clears TrialCopy; more than 30 days rejects the copy; 0..29 shows 30 - kTest
					' days left, so kTest 25 shows 5. Exactly 30 leaves the copy valid with no
					' message.
					kTest = DateDiff(DateInterval.Day, CDate(DateVar), Date.Today)

					If kTest < 0 Then
						TrialCopy = False
					End If
					If kTest > 30 Then
						ValidCopy = False
						lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"
					End If
					If kTest < 30 And kTest >= 0 Then
						lblComment.Text = "THE FSI REGISTRATION EXPIRES IN:  " & CStr(30 - kTest) & "  DAYS"
					End If
				End If

				' "999" keys first pass a consistency test between fixed two-digit groups, then
				' must be 0..30 days old. The message shows 31 - kTest days, so kTest 30 still
				' shows 1 day; a future or older date rejects the copy.
				If Mid(SettingKeyFirst, 13) = "999" Then
					If CInt(Mid(SettingKeyFirst, 1, 2)) - 22 <> (CInt(Mid(SettingKeyFirst, 5, 2)) - 11) Or CInt(Mid(SettingKeyFirst, 1, 2)) - 22 <> (CInt(Mid(SettingKeyFirst, 9, 2)) - 33) Then
						'key was changed 
						ValidCopy = False
						lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"

						Exit Sub
					End If

					ipmon = Mid(SettingKeyFirst, 3, 2)
					ipsec = Mid(SettingKeyFirst, 7, 2)
					ipyr = Mid(SettingKeyFirst, 11, 2)
					DateVar = mMonth(CInt(ipmon) - 13) & " " & CStr(CInt(ipsec) - 13) & ","
					If Len(CStr(CInt(ipyr) - 13)) = 2 Then
						DateVar = DateVar & "20" & CStr(CInt(ipyr) - 13)
					Else
						DateVar = DateVar & "200" & CStr(CInt(ipyr) - 13)
					End If

					kTest = DateDiff(DateInterval.Day, CDate(DateVar), Date.Today)
					If kTest > 30 Then
						lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"
						ValidCopy = False
					End If
					If kTest >= 0 And kTest <= 30 Then
						lblComment.Text = "THE TRIAL VERSION EXPIRES IN:  " & CStr(31 - kTest) & "  DAYS"
					End If
					If kTest < 0 Then

						ValidCopy = False
						lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"
					End If
				End If

				' The second value records the last day the check passed. A date later than today
				' rejects the copy. Otherwise the value is rebuilt from today's date in the same
				' layout, scaled by 13 and saved back to two registry entries. Both outcomes end
				' the check here.
				If Mid(SettingKeySecond, 13) = "999" Then
					If CInt(Mid(SettingKeySecond, 1, 2)) - 22 <> (CInt(Mid(SettingKeySecond, 5, 2)) - 11) Or CInt(Mid(SettingKeySecond, 1, 2)) - 22 <> (CInt(Mid(SettingKeySecond, 9, 2)) - 33) Then
						'key was changed 
						ValidCopy = False
						lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"

						Exit Sub
					End If

					ipmon = Mid(SettingKeySecond, 3, 2)
					ipsec = Mid(SettingKeySecond, 7, 2)
					ipyr = Mid(SettingKeySecond, 11, 2)
					DateVar = mMonth(CInt(ipmon) - 13) & " " & CStr(CInt(ipsec) - 13) & ","
					If Len(CStr(CInt(ipyr) - 13)) = 2 Then
						DateVar = DateVar & "20" & CStr(CInt(ipyr) - 13)
					Else
						DateVar = DateVar & "200" & CStr(CInt(ipyr) - 13)
					End If

					kTest = DateDiff(DateInterval.Day, CDate(DateVar), Date.Today)
					If kTest < 0 Then
						lblComment.Text = "TRIAL VERSION EXPIRED. PLEASE REGISTER FSI"
						ValidCopy = False
					Else
						DateVar = Date.Today
						ipmon = Trim(Month(DateVar))
						If Len(ipmon) = 1 Then ipmon = "0" & ipmon
						ipsec = Trim(Microsoft.VisualBasic.DateAndTime.Day(DateVar))
						If Len(ipsec) = 1 Then ipsec = "0" & ipsec
						ipyr = Year(DateVar)
						ipyr = Mid(ipyr, 3)
						tstyr = CInt(CDbl(ipsec) + 22) & CInt(CDbl(ipmon) + 13) & CInt(CDbl(ipsec) + 11) & CInt(CDbl(ipsec) + 13) & CInt(CDbl(ipsec) + 33) & CInt(CDbl(ipyr) + 13) & 999

						SaveSetting("Dorvitia Stream", "Startup", "SecondKey2", Trim(CStr(CLng(tstyr) * 13)))
						SaveSetting("VB_Winset", "Setup", "Value4", Trim(CStr(CLng(tstyr) * 13)))
					End If
					Exit Sub
				End If

			Else

				DateVar = Date.Today
				ipmon = Trim(Month(DateVar))
				If Len(ipmon) = 1 Then ipmon = "0" & ipmon
				ipsec = Trim(Microsoft.VisualBasic.DateAndTime.Day(DateVar))
				If Len(ipsec) = 1 Then ipsec = "0" & ipsec
				ipyr = Year(DateVar)
				ipyr = Mid(ipyr, 3)

				tstyr = CInt(CDbl(ipsec) + 22) & CInt(CDbl(ipmon) + 13) & CInt(CDbl(ipsec) + 11) & CInt(CDbl(ipsec) + 13) & CInt(CDbl(ipsec) + 33) & CInt(CDbl(ipyr) + 13) & 999

				SaveSetting("Dorvitia Stream", "Startup", "EnterKey2", Trim(CStr(CLng(tstyr) * 13)))

				SaveSetting("Dorvitia Stream", "Startup", "SecondKey2", Trim(CStr(CLng(tstyr) * 13)))

				SaveSetting("VB_Winset", "Setup", "Value3", Trim(CStr(CLng(tstyr) * 13)))
				SaveSetting("VB_Winset", "Setup", "Value4", Trim(CStr(CLng(tstyr) * 13)))
				SaveSetting("Dorvitia Stream", "Startup", "DecimalSep", ".")
				SaveSetting("Dorvitia Stream", "Startup", "DateSep", "/")
				SaveSetting("Dorvitia Stream", "Startup", "LeadingZeroes", "yes")

			End If

		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try

	End Sub
	''' <summary>
	''' Opens the working copy, not the picked file, in Notepad. The path is quoted so spaces
	''' survive, and Shell does not wait for Notepad to close.
	''' </summary>
	Private Sub cmdViewTextFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewTextFile.Click
		Try
			Shell("NOTEPAD.EXE " & ChrW(34) & filex & ChrW(34), AppWinStyle.NormalFocus, False)
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' XML with a stylesheet. Fixed-width reports build the style template before CreateXML, while
	''' delimited ones build the CSV XML first and the CSV template after it. The optional DTD is
	''' written first when the CreateDTD setting is "yes". Browser flags are True while the browser
	''' form is shown and are cleared right after, even when an exception occurs.
	''' </summary>
	Private Sub cmdXMLandXSLT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXMLandXSLT.Click
		Dim fWaitEx As New frmWait
		Try
			fWaitEx.Show()
			If Certif_val Then
				If Not DelimFile Then
					StyleTemplate()
					If GetSetting("Dorvitia Stream", "Startup", "CreateDTD", "") = "yes" Then
						Create_DTD()
					End If
					XSLTExist = True
					XMLBrowser = True
					CreateXML()
				Else
					If GetSetting("Dorvitia Stream", "Startup", "CreateDTD", "") = "yes" Then
						CreateCSV_DTD()
					End If
					XSLTExist = True
					CSV_XMLBrowser = True
					CreateCSV_XML()
					Style_Template_CSV()
				End If
				frmBrowser.DefInstance.Show()
			Else
				MsgBox("The report is not certified")
			End If
			fWaitEx.Close()
			XMLBrowser = False
			CSV_XMLBrowser = False
		Catch ex As Exception
			fWaitEx.Close()
			XMLBrowser = False
			CSV_XMLBrowser = False
			MessageBox.Show(ex.ToString)
		End Try

	End Sub
	''' <summary>
	''' HTML output goes through XML first (CreateXML, then CreateHTML, or their CSV forms). Unlike
	''' the other viewers, it opens a new frmBrowser each time instead of the default instance.
	''' </summary>
	Private Sub cmdHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHTML.Click
		Dim fWaitEx As New frmWait
		Try
			fWaitEx.Show()
			If Certif_val Then
				If Not DelimFile Then
					HTMLBrowser = True
					CreateXML()
					CreateHTML()
				Else
					CSV_HTMLBrowser = True
					CreateCSV_XML()
					CreateCSV_HTML()
				End If
				Dim dahtmlx As New frmBrowser
				dahtmlx.Show()
			Else
				MsgBox("The report is not certified")
			End If
			fWaitEx.Close()
			CSV_HTMLBrowser = False
			HTMLBrowser = False
		Catch ex As Exception
			fWaitEx.Close()
			CSV_HTMLBrowser = False
			HTMLBrowser = False
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	Private Sub cmdHTML_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHTML.Leave
		HTMLBrowser = False
	End Sub
	''' <summary>
	''' Plain XML output: the same DTD rule and flag handling as the stylesheet variant, but without
	''' a template.
	''' </summary>
	Private Sub cmdXMLOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXMLOutput.Click
		Dim fWaitEx As New frmWait

		Try
			fWaitEx.Show()
			If Certif_val Then
				If Not DelimFile Then
					If GetSetting("Dorvitia Stream", "Startup", "CreateDTD", "") = "yes" Then
						Create_DTD()
					End If

					XMLBrowser = True
					CreateXML()
				Else
					If GetSetting("Dorvitia Stream", "Startup", "CreateDTD", "") = "yes" Then
						CreateCSV_DTD()
					End If
					CSV_XMLBrowser = True
					CreateCSV_XML()

				End If
				frmBrowser.DefInstance.Show()
			Else
				MsgBox("The report is not certified")
			End If
			fWaitEx.Close()
			CSV_XMLBrowser = False
			XMLBrowser = False
		Catch ex As Exception
			fWaitEx.Close()
			CSV_XMLBrowser = False
			XMLBrowser = False
			MessageBox.Show(ex.ToString)

		End Try


	End Sub
	''' <summary>
	''' Crystal export to PDF, built as XML, then a DataSet, then Create_Crystal. The file opens
	''' only when OpenCrystalOutput is True and the AdobePath setting names an existing file whose
	''' name Dir returns as exactly "AcroRd32.exe". This path ignores DelimFile.
	''' </summary>
	Private Sub cmdPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPDF.Click
		Dim fWaitEx As New frmWait
		Try
			fWaitEx.Show()
			If Certif_val Then
				CreateXML()
				Create_DataSet()

				Create_Crystal("PDF")
				If OpenCrystalOutput = True Then
					Dim PDFFilePath As String
					Dim PDFFileName As String
					PDFFilePath = GetSetting("Dorvitia Stream", "Startup", "AdobePath", "")
					PDFFileName = Dir(PDFFilePath)

					If PDFFileName = "AcroRd32.exe" Then
						PDFFilePath = ChrW(34) & PDFFilePath & ChrW(34)
						Dim PDFFilePath2 As String = ChrW(34) & PDFFileOutput & ChrW(34)
						Shell(PDFFilePath & " " & PDFFilePath2, AppWinStyle.NormalFocus, False)
					End If
				End If
			Else
				MsgBox("The report is not certified")
			End If
			fWaitEx.Close()
		Catch ex As Exception
			fWaitEx.Close()
			MessageBox.Show(ex.ToString)
		End Try


	End Sub
	''' <summary>
	''' Same Crystal pipeline as PDF but with the Excel target; the file opens only when the
	''' ExcelPath setting resolves to "EXCEL.EXE".
	''' </summary>
	Private Sub cmdExcelCr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelCr.Click
		Dim fWaitEx As New frmWait
		Try
			fWaitEx.Show()
			If Certif_val Then
				CreateXML()
				Create_DataSet()

				Create_Crystal("ExcelCr")
				If OpenCrystalOutput = True Then
					Dim ExcelFilePath As String
					Dim ExcelFileName As String
					ExcelFilePath = GetSetting("Dorvitia Stream", "Startup", "ExcelPath", "")
					ExcelFileName = Dir(ExcelFilePath)

					If ExcelFileName = "EXCEL.EXE" Then
						ExcelFilePath = ChrW(34) & ExcelFilePath & ChrW(34)
						Dim ExcelFilePath2 As String = ChrW(34) & ExcelCrFileOutput & ChrW(34)
						Shell(ExcelFilePath & " " & ExcelFilePath2, AppWinStyle.NormalFocus, False)
					End If
				End If
			Else
				MsgBox("The report is not certified")
			End If
			fWaitEx.Close()
		Catch ex As Exception
			fWaitEx.Close()
			MessageBox.Show(ex.ToString)
		End Try

	End Sub
	''' <summary>
	''' Same Crystal pipeline with the Word target; the file opens only when the WordPath setting
	''' resolves to "WINWORD.EXE".
	''' </summary>
	Private Sub cmdWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWord.Click
		Dim fWaitEx As New frmWait
		Try
			fWaitEx.Show()
			If Certif_val Then
				CreateXML()
				Create_DataSet()

				Create_Crystal("WordCr")
				If OpenCrystalOutput = True Then
					Dim WordFilePath As String
					Dim WordFileName As String
					WordFilePath = GetSetting("Dorvitia Stream", "Startup", "WordPath", "")
					WordFileName = Dir(WordFilePath)

					If WordFileName = "WINWORD.EXE" Then
						WordFilePath = ChrW(34) & WordFilePath & ChrW(34)
						Dim WordFilePath2 As String = ChrW(34) & WordFileOutput & ChrW(34)
						Shell(WordFilePath & " " & WordFilePath2, AppWinStyle.NormalFocus, False)
					End If
				End If
			Else
				MsgBox("The report is not certified")
			End If
			fWaitEx.Close()
		Catch ex As Exception
			fWaitEx.Close()
			MessageBox.Show(ex.ToString)
		End Try

	End Sub

	''' <summary>
	''' Produces the spreadsheet or CSV and opens a copy of it. Fixed-width reports call
	''' Create_Excel only when certified, while delimited files always run CreateCSV. For a report
	''' that is not certified, the message box still appears after the CSV is built.
	''' </summary>
	Private Sub cmdProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcess.Click
		Dim fWaitEx As New frmWait
		Try
			Dim filePath As String
			Dim RandomFilex As Integer
			fWaitEx.Show()
			' File-name number from the clock: millisecond 499, minute 9, second 29 and Rnd 0.5
			' give 500 * 10 * 30 * 1.5 = 225000. The largest possible value, 1000 * 60 * 60 * 2 =
			' 7200000, fits in an Integer.
			RandomFilex = Int((System.DateTime.Now.Millisecond + 1) * (System.DateTime.Now.Minute + 1) * (System.DateTime.Now.Second + 1) * (Rnd() + 1))
			If DelimFile = False Then
				If Certif_val = True Then
					Create_Excel()
				End If
			Else
				CreateCSV()
			End If
			ExcelExist = True
			If Certif_val Then
				If ExcelExist = True Then


					filePath = GetSetting("Dorvitia Stream", "Startup", "ExcelPath", "")

					Dim fileName As String
					fileName = Dir(filePath)

					' The output is copied to InputFiles\CSV<n>_<CsvFile> before Excel is looked
					' up, so the copy is made even when no Excel path is set. Each run opens its
					' own copy. cmdProcess_Enter deletes these copies only when CsvFile ends in
					' ".csv", matching its CSV*.csv pattern.
					FileCopy(ExcelFileOutput, RootDirectory & "\InputFiles\CSV" & CStr(RandomFilex) & "_" & Trim(CsvFile))
					If fileName = "EXCEL.EXE" Then
						filePath = ChrW(34) & filePath & ChrW(34)
						Dim filePath2 As String = ChrW(34) & RootDirectory & "\InputFiles\CSV" & CStr(RandomFilex) & "_" & Trim(CsvFile) & ChrW(34)
						Shell(filePath & " " & filePath2, AppWinStyle.NormalFocus, False)
					End If

				End If
			Else

				MsgBox("The report is not certified")

			End If
			fWaitEx.Close()
		Catch ex As Exception

			MessageBox.Show(ex.ToString)
		Finally
		End Try

	End Sub
End Class
