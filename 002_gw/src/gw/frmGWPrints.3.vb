Option Strict Off
Option Explicit On

Imports FlexCell
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Namespace gw
Partial Public Class frmGWPrints
	Inherits System.Windows.Forms.Form
#Region "Windows Controls"
#End Region
End Class
End Namespace
