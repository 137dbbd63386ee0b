Partial Class frmDbTableFldTypes
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lblTable As System.Windows.Forms.Label
	Friend WithEvents txtTable As System.Windows.Forms.TextBox
	Friend WithEvents cmdLoad As System.Windows.Forms.Button
	Friend WithEvents grdColumns As System.Windows.Forms.DataGridView
	Friend WithEvents cmdChange As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblTable = New System.Windows.Forms.Label
		Me.txtTable = New System.Windows.Forms.TextBox
		Me.cmdLoad = New System.Windows.Forms.Button
		Me.grdColumns = New System.Windows.Forms.DataGridView
		Me.cmdChange = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblTable
		'
		Me.lblTable.Location = New System.Drawing.Point(8, 12)
		Me.lblTable.Size = New System.Drawing.Size(80, 20)
		Me.lblTable.Text = "Table name:"
		Me.lblTable.Name = "lblTable"
		'
		'txtTable
		'
		Me.txtTable.Location = New System.Drawing.Point(96, 10)
		Me.txtTable.Size = New System.Drawing.Size(228, 20)
		Me.txtTable.Name = "txtTable"
		'
		'cmdLoad
		'
		Me.cmdLoad.Location = New System.Drawing.Point(332, 8)
		Me.cmdLoad.Size = New System.Drawing.Size(80, 24)
		Me.cmdLoad.Text = "Load"
		Me.cmdLoad.Name = "cmdLoad"
		'
		'grdColumns
		'
		Me.grdColumns.Location = New System.Drawing.Point(8, 40)
		Me.grdColumns.Size = New System.Drawing.Size(404, 248)
		Me.grdColumns.AllowUserToAddRows = False
		Me.grdColumns.Name = "grdColumns"
		'
		'cmdChange
		'
		Me.cmdChange.Location = New System.Drawing.Point(332, 296)
		Me.cmdChange.Size = New System.Drawing.Size(80, 24)
		Me.cmdChange.Text = "Change"
		Me.cmdChange.Name = "cmdChange"
		'
		'frmDbTableFldTypes
		'
		Me.ClientSize = New System.Drawing.Size(420, 330)
		Me.Controls.Add(Me.lblTable)
		Me.Controls.Add(Me.txtTable)
		Me.Controls.Add(Me.cmdLoad)
		Me.Controls.Add(Me.grdColumns)
		Me.Controls.Add(Me.cmdChange)
		Me.Name = "frmDbTableFldTypes"
		Me.Text = "Change Table Fields Types - Append Table"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
