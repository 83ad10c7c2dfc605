Namespace gw
Partial Class frmGWPrints
	Inherits System.Windows.Forms.Form

End Class
End Namespace
