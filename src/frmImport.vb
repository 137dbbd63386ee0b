Option Strict Off
Option Explicit On
Imports System.IO
' Appends the records of another settings file to the settings file.
Friend Class frmImport
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
		If dlgImport.ShowDialog() = DialogResult.OK Then txtFile.Text = dlgImport.FileName
	End Sub
	Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
		Try
			File.AppendAllText(FileSettings, File.ReadAllText(txtFile.Text))
			MsgBox("The settings have been imported")
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
	End Sub
End Class
