Option Strict Off
Option Explicit On
Imports System.Reflection
Imports System.Windows.Forms
Friend Class frmMain
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	' Mono merges a maximized child's menu into this window's menu bar once, when the child's window
	' is made and before its Load gives it a menu; merge it again once the child is active.
	Private Sub frmMain_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
		If ActiveMdiChild Is Nothing Then Exit Sub
		Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
		Dim child_manager As Object = GetType(Form).GetField("window_manager", flags).GetValue(ActiveMdiChild)
		Dim merged_menu As FieldInfo = child_manager.GetType().GetField("maximized_menu", flags)
		If merged_menu Is Nothing Then Exit Sub
		merged_menu.SetValue(child_manager, Nothing)
		Me.Menu = Nothing
		Me.Menu = MainMenu1
	End Sub
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmMain
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmMain
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmMain
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmMain)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
End Class
