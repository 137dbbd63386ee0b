Partial Class frmDbConnection
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lblConnection As System.Windows.Forms.Label
	Friend WithEvents txtConnection As System.Windows.Forms.TextBox
	Friend WithEvents lblResult As System.Windows.Forms.Label
	Friend WithEvents cmdTest As System.Windows.Forms.Button
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblConnection = New System.Windows.Forms.Label
		Me.txtConnection = New System.Windows.Forms.TextBox
		Me.lblResult = New System.Windows.Forms.Label
		Me.cmdTest = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblConnection
		'
		Me.lblConnection.Location = New System.Drawing.Point(8, 12)
		Me.lblConnection.Size = New System.Drawing.Size(110, 20)
		Me.lblConnection.Text = "Connection string:"
		Me.lblConnection.Name = "lblConnection"
		'
		'txtConnection
		'
		Me.txtConnection.Location = New System.Drawing.Point(120, 10)
		Me.txtConnection.Size = New System.Drawing.Size(392, 20)
		Me.txtConnection.Name = "txtConnection"
		'
		'lblResult
		'
		Me.lblResult.Location = New System.Drawing.Point(8, 40)
		Me.lblResult.Size = New System.Drawing.Size(504, 20)
		Me.lblResult.Name = "lblResult"
		'
		'cmdTest
		'
		Me.cmdTest.Location = New System.Drawing.Point(344, 68)
		Me.cmdTest.Size = New System.Drawing.Size(80, 24)
		Me.cmdTest.Text = "Test"
		Me.cmdTest.Name = "cmdTest"
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(432, 68)
		Me.cmdSave.Size = New System.Drawing.Size(80, 24)
		Me.cmdSave.Text = "Save"
		Me.cmdSave.Name = "cmdSave"
		'
		'frmDbConnection
		'
		Me.ClientSize = New System.Drawing.Size(520, 100)
		Me.Controls.Add(Me.lblConnection)
		Me.Controls.Add(Me.txtConnection)
		Me.Controls.Add(Me.lblResult)
		Me.Controls.Add(Me.cmdTest)
		Me.Controls.Add(Me.cmdSave)
		Me.Name = "frmDbConnection"
		Me.Text = "Database Connection"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
