Partial Class form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCustPanel As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblStreet1 As System.Windows.Forms.Label
    Friend WithEvents lblStreet2 As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblIntegration As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblProductID As System.Windows.Forms.Label
    Friend WithEvents txtProdID As System.Windows.Forms.TextBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOrg As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents txtCode5 As System.Windows.Forms.TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents txtCode4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCode3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents lblProdKey As System.Windows.Forms.Label
    Friend WithEvents lblPost As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents lblRegFile As System.Windows.Forms.Label
    Friend WithEvents lblRegFilePath As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents lblStatusTxt As System.Windows.Forms.Label
    Friend WithEvents cmdRegFile As System.Windows.Forms.Button
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(form1))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtPostCode = New System.Windows.Forms.TextBox
        Me.lblPost = New System.Windows.Forms.Label
        Me.txtOrg = New System.Windows.Forms.TextBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtAddr2 = New System.Windows.Forms.TextBox
        Me.txtAddr1 = New System.Windows.Forms.TextBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblStreet2 = New System.Windows.Forms.Label
        Me.lblStreet1 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblCustPanel = New System.Windows.Forms.Label
        Me.lblIntegration = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdRegFile = New System.Windows.Forms.Button
        Me.lblStatusTxt = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.txtCode5 = New System.Windows.Forms.TextBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.lblComment = New System.Windows.Forms.Label
        Me.txtCode4 = New System.Windows.Forms.TextBox
        Me.txtCode3 = New System.Windows.Forms.TextBox
        Me.txtCode2 = New System.Windows.Forms.TextBox
        Me.txtCode1 = New System.Windows.Forms.TextBox
        Me.lblProdKey = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.txtProdID = New System.Windows.Forms.TextBox
        Me.lblProductID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblRegFile = New System.Windows.Forms.Label
        Me.lblRegFilePath = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem9, Me.MenuItem8})
        Me.MenuItem1.Text = "File"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Options"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "View Log File"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem7, Me.MenuItem11, Me.MenuItem12})
        Me.MenuItem2.Text = "Tools"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Generate Batch"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "Create HTML Interface"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "Database Connection"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "Change Fields Types - Create Append Table"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6})
        Me.MenuItem3.Text = "Help"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "Help"
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = ""
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtEmail)
        Me.Panel1.Controls.Add(Me.lblEmail)
        Me.Panel1.Controls.Add(Me.txtPostCode)
        Me.Panel1.Controls.Add(Me.lblPost)
        Me.Panel1.Controls.Add(Me.txtOrg)
        Me.Panel1.Controls.Add(Me.txtUser)
        Me.Panel1.Controls.Add(Me.txtFax)
        Me.Panel1.Controls.Add(Me.txtPhone)
        Me.Panel1.Controls.Add(Me.txtCountry)
        Me.Panel1.Controls.Add(Me.txtState)
        Me.Panel1.Controls.Add(Me.txtCity)
        Me.Panel1.Controls.Add(Me.txtAddr2)
        Me.Panel1.Controls.Add(Me.txtAddr1)
        Me.Panel1.Controls.Add(Me.lblCountry)
        Me.Panel1.Controls.Add(Me.lblFax)
        Me.Panel1.Controls.Add(Me.lblPhone)
        Me.Panel1.Controls.Add(Me.lblState)
        Me.Panel1.Controls.Add(Me.lblCity)
        Me.Panel1.Controls.Add(Me.lblStreet2)
        Me.Panel1.Controls.Add(Me.lblStreet1)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.lblCustPanel)
        Me.Panel1.Location = New System.Drawing.Point(40, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 376)
        Me.Panel1.TabIndex = 32
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(136, 280)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(208, 22)
        Me.txtEmail.TabIndex = 11
        Me.txtEmail.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.Navy
        Me.lblEmail.Location = New System.Drawing.Point(8, 280)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(120, 24)
        Me.lblEmail.TabIndex = 57
        Me.lblEmail.Text = "E-mail"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostCode
        '
        Me.txtPostCode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostCode.Location = New System.Drawing.Point(136, 184)
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(208, 22)
        Me.txtPostCode.TabIndex = 7
        Me.txtPostCode.Text = ""
        '
        'lblPost
        '
        Me.lblPost.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPost.ForeColor = System.Drawing.Color.Navy
        Me.lblPost.Location = New System.Drawing.Point(8, 184)
        Me.lblPost.Name = "lblPost"
        Me.lblPost.Size = New System.Drawing.Size(120, 24)
        Me.lblPost.TabIndex = 46
        Me.lblPost.Text = "Post Code:"
        Me.lblPost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrg
        '
        Me.txtOrg.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrg.Location = New System.Drawing.Point(136, 64)
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.Size = New System.Drawing.Size(208, 22)
        Me.txtOrg.TabIndex = 2
        Me.txtOrg.Text = ""
        '
        'txtUser
        '
        Me.txtUser.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUser.Location = New System.Drawing.Point(136, 40)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(208, 22)
        Me.txtUser.TabIndex = 1
        Me.txtUser.Text = ""
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(136, 256)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(208, 22)
        Me.txtFax.TabIndex = 10
        Me.txtFax.Text = ""
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(136, 232)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(208, 22)
        Me.txtPhone.TabIndex = 9
        Me.txtPhone.Text = ""
        '
        'txtCountry
        '
        Me.txtCountry.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(136, 208)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(208, 22)
        Me.txtCountry.TabIndex = 8
        Me.txtCountry.Text = ""
        '
        'txtState
        '
        Me.txtState.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(136, 160)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(208, 22)
        Me.txtState.TabIndex = 6
        Me.txtState.Text = ""
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(136, 136)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(208, 22)
        Me.txtCity.TabIndex = 5
        Me.txtCity.Text = ""
        '
        'txtAddr2
        '
        Me.txtAddr2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr2.Location = New System.Drawing.Point(136, 112)
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(208, 22)
        Me.txtAddr2.TabIndex = 4
        Me.txtAddr2.Text = ""
        '
        'txtAddr1
        '
        Me.txtAddr1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr1.Location = New System.Drawing.Point(136, 88)
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(208, 22)
        Me.txtAddr1.TabIndex = 3
        Me.txtAddr1.Text = ""
        '
        'lblCountry
        '
        Me.lblCountry.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.ForeColor = System.Drawing.Color.Navy
        Me.lblCountry.Location = New System.Drawing.Point(8, 208)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(120, 24)
        Me.lblCountry.TabIndex = 45
        Me.lblCountry.Text = "Country:"
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFax
        '
        Me.lblFax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.ForeColor = System.Drawing.Color.Navy
        Me.lblFax.Location = New System.Drawing.Point(8, 256)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(120, 24)
        Me.lblFax.TabIndex = 44
        Me.lblFax.Text = "Fax:"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.ForeColor = System.Drawing.Color.Navy
        Me.lblPhone.Location = New System.Drawing.Point(8, 232)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(120, 24)
        Me.lblPhone.TabIndex = 43
        Me.lblPhone.Text = "Phone:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblState
        '
        Me.lblState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.Navy
        Me.lblState.Location = New System.Drawing.Point(8, 160)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(120, 24)
        Me.lblState.TabIndex = 42
        Me.lblState.Text = "State:"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCity
        '
        Me.lblCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Navy
        Me.lblCity.Location = New System.Drawing.Point(8, 136)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(120, 24)
        Me.lblCity.TabIndex = 41
        Me.lblCity.Text = "City:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStreet2
        '
        Me.lblStreet2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStreet2.ForeColor = System.Drawing.Color.Navy
        Me.lblStreet2.Location = New System.Drawing.Point(8, 112)
        Me.lblStreet2.Name = "lblStreet2"
        Me.lblStreet2.Size = New System.Drawing.Size(120, 24)
        Me.lblStreet2.TabIndex = 40
        Me.lblStreet2.Text = "Street Address 2:"
        Me.lblStreet2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStreet1
        '
        Me.lblStreet1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStreet1.ForeColor = System.Drawing.Color.Navy
        Me.lblStreet1.Location = New System.Drawing.Point(8, 88)
        Me.lblStreet1.Name = "lblStreet1"
        Me.lblStreet1.Size = New System.Drawing.Size(120, 24)
        Me.lblStreet1.TabIndex = 39
        Me.lblStreet1.Text = "Street Address 1:"
        Me.lblStreet1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(8, 64)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(120, 24)
        Me.lblCompany.TabIndex = 38
        Me.lblCompany.Text = "Company:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Navy
        Me.lblName.Location = New System.Drawing.Point(8, 40)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(120, 24)
        Me.lblName.TabIndex = 37
        Me.lblName.Text = "Name:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustPanel
        '
        Me.lblCustPanel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustPanel.ForeColor = System.Drawing.Color.Navy
        Me.lblCustPanel.Location = New System.Drawing.Point(8, 8)
        Me.lblCustPanel.Name = "lblCustPanel"
        Me.lblCustPanel.Size = New System.Drawing.Size(184, 24)
        Me.lblCustPanel.TabIndex = 36
        Me.lblCustPanel.Text = "Customer Information:"
        '
        'lblIntegration
        '
        Me.lblIntegration.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntegration.ForeColor = System.Drawing.Color.Navy
        Me.lblIntegration.Location = New System.Drawing.Point(336, 16)
        Me.lblIntegration.Name = "lblIntegration"
        Me.lblIntegration.Size = New System.Drawing.Size(336, 32)
        Me.lblIntegration.TabIndex = 34
        Me.lblIntegration.Text = "ZenneNor"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmdRegFile)
        Me.Panel2.Controls.Add(Me.lblStatusTxt)
        Me.Panel2.Controls.Add(Me.txtStatus)
        Me.Panel2.Controls.Add(Me.lblStatus)
        Me.Panel2.Controls.Add(Me.txtCode5)
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Controls.Add(Me.cmdRegister)
        Me.Panel2.Controls.Add(Me.lblComment)
        Me.Panel2.Controls.Add(Me.txtCode4)
        Me.Panel2.Controls.Add(Me.txtCode3)
        Me.Panel2.Controls.Add(Me.txtCode2)
        Me.Panel2.Controls.Add(Me.txtCode1)
        Me.Panel2.Controls.Add(Me.lblProdKey)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.lblVersion)
        Me.Panel2.Controls.Add(Me.txtProdID)
        Me.Panel2.Controls.Add(Me.lblProductID)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(432, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(360, 376)
        Me.Panel2.TabIndex = 35
        '
        'cmdRegFile
        '
        Me.cmdRegFile.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdRegFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegFile.ForeColor = System.Drawing.Color.Navy
        Me.cmdRegFile.Location = New System.Drawing.Point(144, 184)
        Me.cmdRegFile.Name = "cmdRegFile"
        Me.cmdRegFile.Size = New System.Drawing.Size(184, 24)
        Me.cmdRegFile.TabIndex = 60
        Me.cmdRegFile.Text = "Create Registration File"
        '
        'lblStatusTxt
        '
        Me.lblStatusTxt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusTxt.ForeColor = System.Drawing.Color.Red
        Me.lblStatusTxt.Location = New System.Drawing.Point(8, 136)
        Me.lblStatusTxt.Name = "lblStatusTxt"
        Me.lblStatusTxt.Size = New System.Drawing.Size(344, 40)
        Me.lblStatusTxt.TabIndex = 59
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.Color.White
        Me.txtStatus.Enabled = False
        Me.txtStatus.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(104, 104)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(184, 22)
        Me.txtStatus.TabIndex = 58
        Me.txtStatus.Text = ""
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Location = New System.Drawing.Point(0, 104)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(96, 24)
        Me.lblStatus.TabIndex = 57
        Me.lblStatus.Text = "Status:"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCode5
        '
        Me.txtCode5.Location = New System.Drawing.Point(248, 248)
        Me.txtCode5.Name = "txtCode5"
        Me.txtCode5.Size = New System.Drawing.Size(56, 20)
        Me.txtCode5.TabIndex = 56
        Me.txtCode5.Text = ""
        Me.txtCode5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.Color.Navy
        Me.cmdCancel.Location = New System.Drawing.Point(256, 336)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.TabIndex = 55
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdRegister
        '
        Me.cmdRegister.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdRegister.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegister.ForeColor = System.Drawing.Color.Navy
        Me.cmdRegister.Location = New System.Drawing.Point(152, 336)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(88, 24)
        Me.cmdRegister.TabIndex = 54
        Me.cmdRegister.Text = "Register"
        '
        'lblComment
        '
        Me.lblComment.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.ForeColor = System.Drawing.Color.Red
        Me.lblComment.Location = New System.Drawing.Point(24, 288)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(296, 40)
        Me.lblComment.TabIndex = 53
        '
        'txtCode4
        '
        Me.txtCode4.Location = New System.Drawing.Point(192, 248)
        Me.txtCode4.Name = "txtCode4"
        Me.txtCode4.Size = New System.Drawing.Size(48, 20)
        Me.txtCode4.TabIndex = 52
        Me.txtCode4.Text = ""
        Me.txtCode4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCode3
        '
        Me.txtCode3.Location = New System.Drawing.Point(136, 248)
        Me.txtCode3.Name = "txtCode3"
        Me.txtCode3.Size = New System.Drawing.Size(48, 20)
        Me.txtCode3.TabIndex = 51
        Me.txtCode3.Text = ""
        Me.txtCode3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCode2
        '
        Me.txtCode2.Location = New System.Drawing.Point(80, 248)
        Me.txtCode2.Name = "txtCode2"
        Me.txtCode2.Size = New System.Drawing.Size(48, 20)
        Me.txtCode2.TabIndex = 50
        Me.txtCode2.Text = ""
        Me.txtCode2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCode1
        '
        Me.txtCode1.Location = New System.Drawing.Point(24, 248)
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.Size = New System.Drawing.Size(48, 20)
        Me.txtCode1.TabIndex = 49
        Me.txtCode1.Text = ""
        Me.txtCode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblProdKey
        '
        Me.lblProdKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdKey.ForeColor = System.Drawing.Color.Navy
        Me.lblProdKey.Location = New System.Drawing.Point(16, 216)
        Me.lblProdKey.Name = "lblProdKey"
        Me.lblProdKey.Size = New System.Drawing.Size(264, 24)
        Me.lblProdKey.TabIndex = 48
        Me.lblProdKey.Text = "Type your 22 - digit  Product Key: "
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(104, 72)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(184, 26)
        Me.TextBox1.TabIndex = 47
        Me.TextBox1.Text = "10.B02"
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Navy
        Me.lblVersion.Location = New System.Drawing.Point(0, 72)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(96, 24)
        Me.lblVersion.TabIndex = 40
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProdID
        '
        Me.txtProdID.BackColor = System.Drawing.Color.White
        Me.txtProdID.Enabled = False
        Me.txtProdID.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdID.ForeColor = System.Drawing.Color.Navy
        Me.txtProdID.Location = New System.Drawing.Point(104, 40)
        Me.txtProdID.Name = "txtProdID"
        Me.txtProdID.Size = New System.Drawing.Size(184, 26)
        Me.txtProdID.TabIndex = 39
        Me.txtProdID.Text = ""
        '
        'lblProductID
        '
        Me.lblProductID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductID.ForeColor = System.Drawing.Color.Navy
        Me.lblProductID.Location = New System.Drawing.Point(0, 48)
        Me.lblProductID.Name = "lblProductID"
        Me.lblProductID.Size = New System.Drawing.Size(96, 24)
        Me.lblProductID.TabIndex = 38
        Me.lblProductID.Text = "Product ID:"
        Me.lblProductID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 24)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Registration:"
        '
        'lblRegFile
        '
        Me.lblRegFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegFile.ForeColor = System.Drawing.Color.Red
        Me.lblRegFile.Location = New System.Drawing.Point(40, 496)
        Me.lblRegFile.Name = "lblRegFile"
        Me.lblRegFile.Size = New System.Drawing.Size(704, 24)
        Me.lblRegFile.TabIndex = 38
        Me.lblRegFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRegFilePath
        '
        Me.lblRegFilePath.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegFilePath.ForeColor = System.Drawing.Color.Red
        Me.lblRegFilePath.Location = New System.Drawing.Point(40, 528)
        Me.lblRegFilePath.Name = "lblRegFilePath"
        Me.lblRegFilePath.Size = New System.Drawing.Size(696, 24)
        Me.lblRegFilePath.TabIndex = 39
        Me.lblRegFilePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(248, 104)
        Me.PictureBox6.TabIndex = 40
        Me.PictureBox6.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel1.Location = New System.Drawing.Point(400, 48)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(152, 24)
        Me.LinkLabel1.TabIndex = 41
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.company.example"
        '
        'form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(896, 585)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.lblRegFilePath)
        Me.Controls.Add(Me.lblRegFile)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblIntegration)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZenneNor"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
