Option Strict Off
Imports System.Collections.Generic
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the program as Main joins it, and answers its message boxes.
Module Harness
	' A fresh registry (the trial starts again), no open window, then frmStart inside frmMain.
	Function FreshStart() As frmStart
		For Each app_name As String In New String() {"VB_Winset", "Dorvitia Stream"}
			Try
				DeleteSetting(app_name)
			Catch ex As Exception
			End Try
		Next
		CloseAll()
		SetPaths()
		Return frmStart.DefInstance
	End Function

	' Help > Register in frmStart's menu.
	Function OpenRegister() As form1
		MenuItemOf(FreshStart().Menu, "Register").PerformClick()
		Return OpenedForm(Of form1)()
	End Function

	Sub CloseAll()
		Dim open_forms As New List(Of Form)
		For Each f As Form In Application.OpenForms
			open_forms.Add(f)
		Next
		For Each f As Form In open_forms
			f.Dispose()
		Next
	End Sub

	' Runs the action; each message box it shows is closed, and its text returned.
	Function Answering(ByVal action As Action) As List(Of String)
		Dim texts As New List(Of String)
		Dim timer As New Timer With {.Interval = 100}
		AddHandler timer.Tick, Sub()
								   For Each f As Form In Application.OpenForms
									   If f.GetType().Name = "MessageBoxForm" Then
										   texts.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
										   f.Close()
										   Exit For
									   End If
								   Next
							   End Sub
		timer.Start()
		Try
			action()
		Finally
			timer.Stop()
			timer.Dispose()
		End Try
		Return texts
	End Function

	Function MenuItemOf(ByVal parent As Menu, ByVal text As String) As MenuItem
		For Each item As MenuItem In parent.MenuItems
			If item.Text.Replace("&", "").Trim() = text Then Return item
			Dim found As MenuItem = MenuItemOf(item, text)
			If found IsNot Nothing Then Return found
		Next
		Return Nothing
	End Function

	Function OpenedForm(Of T As Form)() As T
		For Each f As Form In Application.OpenForms
			If TypeOf f Is T Then Return f
		Next
		Return Nothing
	End Function
End Module
