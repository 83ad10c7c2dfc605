' Declares the controls of the frmGWPrints Windows Forms window and the form-level variables
' shared by the members of that class, inside the gw namespace. The controls include tab pages,
' panels, buttons and option groups, several FlexCell grids, rich text boxes, two ComponentOne
' print preview controls with a print document object, and colour, open-file and save-file
' dialogs. The DesignerGenerated attribute marks the class as maintained by the Windows Forms
' Designer, and Partial lets the rest of the class be written in a separate declaration of the
' same name. The trailing block of Dim fields holds counters, flags, text buffers and arrays that
' any method of the class can read or change.
Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGWPrints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared Friend WithEvents, so any method of the class can attach to
    ''' its events through a Handles clause, and other code in the same assembly can reach the
    ''' control directly. Assigning a new object to one of these fields moves its Handles bindings
    ''' to that new object.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdVocpaths As System.Windows.Forms.Button
    Friend WithEvents cmdThreemonths As System.Windows.Forms.Button
    Friend WithEvents cmdCosts As System.Windows.Forms.Button
    Friend WithEvents cmdUDLists As System.Windows.Forms.Button
    Friend WithEvents cmdDocuments As System.Windows.Forms.Button
    Friend WithEvents cmdTEC As System.Windows.Forms.Button
    Friend WithEvents cmdPredesigned As System.Windows.Forms.Button
    Friend WithEvents cmdIndividuals As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' FlexCell.Grid comes from the FlexCell grid library rather than from Windows Forms, so its
    ''' members follow that library and not DataGridView.
    ''' </summary>
    Friend WithEvents grdPlacements As FlexCell.Grid
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents optStudents As System.Windows.Forms.RadioButton
    Friend WithEvents optEmployers As System.Windows.Forms.RadioButton
    Friend WithEvents grpKids As System.Windows.Forms.GroupBox
    Friend WithEvents optSelcourse As System.Windows.Forms.RadioButton
    Friend WithEvents optByyear As System.Windows.Forms.RadioButton
    Friend WithEvents chkSeparate As System.Windows.Forms.CheckBox
    Friend WithEvents chk14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents gbCur As System.Windows.Forms.GroupBox
    Friend WithEvents optLLandscape As System.Windows.Forms.RadioButton
    Friend WithEvents optLPortrait As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtListtitle As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cmdDeletelist As System.Windows.Forms.Button
    Friend WithEvents cmdNewlist As System.Windows.Forms.Button
    Friend WithEvents grdList As FlexCell.Grid
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents grdFields As FlexCell.Grid
    Friend WithEvents cmd2csv As System.Windows.Forms.Button
    Friend WithEvents cmdGenerate As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdDocPrint As System.Windows.Forms.Button
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents grdData As FlexCell.Grid
    Friend WithEvents grdTables As FlexCell.Grid
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents rtbDoc As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This is one of two ComponentOne preview controls on the form; the other is cpp3.
    ''' </summary>
    Friend WithEvents C1PrintPreview1 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents optEmployer As System.Windows.Forms.RadioButton
    Friend WithEvents optStudent As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The colour, open-file and save-file dialogs are modal: ShowDialog returns a DialogResult,
    ''' and the chosen colour or path is read from the dialog's properties only after it closes.
    ''' </summary>
    Friend WithEvents cdl1 As System.Windows.Forms.ColorDialog
    Friend WithEvents picColours As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents picLogoFrame As System.Windows.Forms.PictureBox
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents cpp3 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents c1pBtnMouseZoom2 As C1.Win.C1PrintPreview.PreviewToolBarButton
    ''' <summary>
    ''' C1PrintDocument is the document kind that a C1PrintPreview control displays. These
    ''' declarations alone do not tie cpd3 to either preview control.
    ''' </summary>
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
    Friend WithEvents lstEmails As System.Windows.Forms.ListBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents cmdEmaildocs As System.Windows.Forms.Button
    Friend WithEvents chkLogostart As System.Windows.Forms.CheckBox
    Friend WithEvents chkBycat As System.Windows.Forms.CheckBox
    Friend WithEvents grdPrintdocs As FlexCell.Grid
    Friend WithEvents chkCSV As System.Windows.Forms.CheckBox
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents cmdLogoRight As System.Windows.Forms.Button
    Friend WithEvents cmdLogoLeft As System.Windows.Forms.Button
    Friend WithEvents cmdLogoDown As System.Windows.Forms.Button
    Friend WithEvents cmdLogoUp As System.Windows.Forms.Button
    Friend WithEvents cmdDuplicateDoc As System.Windows.Forms.Button
    Friend WithEvents cmbSchool As System.Windows.Forms.ComboBox
    Friend WithEvents gnCur As System.Windows.Forms.GroupBox
    Friend WithEvents butcurrent As System.Windows.Forms.RadioButton
    Friend WithEvents butall As System.Windows.Forms.RadioButton
    Friend WithEvents cmdPDF As System.Windows.Forms.Button
    Friend WithEvents cmdEmail As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes each field Private to frmGWPrints, and each starts at its type
    ''' default: 0 for numbers, False for Booleans and Nothing for strings and arrays. In a
    ''' declaration such as iRow1, iRow2 As Integer, the As clause applies to every name in the
    ''' list, so both are Integer.
    ''' </summary>
    Dim iRow1, iRow2 As Integer
    Dim bPrintstarted As Boolean
    Dim sHeadings As String
    Dim sUDHeadings As String
    Dim sUDListheadings As String
    Dim bStudentstarted As Boolean
    ''' <summary>
    ''' sHeld, like each array here declared without bounds, is Nothing until a ReDim or an
    ''' assignment sizes it. Indexing it before that throws NullReferenceException.
    ''' </summary>
    Dim sHeld() As String
    Dim iPurpose As Integer 'decide between SDS first and original code
    Dim sDatain As String
    Dim bSetting As Boolean
    Dim sGoodyears As String
    ''' <summary>
    ''' vps has two dimensions and Object elements, so each cell can hold any value. A ReDim
    ''' Preserve on it can resize only the last dimension.
    ''' </summary>
    Dim vps(,) As Object
    Dim ivpcount As Integer
    Dim sFname As String
    Dim sFirstnames As String
    Dim sNSN As String

    ''' <summary>
    ''' The single As Integer covers all three names, so lDocrec is an Integer while lUDListrec
    ''' below is a Long. A value beyond 2,147,483,647 that fits lUDListrec would overflow lDocrec.
    ''' </summary>
    Dim iDocrow, lDocrec, iType As Integer
    ''' <summary>
    ''' All five logo values are Integer and read 0 until set, so a computation using them before
    ''' assignment works with a zero-sized logo at position 0,0.
    ''' </summary>
    Dim iLogopos, iLogowidth, iLogoheight, iLogoLeft, iLogoTop As Integer
    Dim itextstart As Integer
    ''' <summary>
    ''' All four flags are Boolean and start False.
    ''' </summary>
    Dim bLoading, bBold, bUnderline, bItalic As Boolean
    Dim iOrientation As Integer
    Dim bDisplayingdoc As Boolean
    Dim bDocstarted As Boolean
    Dim iCountdocs As Integer
    Dim lUDListrec As Long
    Dim sListcode As String
    Dim sExportfilename As String
    Dim sCurrentkid As String
    Dim iFexport As Integer
    Dim bTotals, bSort As Boolean
    Dim bListstarted As Boolean
    ''' <summary>
    ''' The elements are Integer, and VB checks integer arithmetic for overflow by default. Adding 1
    ''' to an element holding 2,147,483,647 raises OverflowException instead of wrapping.
    ''' </summary>
    Dim sTotals() As Integer
    Dim iRowno As Integer
    Dim sUDFormat As String
    Dim iFlag As Integer
    Dim bComma As Boolean
    Dim iGen As Integer
    Dim iEth As Integer
    Dim iYear As Integer
    Dim sProvider As String
    Dim sSchoolemail As String
    Dim sClicked As String
    Dim iCrows As Integer
    Dim bPdfmade As Boolean
    ''' <summary>
    ''' sCategories is an array of strings that reads as Nothing until it is sized or assigned.
    ''' </summary>
    Dim sCategories() As String

End Class
End Namespace
