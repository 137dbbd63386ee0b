Option Strict Off
Option Explicit On
Imports System.IO
' Deletes the files in the InputFiles and XMLOutput folders.
Friend Class frmCleanFiles
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub cmdClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClean.Click
		Dim deleted As Integer = 0
		Try
			For Each folder As String In New String() {"\InputFiles", "\XMLOutput"}
				For Each old_file As String In Directory.GetFiles(RootDirectory & folder)
					File.Delete(old_file)
					deleted = deleted + 1
				Next
			Next
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
		lblClean.Text = deleted & " files deleted"
	End Sub
End Class
