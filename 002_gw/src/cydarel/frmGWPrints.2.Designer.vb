Namespace cydarel
Partial Class frmGWPrints
	Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents rtbDoc As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents C1PrintPreview1 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents optEmployer As System.Windows.Forms.RadioButton
    Friend WithEvents optStudent As System.Windows.Forms.RadioButton
    Friend WithEvents cdl1 As System.Windows.Forms.ColorDialog
    Friend WithEvents picColours As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents picLogoFrame As System.Windows.Forms.PictureBox
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents cpp3 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents c1pBtnMouseZoom2 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents cpd3 As C1.C1PrintDocument.C1PrintDocument
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmdPrintdocs As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents grdDockids As FlexCell.Grid
    Friend WithEvents cmdSelall As System.Windows.Forms.Button
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents optCuremps As System.Windows.Forms.RadioButton
    Friend WithEvents optAllemps As System.Windows.Forms.RadioButton
    Friend WithEvents rtbTransfer As System.Windows.Forms.RichTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents optEmpdocs As System.Windows.Forms.RadioButton
    Friend WithEvents optStudocs As System.Windows.Forms.RadioButton
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents grdYears As FlexCell.Grid
    Friend WithEvents cmdGetemployers As System.Windows.Forms.Button
    Friend WithEvents grdUDLists As FlexCell.Grid
    Friend WithEvents optPlacements As System.Windows.Forms.RadioButton
    Friend WithEvents optCourses As System.Windows.Forms.RadioButton
    Friend WithEvents optProviders As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSelallofthem As System.Windows.Forms.Button
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents grdHold As FlexCell.Grid
    Friend WithEvents gbYears As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents grdYears2 As FlexCell.Grid
    Friend WithEvents chkYears As System.Windows.Forms.CheckBox
    Friend WithEvents cmdRetrieve As System.Windows.Forms.Button
    Friend WithEvents optList3 As System.Windows.Forms.RadioButton
    Friend WithEvents optList14 As System.Windows.Forms.RadioButton
    Friend WithEvents optList13 As System.Windows.Forms.RadioButton
    Friend WithEvents optList12 As System.Windows.Forms.RadioButton
    Friend WithEvents optList24 As System.Windows.Forms.RadioButton
End Class
End Namespace
