Partial Class frmAbout
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents lblVersion As System.Windows.Forms.Label
	Friend WithEvents cmdClose As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblName = New System.Windows.Forms.Label
		Me.lblVersion = New System.Windows.Forms.Label
		Me.cmdClose = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lblName
		'
		Me.lblName.Location = New System.Drawing.Point(8, 12)
		Me.lblName.Size = New System.Drawing.Size(284, 24)
		Me.lblName.Text = "ZenneNor"
		Me.lblName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
		Me.lblName.Name = "lblName"
		'
		'lblVersion
		'
		Me.lblVersion.Location = New System.Drawing.Point(8, 44)
		Me.lblVersion.Size = New System.Drawing.Size(284, 20)
		Me.lblVersion.Text = "Version 10.B02"
		Me.lblVersion.Name = "lblVersion"
		'
		'cmdClose
		'
		Me.cmdClose.Location = New System.Drawing.Point(212, 76)
		Me.cmdClose.Size = New System.Drawing.Size(80, 24)
		Me.cmdClose.Text = "Close"
		Me.cmdClose.Name = "cmdClose"
		'
		'frmAbout
		'
		Me.ClientSize = New System.Drawing.Size(300, 110)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.lblVersion)
		Me.Controls.Add(Me.cmdClose)
		Me.Name = "frmAbout"
		Me.Text = "About ZenneNor"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
