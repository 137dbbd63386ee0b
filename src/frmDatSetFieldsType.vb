Option Strict Off
Option Explicit On
Imports System.Data
Imports System.IO
' The type of each field of a report in the DataSet that Crystal Reports gets (see Create_DataSet).
Friend Class frmDatSetFieldsType
	Inherits System.Windows.Forms.Form
	Private types As New DataSet("FieldsTypes")
	Private fields As New DataTable("Fields")
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub frmDatSetFieldsType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			If File.Exists(FieldsTypesPath()) Then types.ReadXml(FieldsTypesPath())
			If types.Tables.Count = 0 Then types.Tables.Add("FieldType").Columns.AddRange(New DataColumn() {New DataColumn("Report"), New DataColumn("Field"), New DataColumn("FieldType")})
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
		For Each record As SelSt In ReportRecords(cmbReports.Text)
			If (record.SelType = "Header" Or record.SelType = "Detail" Or record.SelType = "Footer") Then
				Dim saved() As DataRow = types.Tables(0).Select("Report = '" & Replace(cmbReports.Text, "'", "''") & "' AND Field = '" & Replace(Trim(record.selLabel), "'", "''") & "'")
				fields.Rows.Add(Trim(record.selLabel), If(saved.Length > 0, saved(0)("FieldType"), "String"))
			End If
		Next
	End Sub
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		Try
			grdFields.EndEdit()
			For Each field As DataRow In fields.Rows
				If Array.IndexOf(New String() {"String", "Decimal", "DateTime", "Int32"}, field("FieldType")) < 0 Then
					MsgBox("The type of " & field("Field") & " must be String, Decimal, DateTime or Int32")
					Exit Sub
				End If
			Next
			For Each old_type As DataRow In types.Tables(0).Select("Report = '" & Replace(cmbReports.Text, "'", "''") & "'")
				old_type.Delete()
			Next
			For Each field As DataRow In fields.Rows
				types.Tables(0).Rows.Add(cmbReports.Text, field("Field"), field("FieldType"))
			Next
			types.WriteXml(FieldsTypesPath(), XmlWriteMode.WriteSchema)
			MsgBox("The fields types have been saved")
		Catch ex As Exception
			MessageBox.Show(ex.ToString)
		End Try
	End Sub
End Class
