Option Strict Off
Option Explicit On
Imports System.Collections.Generic
' Lists the reports of the settings file; Delete removes the selected report's block.
Friend Class frmManagement
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub frmManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		ListReports()
	End Sub
	Private Sub ListReports()
		lstReports.Items.Clear()
		For Each record As SelSt In ReadSettingsFile()
			If record.SelType = "Title" Then lstReports.Items.Add(record.SelText & "###" & record.selLabel)
		Next
	End Sub
	Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
		Try
			If lstReports.SelectedIndex < 0 Then Exit Sub
			Dim chosen As String = lstReports.SelectedItem
			Dim records As List(Of SelSt) = ReadSettingsFile()
			DropBlock(records, Mid(chosen, 1, InStr(chosen, "###") - 1), Mid(chosen, InStr(chosen, "###") + 3))
			WriteSettingsFile(records, OpenMode.Output)
			ListReports()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
End Class
