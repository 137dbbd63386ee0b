Partial Class frmSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents rtbReport As System.Windows.Forms.RichTextBox
	Friend WithEvents lblType As System.Windows.Forms.Label
	Friend WithEvents cmbType As System.Windows.Forms.ComboBox
	Friend WithEvents lblLabel As System.Windows.Forms.Label
	Friend WithEvents txtLabel As System.Windows.Forms.TextBox
	Friend WithEvents lblListName As System.Windows.Forms.Label
	Friend WithEvents txtListName As System.Windows.Forms.TextBox
	Friend WithEvents cmdAdd As System.Windows.Forms.Button
	Friend WithEvents cmdRemove As System.Windows.Forms.Button
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents lstRecords As System.Windows.Forms.ListBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.rtbReport = New System.Windows.Forms.RichTextBox
		Me.lblType = New System.Windows.Forms.Label
		Me.cmbType = New System.Windows.Forms.ComboBox
		Me.lblLabel = New System.Windows.Forms.Label
		Me.txtLabel = New System.Windows.Forms.TextBox
		Me.lblListName = New System.Windows.Forms.Label
		Me.txtListName = New System.Windows.Forms.TextBox
		Me.cmdAdd = New System.Windows.Forms.Button
		Me.cmdRemove = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.lstRecords = New System.Windows.Forms.ListBox
		Me.SuspendLayout()
		'
		'rtbReport
		'
		Me.rtbReport.Font = New System.Drawing.Font("Courier New", 9.0!)
		Me.rtbReport.Location = New System.Drawing.Point(8, 8)
		Me.rtbReport.Name = "rtbReport"
		Me.rtbReport.ReadOnly = True
		Me.rtbReport.Size = New System.Drawing.Size(760, 360)
		Me.rtbReport.WordWrap = False
		'
		'lblType
		'
		Me.lblType.Location = New System.Drawing.Point(8, 380)
		Me.lblType.Name = "lblType"
		Me.lblType.Size = New System.Drawing.Size(80, 20)
		Me.lblType.Text = "Record type:"
		'
		'cmbType
		'
		Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbType.Items.AddRange(New Object() {"Title", "HeaderPivot", "Header", "DetailPivot", "Detail", "FooterPivot", "Footer"})
		Me.cmbType.Location = New System.Drawing.Point(96, 378)
		Me.cmbType.Name = "cmbType"
		Me.cmbType.Size = New System.Drawing.Size(120, 21)
		'
		'lblLabel
		'
		Me.lblLabel.Location = New System.Drawing.Point(232, 380)
		Me.lblLabel.Name = "lblLabel"
		Me.lblLabel.Size = New System.Drawing.Size(48, 20)
		Me.lblLabel.Text = "Label:"
		'
		'txtLabel
		'
		Me.txtLabel.Location = New System.Drawing.Point(280, 378)
		Me.txtLabel.Name = "txtLabel"
		Me.txtLabel.Size = New System.Drawing.Size(140, 20)
		'
		'lblListName
		'
		Me.lblListName.Location = New System.Drawing.Point(432, 380)
		Me.lblListName.Name = "lblListName"
		Me.lblListName.Size = New System.Drawing.Size(64, 20)
		Me.lblListName.Text = "List name:"
		'
		'txtListName
		'
		Me.txtListName.Location = New System.Drawing.Point(496, 378)
		Me.txtListName.Name = "txtListName"
		Me.txtListName.Size = New System.Drawing.Size(100, 20)
		'
		'cmdAdd
		'
		Me.cmdAdd.Location = New System.Drawing.Point(608, 376)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.Size = New System.Drawing.Size(72, 24)
		Me.cmdAdd.Text = "Add"
		'
		'cmdRemove
		'
		Me.cmdRemove.Location = New System.Drawing.Point(688, 376)
		Me.cmdRemove.Name = "cmdRemove"
		Me.cmdRemove.Size = New System.Drawing.Size(80, 24)
		Me.cmdRemove.Text = "Remove"
		'
		'lstRecords
		'
		Me.lstRecords.Font = New System.Drawing.Font("Courier New", 9.0!)
		Me.lstRecords.Location = New System.Drawing.Point(8, 408)
		Me.lstRecords.Name = "lstRecords"
		Me.lstRecords.Size = New System.Drawing.Size(760, 160)
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(688, 576)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(80, 24)
		Me.cmdSave.Text = "Save"
		'
		'frmSettings
		'
		Me.ClientSize = New System.Drawing.Size(776, 608)
		Me.Controls.Add(Me.rtbReport)
		Me.Controls.Add(Me.lblType)
		Me.Controls.Add(Me.cmbType)
		Me.Controls.Add(Me.lblLabel)
		Me.Controls.Add(Me.txtLabel)
		Me.Controls.Add(Me.lblListName)
		Me.Controls.Add(Me.txtListName)
		Me.Controls.Add(Me.cmdAdd)
		Me.Controls.Add(Me.cmdRemove)
		Me.Controls.Add(Me.lstRecords)
		Me.Controls.Add(Me.cmdSave)
		Me.Name = "frmSettings"
		Me.Text = "Settings"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
