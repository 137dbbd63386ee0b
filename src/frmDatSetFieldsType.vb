' Lets the user choose, for each field of a report, the .NET type its column takes in the typed
' DataSet built from the report's XML. Load reads the saved types into types once. Choosing a
' report lists its fields, each with its saved type, or String where none is saved. Save replaces
' all of that report's saved rows with the grid's rows and writes the whole DataSet back, schema
' included.
Option Strict Off
Option Explicit On
Imports System.Data
' The type of each field of a report in the DataSet that Crystal Reports gets (see Create_DataSet).
Friend Class frmDatSetFieldsType
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the saved types of every report for the life of the form, so Save writes the other
	''' reports' rows back unchanged.
	''' </summary>
	Private types As DataSet
	Private fields As New DataTable("Fields")
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub frmDatSetFieldsType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			' When no file exists yet, ReadFieldsTypes returns an empty table with Report, Field
			' and FieldType columns.
			types = ReadFieldsTypes()
			fields.Columns.Add("Field").ReadOnly = True
			fields.Columns.Add("FieldType")
			grdFields.DataSource = fields
			cmbReports.Items.AddRange(ReportLabels().ToArray())
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
	' Lists the chosen report's fields with their saved types.
	Private Sub cmbReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReports.SelectedIndexChanged
		fields.Rows.Clear()
		For Each record As SelSt In ReportFields(cmbReports.Text)
			fields.Rows.Add(Trim(record.selLabel), SavedFieldType(types, cmbReports.Text, Trim(record.selLabel)))
		Next
	End Sub
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Try
			grdFields.EndEdit()
			For Each field As DataRow In fields.Rows
				' Create_DataSet prefixes the chosen name with "System." to find the type, so only
				' names that resolve there are accepted; for example, Decimal becomes
				' System.Decimal.
				If Array.IndexOf(New String() {"String", "Decimal", "DateTime", "Int32"}, field("FieldType")) < 0 Then
					MsgBox("The type of " & field("Field") & " must be String, Decimal, DateTime or Int32")
					Exit Sub
				End If
			Next
			' Apostrophes are doubled so that a label such as A'B stays a valid literal in the
			' filter expression.
			For Each old_type As DataRow In types.Tables(0).Select("Report = '" & Replace(cmbReports.Text, "'", "''") & "'")
				old_type.Delete()
			Next
			For Each field As DataRow In fields.Rows
				' Values are added in column order Report, Field, FieldType, which is the order of
				' the table's columns.
				types.Tables(0).Rows.Add(cmbReports.Text, field("Field"), field("FieldType"))
			Next
			' Writing the schema keeps the column definitions with the data, so a table with no
			' rows still reads back with its columns.
			types.WriteXml(FieldsTypesPath(), XmlWriteMode.WriteSchema)
			MsgBox("The fields types have been saved")
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
End Class
