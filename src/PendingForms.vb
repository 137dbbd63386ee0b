Option Strict Off
Option Explicit On
' Forms that later work fills in; each is a bare window until then.
Friend Class frmWeb
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmBatch
	Inherits System.Windows.Forms.Form
End Class
