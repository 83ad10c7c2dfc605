Namespace cydarel
Partial Class frmGWStudents
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents txtMedical As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents optTetNo As System.Windows.Forms.RadioButton
    Friend WithEvents optTetYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents grdMissing As FlexCell.Grid
    Friend WithEvents lstRetrieved As System.Windows.Forms.ListBox
    Friend WithEvents cmdKeep As System.Windows.Forms.Button
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents grdSds As FlexCell.Grid
    Friend WithEvents C1PrintPreview1 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents c1pBtnFilePrint2 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnMouseZoom2 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents cpd2 As C1.C1PrintDocument.C1PrintDocument
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents rtbPlan As System.Windows.Forms.RichTextBox
    Friend WithEvents grdVisits As FlexCell.Grid
    Friend WithEvents grdPlan As FlexCell.Grid
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents chkVPS As System.Windows.Forms.CheckBox
    Friend WithEvents chkPass As System.Windows.Forms.CheckBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdForms12 As System.Windows.Forms.Button
    Friend WithEvents chkForms12 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tabCourses As System.Windows.Forms.TabControl
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents chkPaid As System.Windows.Forms.CheckBox
    Friend WithEvents optDiverse As System.Windows.Forms.RadioButton
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents lblPhysical As System.Windows.Forms.Label
    Friend WithEvents pnlEmployers As System.Windows.Forms.Panel
    Friend WithEvents UcEmployers1 As cydarel.ucEmployers
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmbSchool As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
End Class
End Namespace
