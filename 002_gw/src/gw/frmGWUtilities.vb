' Declares the field half of a Windows Forms dialog class. It holds a long run of WithEvents
' control fields, followed by a small region of private state fields. The controls include
' FlexCell grids, list boxes, buttons, radio buttons, check boxes, text boxes, labels, tab pages,
' panels, picture boxes, a combo box, a print document and a file dialog. The DesignerGenerated
' attribute marks the class for the Windows Forms designer, and Partial merges these members with
' any other Partial frmGWUtilities declarations into a single class. Every private field starts at
' its language default until class code assigns it.
Imports FlexCell
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing
Imports C1.Win.C1PrintPreview
Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGWUtilities
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets code anywhere in the same assembly reach this grid, and WithEvents means any
    ''' handler with a Handles grdNotes clause is attached when a Grid is assigned here and detached
    ''' when it is replaced or set to Nothing.
    ''' </summary>
    Friend WithEvents grdNotes As FlexCell.Grid
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' The type is written fully qualified under the C1.C1PrintDocument namespace; the file's
    ''' Imports of C1.Win.C1PrintPreview does not cover it, so the full name is required.
    ''' </summary>
    Friend WithEvents cpd1 As C1.C1PrintDocument.C1PrintDocument
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other WithEvents controls, this list box stays Nothing until something assigns it,
    ''' so touching its members earlier throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents lstChanges As System.Windows.Forms.ListBox
    Friend WithEvents cmdMusac2 As System.Windows.Forms.Button
    Friend WithEvents cmdMusac1 As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lblWho As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents optChanges As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optAllKamar As System.Windows.Forms.RadioButton
    Friend WithEvents optChangesKamar As System.Windows.Forms.RadioButton
    Friend WithEvents lstKamar As System.Windows.Forms.ListBox
    Friend WithEvents cmdKamar2 As System.Windows.Forms.Button
    Friend WithEvents cmdKamar1 As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents cmdKamar3 As System.Windows.Forms.Button
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    ''' <summary>
    ''' An OpenFileDialog only returns a chosen path after ShowDialog reports DialogResult.OK; a
    ''' cancelled dialog returns DialogResult.Cancel.
    ''' </summary>
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' As a WithEvents field, reassigning this grid moves every Handles grdMissing handler over to
    ''' the new instance automatically.
    ''' </summary>
    Friend WithEvents grdMissing As FlexCell.Grid
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents grdAudit As FlexCell.Grid
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents lstTEC1 As System.Windows.Forms.ListBox
    Friend WithEvents cmdGatherem As System.Windows.Forms.Button
    Friend WithEvents cmbTLA As System.Windows.Forms.ComboBox
    Friend WithEvents txtSpreadsheet As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lstTEC2 As System.Windows.Forms.ListBox
    Friend WithEvents cmdGatherResults As System.Windows.Forms.Button
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents chkAchievements As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEmployers As System.Windows.Forms.Button
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtEmpContact As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpName As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents grdYears As FlexCell.Grid
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents grdResults As FlexCell.Grid
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtEmpPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpCategory As System.Windows.Forms.TextBox
    Friend WithEvents chkShowkids As System.Windows.Forms.CheckBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents chkExcel As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCompact As System.Windows.Forms.Button
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents lstCredits As System.Windows.Forms.ListBox
    Friend WithEvents cmdCheckcreds As System.Windows.Forms.Button
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    ''' <summary>
    ''' As with the other grids, any Handles grdHold handler binds only while this field holds a
    ''' Grid instance.
    ''' </summary>
    Friend WithEvents grdHold As FlexCell.Grid
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtCredits As System.Windows.Forms.TextBox
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button

#Region "Variable Declarations"
    ''' <summary>
    ''' String fields start as Nothing rather than an empty string; VB's = operator treats Nothing
    ''' and "" as equal, but calling a member such as Length on Nothing throws.
    ''' </summary>
    Private sEOYyr As String
    ''' <summary>
    ''' Boolean fields start False, so this one reads False until some class code sets it.
    ''' </summary>
    Private bAlreadycopied As Boolean
    ''' <summary>
    ''' Also starts False; code that reads it before any assignment sees False, not an unknown
    ''' value.
    ''' </summary>
    Private bSuccess As Boolean
    Private dbnamehold As String
    Private sYear As String
    ''' <summary>
    ''' A rank-2 array declared without bounds is Nothing until a ReDim or an assignment sizes it,
    ''' so indexing it before then throws a NullReferenceException. ReDim Preserve may change only
    ''' the last dimension's size, so growing the row count while keeping contents needs a copy.
    ''' </summary>
    Private sHold(,) As String
    Private sBackupdir As String
    ''' <summary>
    ''' Same rank-2, unsized declaration as sHold: it reads Nothing until sized, and only its second
    ''' dimension can grow under ReDim Preserve.
    ''' </summary>
    Private sStandards(,) As String
    ''' <summary>
    ''' Starts False, like the other Boolean fields.
    ''' </summary>
    Private bSetting As Boolean
    ''' <summary>
    ''' Integer fields start at 0, which is also a valid first index for zero-based collections, so
    ''' a read before assignment points at row 0 rather than failing.
    ''' </summary>
    Private iRow1 As Integer
    Private iRow2 As Integer
    ''' <summary>
    ''' Also starts at 0 until class code assigns it.
    ''' </summary>
    Private iCompact As Integer
#End Region
End Class
End Namespace
