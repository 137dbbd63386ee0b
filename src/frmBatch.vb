Option Strict Off
Option Explicit On
Imports System.IO
' Converts every file of a folder to CSV with the settings of a report, as "CSV Excel" does.
Friend Class frmBatch
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub frmBatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		cmbReports.Items.AddRange(ReportLabels().ToArray())
	End Sub
	Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
		If dlgFolder.ShowDialog() = DialogResult.OK Then txtFolder.Text = dlgFolder.SelectedPath
	End Sub
	' Each output is named after its input file; the report opened in frmStart is left as it was.
	Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click
		Dim opened_file As String = filex
		Dim opened_settings() As SelSt = ST
		Dim opened_delimited() As SelSt = STV
		Dim opened_delim As Boolean = DelimFile
		Dim converted As Integer = 0
		Try
			Dim block As New List(Of SelSt)(ReportRecords(cmbReports.Text))
			If block.Count = 0 Then
				lblResult.Text = "Please choose a report"
				Exit Sub
			End If
			block.Insert(0, New SelSt)
			ST = block.ToArray()
			STV = block.ToArray()
			DelimFile = Mid(ST(1).SelText, 1, 10) = "Delimited_"
			If STV(1).ListName = "T" Then STV(1).ListName = vbTab
			For Each input_file As String In Directory.GetFiles(txtFolder.Text)
				filex = input_file
				Create_Excel(Path.GetFileNameWithoutExtension(input_file))
				converted = converted + 1
			Next
			lblResult.Text = converted & " files converted"
		Catch ex As Exception
			lblResult.Text = converted & " files converted; " & ex.Message
		Finally
			filex = opened_file
			ST = opened_settings
			STV = opened_delimited
			DelimFile = opened_delim
		End Try
	End Sub
End Class
