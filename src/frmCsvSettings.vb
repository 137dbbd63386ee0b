Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Linq
' Settings of a delimited file: its identifying text, its delimiter ("T" for a tab) and its name.
Friend Class frmCsvSettings
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	' Appends the delimited file's Title record to the settings file.
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Try
			Dim ident As String = Trim(txtIdent.Text)
			If Len(ident) < 6 Or Len(ident) > 20 Then
				MsgBox("The identifying text must have 6 to 20 characters")
				Exit Sub
			End If
			If Not File.ReadLines(filex).Take(50).Any(Function(line) InStr(line, ident) > 0) Then
				MsgBox("The identifying text is not in the first 50 lines of the file")
				Exit Sub
			End If
			If txtDelimiter.Text = "" Or Trim(txtName.Text) = "" Then
				MsgBox("Please type the delimiter and the name")
				Exit Sub
			End If
			Dim record As SelSt
			record.SelType = "Title"
			record.SelText = "Delimited_" & ident
			record.selLabel = Trim(txtName.Text)
			record.ListName = txtDelimiter.Text
			record.selRef = ""
			record.OrdNbr = 1
			WriteSettingsFile(New SelSt() {record}, OpenMode.Append)
			MsgBox("The delimited file settings have been saved")
			Close()
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
End Class
