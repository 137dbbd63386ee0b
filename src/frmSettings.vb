' Builds or changes one report's block of settings records in STY, taking each record's position
' from text selected in the report. Load shows the first lines of filex and starts STY either
' empty or as a copy of ST when a report is being changed. Add and Remove keep STY(1..STPosition)
' with no gaps and each OrdNbr equal to its index. Save drops the unused slot STY(0) and either
' appends the block or puts it in place of the block named by AppTitleY and MyTitleY.
Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.IO
' Report settings: the user selects text in the report and adds it as a record of the block (STY).
Friend Class frmSettings
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmSettings
	Public Shared Property DefInstance() As frmSettings
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_vb6FormDefInstance = New frmSettings
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSettings)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	' Shows the first Datagrid_Rows lines of the report and, for a change, the chosen report's records.
	Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			Dim shown As New List(Of String)
			' Val gives 0 for a saved value that is not a number, and then no lines are shown.
			Dim row_count As Integer = Val(GetSetting("Dorvitia Stream", "Startup", "Datagrid_Rows", "150"))
			For Each line As String In File.ReadAllLines(filex, System.Text.Encoding.Default)
				If shown.Count >= row_count Then Exit For
				' Form feeds at either end are removed, as ReportTable also removes them, so the
				' columns picked here match the columns it reads.
				shown.Add(line.Trim(Chr(12)))
			Next
			' Lines are joined with LF alone, so each line break counts as exactly one character
			' in SelectionStart, which cmdAdd relies on.
			rtbReport.Text = String.Join(vbLf, shown)
			ReDim STY(0)
			' STY(0) is an unused slot, and records start at index 1. Cloning gives a separate
			' array of structure values, so editing here leaves ST untouched.
			If Not NewSettingsVal Then STY = ST.Clone()
			STPosition = UBound(STY)
			ListRecords()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	Private Sub ListRecords()
		lstRecords.Items.Clear()
		For i As Integer = 1 To STPosition
			With STY(i)
				lstRecords.Items.Add(.SelType & " | " & .SelText & " | line " & .SelRow & ", col " & .SelCol & ", len " & .SelLen & " | " & .selLabel & " | " & .ListName)
			End With
		Next
	End Sub
	Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
		Dim record As SelSt
		Dim before As String = rtbReport.Text.Substring(0, rtbReport.SelectionStart)
		record.SelType = cmbType.Text
		record.SelText = rtbReport.SelectedText
		' The row is 1-based: a selection that starts on the third line has two LFs before it, so
		' three pieces, giving SelRow = 3.
		record.SelRow = Split(before, vbLf).Length
		' The column is 1-based, like Mid: with an LF at index 10 and SelectionStart 14, the
		' column is 4. On the first line LastIndexOf returns -1, so start 4 gives column 5.
		record.SelCol = rtbReport.SelectionStart - before.LastIndexOf(vbLf)
		record.SelLen = rtbReport.SelectionLength
		record.NbrChar = record.SelLen
		record.selLabel = txtLabel.Text
		record.ListName = txtListName.Text
		record.selRef = ""
		If record.SelType = "" Or record.SelLen = 0 Then
			MsgBox("Please select the text and the record type")
			Exit Sub
		End If
		If record.SelType = "Header" Or record.SelType = "Detail" Or record.SelType = "Footer" Then
			Dim pivot_row As Integer = -1
			For i As Integer = 1 To STPosition
				If STY(i).SelType = record.SelType & "Pivot" Then pivot_row = STY(i).SelRow
			Next
			If pivot_row < 0 Then
				MsgBox("Please add the " & record.SelType & "Pivot first")
				Exit Sub
			End If
			record.RefRows = record.SelRow - pivot_row
		End If
		STPosition = STPosition + 1
		record.OrdNbr = STPosition
		' Preserve keeps records 1 to STPosition - 1 while the array grows by one slot.
		ReDim Preserve STY(STPosition)
		STY(STPosition) = record
		ListRecords()
	End Sub
	Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
		' List index 0 shows STY(1), so the index is shifted by one; no selection gives 0, and
		' nothing is removed.
		Dim removed As Integer = lstRecords.SelectedIndex + 1
		If removed < 1 Then Exit Sub
		' Later records move down one place and are renumbered, so OrdNbr stays equal to each
		' index.
		For i As Integer = removed To STPosition - 1
			STY(i) = STY(i + 1)
			STY(i).OrdNbr = i
		Next
		STPosition = STPosition - 1
		ReDim Preserve STY(STPosition)
		ListRecords()
	End Sub
	' New settings are appended; changed ones take the place of the chosen report's block.
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Try
			' The Title must be the first record, because a block is found and bounded by its
			' Title record.
			If STPosition = 0 OrElse STY(1).SelType <> "Title" Then
				MsgBox("Please add the Title first")
				Exit Sub
			End If
			Dim block As New List(Of SelSt)(STY)
			' Drops the unused slot STY(0), so only real records are written.
			block.RemoveAt(0)
			If NewSettingsVal Then
				WriteSettingsFile(block, OpenMode.Append)
			Else
				Dim records As List(Of SelSt) = ReadSettingsFile()
				' DropBlock removes the old block and returns its index; when it is not found
				' (-1), the new block goes at the end.
				Dim place As Integer = DropBlock(records, AppTitleY, MyTitleY)
				records.InsertRange(If(place < 0, records.Count, place), block)
				WriteSettingsFile(records, OpenMode.Output)
			End If
			MsgBox("The report settings have been saved")
			Close()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
End Class
