Option Strict Off
Option Explicit On
Imports System.IO
' Shows the XML or HTML file that the browser flags name, as text.
Friend Class frmBrowser
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		ShowOutput()
	End Sub
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmBrowser
	Public Shared Property DefInstance() As frmBrowser
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_vb6FormDefInstance = New frmBrowser
			Else
				m_vb6FormDefInstance.ShowOutput()
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmBrowser)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	' The callers clear the flags once the form is shown, so they are read here.
	Private Sub ShowOutput()
		Dim shown As String = ""
		If XMLBrowser Or CSV_XMLBrowser Then shown = XMLFileOutput
		If HTMLBrowser Or CSV_HTMLBrowser Then shown = HTMLFileOutput
		If shown = "" Then Exit Sub
		Try
			Me.Text = shown
			txtOutput.Text = File.ReadAllText(shown)
			txtOutput.Select(0, 0)
		Catch ex As Exception
			txtOutput.Text = ex.Message
		End Try
	End Sub
End Class
