' These tests fill in the registration window and check the message label, the registry and the
' registration file. The checks run in order: a blank name first, then a key containing a
' non-digit, then an all-digit key that is still refused.
Option Strict Off
Imports System.IO

Public Class RegisterTests
	<Fact>
	Sub Register_RefusesBlankNameAndWrongKeys()
		Dim register As form1 = OpenRegister()
		' A name of only spaces counts as blank.
		register.txtUser.Text = " "
		register.cmdRegister.PerformClick()
		Assert.Equal("Name field can not be blank", register.lblComment.Text)

		register.txtUser.Text = "Ann Lee"
		register.txtOrg.Text = "Lee Freight"
		' A key part with a letter is refused before the registration itself is checked.
		register.txtCode1.Text = "12a4"
		register.cmdRegister.PerformClick()
		Assert.Equal("Product Key is not valid", register.lblComment.Text)

		For Each box As TextBox In New TextBox() {register.txtCode1, register.txtCode2, register.txtCode3, register.txtCode4}
			box.Text = "1111"
		Next
		register.txtCode5.Text = "111111"
		register.cmdRegister.PerformClick()
		Assert.Equal("Product Registration is not valid.", register.lblComment.Text)
		' A refused key still leaves a 16-character Value3 under VB_Winset, but no user is saved.
		Assert.Equal(16, GetSetting("VB_Winset", "Setup", "Value3", "").Length)
		Assert.Equal("", GetSetting("Dorvitia Stream", "Startup", "User", ""))
	End Sub

	<Fact>
	Sub CreateRegistrationFile_WritesProductIdAndContact()
		Dim register As form1 = OpenRegister()
		register.txtUser.Text = "Ann Lee"
		register.txtOrg.Text = "Lee Freight"
		register.txtCity.Text = "Springvale"
		register.txtEmail.Text = "ann@lee.example"
		register.cmdRegFile.PerformClick()
		Dim written As String = File.ReadAllText(RootDirectory & "\SetFiles\Register_FS_Integration.txt")
		' The product ID is all digits, 13 or 14 of them.
		Assert.Matches("^[0-9]{13,14}$", register.txtProdID.Text)
		' Labels are padded with spaces so the values line up in one column.
		Assert.Contains("Product ID:      " & register.txtProdID.Text, written)
		Assert.Contains("Company:         Lee Freight", written)
		Assert.Contains("City:            Springvale", written)
		Assert.Contains("Email:           ann@lee.example", written)
		Assert.Equal("Lee Freight", GetSetting("Dorvitia Stream", "Startup", "Organization", ""))
	End Sub
End Class
