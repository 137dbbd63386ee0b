Partial Class frmAppendTable
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents cmbReports As System.Windows.Forms.ComboBox
	Friend WithEvents lblTable As System.Windows.Forms.Label
	Friend WithEvents txtTable As System.Windows.Forms.TextBox
	Friend WithEvents grdFields As System.Windows.Forms.DataGridView
	Friend WithEvents cmdCreate As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmbReports = New System.Windows.Forms.ComboBox
		Me.lblTable = New System.Windows.Forms.Label
		Me.txtTable = New System.Windows.Forms.TextBox
		Me.grdFields = New System.Windows.Forms.DataGridView
		Me.cmdCreate = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'cmbReports
		'
		Me.cmbReports.Location = New System.Drawing.Point(8, 8)
		Me.cmbReports.Size = New System.Drawing.Size(404, 21)
		Me.cmbReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbReports.Name = "cmbReports"
		'
		'lblTable
		'
		Me.lblTable.Location = New System.Drawing.Point(8, 40)
		Me.lblTable.Size = New System.Drawing.Size(80, 20)
		Me.lblTable.Text = "Table name:"
		Me.lblTable.Name = "lblTable"
		'
		'txtTable
		'
		Me.txtTable.Location = New System.Drawing.Point(96, 38)
		Me.txtTable.Size = New System.Drawing.Size(316, 20)
		Me.txtTable.Name = "txtTable"
		'
		'grdFields
		'
		Me.grdFields.Location = New System.Drawing.Point(8, 68)
		Me.grdFields.Size = New System.Drawing.Size(404, 248)
		Me.grdFields.AllowUserToAddRows = False
		Me.grdFields.Name = "grdFields"
		'
		'cmdCreate
		'
		Me.cmdCreate.Location = New System.Drawing.Point(332, 326)
		Me.cmdCreate.Size = New System.Drawing.Size(80, 24)
		Me.cmdCreate.Text = "Create"
		Me.cmdCreate.Name = "cmdCreate"
		'
		'frmAppendTable
		'
		Me.ClientSize = New System.Drawing.Size(420, 360)
		Me.Controls.Add(Me.cmbReports)
		Me.Controls.Add(Me.lblTable)
		Me.Controls.Add(Me.txtTable)
		Me.Controls.Add(Me.grdFields)
		Me.Controls.Add(Me.cmdCreate)
		Me.Name = "frmAppendTable"
		Me.Text = "Create Append Table"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
