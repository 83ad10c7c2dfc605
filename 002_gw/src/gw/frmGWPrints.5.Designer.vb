Namespace gw
Partial Class frmGWPrints
    Inherits System.Windows.Forms.Form

    Friend WithEvents optKids0 As System.Windows.Forms.RadioButton
    Friend WithEvents chkYear10 As System.Windows.Forms.CheckBox
    Friend WithEvents cmfGenerateSummaries As System.Windows.Forms.Button
    Friend WithEvents grdKids1 As FlexCell.Grid
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents optKids1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkYear14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear11 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents optSelect1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelect0 As System.Windows.Forms.RadioButton
    Friend WithEvents lblPrinting As System.Windows.Forms.Label
    Friend WithEvents grdSDS As FlexCell.Grid
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents grdDocs As FlexCell.Grid
    Friend WithEvents Grid5 As FlexCell.Grid
    Friend WithEvents Grid6 As FlexCell.Grid
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents optDocLandscape As System.Windows.Forms.RadioButton
    Friend WithEvents optDocPortrait As System.Windows.Forms.RadioButton
    Friend WithEvents rtb2 As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdDeldoc As System.Windows.Forms.Button
    Friend WithEvents cmdNewdoc As System.Windows.Forms.Button
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    Friend WithEvents txtLogo As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelfield As System.Windows.Forms.Button
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl5 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents cmbFontsize As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents cmbFontName As System.Windows.Forms.ComboBox
    Friend WithEvents cmdItalic As System.Windows.Forms.Button
    Friend WithEvents cmdUnderline As System.Windows.Forms.Button
    Friend WithEvents cmdBold As System.Windows.Forms.Button
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
End Class
End Namespace
