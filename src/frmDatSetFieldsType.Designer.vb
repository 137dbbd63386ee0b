Partial Class frmDatSetFieldsType
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents cmbReports As System.Windows.Forms.ComboBox
	Friend WithEvents grdFields As System.Windows.Forms.DataGridView
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmbReports = New System.Windows.Forms.ComboBox
		Me.grdFields = New System.Windows.Forms.DataGridView
		Me.cmdSave = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'cmbReports
		'
		Me.cmbReports.Location = New System.Drawing.Point(8, 8)
		Me.cmbReports.Size = New System.Drawing.Size(404, 21)
		Me.cmbReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbReports.Name = "cmbReports"
		'
		'grdFields
		'
		Me.grdFields.Location = New System.Drawing.Point(8, 40)
		Me.grdFields.Size = New System.Drawing.Size(404, 248)
		Me.grdFields.AllowUserToAddRows = False
		Me.grdFields.Name = "grdFields"
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(332, 296)
		Me.cmdSave.Size = New System.Drawing.Size(80, 24)
		Me.cmdSave.Text = "Save"
		Me.cmdSave.Name = "cmdSave"
		'
		'frmDatSetFieldsType
		'
		Me.ClientSize = New System.Drawing.Size(420, 330)
		Me.Controls.Add(Me.cmbReports)
		Me.Controls.Add(Me.grdFields)
		Me.Controls.Add(Me.cmdSave)
		Me.Name = "frmDatSetFieldsType"
		Me.Text = "Change Dataset Fields Types"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
