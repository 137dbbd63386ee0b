Option Strict Off
Option Explicit On
' Forms that later work fills in; each is a bare window until then.
Friend Class frmManagement
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmCleanFiles
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmWeb
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmDbConnection
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmBatch
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmAppendTable
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmDatSetFieldsType
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmDbTableFldTypes
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmImport
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmCsvSettings
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmListValues
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmAbout
	Inherits System.Windows.Forms.Form
End Class
Friend Class frmSettings
	Inherits System.Windows.Forms.Form
	Private Shared m_DefInstance As frmSettings
	Public Shared ReadOnly Property DefInstance() As frmSettings
		Get
			If m_DefInstance Is Nothing OrElse m_DefInstance.IsDisposed Then m_DefInstance = New frmSettings
			DefInstance = m_DefInstance
		End Get
	End Property
End Class
