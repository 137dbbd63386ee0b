Partial Class frmCleanFiles
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lblClean As System.Windows.Forms.Label
	Friend WithEvents cmdClean As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblClean = New System.Windows.Forms.Label
		Me.cmdClean = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblClean
		'
		Me.lblClean.Location = New System.Drawing.Point(8, 12)
		Me.lblClean.Size = New System.Drawing.Size(404, 20)
		Me.lblClean.Text = "Delete the files in the InputFiles and XMLOutput folders."
		Me.lblClean.Name = "lblClean"
		'
		'cmdClean
		'
		Me.cmdClean.Location = New System.Drawing.Point(332, 42)
		Me.cmdClean.Size = New System.Drawing.Size(80, 24)
		Me.cmdClean.Text = "Clean"
		Me.cmdClean.Name = "cmdClean"
		'
		'frmCleanFiles
		'
		Me.ClientSize = New System.Drawing.Size(420, 76)
		Me.Controls.Add(Me.lblClean)
		Me.Controls.Add(Me.cmdClean)
		Me.Name = "frmCleanFiles"
		Me.Text = "Clean FS Folders"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
