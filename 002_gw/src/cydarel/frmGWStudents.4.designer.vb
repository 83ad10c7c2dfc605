Namespace cydarel
Partial Class frmGWStudents
    Inherits System.Windows.Forms.Form

    Friend WithEvents c1pBtnSeparator6 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents grdStudentCourseOthers As FlexCell.Grid
    Friend WithEvents grdStudentCourseUnits As FlexCell.Grid
    Friend WithEvents grdCCosts As FlexCell.Grid
    Friend WithEvents lblCNonefound As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents lblCPath1 As System.Windows.Forms.Label
    Friend WithEvents lblCPath2 As System.Windows.Forms.Label
    Friend WithEvents lblCPath3 As System.Windows.Forms.Label
    Friend WithEvents lblCPath4 As System.Windows.Forms.Label
    Friend WithEvents lblCPath5 As System.Windows.Forms.Label
    Friend WithEvents lblCPath6 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents cmbCourses As System.Windows.Forms.ComboBox
    Friend WithEvents lblCoursetitle As System.Windows.Forms.Label
    Friend WithEvents txtCEnddate As System.Windows.Forms.TextBox
    Friend WithEvents txtCDuration As System.Windows.Forms.TextBox
    Friend WithEvents txtCTimesnote As System.Windows.Forms.TextBox
    Friend WithEvents txtCCoursecost As System.Windows.Forms.TextBox
    Friend WithEvents txtCStartdate As System.Windows.Forms.TextBox
    Friend WithEvents lblProvider2 As System.Windows.Forms.Label
    Friend WithEvents lblProvider1 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents grdOthers As FlexCell.Grid
    Friend WithEvents grdCreds As FlexCell.Grid
    Friend WithEvents grdSummary As FlexCell.Grid
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents grdCostSummary As FlexCell.Grid
    Friend WithEvents Label85 As System.Windows.Forms.Label
End Class
End Namespace
