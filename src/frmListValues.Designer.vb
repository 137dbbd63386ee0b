Partial Class frmListValues
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents grdValues As System.Windows.Forms.DataGridView
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.grdValues = New System.Windows.Forms.DataGridView
		Me.cmdSave = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'grdValues
		'
		Me.grdValues.Location = New System.Drawing.Point(8, 8)
		Me.grdValues.Size = New System.Drawing.Size(404, 248)
		Me.grdValues.Name = "grdValues"
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(332, 264)
		Me.cmdSave.Size = New System.Drawing.Size(80, 24)
		Me.cmdSave.Text = "Save"
		Me.cmdSave.Name = "cmdSave"
		'
		'frmListValues
		'
		Me.ClientSize = New System.Drawing.Size(420, 300)
		Me.Controls.Add(Me.grdValues)
		Me.Controls.Add(Me.cmdSave)
		Me.Name = "frmListValues"
		Me.Text = "List of Values"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
