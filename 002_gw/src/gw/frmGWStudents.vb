Option Explicit On

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports C1.Win.C1PrintPreview
Imports System.Net.Mail
Imports System.Windows.Forms.Screen

Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGWStudents
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls through Handles clauses, so renaming a
    ''' field breaks every Handles clause that names it. Assigning a new object to a WithEvents
    ''' field moves those handlers from the old object to the new one. Friend makes the fields
    ''' reachable from any code in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents pnlSelect As System.Windows.Forms.Panel
    ''' <summary>
    ''' The numbered checkboxes chk9 to chk13 are declared out of numeric order. The order of field
    ''' declarations has no effect on layout or tab order. Those come from each control's properties
    ''' and from the order controls are added to their parent.
    ''' </summary>
    Friend WithEvents chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk9 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TextBox never returns Nothing from Text; an empty box reads as "". Text typed here reaches
    ''' code only through the box's events or through reading Text.
    ''' </summary>
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    ''' <summary>
    ''' grdPickkids is one FlexCell grid among several on this form, and each grid field is a
    ''' separate instance. Rows, selection and events on one grid do not affect another.
    ''' </summary>
    Friend WithEvents grdPickkids As FlexCell.Grid
    Friend WithEvents cmdClass As System.Windows.Forms.Button
    Friend WithEvents cmdSMS As System.Windows.Forms.Button
    Friend WithEvents cmdGateway As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    ''' <summary>
    ''' chkAll is a separate CheckBox from chk9 to chk13. Nothing in these declarations links them,
    ''' so checking chkAll changes the numbered boxes only if some handler sets them.
    ''' </summary>
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A ProgressBar throws ArgumentOutOfRangeException when Value is set outside the range from
    ''' Minimum to Maximum. Code that steps pb1 has to keep its count inside that range.
    ''' </summary>
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' SplitContainer1 and SplitContainer2 are independent. Setting SplitterDistance to a value
    ''' that the panel minimum sizes or the control's width cannot honour raises an exception, not a
    ''' silent clamp.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblLocalschoolid As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms groups radio buttons by parent container. optMale, optFemale and optDiverse
    ''' exclude one another only if they share a parent. Nothing forces one of them to be checked,
    ''' so all three can read False.
    ''' </summary>
    Friend WithEvents optFemale As System.Windows.Forms.RadioButton
    Friend WithEvents optMale As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' When nothing is chosen in a ComboBox, SelectedIndex is -1 and SelectedItem is Nothing. If
    ''' the box accepts typed text, Text can hold a value that is not in its Items.
    ''' </summary>
    Friend WithEvents cmbLicense As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' cmbIwi and cmbIwi2 are two distinct ComboBox instances. Selecting in one neither changes nor
    ''' clears the other.
    ''' </summary>
    Friend WithEvents cmbIwi As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEthnicity As System.Windows.Forms.ComboBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdPrintadocument As System.Windows.Forms.Button
    Friend WithEvents cmdSearchforstudent As System.Windows.Forms.Button
    Friend WithEvents cmdDeletestudent As System.Windows.Forms.Button
    Friend WithEvents cmdAddnewstudent As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTechtrainingno As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtDateofbirth is a plain TextBox, so its content is free text. Converting it with CDate or
    ''' Date.Parse uses the current culture's date order and throws on text that is not a date,
    ''' including "".
    ''' </summary>
    Friend WithEvents txtDateofbirth As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNSID As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPreferred As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtHomephone As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCellphone As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFirstnames As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFamilyname As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Label holds only text. Reading a numeric id from lblID or lblEmpID needs a conversion, and
    ''' CLng("") throws InvalidCastException, so an empty label fails on conversion.
    ''' </summary>
    Friend WithEvents lblID As System.Windows.Forms.Label
    ''' <summary>
    ''' RichTextBox has Text for plain characters and Rtf for the formatted markup. Assigning Rtf a
    ''' string that is not valid RTF throws ArgumentException. rtb1, RichTextBox1 and rtbPlan are
    ''' three separate boxes.
    ''' </summary>
    Friend WithEvents rtb1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' vsiStudent.SelectedIndex counts from 0 in the order pages sit in its TabPages collection.
    ''' That order need not match the digits in TabPage1 to TabPage10.
    ''' </summary>
    Friend WithEvents vsiStudent As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The digits on Panel2 to Panel11 come from their field names alone. They do not say which tab
    ''' page or container each panel sits in.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' grdCourses1 and grdPlacements1 are separate grids from grdPlacements. Filling one leaves the
    ''' others unchanged.
    ''' </summary>
    Friend WithEvents grdCourses1 As FlexCell.Grid
    Friend WithEvents grdPlacements1 As FlexCell.Grid
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents cmdRight As System.Windows.Forms.Button
    Friend WithEvents cmdLeft As System.Windows.Forms.Button
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    ''' <summary>
    ''' An Image loaded into picPhoto with Image.FromFile keeps its file locked until that Image is
    ''' disposed. Replacing the file on disk while it is shown then fails.
    ''' </summary>
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtPhn2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCon2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmp2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' cmbOutcome (a ComboBox) and txtOutcome (a TextBox) are different controls. Writing one does
    ''' not update the other.
    ''' </summary>
    Friend WithEvents cmbOutcome As System.Windows.Forms.ComboBox
    Friend WithEvents txtPlacementNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerComment As System.Windows.Forms.TextBox
    Friend WithEvents txtReportComment As System.Windows.Forms.TextBox
    Friend WithEvents txtPComment As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmbEmpcat As System.Windows.Forms.ComboBox
    Friend WithEvents lblEmpID As System.Windows.Forms.Label
    ''' <summary>
    ''' cmbEmployers is separate from the UcEmployers1 user control. A selection in one is not seen
    ''' by the other unless code passes it across.
    ''' </summary>
    Friend WithEvents cmbEmployers As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblCell As System.Windows.Forms.Label
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents lblPostal As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' lblNonefound and lblCNonefound are two separate labels. Showing or hiding one has no effect
    ''' on the other.
    ''' </summary>
    Friend WithEvents lblNonefound As System.Windows.Forms.Label
    Friend WithEvents grdPlacements As FlexCell.Grid
    ''' <summary>
    ''' grdPCosts, grdCCosts and grdCostSummary are three independent grids. Any total shown in one
    ''' is only as current as the last code that wrote it.
    ''' </summary>
    Friend WithEvents grdPCosts As FlexCell.Grid
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The form checkboxes and their buttons are numbered 0 to 11 here, and a twelfth pair sits
    ''' further down, making thirteen of each.
    ''' </summary>
    Friend WithEvents chkForms11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkForms1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Nothing in the declarations ties chkForms0 to cmdForms0 or any other checkbox to its button
    ''' beyond the shared suffix. Code that keeps a pair in step has to pair them itself.
    ''' </summary>
    Friend WithEvents chkForms0 As System.Windows.Forms.CheckBox
    Friend WithEvents lblFormssigned As System.Windows.Forms.Label
    Friend WithEvents txtTransDetail As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cmbTransTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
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
    ''' <summary>
    ''' txtDatewithdrawn (a TextBox) and cmbWithdrawn (a ComboBox) are distinct controls. A value
    ''' entered in one is not mirrored into the other.
    ''' </summary>
    Friend WithEvents txtDatewithdrawn As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.Checked reads True for both the Checked and the Indeterminate state. Code that must
    ''' tell a third state apart has to read CheckState on chkTPF, chkVPS, chkPass or chkPaid.
    ''' </summary>
    Friend WithEvents chkTPF As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' cmbTEC0 and cmbTEC1 form a pair by suffix only. Each has its own Items and selection.
    ''' </summary>
    Friend WithEvents cmbTEC0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents cmbTEC1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A PictureBox raises Click but cannot take keyboard focus. picGoBack and picGoBack2 can
    ''' therefore be activated only with the mouse, not with Tab and Enter.
    ''' </summary>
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
    ''' <summary>
    ''' cpd1 and cpd2 are two separate C1PrintDocument instances, and cpp1 and C1PrintPreview1 are
    ''' two separate preview controls. Content rendered into one document does not appear in the
    ''' other.
    ''' </summary>
    Friend WithEvents cpp1 As C1.Win.C1PrintPreview.C1PrintPreview
    Friend WithEvents cpd1 As C1.C1PrintDocument.C1PrintDocument
    ''' <summary>
    ''' Only the toolbar a c1pBtn button is added to links it to cpp1 or C1PrintPreview1. The
    ''' trailing digit in its name does not. The separator numbers skip values, which has no effect.
    ''' </summary>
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
    Friend WithEvents c1pBtnSeparator6 As C1.Win.C1PrintPreview.PreviewToolBarButton
    ''' <summary>
    ''' These two are System.Windows.Forms.ToolBarButton. The other toolbar buttons declared around
    ''' them are ComponentOne PreviewToolBarButton.
    ''' </summary>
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
    ''' <summary>
    ''' grdStudentCourseOthers, grdStudentCourseUnits and grdOthers are separate grids despite the
    ''' similar names.
    ''' </summary>
    Friend WithEvents grdStudentCourseOthers As FlexCell.Grid
    Friend WithEvents grdStudentCourseUnits As FlexCell.Grid
    Friend WithEvents grdCCosts As FlexCell.Grid
    Friend WithEvents lblCNonefound As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' lblCPath1 to lblCPath6 are six separate fields, not an array. Code that treats them as a
    ''' sequence must list each one or find them by Name.
    ''' </summary>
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
    ''' <summary>
    ''' txtCStartdate, txtCEnddate and txtDateReported are TextBoxes, so their dates arrive as
    ''' strings. CDate on "" or on text in an unexpected order throws, and the culture decides
    ''' whether day or month comes first.
    ''' </summary>
    Friend WithEvents txtCEnddate As System.Windows.Forms.TextBox
    Friend WithEvents txtCDuration As System.Windows.Forms.TextBox
    Friend WithEvents txtCTimesnote As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtCCoursecost yields text. CDec parses it with the current culture's separators and throws
    ''' on text that is not a number, while Val stops at the first character it cannot read.
    ''' </summary>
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
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents grdLoaned As FlexCell.Grid
    Friend WithEvents grdNotes As FlexCell.Grid
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Visual Basic identifiers ignore case, so names such as txtCellphone and txtCellPhone2 can
    ''' coexist only because the trailing 2 makes them differ.
    ''' </summary>
    Friend WithEvents txtCellPhone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePhone2 As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtCG1Name, txtCG1Phone, txtCG1Cell, txtCG1Email and cmbCG1Relat form one set, and the CG2
    ''' fields mirror it. Each set owns its own controls, so writing one leaves the other untouched.
    ''' </summary>
    Friend WithEvents txtCG1Name As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents txtSalutation As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents txtCG1Email As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents txtCG1Cell As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtCG1Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents cmbCG1Relat As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCG2Relat As System.Windows.Forms.ComboBox
    Friend WithEvents txtCG2Email As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Cell As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Phone As System.Windows.Forms.TextBox
    Friend WithEvents txtCG2Name As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents cmbDoctors As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtMedother As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents txtMedications As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents txtTetanus As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents txtMedical As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    ''' <summary>
    ''' optTetYes and optTetNo clear each other only when they share a parent container. If they
    ''' shared one with optMale or optFemale, checking any of these would clear the rest.
    ''' </summary>
    Friend WithEvents optTetNo As System.Windows.Forms.RadioButton
    Friend WithEvents optTetYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents grdMissing As FlexCell.Grid
    ''' <summary>
    ''' A ListBox shows each item through its ToString and reports SelectedIndex -1 when nothing is
    ''' selected. Reading SelectedItem in that state gives Nothing.
    ''' </summary>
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
    ''' <summary>
    ''' Read sfd1.FileName only after ShowDialog returns DialogResult.OK. Any other result means the
    ''' user did not choose a file.
    ''' </summary>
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
    ''' <summary>
    ''' This pair carries suffix 12 and belongs to the chkForms and cmdForms set declared above.
    ''' Code that goes through that set by number has to include it too.
    ''' </summary>
    Friend WithEvents cmdForms12 As System.Windows.Forms.Button
    Friend WithEvents chkForms12 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' One ToolTip component holds text for any number of controls, each set through SetToolTip.
    ''' Calling it again for the same control replaces that control's earlier tip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' tabCourses keeps its own SelectedIndex, independent of vsiStudent. Switching pages in one
    ''' tab control does not switch the other.
    ''' </summary>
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
    ''' <summary>
    ''' Every other control here comes from Windows Forms, FlexCell or ComponentOne. This is the
    ''' only one whose type is declared in this program's own gw namespace.
    ''' </summary>
    Friend WithEvents UcEmployers1 As gw.ucEmployers
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmbSchool As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents cmbWithdrawn As System.Windows.Forms.ComboBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents cmbIwi2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label128 As System.Windows.Forms.Label

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to each instance of this form. They
    ''' start at their type defaults: Boolean False, Integer and Long 0, String Nothing. Code that
    ''' reads one before it is assigned gets that default and no error.
    ''' </summary>
    Dim bMouseover As Boolean
    ''' <summary>
    ''' These flags are plain per-instance fields with no locking. Setting a control property from
    ''' code can raise that control's events at once, before the setting statement returns, and
    ''' those handlers see whatever the flags hold at that moment.
    ''' </summary>
    Dim bSlidepos As Boolean
    Dim bWhichkids As Boolean
    ''' <summary>
    ''' bCSetting, bSetting and bPsetting differ by one letter but are three independent fields.
    ''' Setting one leaves the other two as they were.
    ''' </summary>
    Dim bCSetting As Boolean
    Dim bStudentsloaded As Boolean
    Dim bSetting As Boolean
    ''' <summary>
    ''' Long is 64-bit. Narrowing it to Integer with CInt, or implicitly, throws OverflowException
    ''' once the value passes 2,147,483,647. This file sets only Option Explicit, so an implicit
    ''' narrowing compiles unless Option Strict is on for the project.
    ''' </summary>
    Dim lCurrid As Long
    Dim bPsetting As Boolean
    ''' <summary>
    ''' iTabheld is an Integer. Comparing it with a TabControl's SelectedIndex means comparing
    ''' zero-based positions, where the first page is 0.
    ''' </summary>
    Dim iTabheld As Integer
    ''' <summary>
    ''' iCurrow, iPlacementrow, iCourserow and the other Integer row and tab fields read as 0 until
    ''' something assigns them, so a value of 0 cannot tell an untouched field from one set to 0.
    ''' </summary>
    Dim iCurrow As Integer
    ''' <summary>
    ''' The String fields here start as Nothing, not as an empty string. VB's = and &lt;&gt; treat
    ''' Nothing and "" as equal, but calling an instance member such as .Length or .Trim() on
    ''' Nothing throws NullReferenceException.
    ''' </summary>
    Dim sDatain As String
    Dim sOldname As String
    ''' <summary>
    ''' sPhotograph holds text only; no image is loaded into or kept in this field. Using it as a
    ''' path to an empty or missing file fails when something tries to open that file.
    ''' </summary>
    Dim sPhotograph As String
    ''' <summary>
    ''' lPlacementID, lCourseID and lEmployerID are separate Long fields. Nothing here links them to
    ''' iPlacementrow or iCourserow, so changing a row number never changes an id, or the reverse.
    ''' </summary>
    Dim lPlacementID As Long
    Dim iPlacementrow As Integer
    Dim iCourserow As Integer
    Dim lCourseID As Long
    Dim lEmployerID As Long
    ''' <summary>
    ''' sDateheld is a String, not a Date. Comparing two such strings with = compares characters, so
    ''' "5/1/2000" and "05/01/2000" count as different even if they name the same day.
    ''' </summary>
    Dim sDateheld As String
    ''' <summary>
    ''' sLogo1 goes with iAlign1, and sLogo2 with iAlign2, only by the shared digit. Each of the
    ''' four is a separate field with its own default.
    ''' </summary>
    Dim sLogo1 As String
    Dim sLogo2 As String
    Dim iAlign1 As Integer
    Dim iAlign2 As Integer
    ''' <summary>
    ''' iLastrow and iLastrowO are distinct Integers that both start at 0. A row number of 0 here
    ''' cannot show whether any row was ever recorded.
    ''' </summary>
    Dim iLastrow As Integer
    Dim iLastrowO As Integer
    ''' <summary>
    ''' sEmpheld and sStudentunitdatain start as Nothing, like the other String fields.
    ''' Concatenating Nothing with &amp; gives the other operand unchanged, so appending to a field
    ''' that was never set works.
    ''' </summary>
    Dim sEmpheld As String
    Dim bSelstandardsloaded As Boolean
    Dim sStudentunitdatain As String

    ''' <summary>
    ''' sCash is text. Val("12,50") returns 12 because Val stops at the comma, while CDec("12,50")
    ''' depends on whether the current culture uses a comma as its decimal separator.
    ''' </summary>
    Dim sCash As String
    Dim iGridrow As Integer
    ''' <summary>
    ''' bFormset, bStudentsloaded and bSelstandardsloaded are separate Booleans. Each stays False
    ''' until code assigns it.
    ''' </summary>
    Dim bFormset As Boolean

End Class
End Namespace
