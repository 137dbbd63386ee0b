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
	' Mono copies a maximized child's menu into this window's menu bar when the child's window is
	' made, before frmStart_Load fills it, and keeps that copy, Enabled states and all. Copy it
	' again whenever the child's menu has changed.
	Private merged_state As String
	Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		AddHandler Application.Idle, AddressOf MergeChildMenu
	End Sub
	Private Sub frmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
		RemoveHandler Application.Idle, AddressOf MergeChildMenu
	End Sub
	Private Sub MergeChildMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
		If ActiveMdiChild Is Nothing OrElse ActiveMdiChild.Menu Is Nothing Then Exit Sub
		Dim state As String = ActiveMdiChild.GetHashCode() & MenuState(ActiveMdiChild.Menu)
		If state = merged_state Then Exit Sub
		Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
		Dim child_manager As Object = GetType(Form).GetField("window_manager", flags).GetValue(ActiveMdiChild)
		Dim merged_menu As FieldInfo = child_manager.GetType().GetField("maximized_menu", flags)
		If merged_menu Is Nothing Then Exit Sub
		merged_state = state
		merged_menu.SetValue(child_manager, Nothing)
		Me.Menu = Nothing
		Me.Menu = MainMenu1
	End Sub
	Private Function MenuState(ByVal parent As Menu) As String
		MenuState = ""
		For Each item As MenuItem In parent.MenuItems
			MenuState = MenuState & item.Text & item.Enabled & "(" & MenuState(item) & ")"
		Next
	End Function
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
