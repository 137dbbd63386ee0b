Partial Class frmWait
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lblWait As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblWait = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'lblWait
		'
		Me.lblWait.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWait.ForeColor = System.Drawing.Color.Navy
		Me.lblWait.Location = New System.Drawing.Point(16, 16)
		Me.lblWait.Name = "lblWait"
		Me.lblWait.Size = New System.Drawing.Size(200, 24)
		Me.lblWait.Text = "Please wait ..."
		Me.lblWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'frmWait
		'
		Me.ClientSize = New System.Drawing.Size(232, 56)
		Me.ControlBox = False
		Me.Controls.Add(Me.lblWait)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmWait"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "ZenneNor"
		Me.TopMost = True
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
