' Edits the named lists of values that CreateListOfValues reads when a DetailPivot names one. Load
' reads the XML file into a DataSet, or creates an empty List table with ListName and ListValue
' columns, and binds the first table to the grid. Save writes the whole DataSet back.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.IO
' The lists of values (ListName, ListValue) that a DetailPivot may name.
Friend Class frmListValues
	Inherits System.Windows.Forms.Form
	Private lists As New DataSet("ListOfValues")
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub frmListValues_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			If File.Exists(XML_ListOfValues) Then lists.ReadXml(XML_ListOfValues)
			' Also covers a file that exists but holds no table, so the grid always has both
			' columns to edit.
			If lists.Tables.Count = 0 Then lists.Tables.Add("List").Columns.AddRange(New DataColumn() {New DataColumn("ListName"), New DataColumn("ListValue")})
			grdValues.DataSource = lists.Tables(0)
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Try
			' Commits the cell being edited, so its value is in the table before it is written.
			grdValues.EndEdit()
			' Writing the schema lets an empty list still read back with its two columns.
			lists.WriteXml(XML_ListOfValues, XmlWriteMode.WriteSchema)
			MsgBox("The lists of values have been saved")
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
End Class
