Namespace gw
Partial Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdEmailsettings = New System.Windows.Forms.Button
        Me.cmdUsers = New System.Windows.Forms.Button
        Me.cmdExpenditure = New System.Windows.Forms.Button
        Me.cmdPopups = New System.Windows.Forms.Button
        Me.CmdDefaults = New System.Windows.Forms.Button
        Me.cmdLinks = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.grpEths = New System.Windows.Forms.GroupBox
        Me.lstEths2 = New System.Windows.Forms.ListBox
        Me.lstEths1 = New System.Windows.Forms.ListBox
        Me.optEths2 = New System.Windows.Forms.RadioButton
        Me.optEths1 = New System.Windows.Forms.RadioButton
        Me.Label153 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.optEdge = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtCMPath = New System.Windows.Forms.TextBox
        Me.optNeither = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.optKamar = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.optMUSAC = New System.Windows.Forms.RadioButton
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.optSelector1 = New System.Windows.Forms.RadioButton
        Me.optSelector0 = New System.Windows.Forms.RadioButton
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.lblEmails = New System.Windows.Forms.Label
        Me.cmdEmails = New System.Windows.Forms.Button
        Me.chkEmail = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbEmails = New System.Windows.Forms.ComboBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cmbPhotoformat = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPhotodir = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.optPostal = New System.Windows.Forms.RadioButton
        Me.optPhysical = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.chkHide1 = New System.Windows.Forms.CheckBox
        Me.chkHide0 = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtPrognum = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.pnlVersion = New System.Windows.Forms.Panel
        Me.Label57 = New System.Windows.Forms.Label
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.cmdSkip = New System.Windows.Forms.Button
        Me.cmdDownload = New System.Windows.Forms.Button
        Me.lblNewStandards = New System.Windows.Forms.Label
        Me.lblNewStar = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.cmdVersioncheck = New System.Windows.Forms.Button
        Me.cmbAutocheck = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtSchoolNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optVerlatest = New System.Windows.Forms.RadioButton
        Me.optVerall = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label124 = New System.Windows.Forms.Label
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.txtSchoolemail = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.txtSchoolprovider = New System.Windows.Forms.TextBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.grdEmployers = New FlexCell.Grid
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.txtEmpcat = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.lstEmpcats = New System.Windows.Forms.ListBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.txtProvLocation = New System.Windows.Forms.TextBox
        Me.grdProviders = New FlexCell.Grid
        Me.txtProvCell = New System.Windows.Forms.TextBox
        Me.txtProvEmail = New System.Windows.Forms.TextBox
        Me.txtProvNumber = New System.Windows.Forms.TextBox
        Me.txtProvPhone = New System.Windows.Forms.TextBox
        Me.txtProvAddPhysical2 = New System.Windows.Forms.TextBox
        Me.txtProvAddPhysical3 = New System.Windows.Forms.TextBox
        Me.txtProvAddPhysical4 = New System.Windows.Forms.TextBox
        Me.txtProvAddPhysical1 = New System.Windows.Forms.TextBox
        Me.txtProvAddPostal2 = New System.Windows.Forms.TextBox
        Me.txtProvAddPostal3 = New System.Windows.Forms.TextBox
        Me.txtProvAddPostal4 = New System.Windows.Forms.TextBox
        Me.txtProvAddPostal1 = New System.Windows.Forms.TextBox
        Me.txtProvContact = New System.Windows.Forms.TextBox
        Me.txtProvider = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.cmdDeleteProvider = New System.Windows.Forms.Button
        Me.cmdAddProvider = New System.Windows.Forms.Button
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.grdAssessors = New FlexCell.Grid
        Me.txtAssCell = New System.Windows.Forms.TextBox
        Me.txtAssEmail = New System.Windows.Forms.TextBox
        Me.txtAssNumber = New System.Windows.Forms.TextBox
        Me.txtAssPhone = New System.Windows.Forms.TextBox
        Me.txtAssAddPhysical2 = New System.Windows.Forms.TextBox
        Me.txtAssAddPhysical3 = New System.Windows.Forms.TextBox
        Me.txtAssAddPhysical4 = New System.Windows.Forms.TextBox
        Me.txtAssAddPhysical1 = New System.Windows.Forms.TextBox
        Me.txtAssAddPostal2 = New System.Windows.Forms.TextBox
        Me.txtAssAddPostal3 = New System.Windows.Forms.TextBox
        Me.txtAssAddPostal4 = New System.Windows.Forms.TextBox
        Me.txtAssAddPostal1 = New System.Windows.Forms.TextBox
        Me.txtAssContact = New System.Windows.Forms.TextBox
        Me.txtAssessor = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.cmdDeleteAssessor = New System.Windows.Forms.Button
        Me.cmdAddAssessor = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.txtDocAddress = New System.Windows.Forms.RichTextBox
        Me.grdDoctors = New FlexCell.Grid
        Me.txtDocPhone = New System.Windows.Forms.TextBox
        Me.txtDoctor = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.cmdDeleteDoctor = New System.Windows.Forms.Button
        Me.cmdAddDoctor = New System.Windows.Forms.Button
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.txtRelationship = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.lstRelats = New System.Windows.Forms.ListBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.txtTransport = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.lstTransport = New System.Windows.Forms.ListBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.lstPopups = New System.Windows.Forms.ListBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage19 = New System.Windows.Forms.TabPage
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.butLoading = New System.Windows.Forms.Button
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.txtIncome = New System.Windows.Forms.TextBox
        Me.txtBForward = New System.Windows.Forms.TextBox
        Me.txtTotalIncome = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.TabPage20 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.txtDetails2 = New System.Windows.Forms.TextBox
        Me.txtDetails3 = New System.Windows.Forms.TextBox
        Me.txtDetails4 = New System.Windows.Forms.TextBox
        Me.txtDetails5 = New System.Windows.Forms.TextBox
        Me.txtDetails6 = New System.Windows.Forms.TextBox
        Me.txtDetails7 = New System.Windows.Forms.TextBox
        Me.txtDetails8 = New System.Windows.Forms.TextBox
        Me.txtDetails9 = New System.Windows.Forms.TextBox
        Me.txtDetails10 = New System.Windows.Forms.TextBox
        Me.txtDetails11 = New System.Windows.Forms.TextBox
        Me.txtDetails12 = New System.Windows.Forms.TextBox
        Me.txtDetails1 = New System.Windows.Forms.TextBox
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.txtTotal12 = New System.Windows.Forms.TextBox
        Me.txtTotal2 = New System.Windows.Forms.TextBox
        Me.txtTotal3 = New System.Windows.Forms.TextBox
        Me.txtTotal4 = New System.Windows.Forms.TextBox
        Me.txtTotal5 = New System.Windows.Forms.TextBox
        Me.txtTotal6 = New System.Windows.Forms.TextBox
        Me.txtTotal7 = New System.Windows.Forms.TextBox
        Me.txtTotal8 = New System.Windows.Forms.TextBox
        Me.txtTotal9 = New System.Windows.Forms.TextBox
        Me.txtTotal10 = New System.Windows.Forms.TextBox
        Me.txtTotal11 = New System.Windows.Forms.TextBox
        Me.txtTotal1 = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage21 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.txtOvers = New System.Windows.Forms.TextBox
        Me.txtOvers12 = New System.Windows.Forms.TextBox
        Me.txtOvers2 = New System.Windows.Forms.TextBox
        Me.txtOvers3 = New System.Windows.Forms.TextBox
        Me.txtOvers4 = New System.Windows.Forms.TextBox
        Me.txtOvers5 = New System.Windows.Forms.TextBox
        Me.txtOvers6 = New System.Windows.Forms.TextBox
        Me.txtOvers7 = New System.Windows.Forms.TextBox
        Me.txtOvers8 = New System.Windows.Forms.TextBox
        Me.txtOvers9 = New System.Windows.Forms.TextBox
        Me.txtOvers10 = New System.Windows.Forms.TextBox
        Me.txtOvers11 = New System.Windows.Forms.TextBox
        Me.txtOvers1 = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.txtStudets2 = New System.Windows.Forms.TextBox
        Me.txtStudets3 = New System.Windows.Forms.TextBox
        Me.txtStudets4 = New System.Windows.Forms.TextBox
        Me.txtStudets5 = New System.Windows.Forms.TextBox
        Me.txtStudets6 = New System.Windows.Forms.TextBox
        Me.txtStudets7 = New System.Windows.Forms.TextBox
        Me.txtStudets8 = New System.Windows.Forms.TextBox
        Me.txtStudets9 = New System.Windows.Forms.TextBox
        Me.txtStudets10 = New System.Windows.Forms.TextBox
        Me.txtStudets11 = New System.Windows.Forms.TextBox
        Me.txtStudets12 = New System.Windows.Forms.TextBox
        Me.txtStudets1 = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.TabPage22 = New System.Windows.Forms.TabPage
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Label152 = New System.Windows.Forms.Label
        Me.cmdPrintcosts = New System.Windows.Forms.Button
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.txtNetIncome = New System.Windows.Forms.TextBox
        Me.Label148 = New System.Windows.Forms.Label
        Me.txtOHTotal = New System.Windows.Forms.TextBox
        Me.txtOH12 = New System.Windows.Forms.TextBox
        Me.txtOH2 = New System.Windows.Forms.TextBox
        Me.txtOH3 = New System.Windows.Forms.TextBox
        Me.txtBalance = New System.Windows.Forms.TextBox
        Me.txtTotExp = New System.Windows.Forms.TextBox
        Me.txtOH4 = New System.Windows.Forms.TextBox
        Me.txtOH5 = New System.Windows.Forms.TextBox
        Me.txtOH6 = New System.Windows.Forms.TextBox
        Me.txtOH7 = New System.Windows.Forms.TextBox
        Me.txtOH8 = New System.Windows.Forms.TextBox
        Me.txtOH9 = New System.Windows.Forms.TextBox
        Me.txtOH10 = New System.Windows.Forms.TextBox
        Me.txtOH11 = New System.Windows.Forms.TextBox
        Me.txtOH1 = New System.Windows.Forms.TextBox
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.txtGTotal1 = New System.Windows.Forms.TextBox
        Me.txtGTotal11 = New System.Windows.Forms.TextBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.txtGTotal10 = New System.Windows.Forms.TextBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.txtGTotal9 = New System.Windows.Forms.TextBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.txtGTotal = New System.Windows.Forms.TextBox
        Me.Label135 = New System.Windows.Forms.Label
        Me.txtGTotal8 = New System.Windows.Forms.TextBox
        Me.Label136 = New System.Windows.Forms.Label
        Me.txtGTotal12 = New System.Windows.Forms.TextBox
        Me.Label137 = New System.Windows.Forms.Label
        Me.txtGTotal7 = New System.Windows.Forms.TextBox
        Me.Label138 = New System.Windows.Forms.Label
        Me.txtGTotal2 = New System.Windows.Forms.TextBox
        Me.Label139 = New System.Windows.Forms.Label
        Me.txtGTotal6 = New System.Windows.Forms.TextBox
        Me.Label140 = New System.Windows.Forms.Label
        Me.txtGTotal3 = New System.Windows.Forms.TextBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.txtGTotal5 = New System.Windows.Forms.TextBox
        Me.Label142 = New System.Windows.Forms.Label
        Me.txtGTotal4 = New System.Windows.Forms.TextBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.txtStuds11 = New System.Windows.Forms.TextBox
        Me.txtStuds10 = New System.Windows.Forms.TextBox
        Me.txtStuds9 = New System.Windows.Forms.TextBox
        Me.txtStuds8 = New System.Windows.Forms.TextBox
        Me.txtStuds7 = New System.Windows.Forms.TextBox
        Me.txtStuds6 = New System.Windows.Forms.TextBox
        Me.txtStuds1 = New System.Windows.Forms.TextBox
        Me.txtStuds5 = New System.Windows.Forms.TextBox
        Me.txtStuds4 = New System.Windows.Forms.TextBox
        Me.txtStuds3 = New System.Windows.Forms.TextBox
        Me.txtStuds2 = New System.Windows.Forms.TextBox
        Me.txtStuds12 = New System.Windows.Forms.TextBox
        Me.txtStuds = New System.Windows.Forms.TextBox
        Me.txtOthers1 = New System.Windows.Forms.TextBox
        Me.txtOthers11 = New System.Windows.Forms.TextBox
        Me.txtOthers = New System.Windows.Forms.TextBox
        Me.txtOthers10 = New System.Windows.Forms.TextBox
        Me.txtOthers12 = New System.Windows.Forms.TextBox
        Me.txtOthers9 = New System.Windows.Forms.TextBox
        Me.txtOthers2 = New System.Windows.Forms.TextBox
        Me.txtOthers8 = New System.Windows.Forms.TextBox
        Me.txtOthers3 = New System.Windows.Forms.TextBox
        Me.txtOthers7 = New System.Windows.Forms.TextBox
        Me.txtOthers4 = New System.Windows.Forms.TextBox
        Me.txtOthers6 = New System.Windows.Forms.TextBox
        Me.txtOthers5 = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblPassword = New System.Windows.Forms.Label
        Me.cmdViewPassword = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.lstUsers = New System.Windows.Forms.ListBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.chkUtilities = New System.Windows.Forms.CheckBox
        Me.chkConfig = New System.Windows.Forms.CheckBox
        Me.chkPrintlists = New System.Windows.Forms.CheckBox
        Me.chkUsers = New System.Windows.Forms.CheckBox
        Me.chkViewonly = New System.Windows.Forms.CheckBox
        Me.chkStudents = New System.Windows.Forms.CheckBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.cmdDeluser = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.cmdAdduser = New System.Windows.Forms.Button
        Me.grdReport = New FlexCell.Grid
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderDiag1 = New System.Windows.Forms.FolderBrowserDialog
        Me.cpd1 = New C1.C1PrintDocument.C1PrintDocument
        Me.UcCourses1 = New gw.ucCourses
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.UcEmployers1 = New gw.ucEmployers
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.grpEths.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.pnlVersion.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1217, 627)
        Me.SplitContainer1.SplitterDistance = 137
        Me.SplitContainer1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdEmailsettings)
        Me.Panel1.Controls.Add(Me.cmdUsers)
        Me.Panel1.Controls.Add(Me.cmdExpenditure)
        Me.Panel1.Controls.Add(Me.cmdPopups)
        Me.Panel1.Controls.Add(Me.CmdDefaults)
        Me.Panel1.Controls.Add(Me.cmdLinks)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(137, 627)
        Me.Panel1.TabIndex = 1
        '
        'cmdEmailsettings
        '
        Me.cmdEmailsettings.BackColor = System.Drawing.Color.White
        Me.cmdEmailsettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmailsettings.Location = New System.Drawing.Point(12, 193)
        Me.cmdEmailsettings.Name = "cmdEmailsettings"
        Me.cmdEmailsettings.Size = New System.Drawing.Size(114, 47)
        Me.cmdEmailsettings.TabIndex = 20
        Me.cmdEmailsettings.Text = "Email Settings"
        Me.cmdEmailsettings.UseVisualStyleBackColor = False
        '
        'cmdUsers
        '
        Me.cmdUsers.BackColor = System.Drawing.Color.White
        Me.cmdUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUsers.Location = New System.Drawing.Point(12, 34)
        Me.cmdUsers.Name = "cmdUsers"
        Me.cmdUsers.Size = New System.Drawing.Size(114, 47)
        Me.cmdUsers.TabIndex = 19
        Me.cmdUsers.Text = "Users"
        Me.cmdUsers.UseVisualStyleBackColor = False
        '
        'cmdExpenditure
        '
        Me.cmdExpenditure.BackColor = System.Drawing.Color.White
        Me.cmdExpenditure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExpenditure.Location = New System.Drawing.Point(12, 299)
        Me.cmdExpenditure.Name = "cmdExpenditure"
        Me.cmdExpenditure.Size = New System.Drawing.Size(114, 50)
        Me.cmdExpenditure.TabIndex = 3
        Me.cmdExpenditure.Text = "Income and Expenditure "
        Me.cmdExpenditure.UseVisualStyleBackColor = False
        '
        'cmdPopups
        '
        Me.cmdPopups.BackColor = System.Drawing.Color.White
        Me.cmdPopups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPopups.Location = New System.Drawing.Point(12, 246)
        Me.cmdPopups.Name = "cmdPopups"
        Me.cmdPopups.Size = New System.Drawing.Size(114, 47)
        Me.cmdPopups.TabIndex = 2
        Me.cmdPopups.Text = "Popups"
        Me.cmdPopups.UseVisualStyleBackColor = False
        '
        'CmdDefaults
        '
        Me.CmdDefaults.BackColor = System.Drawing.Color.White
        Me.CmdDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDefaults.Location = New System.Drawing.Point(12, 140)
        Me.CmdDefaults.Name = "CmdDefaults"
        Me.CmdDefaults.Size = New System.Drawing.Size(114, 47)
        Me.CmdDefaults.TabIndex = 1
        Me.CmdDefaults.Text = "Default Settings"
        Me.CmdDefaults.UseVisualStyleBackColor = False
        '
        'cmdLinks
        '
        Me.cmdLinks.BackColor = System.Drawing.Color.White
        Me.cmdLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLinks.Location = New System.Drawing.Point(12, 87)
        Me.cmdLinks.Name = "cmdLinks"
        Me.cmdLinks.Size = New System.Drawing.Size(114, 47)
        Me.cmdLinks.TabIndex = 0
        Me.cmdLinks.Text = "SMS Package Links"
        Me.cmdLinks.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage16)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1076, 627)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1068, 601)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Blank"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1062, 595)
        Me.Panel3.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1068, 601)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Links"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.grpEths)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.optEdge)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.txtCMPath)
        Me.Panel4.Controls.Add(Me.optNeither)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.optKamar)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.optMUSAC)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1062, 595)
        Me.Panel4.TabIndex = 0
        '
        'grpEths
        '
        Me.grpEths.Controls.Add(Me.lstEths2)
        Me.grpEths.Controls.Add(Me.lstEths1)
        Me.grpEths.Controls.Add(Me.optEths2)
        Me.grpEths.Controls.Add(Me.optEths1)
        Me.grpEths.Controls.Add(Me.Label153)
        Me.grpEths.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEths.Location = New System.Drawing.Point(44, 242)
        Me.grpEths.Name = "grpEths"
        Me.grpEths.Size = New System.Drawing.Size(402, 298)
        Me.grpEths.TabIndex = 17
        Me.grpEths.TabStop = False
        Me.grpEths.Text = " Kamar/The Edge Ethnicities "
        '
        'lstEths2
        '
        Me.lstEths2.FormattingEnabled = True
        Me.lstEths2.ItemHeight = 16
        Me.lstEths2.Location = New System.Drawing.Point(217, 116)
        Me.lstEths2.Name = "lstEths2"
        Me.lstEths2.Size = New System.Drawing.Size(145, 164)
        Me.lstEths2.TabIndex = 20
        '
        'lstEths1
        '
        Me.lstEths1.FormattingEnabled = True
        Me.lstEths1.ItemHeight = 16
        Me.lstEths1.Location = New System.Drawing.Point(14, 116)
        Me.lstEths1.Name = "lstEths1"
        Me.lstEths1.Size = New System.Drawing.Size(145, 164)
        Me.lstEths1.TabIndex = 19
        '
        'optEths2
        '
        Me.optEths2.AutoSize = True
        Me.optEths2.Location = New System.Drawing.Point(217, 76)
        Me.optEths2.Name = "optEths2"
        Me.optEths2.Size = New System.Drawing.Size(135, 20)
        Me.optEths2.TabIndex = 18
        Me.optEths2.TabStop = True
        Me.optEths2.Text = "Second ethnicities"
        Me.optEths2.UseVisualStyleBackColor = True
        '
        'optEths1
        '
        Me.optEths1.AutoSize = True
        Me.optEths1.Location = New System.Drawing.Point(13, 76)
        Me.optEths1.Name = "optEths1"
        Me.optEths1.Size = New System.Drawing.Size(113, 20)
        Me.optEths1.TabIndex = 17
        Me.optEths1.TabStop = True
        Me.optEths1.Text = "First ethnicities"
        Me.optEths1.UseVisualStyleBackColor = True
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label153.Location = New System.Drawing.Point(10, 25)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(378, 32)
        Me.Label153.TabIndex = 14
        Me.Label153.Text = "If you are using Kamar then you have the choice of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "importing either the f" & _
            "irst or the second ethnicity for each student."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(22, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 20)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Default Settings"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(401, 144)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(226, 26)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Help on linking to The Edge"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'optEdge
        '
        Me.optEdge.AutoSize = True
        Me.optEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEdge.Location = New System.Drawing.Point(44, 147)
        Me.optEdge.Name = "optEdge"
        Me.optEdge.Size = New System.Drawing.Size(230, 20)
        Me.optEdge.TabIndex = 8
        Me.optEdge.TabStop = True
        Me.optEdge.Text = "WE are using MUSAC's The Edge"
        Me.optEdge.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(400, 174)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(226, 26)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Help on linking to Kamar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtCMPath
        '
        Me.txtCMPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCMPath.Location = New System.Drawing.Point(400, 116)
        Me.txtCMPath.Name = "txtCMPath"
        Me.txtCMPath.Size = New System.Drawing.Size(227, 22)
        Me.txtCMPath.TabIndex = 6
        '
        'optNeither
        '
        Me.optNeither.AutoSize = True
        Me.optNeither.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNeither.Location = New System.Drawing.Point(44, 207)
        Me.optNeither.Name = "optNeither"
        Me.optNeither.Size = New System.Drawing.Size(189, 20)
        Me.optNeither.TabIndex = 4
        Me.optNeither.TabStop = True
        Me.optNeither.Text = "WE are using none of these"
        Me.optNeither.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(37, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(339, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Is your school using one of these SMS systems?"
        '
        'optKamar
        '
        Me.optKamar.AutoSize = True
        Me.optKamar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKamar.Location = New System.Drawing.Point(44, 177)
        Me.optKamar.Name = "optKamar"
        Me.optKamar.Size = New System.Drawing.Size(253, 20)
        Me.optKamar.TabIndex = 3
        Me.optKamar.TabStop = True
        Me.optKamar.Text = "WE are using Kamar, PCSchool or IES"
        Me.optKamar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(37, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(390, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "If so, the information stored there will be available in this package"
        '
        'optMUSAC
        '
        Me.optMUSAC.AutoSize = True
        Me.optMUSAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMUSAC.Location = New System.Drawing.Point(44, 117)
        Me.optMUSAC.Name = "optMUSAC"
        Me.optMUSAC.Size = New System.Drawing.Size(292, 20)
        Me.optMUSAC.TabIndex = 2
        Me.optMUSAC.TabStop = True
        Me.optMUSAC.Text = "WE are using MUSAC's Classroom Manager"
        Me.optMUSAC.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1068, 601)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Default Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Controls.Add(Me.GroupBox14)
        Me.Panel5.Controls.Add(Me.GroupBox12)
        Me.Panel5.Controls.Add(Me.GroupBox11)
        Me.Panel5.Controls.Add(Me.GroupBox10)
        Me.Panel5.Controls.Add(Me.GroupBox9)
        Me.Panel5.Controls.Add(Me.GroupBox5)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.GroupBox4)
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1068, 601)
        Me.Panel5.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(541, 422)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(351, 75)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "  Document Margin Settings "
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(43, 23)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(263, 35)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Re-open all Margin Requests"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.White
        Me.GroupBox14.Controls.Add(Me.optSelector1)
        Me.GroupBox14.Controls.Add(Me.optSelector0)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(541, 330)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(351, 86)
        Me.GroupBox14.TabIndex = 13
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "   Show the Student Selector pop-out "
        '
        'optSelector1
        '
        Me.optSelector1.AutoSize = True
        Me.optSelector1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSelector1.Location = New System.Drawing.Point(36, 48)
        Me.optSelector1.Name = "optSelector1"
        Me.optSelector1.Size = New System.Drawing.Size(213, 20)
        Me.optSelector1.TabIndex = 3
        Me.optSelector1.TabStop = True
        Me.optSelector1.Text = "When the mouse passes over it"
        Me.optSelector1.UseVisualStyleBackColor = True
        '
        'optSelector0
        '
        Me.optSelector0.AutoSize = True
        Me.optSelector0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSelector0.Location = New System.Drawing.Point(36, 25)
        Me.optSelector0.Name = "optSelector0"
        Me.optSelector0.Size = New System.Drawing.Size(185, 20)
        Me.optSelector0.TabIndex = 4
        Me.optSelector0.TabStop = True
        Me.optSelector0.Text = "When the mouse is clicked"
        Me.optSelector0.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.White
        Me.GroupBox12.Controls.Add(Me.lblEmails)
        Me.GroupBox12.Controls.Add(Me.cmdEmails)
        Me.GroupBox12.Controls.Add(Me.chkEmail)
        Me.GroupBox12.Controls.Add(Me.Label16)
        Me.GroupBox12.Controls.Add(Me.cmbEmails)
        Me.GroupBox12.Controls.Add(Me.txtEmail)
        Me.GroupBox12.Controls.Add(Me.Label12)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox12.Location = New System.Drawing.Point(541, 182)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(351, 135)
        Me.GroupBox12.TabIndex = 11
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = " Student Internal Emails  "
        '
        'lblEmails
        '
        Me.lblEmails.AutoSize = True
        Me.lblEmails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmails.Location = New System.Drawing.Point(72, 104)
        Me.lblEmails.Name = "lblEmails"
        Me.lblEmails.Size = New System.Drawing.Size(0, 16)
        Me.lblEmails.TabIndex = 10
        '
        'cmdEmails
        '
        Me.cmdEmails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmails.Location = New System.Drawing.Point(53, 99)
        Me.cmdEmails.Name = "cmdEmails"
        Me.cmdEmails.Size = New System.Drawing.Size(223, 26)
        Me.cmdEmails.TabIndex = 9
        Me.cmdEmails.Text = "Allocate Email Addresses"
        Me.cmdEmails.UseVisualStyleBackColor = True
        '
        'chkEmail
        '
        Me.chkEmail.AutoSize = True
        Me.chkEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmail.Location = New System.Drawing.Point(30, 76)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Size = New System.Drawing.Size(236, 20)
        Me.chkEmail.TabIndex = 8
        Me.chkEmail.Text = "Overwrite Existing email addresses"
        Me.chkEmail.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(165, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(22, 16)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "@"
        '
        'cmbEmails
        '
        Me.cmbEmails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmails.FormattingEnabled = True
        Me.cmbEmails.Items.AddRange(New Object() {"Local school ID", "bloggs.sally", "sally.bloggs", "sallybloggs", "bloggssally", "s.bloggs"})
        Me.cmbEmails.Location = New System.Drawing.Point(29, 44)
        Me.cmbEmails.Name = "cmbEmails"
        Me.cmbEmails.Size = New System.Drawing.Size(130, 24)
        Me.cmbEmails.TabIndex = 6
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(193, 44)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(132, 22)
        Me.txtEmail.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(215, 16)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Set all student email addresses to :"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.White
        Me.GroupBox11.Controls.Add(Me.cmbPhotoformat)
        Me.GroupBox11.Controls.Add(Me.Label10)
        Me.GroupBox11.Controls.Add(Me.txtPhotodir)
        Me.GroupBox11.Controls.Add(Me.Label9)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(541, 40)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(351, 135)
        Me.GroupBox11.TabIndex = 10
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = " Student Photographs"
        '
        'cmbPhotoformat
        '
        Me.cmbPhotoformat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPhotoformat.FormattingEnabled = True
        Me.cmbPhotoformat.Location = New System.Drawing.Point(30, 99)
        Me.cmbPhotoformat.Name = "cmbPhotoformat"
        Me.cmbPhotoformat.Size = New System.Drawing.Size(276, 24)
        Me.cmbPhotoformat.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(238, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Photograph file name are in the format :"
        '
        'txtPhotodir
        '
        Me.txtPhotodir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhotodir.Location = New System.Drawing.Point(28, 50)
        Me.txtPhotodir.Name = "txtPhotodir"
        Me.txtPhotodir.Size = New System.Drawing.Size(278, 22)
        Me.txtPhotodir.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(185, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Photographs are in the folder :"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.White
        Me.GroupBox10.Controls.Add(Me.optPostal)
        Me.GroupBox10.Controls.Add(Me.optPhysical)
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(44, 338)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(478, 72)
        Me.GroupBox10.TabIndex = 9
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = " Employer's Address  "
        '
        'optPostal
        '
        Me.optPostal.AutoSize = True
        Me.optPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPostal.Location = New System.Drawing.Point(253, 41)
        Me.optPostal.Name = "optPostal"
        Me.optPostal.Size = New System.Drawing.Size(118, 20)
        Me.optPostal.TabIndex = 4
        Me.optPostal.TabStop = True
        Me.optPostal.Text = "Postal Address"
        Me.optPostal.UseVisualStyleBackColor = True
        '
        'optPhysical
        '
        Me.optPhysical.AutoSize = True
        Me.optPhysical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPhysical.Location = New System.Drawing.Point(253, 18)
        Me.optPhysical.Name = "optPhysical"
        Me.optPhysical.Size = New System.Drawing.Size(131, 20)
        Me.optPhysical.TabIndex = 3
        Me.optPhysical.TabStop = True
        Me.optPhysical.Text = "Physical Address"
        Me.optPhysical.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(161, 32)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "When printing TEC forms, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "use the employer's "
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.White
        Me.GroupBox9.Controls.Add(Me.chkHide1)
        Me.GroupBox9.Controls.Add(Me.chkHide0)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(44, 260)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
