Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
		'
		'frmMain
		'
		Me.ClientSize = New System.Drawing.Size(1024, 768)
		Me.IsMdiContainer = True
		Me.Menu = Me.MainMenu1
		Me.Name = "frmMain"
		Me.Text = "ZenneNor"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
	End Sub
#End Region
End Class
