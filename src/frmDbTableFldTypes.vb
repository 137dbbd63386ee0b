' Reads a table's columns from information_schema into a grid and sends one ALTER COLUMN per row
' the user changed. Load clears the grid and queries the named table through a parameter. It
' builds a type string for each column, then marks all rows unchanged. Change walks the rows, uses
' RowState to find the edited ones, and marks everything unchanged again once the ALTER statements
' have run.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Data.Odbc
' Lists the columns of a database table with their types; Change alters the edited ones.
Friend Class frmDbTableFldTypes
	Inherits System.Windows.Forms.Form
	Private columns As New DataTable("Columns")
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' The name column is read-only, so only type edits can turn a row Modified.
		columns.Columns.Add("ColumnName").ReadOnly = True
		columns.Columns.Add("SqlType")
		grdColumns.DataSource = columns
	End Sub
	Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
		Try
			columns.Clear()
			Using connection As OdbcConnection = OpenDatabase()
				Dim query As New OdbcCommand("SELECT column_name, data_type, character_maximum_length, numeric_precision, numeric_scale FROM information_schema.columns WHERE table_name = ? ORDER BY ordinal_position", connection)
				' The table name goes in as a parameter, not as SQL text; the ODBC ? marker is
				' positional, so the parameter's name plays no part.
				query.Parameters.AddWithValue("table_name", Trim(txtTable.Text))
				Using reader As OdbcDataReader = query.ExecuteReader()
					While reader.Read()
						Dim sql_type As String = UCase(reader("data_type"))
						If Not IsDBNull(reader("character_maximum_length")) Then
							' A character column of length 20 gives VARCHAR(20), and a NUMERIC of
							' precision 10 and scale 2 gives NUMERIC(10,2); any other type stays
							' as its bare upper-case name.
							sql_type = sql_type & "(" & reader("character_maximum_length") & ")"
						ElseIf sql_type = "NUMERIC" And Not IsDBNull(reader("numeric_precision")) Then
							sql_type = sql_type & "(" & reader("numeric_precision") & "," & reader("numeric_scale") & ")"
						End If
						columns.Rows.Add(reader("column_name"), sql_type)
					End While
				End Using
			End Using
			' Turns the freshly added rows into Unchanged, so Change alters only what the user
			' edits afterwards.
			columns.AcceptChanges()
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub
	Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
		Try
			grdColumns.EndEdit()
			Using connection As OdbcConnection = OpenDatabase()
				For Each column As DataRow In columns.Rows
					If column.RowState = DataRowState.Modified Then
						If Not SqlTypeOk(column("SqlType")) Then
							MsgBox("The type of " & column("ColumnName") & " is not a column type")
							' A bad type stops the loop here, but ALTER statements already run for
							' earlier rows stay applied, and no row is accepted.
							Exit Sub
						End If
						Dim name As String = SqlName(column("ColumnName"))
						' The USING clause casts the existing values to the new type, for example
						' "price"::NUMERIC(10,2).
						Dim alter As New OdbcCommand("ALTER TABLE " & SqlName(txtTable.Text) & " ALTER COLUMN " & name & " TYPE " & column("SqlType") & " USING " & name & "::" & column("SqlType"), connection)
						alter.ExecuteNonQuery()
					End If
				Next
			End Using
			' The applied types become the new baseline, so pressing Change again does not repeat
			' them.
			columns.AcceptChanges()
			MsgBox("The column types have been changed")
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub
End Class
