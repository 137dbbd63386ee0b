Partial Class frmBatch
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents cmbReports As System.Windows.Forms.ComboBox
	Friend WithEvents txtFolder As System.Windows.Forms.TextBox
	Friend WithEvents cmdBrowse As System.Windows.Forms.Button
	Friend WithEvents lblResult As System.Windows.Forms.Label
	Friend WithEvents cmdGenerate As System.Windows.Forms.Button
	Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.cmbReports = New System.Windows.Forms.ComboBox
		Me.txtFolder = New System.Windows.Forms.TextBox
		Me.cmdBrowse = New System.Windows.Forms.Button
		Me.lblResult = New System.Windows.Forms.Label
		Me.cmdGenerate = New System.Windows.Forms.Button
		Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog
		Me.SuspendLayout()
		'
		'cmbReports
		'
		Me.cmbReports.Location = New System.Drawing.Point(8, 8)
		Me.cmbReports.Size = New System.Drawing.Size(404, 21)
		Me.cmbReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbReports.Name = "cmbReports"
		'
		'txtFolder
		'
		Me.txtFolder.Location = New System.Drawing.Point(8, 40)
		Me.txtFolder.Size = New System.Drawing.Size(316, 20)
		Me.txtFolder.Name = "txtFolder"
		'
		'cmdBrowse
		'
		Me.cmdBrowse.Location = New System.Drawing.Point(332, 38)
		Me.cmdBrowse.Size = New System.Drawing.Size(80, 24)
		Me.cmdBrowse.Text = "Browse..."
		Me.cmdBrowse.Name = "cmdBrowse"
		'
		'lblResult
		'
		Me.lblResult.Location = New System.Drawing.Point(8, 72)
		Me.lblResult.Size = New System.Drawing.Size(316, 20)
		Me.lblResult.Name = "lblResult"
		'
		'cmdGenerate
		'
		Me.cmdGenerate.Location = New System.Drawing.Point(332, 98)
		Me.cmdGenerate.Size = New System.Drawing.Size(80, 24)
		Me.cmdGenerate.Text = "Generate"
		Me.cmdGenerate.Name = "cmdGenerate"
		'
		'frmBatch
		'
		Me.ClientSize = New System.Drawing.Size(420, 130)
		Me.Controls.Add(Me.cmbReports)
		Me.Controls.Add(Me.txtFolder)
		Me.Controls.Add(Me.cmdBrowse)
		Me.Controls.Add(Me.lblResult)
		Me.Controls.Add(Me.cmdGenerate)
		Me.Name = "frmBatch"
		Me.Text = "Generate Batch"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
