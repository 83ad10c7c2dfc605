Namespace gw
Partial Class frmGWStudents
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
End Class
End Namespace
