Partial Class frmBrowser
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents txtOutput As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.txtOutput = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'txtOutput
		'
		Me.txtOutput.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtOutput.Font = New System.Drawing.Font("Courier New", 9.0!)
		Me.txtOutput.Multiline = True
		Me.txtOutput.Name = "txtOutput"
		Me.txtOutput.ReadOnly = True
		Me.txtOutput.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me.txtOutput.WordWrap = False
		'
		'frmBrowser
		'
		Me.ClientSize = New System.Drawing.Size(760, 520)
		Me.Controls.Add(Me.txtOutput)
		Me.Name = "frmBrowser"
		Me.Text = "ZenneNor"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
