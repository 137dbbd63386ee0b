' Edits the ODBC connection string that OpenDatabase reads from the stored user settings. Load
' shows the saved value. Test opens a connection from the text box without saving it. Save stores
' the text as it stands, whether it was tested or not.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc
' The ODBC connection string of the append tables.
Friend Class frmDbConnection
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub frmDbConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		txtConnection.Text = GetSetting("Dorvitia Stream", "Startup", "DbConnection", "")
	End Sub
	Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
		Try
			' Opening is the whole test; the Using block closes the connection at once, and any
			' failure's message goes to the label.
			Using connection As New OdbcConnection(txtConnection.Text)
				connection.Open()
			End Using
			lblResult.Text = "Connection succeeded"
		Catch ex As Exception
			lblResult.Text = "Connection failed: " & ex.Message
		End Try
	End Sub
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		SaveSetting("Dorvitia Stream", "Startup", "DbConnection", txtConnection.Text)
		lblResult.Text = "The connection has been saved"
	End Sub
End Class
