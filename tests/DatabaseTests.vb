' These tests run against a PostgreSQL server reached by ODBC on localhost port 5432. They check
' the three database windows by reading the server's own catalogue rather than the program's
' output. Each table test drops Sales first, because CREATE TABLE fails when the table already
' exists and an earlier run may have left it behind. Table and column names are double-quoted in
' SQL, so PostgreSQL keeps their mixed case instead of folding them to lower case, and the
' catalogue lookup on 'Sales' can find them.
Option Strict Off
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Odbc

' Against the PostgreSQL server that .ci/run starts on localhost.
Public Class DatabaseTests
	''' <summary>
	''' The connection string is passed as given to the ODBC PostgreSQL Unicode driver.
	''' </summary>
	Const Database As String = "Driver={PostgreSQL Unicode};Server=localhost;Port=5432;Database=zennenor;Uid=zennenor;Pwd=zennenor;"

	' The table's columns and types, as the server lists them.
	Private Function TableColumns(ByVal table_name As String) As List(Of String)
		Dim found As New List(Of String)
		Using connection As New OdbcConnection(Database)
			connection.Open()
			' The ? marker is positional in ODBC, so the parameter's name is not used. coalesce
			' gives an empty suffix when character_maximum_length is null: a varchar(10) yields
			' "Item character varying(10)", while a numeric yields only "Amount numeric". ORDER BY
			' keeps the table's column order.
			Dim query As New OdbcCommand("SELECT column_name || ' ' || data_type || coalesce('(' || character_maximum_length || ')', '') FROM information_schema.columns WHERE table_name = ? ORDER BY ordinal_position", connection)
			query.Parameters.AddWithValue("table_name", table_name)
			Using reader As OdbcDataReader = query.ExecuteReader()
				While reader.Read()
					found.Add(reader.GetString(0))
				End While
			End Using
		End Using
		Return found
	End Function

	Private Sub DropSalesTable()
		Using connection As New OdbcConnection(Database)
			connection.Open()
			' IF EXISTS lets this run when the table is absent.
			Call New OdbcCommand("DROP TABLE IF EXISTS ""Sales""", connection).ExecuteNonQuery()
		End Using
	End Sub

	<Fact>
	Sub DatabaseConnection_TestsAGoodAndABadStringAndSaves()
		MenuItemOf(FreshStart().Menu, "Database Connection").PerformClick()
		Dim connection As frmDbConnection = OpenedForm(Of frmDbConnection)()
		' Only the password is changed, so the failure comes from the credentials and not from the
		' driver or the server.
		connection.txtConnection.Text = Replace(Database, "Pwd=zennenor", "Pwd=wrong")
		connection.cmdTest.PerformClick()
		Assert.StartsWith("Connection failed: ", connection.lblResult.Text)
		connection.txtConnection.Text = Database
		connection.cmdTest.PerformClick()
		Assert.Equal("Connection succeeded", connection.lblResult.Text)
		connection.cmdSave.PerformClick()
		Assert.Equal(Database, GetSetting("Dorvitia Stream", "Startup", "DbConnection", ""))
	End Sub

	<Fact>
	Sub CreateAppendTable_MakesTheReportsColumns()
		DropSalesTable()
		Dim start As frmStart = FreshStart()
		SaveSetting("Dorvitia Stream", "Startup", "DbConnection", Database)
		WriteSettings(SalesSettings())
		MenuItemOf(start.Menu, "Create Append Table").PerformClick()
		Dim append As frmAppendTable = OpenedForm(Of frmAppendTable)()
		append.cmbReports.SelectedIndex = 0
		Assert.Equal({"The table Sales has been created"}, Answering(Sub() append.cmdCreate.PerformClick()).ToArray())
		' Each report field becomes a character varying column, in the report's order.
		Assert.Equal({"Customer character varying(5)", "Item character varying(10)", "Qty character varying(3)", "Amount character varying(10)", "Total character varying(5)"},
					 TableColumns("Sales").ToArray())
	End Sub

	<Fact>
	Sub ChangeTableFieldsTypes_AltersTheEditedColumn()
		DropSalesTable()
		Using connection As New OdbcConnection(Database)
			connection.Open()
			Call New OdbcCommand("CREATE TABLE ""Sales"" (""Item"" VARCHAR(10), ""Amount"" VARCHAR(10))", connection).ExecuteNonQuery()
			' The existing row means the column change must also convert the stored '0.99'.
			Call New OdbcCommand("INSERT INTO ""Sales"" VALUES ('Bolt', '0.99')", connection).ExecuteNonQuery()
		End Using
		Dim start As frmStart = FreshStart()
		SaveSetting("Dorvitia Stream", "Startup", "DbConnection", Database)
		MenuItemOf(start.Menu, "Change Table Fields Types - Append Table").PerformClick()
		Dim types As frmDbTableFldTypes = OpenedForm(Of frmDbTableFldTypes)()
		types.txtTable.Text = "Sales"
		types.cmdLoad.PerformClick()
		Dim columns As DataTable = types.grdColumns.DataSource
		' The grid shows types in upper case; row 1 is Amount.
		Assert.Equal("CHARACTER VARYING(10)", columns.Rows(1)("SqlType"))
		columns.Rows(1)("SqlType") = "NUMERIC(10,2)"
		Assert.Equal({"The column types have been changed"}, Answering(Sub() types.cmdChange.PerformClick()).ToArray())
		Assert.Equal({"Item character varying(10)", "Amount numeric"}, TableColumns("Sales").ToArray())
	End Sub
End Class
