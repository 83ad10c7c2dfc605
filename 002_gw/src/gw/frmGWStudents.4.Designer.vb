Namespace gw
Partial Class frmGWStudents
    Inherits System.Windows.Forms.Form

    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grdCourses As FlexCell.Grid
    Friend WithEvents cmbAttachment As System.Windows.Forms.ComboBox
    Friend WithEvents lblCourses As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents grdStudentUnits As FlexCell.Grid
    Friend WithEvents lblpaths As System.Windows.Forms.Label
    Friend WithEvents lblPath1 As System.Windows.Forms.Label
    Friend WithEvents lblPath2 As System.Windows.Forms.Label
    Friend WithEvents lblPath3 As System.Windows.Forms.Label
    Friend WithEvents lblPath4 As System.Windows.Forms.Label
    Friend WithEvents lblPath5 As System.Windows.Forms.Label
    Friend WithEvents lblPath6 As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteplacement As System.Windows.Forms.Button
    Friend WithEvents cmdCopyplacement As System.Windows.Forms.Button
    Friend WithEvents cmdSelplacementunits As System.Windows.Forms.Button
    Friend WithEvents cmdAddplacement As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents vsiPlacement As System.Windows.Forms.TabControl
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents cmbArea As System.Windows.Forms.ComboBox
    Friend WithEvents txtPClothing As System.Windows.Forms.TextBox
    Friend WithEvents txtPEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtPStart As System.Windows.Forms.TextBox
    Friend WithEvents txtPDuration As System.Windows.Forms.TextBox
    Friend WithEvents txtPTimes As System.Windows.Forms.TextBox
    Friend WithEvents txtPHours As System.Windows.Forms.TextBox
    Friend WithEvents txtPlacement As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPDay As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPathway As System.Windows.Forms.ComboBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
End Class
End Namespace
