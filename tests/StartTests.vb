' Start-up checks: the start form opens inside the MDI main window with the open button enabled
' and a 16-character stored value. A stored value of any other length disables the button and
' shows the expiry text.
Option Strict Off
Imports System.IO

Public Class StartTests
	<Fact>
	Sub Start_ShowsFrmStartInsideFrmMain_InTrial()
		Dim start As frmStart = FreshStart()
		Assert.Same(frmMain.DefInstance, start.MdiParent)
		Assert.True(frmMain.DefInstance.IsMdiContainer)
		Assert.True(start.cmdOpenFile.Enabled)
		Assert.Equal(16, GetSetting("VB_Winset", "Setup", "Value3", "").Length)
		Assert.NotNull(MenuItemOf(start.Menu, "Tools"))
		Assert.True(Directory.Exists(RootDirectory & "\XMLOutput"))
	End Sub

	<Fact>
	Sub Start_WithStoredValueOfWrongLength_IsExpired()
		FreshStart()
		CloseAll()
		' The value is stored after CloseAll and before the form is fetched, so the form sees five
		' characters.
		SaveSetting("VB_Winset", "Setup", "Value3", "12345")
		Dim start As frmStart = frmStart.DefInstance
		Assert.False(start.cmdOpenFile.Enabled)
		Assert.Equal("TRIAL VERSION EXPIRED. PLEASE REGISTER FSI", start.lblComment.Text)
	End Sub
End Class
