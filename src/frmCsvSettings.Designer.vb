Partial Class frmCsvSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lblIdent As System.Windows.Forms.Label
	Friend WithEvents txtIdent As System.Windows.Forms.TextBox
	Friend WithEvents lblDelimiter As System.Windows.Forms.Label
	Friend WithEvents txtDelimiter As System.Windows.Forms.TextBox
	Friend WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblIdent = New System.Windows.Forms.Label
		Me.txtIdent = New System.Windows.Forms.TextBox
		Me.lblDelimiter = New System.Windows.Forms.Label
		Me.txtDelimiter = New System.Windows.Forms.TextBox
		Me.lblName = New System.Windows.Forms.Label
		Me.txtName = New System.Windows.Forms.TextBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblIdent
		'
		Me.lblIdent.Location = New System.Drawing.Point(8, 12)
		Me.lblIdent.Name = "lblIdent"
		Me.lblIdent.Size = New System.Drawing.Size(160, 20)
		Me.lblIdent.Text = "Identifying text (6 to 20):"
		'
		'txtIdent
		'
		Me.txtIdent.Location = New System.Drawing.Point(176, 10)
		Me.txtIdent.Name = "txtIdent"
		Me.txtIdent.Size = New System.Drawing.Size(160, 20)
		'
		'lblDelimiter
		'
		Me.lblDelimiter.Location = New System.Drawing.Point(8, 40)
		Me.lblDelimiter.Name = "lblDelimiter"
		Me.lblDelimiter.Size = New System.Drawing.Size(160, 20)
		Me.lblDelimiter.Text = "Delimiter (T for tab):"
		'
		'txtDelimiter
		'
		Me.txtDelimiter.Location = New System.Drawing.Point(176, 38)
		Me.txtDelimiter.MaxLength = 1
		Me.txtDelimiter.Name = "txtDelimiter"
		Me.txtDelimiter.Size = New System.Drawing.Size(32, 20)
		'
		'lblName
		'
		Me.lblName.Location = New System.Drawing.Point(8, 68)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(160, 20)
		Me.lblName.Text = "Name:"
		'
		'txtName
		'
		Me.txtName.Location = New System.Drawing.Point(176, 66)
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(160, 20)
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(256, 96)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(80, 24)
		Me.cmdSave.Text = "Save"
		'
		'frmCsvSettings
		'
		Me.ClientSize = New System.Drawing.Size(348, 130)
		Me.Controls.Add(Me.lblIdent)
		Me.Controls.Add(Me.txtIdent)
		Me.Controls.Add(Me.lblDelimiter)
		Me.Controls.Add(Me.txtDelimiter)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.txtName)
		Me.Controls.Add(Me.cmdSave)
		Me.Name = "frmCsvSettings"
		Me.Text = "CSV and Delimited files Settings"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
