' Builds a CREATE TABLE statement from one report's field records and runs it over the saved ODBC
' connection. Load fills the report list. Choosing a report refills the shared fields table with
' one row per field, and the user may edit each row's SQL type in the grid. Create checks every
' type before any SQL is sent, and it quotes the table and column names.
Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Odbc
' Creates a database table with a column for each field of a report.
Friend Class frmAppendTable
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' The grid is bound to this table, so grid edits land in its rows, and Create reads them back
	''' from here.
	''' </summary>
	Private fields As New DataTable("Fields")
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub frmAppendTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		fields.Columns.Add("Field").ReadOnly = True
		fields.Columns.Add("SqlType")
		grdFields.DataSource = fields
		cmbReports.Items.AddRange(ReportLabels().ToArray())
	End Sub
	' The chosen report's fields, each VARCHAR of its length.
	Private Sub cmbReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReports.SelectedIndexChanged
		txtTable.Text = cmbReports.Text
		fields.Rows.Clear()
		For Each record As SelSt In ReportFields(cmbReports.Text)
			' A field of length 8 starts with the type VARCHAR(8).
			fields.Rows.Add(Trim(record.selLabel), "VARCHAR(" & record.SelLen & ")")
		Next
	End Sub
	Private Sub cmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreate.Click
		Try
			' EndEdit commits a cell that is still being edited; without it, the loop below would
			' miss the value just typed.
			grdFields.EndEdit()
			Dim columns As New List(Of String)
			For Each field As DataRow In fields.Rows
				' All rows are checked before the connection opens, so one bad type stops the
				' whole create and no partial table is made.
				If Not SqlTypeOk(field("SqlType")) Then
					MsgBox("The type of " & field("Field") & " is not a column type")
					Exit Sub
				End If
				columns.Add(SqlName(field("Field")) & " " & field("SqlType"))
			Next
			' The Using block disposes the connection even when the command throws; the error then
			' reaches the message box below.
			Using connection As OdbcConnection = OpenDatabase()
				Dim create As New OdbcCommand("CREATE TABLE " & SqlName(txtTable.Text) & " (" & String.Join(", ", columns) & ")", connection)
				create.ExecuteNonQuery()
			End Using
			MsgBox("The table " & txtTable.Text & " has been created")
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub
End Class
