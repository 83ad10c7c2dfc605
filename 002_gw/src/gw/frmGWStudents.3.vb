Option Strict Off
Option Explicit On

Imports C1.C1PrintDocument
Imports VB = Microsoft.VisualBasic
Namespace gw
Partial Public Class frmGWStudents
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
End Class
End Namespace
