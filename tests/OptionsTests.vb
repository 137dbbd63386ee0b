' The options window is reached from the registration window's menu, and each test saves through
' its button while Answering closes the message boxes and collects their text. A save writes each
' separator to the registry under Dorvitia Stream and also writes a Parameters row into the
' FSI_Parameters XML file. A rejected decimal separator gives its own message, yet the save still
' goes on and keeps the stored value.
Option Strict Off
Imports System.Data

Public Class OptionsTests
	' File > Options in form1's own menu, as a user reaches it after Help > Register.
	Private Function OpenOptions() As frmRegional
		' MenuItem4 is the File > Options item of form1.
		OpenRegister().MenuItem4.PerformClick()
		Return OpenedForm(Of frmRegional)()
	End Function

	<Fact>
	Sub Options_SavesSeparatorsAndWritesParameters()
		Dim options As frmRegional = OpenOptions()
		options.txtDecimal.Text = ","
		options.txtDate.Text = "."
		options.txtCreateLog.Text = "yes"
		' The answers come in the order the boxes were shown.
		Dim said = Answering(Sub() options.btnSave.PerformClick())
		Assert.Equal({"The options have been saved"}, said.ToArray())
		Assert.Equal(",", GetSetting("Dorvitia Stream", "Startup", "DecimalSep", ""))
		Assert.Equal(".", GetSetting("Dorvitia Stream", "Startup", "DateSep", ""))
		Dim parameters As New DataSet
		parameters.ReadXml(FSI_Parameters)
		Dim row As DataRow = parameters.Tables("Parameters").Rows(0)
		Assert.Equal(",", row("Decimal_Separator"))
		Assert.Equal("yes", row("Activity_Log"))
	End Sub

	<Fact>
	Sub Options_RefusesWrongSeparator()
		Dim options As frmRegional = OpenOptions()
		options.txtDecimal.Text = ";"
		options.txtDate.Text = "/"
		Dim said = Answering(Sub() options.btnSave.PerformClick())
		Assert.Equal({"Decimal Separator value not accepted", "The options have been saved"}, said.ToArray())
		' After FreshStart the stored decimal separator is ".", and ";" leaves it unchanged.
		Assert.Equal(".", GetSetting("Dorvitia Stream", "Startup", "DecimalSep", ""))
	End Sub

	<Fact>
	Sub Options_WithNoDateSeparatorStored_SavesUnchanged()
		Dim register As form1 = OpenRegister()
		' The setting is deleted after the registration window opens but before the options window
		' reads it.
		DeleteSetting("Dorvitia Stream", "Startup", "DateSep")
		register.MenuItem4.PerformClick()
		Dim options As frmRegional = OpenedForm(Of frmRegional)()
		Dim said = Answering(Sub() options.btnSave.PerformClick())
		Assert.Equal({"The options have been saved"}, said.ToArray())
		' Saving with no edits stores "/" both in the registry and in Date_Separator.
		Assert.Equal("/", GetSetting("Dorvitia Stream", "Startup", "DateSep", ""))
		Dim parameters As New DataSet
		parameters.ReadXml(FSI_Parameters)
		Assert.Equal("/", parameters.Tables("Parameters").Rows(0)("Date_Separator"))
	End Sub
End Class
