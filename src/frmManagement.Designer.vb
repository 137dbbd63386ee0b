Partial Class frmManagement
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents lstReports As System.Windows.Forms.ListBox
	Friend WithEvents cmdDelete As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lstReports = New System.Windows.Forms.ListBox
		Me.cmdDelete = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'lstReports
		'
		Me.lstReports.Location = New System.Drawing.Point(8, 8)
		Me.lstReports.Size = New System.Drawing.Size(404, 248)
		Me.lstReports.Name = "lstReports"
		'
		'cmdDelete
		'
		Me.cmdDelete.Location = New System.Drawing.Point(332, 264)
		Me.cmdDelete.Size = New System.Drawing.Size(80, 24)
		Me.cmdDelete.Text = "Delete"
		Me.cmdDelete.Name = "cmdDelete"
		'
		'frmManagement
		'
		Me.ClientSize = New System.Drawing.Size(420, 300)
		Me.Controls.Add(Me.lstReports)
		Me.Controls.Add(Me.cmdDelete)
		Me.Name = "frmManagement"
		Me.Text = "Reports Settings List"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
