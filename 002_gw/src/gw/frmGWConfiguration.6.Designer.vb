Namespace gw
Partial Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPhotoformat As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPhotodir As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEmails As System.Windows.Forms.Button
    Friend WithEvents chkEmail As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbEmails As System.Windows.Forms.ComboBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents optSelector1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelector0 As System.Windows.Forms.RadioButton
    Friend WithEvents optPhysical As System.Windows.Forms.RadioButton
    Friend WithEvents optPostal As System.Windows.Forms.RadioButton
    Friend WithEvents lblEmails As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents lstPopups As System.Windows.Forms.ListBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grdEmployers As FlexCell.Grid
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents grdProviders As FlexCell.Grid
    Friend WithEvents txtProvCell As System.Windows.Forms.TextBox
    Friend WithEvents txtProvEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtProvNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtProvPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtProvAddPhysical2 As System.Windows.Forms.TextBox
    Friend WithEvents txtProvAddPhysical3 As System.Windows.Forms.TextBox
    Friend WithEvents txtProvAddPhysical4 As System.Windows.Forms.TextBox
    Friend WithEvents txtProvAddPhysical1 As System.Windows.Forms.TextBox
    Friend WithEvents txtProvAddPostal2 As System.Windows.Forms.TextBox
    Friend WithEvents txtProvAddPostal3 As System.Windows.Forms.TextBox
    Friend WithEvents txtProvAddPostal4 As System.Windows.Forms.TextBox
    Friend WithEvents txtProvAddPostal1 As System.Windows.Forms.TextBox
    Friend WithEvents txtProvContact As System.Windows.Forms.TextBox
    Friend WithEvents txtProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
End Class
End Namespace
