Namespace cydarel
Partial Class frmGWStudents
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents cmbTransFrom As System.Windows.Forms.ComboBox
	Friend WithEvents Label55 As System.Windows.Forms.Label
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtOutcome As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtDateReported As System.Windows.Forms.TextBox
    Friend WithEvents txtDatewithdrawn As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
	Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
	Friend WithEvents chkTPF As System.Windows.Forms.CheckBox
	Friend WithEvents cmbTEC0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
	Friend WithEvents cmbTEC1 As System.Windows.Forms.ComboBox
	Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents picGoBack As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents cmdForms11 As System.Windows.Forms.Button
    Friend WithEvents cmdForms10 As System.Windows.Forms.Button
    Friend WithEvents cmdForms9 As System.Windows.Forms.Button
    Friend WithEvents cmdForms8 As System.Windows.Forms.Button
    Friend WithEvents cmdForms7 As System.Windows.Forms.Button
    Friend WithEvents cmdForms6 As System.Windows.Forms.Button
    Friend WithEvents cmdForms5 As System.Windows.Forms.Button
    Friend WithEvents cmdForms4 As System.Windows.Forms.Button
    Friend WithEvents cmdForms3 As System.Windows.Forms.Button
    Friend WithEvents cmdForms2 As System.Windows.Forms.Button
    Friend WithEvents cmdForms1 As System.Windows.Forms.Button
    Friend WithEvents cmdForms0 As System.Windows.Forms.Button
    Friend WithEvents picGoBack2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents cpp1 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents cpd1 As C1.C1PrintDocument.C1PrintDocument
    Friend WithEvents c1pBtnFilePrint1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnPageSetup1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnStop1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnMouseZoom1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnMouseZoomOut1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator3 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnGoFirst1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnGoPrev1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnGoNext1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnGoLast1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnSeparator4 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnZoomOut1 As C1.Win.C1PrintPreview.PreviewToolBarButton
    Friend WithEvents c1pBtnZoomIn1 As C1.Win.C1PrintPreview.PreviewToolBarButton
#End Region 
End Class
End Namespace
