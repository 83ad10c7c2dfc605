' Declares the controls and private per-instance state of a Windows Forms configuration window, as
' one part of a partial class. Controls are Friend WithEvents fields, so a method in the class can
' handle their events with a Handles clause, and other code in the same assembly can reach them
' directly. The plain Dim fields are private and start at their type defaults each time a form
' instance is created: 0 for numbers, False for Boolean, Nothing for strings, arrays and objects.
Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Labels keep designer-style numbered names, and the numbering has gaps (there is no Label40
    ''' or Label42), so find a label by its field rather than by counting from the number.
    ''' </summary>
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    ''' <summary>
    ''' Delete and add buttons come in pairs here and again for assessors and doctors; WithEvents
    ''' lets each one be wired by a Handles clause without an explicit AddHandler.
    ''' </summary>
    Friend WithEvents cmdDeleteProvider As System.Windows.Forms.Button
    Friend WithEvents cmdAddProvider As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtProvLocation As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A FlexCell.Grid rather than a DataGridView, so code that fills or reads it uses that
    ''' library's own row and cell API.
    ''' </summary>
    Friend WithEvents grdAssessors As FlexCell.Grid
    Friend WithEvents txtAssCell As System.Windows.Forms.TextBox
    Friend WithEvents txtAssEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtAssNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtAssPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtAssAddPhysical2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssAddPhysical3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssAddPhysical4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssAddPhysical1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssAddPostal2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssAddPostal3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssAddPostal4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssAddPostal1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAssContact As System.Windows.Forms.TextBox
    Friend WithEvents txtAssessor As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteAssessor As System.Windows.Forms.Button
    Friend WithEvents cmdAddAssessor As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents grdDoctors As FlexCell.Grid
    Friend WithEvents txtDocPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtDoctor As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteDoctor As System.Windows.Forms.Button
    Friend WithEvents cmdAddDoctor As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The only RichTextBox among the entry fields, so it accepts multi-line text; its Text
    ''' property separates lines with a bare line feed, unlike a multiline TextBox, which uses
    ''' carriage return plus line feed.
    ''' </summary>
    Friend WithEvents txtDocAddress As System.Windows.Forms.RichTextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtRelationship As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ListBox holds Object items, so code reading SelectedItem must cast it, and SelectedIndex
    ''' is -1 when nothing is selected.
    ''' </summary>
    Friend WithEvents lstRelats As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A user control from the gw namespace; declaring it WithEvents exposes any events it raises
    ''' to Handles clauses in this class.
    ''' </summary>
    Friend WithEvents UcCourses1 As gw.ucCourses
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' Thirteen total boxes are declared: txtTotal plus txtTotal1 through txtTotal12. Their Text is
    ''' a String, so sums shown here must be formatted, and values read back must be parsed, which
    ''' is culture dependent: for example, "1,5" parses as 1.5 only under a comma-decimal culture.
    ''' </summary>
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal12 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal5 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal6 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal7 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal8 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal9 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal10 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal11 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal1 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' Twelve detail boxes, txtDetails1 through txtDetails12, declared out of numeric order;
    ''' declaration order has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents txtDetails2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails5 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails6 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails7 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails8 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails9 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails10 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails11 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails12 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetails1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtStudets2 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets3 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets4 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets5 As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A second user control from the gw namespace, wired for events in the same way as UcCourses1.
    ''' </summary>
    Friend WithEvents UcEmployers1 As gw.ucEmployers

    Dim s As String
    ''' <summary>
    ''' Starts as False on every new instance.
    ''' </summary>
    Dim bSetting As Boolean
    ''' <summary>
    ''' Style strings start as Nothing; the &amp; operator treats Nothing as an empty string, so
    ''' concatenating before assignment does not throw.
    ''' </summary>
    Dim Style1 As String
    Dim style2 As String
    Dim Style3 As String
    Dim sCodes As String
    Dim sDatain As String
    ''' <summary>
    ''' Long is 64-bit in VB.NET and starts at 0, so 0 can't be told apart from "not yet set" unless
    ''' code assigns it explicitly.
    ''' </summary>
    Dim currid As Long
    ''' <summary>
    ''' The WebClient is Nothing until assigned. Assigning a new instance to a WithEvents field
    ''' detaches Handles-based handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents client As System.Net.WebClient
    Dim style4 As String
    ''' <summary>
    ''' These ID fields all start at 0 for each form instance.
    ''' </summary>
    Dim lEmployerID As Long
    Dim lProviderID As Long
    Dim lAssessorID As Long
    Dim lDoctorID As Long
    Dim lUserID As Long
    ''' <summary>
    ''' Starts as Nothing; String.IsNullOrEmpty treats that the same as an empty string.
    ''' </summary>
    Dim sOldname As String
    ''' <summary>
    ''' The array is Nothing until ReDim runs, so UBound or indexing before then throws. After ReDim
    ''' cStudcosts(11), it holds 12 elements, indexed 0 to 11. Decimal keeps base-10 fractions
    ''' exact, so 0.1D + 0.2D equals 0.3D.
    ''' </summary>
    Dim cStudcosts() As Decimal

End Class
End Namespace
