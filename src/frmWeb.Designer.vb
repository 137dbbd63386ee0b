Partial Class frmWeb
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lblResult As System.Windows.Forms.Label
	Friend WithEvents cmdCreate As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblResult = New System.Windows.Forms.Label
		Me.cmdCreate = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblResult
		'
		Me.lblResult.Location = New System.Drawing.Point(8, 12)
		Me.lblResult.Size = New System.Drawing.Size(404, 20)
		Me.lblResult.Text = "Writes index.html, a page linking every file in XMLOutput."
		Me.lblResult.Name = "lblResult"
		'
		'cmdCreate
		'
		Me.cmdCreate.Location = New System.Drawing.Point(332, 42)
		Me.cmdCreate.Size = New System.Drawing.Size(80, 24)
		Me.cmdCreate.Text = "Create"
		Me.cmdCreate.Name = "cmdCreate"
		'
		'frmWeb
		'
		Me.ClientSize = New System.Drawing.Size(420, 76)
		Me.Controls.Add(Me.lblResult)
		Me.Controls.Add(Me.cmdCreate)
		Me.Name = "frmWeb"
		Me.Text = "Create HTML Interface"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
