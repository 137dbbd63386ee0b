' Writes an index page with a link to every file in the output folder except the page itself. The
' page is rebuilt from scratch each time, so files that were removed drop out of the list.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Security
Imports System.Text
' Writes XMLOutput\index.html, a page linking every other file in XMLOutput.
Friend Class frmWeb
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Private Sub cmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreate.Click
		Try
			Dim index As String = RootDirectory & "\XMLOutput\index.html"
			Dim page As New StringBuilder
			page.AppendLine("<html><head><title>ZenneNor</title></head><body><h2>ZenneNor</h2><ul>")
			For Each output As String In Directory.GetFiles(RootDirectory & "\XMLOutput")
				Dim name As String = Path.GetFileName(output)
				' The href is percent-encoded so that a name with spaces or # stays a single
				' relative link, and the link text is escaped so that < or & in a name shows as
				' written.
				If name <> "index.html" Then page.AppendLine("<li><a href=""" & Uri.EscapeDataString(name) & """>" & SecurityElement.Escape(name) & "</a></li>")
			Next
			page.AppendLine("</ul></body></html>")
			' WriteAllText replaces any earlier index page.
			File.WriteAllText(index, page.ToString())
			lblResult.Text = "Written: " & index
		Catch ex As Exception
			lblResult.Text = ex.Message
		End Try
	End Sub
End Class
