Namespace gw
Partial Class frmGWStudents
    Inherits System.Windows.Forms.Form

End Class
End Namespace
