Partial Class frmImport
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents txtFile As System.Windows.Forms.TextBox
	Friend WithEvents cmdBrowse As System.Windows.Forms.Button
	Friend WithEvents cmdImport As System.Windows.Forms.Button
	Friend WithEvents dlgImport As System.Windows.Forms.OpenFileDialog
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.txtFile = New System.Windows.Forms.TextBox
		Me.cmdBrowse = New System.Windows.Forms.Button
		Me.cmdImport = New System.Windows.Forms.Button
		Me.dlgImport = New System.Windows.Forms.OpenFileDialog
		Me.SuspendLayout()
		'
		'txtFile
		'
		Me.txtFile.Location = New System.Drawing.Point(8, 10)
		Me.txtFile.Size = New System.Drawing.Size(316, 20)
		Me.txtFile.Name = "txtFile"
		'
		'cmdBrowse
		'
		Me.cmdBrowse.Location = New System.Drawing.Point(332, 8)
		Me.cmdBrowse.Size = New System.Drawing.Size(80, 24)
		Me.cmdBrowse.Text = "Browse..."
		Me.cmdBrowse.Name = "cmdBrowse"
		'
		'cmdImport
		'
		Me.cmdImport.Location = New System.Drawing.Point(332, 42)
		Me.cmdImport.Size = New System.Drawing.Size(80, 24)
		Me.cmdImport.Text = "Import"
		Me.cmdImport.Name = "cmdImport"
		'
		'dlgImport
		'
		Me.dlgImport.Filter = "Settings files (*.fss)|*.fss|All files (*.*)|*.*"
		'
		'frmImport
		'
		Me.ClientSize = New System.Drawing.Size(420, 76)
		Me.Controls.Add(Me.txtFile)
		Me.Controls.Add(Me.cmdBrowse)
		Me.Controls.Add(Me.cmdImport)
		Me.Name = "frmImport"
		Me.Text = "Import Settings"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
