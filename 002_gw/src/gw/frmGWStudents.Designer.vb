Namespace gw
Partial Class frmGWStudents
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWStudents))
        Me.pnlSelect = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grdPickkids = New FlexCell.Grid
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.chk11 = New System.Windows.Forms.CheckBox
        Me.chk12 = New System.Windows.Forms.CheckBox
        Me.chk13 = New System.Windows.Forms.CheckBox
        Me.chk10 = New System.Windows.Forms.CheckBox
        Me.chk9 = New System.Windows.Forms.CheckBox
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.cmdClass = New System.Windows.Forms.Button
        Me.cmdSMS = New System.Windows.Forms.Button
        Me.cmdGateway = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.cmbIwi2 = New System.Windows.Forms.ComboBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.chkVPS = New System.Windows.Forms.CheckBox
        Me.chkPass = New System.Windows.Forms.CheckBox
        Me.cmbIwi = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.rtb1 = New System.Windows.Forms.RichTextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.lblLocalschoolid = New System.Windows.Forms.Label
        Me.optFemale = New System.Windows.Forms.RadioButton
        Me.optMale = New System.Windows.Forms.RadioButton
        Me.cmbLicense = New System.Windows.Forms.ComboBox
        Me.cmbEthnicity = New System.Windows.Forms.ComboBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdPrintadocument = New System.Windows.Forms.Button
        Me.cmdSearchforstudent = New System.Windows.Forms.Button
        Me.cmdDeletestudent = New System.Windows.Forms.Button
        Me.cmdAddnewstudent = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtTechtrainingno = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtDateofbirth = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNSID = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPreferred = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtHomephone = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCellphone = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtAddress3 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAddress4 = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFirstnames = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPostcode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAddress5 = New System.Windows.Forms.TextBox
        Me.txtFamilyname = New System.Windows.Forms.TextBox
        Me.optDiverse = New System.Windows.Forms.RadioButton
        Me.Label64 = New System.Windows.Forms.Label
        Me.cmbSchool = New System.Windows.Forms.ComboBox
        Me.vsiStudent = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.grdCourses1 = New FlexCell.Grid
        Me.grdPlacements1 = New FlexCell.Grid
        Me.cmdDown = New System.Windows.Forms.Button
        Me.cmdRight = New System.Windows.Forms.Button
        Me.cmdLeft = New System.Windows.Forms.Button
        Me.cmdUp = New System.Windows.Forms.Button
        Me.picPhoto = New System.Windows.Forms.PictureBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.rtbPlan = New System.Windows.Forms.RichTextBox
        Me.grdVisits = New FlexCell.Grid
        Me.grdPlan = New FlexCell.Grid
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Button20 = New System.Windows.Forms.Button
        Me.picGoBack2 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.cmdForms12 = New System.Windows.Forms.Button
        Me.chkForms12 = New System.Windows.Forms.CheckBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Button19 = New System.Windows.Forms.Button
        Me.cmdForms11 = New System.Windows.Forms.Button
        Me.cmdForms10 = New System.Windows.Forms.Button
        Me.cmdForms9 = New System.Windows.Forms.Button
        Me.cmdForms8 = New System.Windows.Forms.Button
        Me.cmdForms7 = New System.Windows.Forms.Button
        Me.cmdForms6 = New System.Windows.Forms.Button
        Me.cmdForms5 = New System.Windows.Forms.Button
        Me.cmdForms4 = New System.Windows.Forms.Button
        Me.cmdForms3 = New System.Windows.Forms.Button
        Me.cmdForms2 = New System.Windows.Forms.Button
        Me.cmdForms1 = New System.Windows.Forms.Button
        Me.cmdForms0 = New System.Windows.Forms.Button
        Me.picGoBack = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.chkForms11 = New System.Windows.Forms.CheckBox
        Me.chkForms10 = New System.Windows.Forms.CheckBox
        Me.chkForms9 = New System.Windows.Forms.CheckBox
        Me.chkForms8 = New System.Windows.Forms.CheckBox
        Me.chkForms7 = New System.Windows.Forms.CheckBox
        Me.chkForms6 = New System.Windows.Forms.CheckBox
        Me.chkForms5 = New System.Windows.Forms.CheckBox
        Me.chkForms4 = New System.Windows.Forms.CheckBox
        Me.chkForms3 = New System.Windows.Forms.CheckBox
        Me.chkForms2 = New System.Windows.Forms.CheckBox
        Me.chkForms1 = New System.Windows.Forms.CheckBox
        Me.chkForms0 = New System.Windows.Forms.CheckBox
        Me.lblFormssigned = New System.Windows.Forms.Label
        Me.pnlEmployers = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.UcEmployers1 = New gw.ucEmployers
        Me.vsiPlacement = New System.Windows.Forms.TabControl
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.grdPCosts = New FlexCell.Grid
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.cmbTransFrom = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtTransDetail = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.cmbTransTo = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Label89 = New System.Windows.Forms.Label
        Me.cmbWithdrawn = New System.Windows.Forms.ComboBox
        Me.txtDateReported = New System.Windows.Forms.TextBox
        Me.txtDatewithdrawn = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtOutcome = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtPhn2 = New System.Windows.Forms.TextBox
        Me.txtCon2 = New System.Windows.Forms.TextBox
        Me.txtEmp2 = New System.Windows.Forms.TextBox
        Me.cmbOutcome = New System.Windows.Forms.ComboBox
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.txtPlacementNotes = New System.Windows.Forms.TextBox
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtEmployerComment = New System.Windows.Forms.TextBox
        Me.txtReportComment = New System.Windows.Forms.TextBox
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.cmbTEC1 = New System.Windows.Forms.ComboBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.chkTPF = New System.Windows.Forms.CheckBox
        Me.cmbTEC0 = New System.Windows.Forms.ComboBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.grdStudentUnits = New FlexCell.Grid
        Me.grdPlacements = New FlexCell.Grid
        Me.lblNonefound = New System.Windows.Forms.Label
        Me.txtPComment = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.cmbPDay = New System.Windows.Forms.ComboBox
        Me.cmbPathway = New System.Windows.Forms.ComboBox
        Me.cmbArea = New System.Windows.Forms.ComboBox
        Me.txtPClothing = New System.Windows.Forms.TextBox
        Me.txtPEnd = New System.Windows.Forms.TextBox
        Me.txtPStart = New System.Windows.Forms.TextBox
        Me.txtPDuration = New System.Windows.Forms.TextBox
        Me.txtPTimes = New System.Windows.Forms.TextBox
        Me.txtPHours = New System.Windows.Forms.TextBox
        Me.txtPlacement = New System.Windows.Forms.TextBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.lblPhysical = New System.Windows.Forms.Label
        Me.Button25 = New System.Windows.Forms.Button
        Me.cmbEmpcat = New System.Windows.Forms.ComboBox
        Me.lblCell = New System.Windows.Forms.Label
        Me.lblWebsite = New System.Windows.Forms.Label
        Me.lblPostal = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblContact = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.cmbEmployers = New System.Windows.Forms.ComboBox
        Me.lblEmpID = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblpaths = New System.Windows.Forms.Label
        Me.lblPath1 = New System.Windows.Forms.Label
        Me.lblPath2 = New System.Windows.Forms.Label
        Me.lblPath3 = New System.Windows.Forms.Label
        Me.lblPath4 = New System.Windows.Forms.Label
        Me.lblPath5 = New System.Windows.Forms.Label
        Me.lblPath6 = New System.Windows.Forms.Label
        Me.cmdDeleteplacement = New System.Windows.Forms.Button
        Me.cmdCopyplacement = New System.Windows.Forms.Button
        Me.cmdSelplacementunits = New System.Windows.Forms.Button
        Me.cmdAddplacement = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblCourses = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chkPaid = New System.Windows.Forms.CheckBox
        Me.grdCCosts = New FlexCell.Grid
        Me.tabCourses = New System.Windows.Forms.TabControl
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.grdStudentCourseUnits = New FlexCell.Grid
        Me.TabPage18 = New System.Windows.Forms.TabPage
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.grdStudentCourseOthers = New FlexCell.Grid
        Me.Label124 = New System.Windows.Forms.Label
        Me.lblProvider2 = New System.Windows.Forms.Label
        Me.lblProvider1 = New System.Windows.Forms.Label
        Me.lblCoursetitle = New System.Windows.Forms.Label
        Me.txtCEnddate = New System.Windows.Forms.TextBox
        Me.txtCDuration = New System.Windows.Forms.TextBox
        Me.txtCTimesnote = New System.Windows.Forms.TextBox
        Me.txtCCoursecost = New System.Windows.Forms.TextBox
        Me.txtCStartdate = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.cmbCourses = New System.Windows.Forms.ComboBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.lblCNonefound = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.lblCPath1 = New System.Windows.Forms.Label
        Me.lblCPath2 = New System.Windows.Forms.Label
        Me.lblCPath3 = New System.Windows.Forms.Label
        Me.lblCPath4 = New System.Windows.Forms.Label
        Me.lblCPath5 = New System.Windows.Forms.Label
        Me.lblCPath6 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.cmbAttachment = New System.Windows.Forms.ComboBox
        Me.grdCourses = New FlexCell.Grid
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.grdOthers = New FlexCell.Grid
        Me.grdCreds = New FlexCell.Grid
        Me.grdSummary = New FlexCell.Grid
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Button12 = New System.Windows.Forms.Button
        Me.grdCostSummary = New FlexCell.Grid
        Me.Label85 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.C1PrintPreview1 = New C1.Win.C1PrintPreview.C1PrintPreview
        Me.cpd2 = New C1.C1PrintDocument.C1PrintDocument
        Me.c1pBtnFilePrint2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseZoom2 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.Button15 = New System.Windows.Forms.Button
        Me.grdSds = New FlexCell.Grid
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.grdLoaned = New FlexCell.Grid
        Me.grdNotes = New FlexCell.Grid
        Me.Label86 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Button24 = New System.Windows.Forms.Button
        Me.optTetNo = New System.Windows.Forms.RadioButton
        Me.optTetYes = New System.Windows.Forms.RadioButton
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.cmbDoctors = New System.Windows.Forms.ComboBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.txtMedother = New System.Windows.Forms.TextBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.txtMedications = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.txtTetanus = New System.Windows.Forms.TextBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.txtMedical = New System.Windows.Forms.TextBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button23 = New System.Windows.Forms.Button
        Me.cmbCG2Relat = New System.Windows.Forms.ComboBox
        Me.txtCG2Email = New System.Windows.Forms.TextBox
        Me.txtCG2Cell = New System.Windows.Forms.TextBox
        Me.txtCG2Phone = New System.Windows.Forms.TextBox
        Me.txtCG2Name = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.cmbCG1Relat = New System.Windows.Forms.ComboBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.txtSalutation = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.txtCG1Email = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.txtCG1Cell = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.txtCG1Phone = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.txtCG1Name = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtCellPhone2 = New System.Windows.Forms.TextBox
        Me.txtHomePhone2 = New System.Windows.Forms.TextBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.grdMissing = New FlexCell.Grid
        Me.lstRetrieved = New System.Windows.Forms.ListBox
        Me.cmdKeep = New System.Windows.Forms.Button
        Me.cmdImport = New System.Windows.Forms.Button
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.cpp1 = New C1.Win.C1PrintPreview.C1PrintPreview
        Me.cpd1 = New C1.C1PrintDocument.C1PrintDocument
        Me.c1pBtnPageSetup1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnStop1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseZoom1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnFilePrint1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnMouseZoomOut1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator3 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoFirst1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoPrev1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoNext1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnGoLast1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator4 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnZoomOut1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnZoomIn1 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.c1pBtnSeparator6 = New C1.Win.C1PrintPreview.PreviewToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlSelect.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.vsiStudent.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.picGoBack2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel20.SuspendLayout()
        CType(Me.picGoBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEmployers.SuspendLayout()
        Me.vsiPlacement.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tabCourses.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PrintPreview1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.cpp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSelect
        '
        Me.pnlSelect.BackColor = System.Drawing.Color.PowderBlue
        Me.pnlSelect.Controls.Add(Me.PictureBox1)
        Me.pnlSelect.Controls.Add(Me.grdPickkids)
        Me.pnlSelect.Controls.Add(Me.pb1)
        Me.pnlSelect.Controls.Add(Me.chkAll)
        Me.pnlSelect.Controls.Add(Me.chk11)
        Me.pnlSelect.Controls.Add(Me.chk12)
        Me.pnlSelect.Controls.Add(Me.chk13)
        Me.pnlSelect.Controls.Add(Me.chk10)
        Me.pnlSelect.Controls.Add(Me.chk9)
        Me.pnlSelect.Controls.Add(Me.txtSearch)
        Me.pnlSelect.Controls.Add(Me.cmdClass)
        Me.pnlSelect.Controls.Add(Me.cmdSMS)
        Me.pnlSelect.Controls.Add(Me.cmdGateway)
        Me.pnlSelect.Controls.Add(Me.Label2)
        Me.pnlSelect.Controls.Add(Me.lbl1)
        Me.pnlSelect.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSelect.Location = New System.Drawing.Point(0, 0)
        Me.pnlSelect.Name = "pnlSelect"
        Me.pnlSelect.Size = New System.Drawing.Size(45, 617)
        Me.pnlSelect.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.PictureBox1.ImageLocation = "0,0"
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(17, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(28, 617)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'grdPickkids
        '
        Me.grdPickkids.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdPickkids.CheckedImage = CType(resources.GetObject("grdPickkids.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPickkids.Location = New System.Drawing.Point(12, 68)
        Me.grdPickkids.Name = "grdPickkids"
        Me.grdPickkids.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdPickkids.Size = New System.Drawing.Size(251, 516)
        Me.grdPickkids.TabIndex = 5
        Me.grdPickkids.UncheckedImage = CType(resources.GetObject("grdPickkids.UncheckedImage"), System.Drawing.Bitmap)
        '
        'pb1
        '
        Me.pb1.ForeColor = System.Drawing.Color.PowderBlue
        Me.pb1.Location = New System.Drawing.Point(12, 269)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(239, 27)
        Me.pb1.TabIndex = 14
        Me.pb1.Visible = False
        '
        'chkAll
        '
        Me.chkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAll.AutoSize = True
        Me.chkAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAll.Location = New System.Drawing.Point(209, 590)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(37, 17)
        Me.chkAll.TabIndex = 12
        Me.chkAll.Tag = "0"
        Me.chkAll.Text = "All"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'chk11
        '
        Me.chk11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk11.AutoSize = True
        Me.chk11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk11.Location = New System.Drawing.Point(86, 590)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(38, 17)
        Me.chk11.TabIndex = 11
        Me.chk11.Tag = "11"
        Me.chk11.Text = "11"
        Me.chk11.UseVisualStyleBackColor = True
        '
        'chk12
        '
        Me.chk12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk12.AutoSize = True
        Me.chk12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk12.Location = New System.Drawing.Point(126, 590)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(38, 17)
        Me.chk12.TabIndex = 10
        Me.chk12.Tag = "12"
        Me.chk12.Text = "12"
        Me.chk12.UseVisualStyleBackColor = True
        '
        'chk13
        '
        Me.chk13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk13.AutoSize = True
        Me.chk13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk13.Location = New System.Drawing.Point(165, 590)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(38, 17)
        Me.chk13.TabIndex = 9
        Me.chk13.Tag = "13"
        Me.chk13.Text = "13"
        Me.chk13.UseVisualStyleBackColor = True
        '
        'chk10
        '
        Me.chk10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk10.AutoSize = True
        Me.chk10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk10.Location = New System.Drawing.Point(45, 590)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(38, 17)
        Me.chk10.TabIndex = 8
        Me.chk10.Tag = "10"
        Me.chk10.Text = "10"
        Me.chk10.UseVisualStyleBackColor = True
        '
        'chk9
        '
        Me.chk9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk9.AutoSize = True
        Me.chk9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk9.Location = New System.Drawing.Point(7, 590)
        Me.chk9.Name = "chk9"
        Me.chk9.Size = New System.Drawing.Size(32, 17)
        Me.chk9.TabIndex = 7
        Me.chk9.Tag = "9"
        Me.chk9.Text = "9"
        Me.chk9.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(203, 9)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(48, 20)
        Me.txtSearch.TabIndex = 6
        '
        'cmdClass
        '
        Me.cmdClass.Location = New System.Drawing.Point(177, 36)
        Me.cmdClass.Name = "cmdClass"
        Me.cmdClass.Size = New System.Drawing.Size(74, 23)
        Me.cmdClass.TabIndex = 4
        Me.cmdClass.Text = "By Class"
        Me.cmdClass.UseVisualStyleBackColor = True
        '
        'cmdSMS
        '
        Me.cmdSMS.Location = New System.Drawing.Point(99, 36)
        Me.cmdSMS.Name = "cmdSMS"
        Me.cmdSMS.Size = New System.Drawing.Size(76, 23)
        Me.cmdSMS.TabIndex = 3
        Me.cmdSMS.Text = "From Musac"
        Me.cmdSMS.UseVisualStyleBackColor = True
        '
        'cmdGateway
        '
        Me.cmdGateway.Location = New System.Drawing.Point(12, 36)
        Me.cmdGateway.Name = "cmdGateway"
        Me.cmdGateway.Size = New System.Drawing.Size(85, 23)
        Me.cmdGateway.TabIndex = 2
        Me.cmdGateway.Text = "From Gateway"
        Me.cmdGateway.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(148, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Look for:"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(12, 12)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(129, 16)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "Student Selection"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1204, 617)
        Me.Panel1.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlSelect)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbIwi2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label128)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkVPS)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkPass)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbIwi)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.rtb1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblLocalschoolid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.optFemale)
        Me.SplitContainer1.Panel1.Controls.Add(Me.optMale)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbLicense)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbEthnicity)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdNext)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdBack)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdPrintadocument)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdSearchforstudent)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdDeletestudent)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdAddnewstudent)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label21)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label20)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtTechtrainingno)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label19)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label18)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtDateofbirth)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label17)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label16)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAddress2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAddress1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtNSID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtYear)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtPreferred)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtHomephone)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCellphone)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAddress3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAddress4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmail)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFirstnames)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtPostcode)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAddress5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFamilyname)
        Me.SplitContainer1.Panel1.Controls.Add(Me.optDiverse)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label64)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbSchool)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.vsiStudent)
        Me.SplitContainer1.Size = New System.Drawing.Size(1204, 617)
        Me.SplitContainer1.SplitterDistance = 290
        Me.SplitContainer1.TabIndex = 1
        '
        'cmbIwi2
        '
        Me.cmbIwi2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbIwi2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbIwi2.FormattingEnabled = True
        Me.cmbIwi2.Location = New System.Drawing.Point(106, 405)
        Me.cmbIwi2.Name = "cmbIwi2"
        Me.cmbIwi2.Size = New System.Drawing.Size(133, 21)
        Me.cmbIwi2.TabIndex = 155
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(36, 408)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(29, 13)
        Me.Label128.TabIndex = 156
        Me.Label128.Text = "Iwi 2"
        '
        'chkVPS
        '
        Me.chkVPS.AutoSize = True
        Me.chkVPS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkVPS.Location = New System.Drawing.Point(160, 496)
        Me.chkVPS.Name = "chkVPS"
        Me.chkVPS.Size = New System.Drawing.Size(110, 17)
        Me.chkVPS.TabIndex = 151
        Me.chkVPS.Text = "Voc Path Student"
        Me.chkVPS.UseVisualStyleBackColor = True
        '
        'chkPass
        '
        Me.chkPass.AutoSize = True
        Me.chkPass.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPass.Location = New System.Drawing.Point(35, 496)
        Me.chkPass.Name = "chkPass"
        Me.chkPass.Size = New System.Drawing.Size(102, 17)
        Me.chkPass.TabIndex = 150
        Me.chkPass.Text = "Vehicle Pass     "
        Me.chkPass.UseVisualStyleBackColor = True
        '
        'cmbIwi
        '
        Me.cmbIwi.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbIwi.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbIwi.FormattingEnabled = True
        Me.cmbIwi.Location = New System.Drawing.Point(106, 382)
        Me.cmbIwi.Name = "cmbIwi"
        Me.cmbIwi.Size = New System.Drawing.Size(133, 21)
        Me.cmbIwi.TabIndex = 17
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(245, 382)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(24, 19)
        Me.Button3.TabIndex = 149
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(245, 359)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 19)
        Me.Button1.TabIndex = 147
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'rtb1
        '
        Me.rtb1.Location = New System.Drawing.Point(42, 142)
        Me.rtb1.Name = "rtb1"
        Me.rtb1.Size = New System.Drawing.Size(54, 20)
        Me.rtb1.TabIndex = 146
        Me.rtb1.Text = ""
        Me.rtb1.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(216, 596)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(47, 13)
        Me.lblID.TabIndex = 145
        Me.lblID.Text = "Local ID"
        Me.lblID.Visible = False
        '
        'lblLocalschoolid
        '
        Me.lblLocalschoolid.AutoSize = True
        Me.lblLocalschoolid.Location = New System.Drawing.Point(130, 596)
        Me.lblLocalschoolid.Name = "lblLocalschoolid"
        Me.lblLocalschoolid.Size = New System.Drawing.Size(83, 13)
        Me.lblLocalschoolid.TabIndex = 144
        Me.lblLocalschoolid.Text = "Local School ID"
        '
        'optFemale
        '
        Me.optFemale.AutoSize = True
        Me.optFemale.Location = New System.Drawing.Point(152, 340)
        Me.optFemale.Name = "optFemale"
        Me.optFemale.Size = New System.Drawing.Size(59, 17)
        Me.optFemale.TabIndex = 143
        Me.optFemale.TabStop = True
        Me.optFemale.Text = "Female"
        Me.optFemale.UseVisualStyleBackColor = True
        '
        'optMale
        '
        Me.optMale.AutoSize = True
        Me.optMale.Location = New System.Drawing.Point(105, 340)
        Me.optMale.Name = "optMale"
        Me.optMale.Size = New System.Drawing.Size(48, 17)
        Me.optMale.TabIndex = 142
        Me.optMale.TabStop = True
        Me.optMale.Text = "Male"
        Me.optMale.UseVisualStyleBackColor = True
        '
        'cmbLicense
        '
        Me.cmbLicense.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbLicense.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLicense.FormattingEnabled = True
        Me.cmbLicense.Items.AddRange(New Object() {"None", "Restricted", "Full", "Learner"})
        Me.cmbLicense.Location = New System.Drawing.Point(128, 448)
        Me.cmbLicense.Name = "cmbLicense"
        Me.cmbLicense.Size = New System.Drawing.Size(141, 21)
        Me.cmbLicense.TabIndex = 19
        '
        'cmbEthnicity
        '
        Me.cmbEthnicity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbEthnicity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEthnicity.FormattingEnabled = True
        Me.cmbEthnicity.Location = New System.Drawing.Point(106, 358)
        Me.cmbEthnicity.Name = "cmbEthnicity"
        Me.cmbEthnicity.Size = New System.Drawing.Size(134, 21)
        Me.cmbEthnicity.TabIndex = 16
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(38, 296)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(54, 24)
        Me.Button8.TabIndex = 138
        Me.Button8.Text = "Email"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(215, 567)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(54, 26)
        Me.cmdNext.TabIndex = 137
        Me.cmdNext.Text = "Next >"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(155, 567)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(54, 26)
        Me.cmdBack.TabIndex = 136
        Me.cmdBack.Text = "< Back"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'cmdPrintadocument
        '
        Me.cmdPrintadocument.Location = New System.Drawing.Point(35, 567)
        Me.cmdPrintadocument.Name = "cmdPrintadocument"
        Me.cmdPrintadocument.Size = New System.Drawing.Size(114, 26)
        Me.cmdPrintadocument.TabIndex = 135
        Me.cmdPrintadocument.Text = "Print a document"
        Me.cmdPrintadocument.UseVisualStyleBackColor = True
        '
        'cmdSearchforstudent
        '
        Me.cmdSearchforstudent.Location = New System.Drawing.Point(155, 541)
        Me.cmdSearchforstudent.Name = "cmdSearchforstudent"
        Me.cmdSearchforstudent.Size = New System.Drawing.Size(114, 26)
        Me.cmdSearchforstudent.TabIndex = 134
        Me.cmdSearchforstudent.Text = "&Search for a Student"
        Me.cmdSearchforstudent.UseVisualStyleBackColor = True
        '
        'cmdDeletestudent
        '
        Me.cmdDeletestudent.Location = New System.Drawing.Point(35, 541)
        Me.cmdDeletestudent.Name = "cmdDeletestudent"
        Me.cmdDeletestudent.Size = New System.Drawing.Size(114, 26)
        Me.cmdDeletestudent.TabIndex = 133
        Me.cmdDeletestudent.Text = "Delete this Student"
        Me.cmdDeletestudent.UseVisualStyleBackColor = True
        '
        'cmdAddnewstudent
        '
        Me.cmdAddnewstudent.Location = New System.Drawing.Point(35, 514)
        Me.cmdAddnewstudent.Name = "cmdAddnewstudent"
        Me.cmdAddnewstudent.Size = New System.Drawing.Size(234, 26)
        Me.cmdAddnewstudent.TabIndex = 132
        Me.cmdAddnewstudent.Text = "Add a new student"
        Me.cmdAddnewstudent.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(36, 361)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 13)
        Me.Label21.TabIndex = 131
        Me.Label21.Text = "Ethnicity"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(37, 385)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 13)
        Me.Label20.TabIndex = 130
        Me.Label20.Text = "Iwi 1"
        '
        'txtTechtrainingno
        '
        Me.txtTechtrainingno.Location = New System.Drawing.Point(128, 426)
        Me.txtTechtrainingno.Name = "txtTechtrainingno"
        Me.txtTechtrainingno.Size = New System.Drawing.Size(141, 20)
        Me.txtTechtrainingno.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(36, 429)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 13)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "TEC Training No"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(36, 451)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 13)
        Me.Label18.TabIndex = 127
        Me.Label18.Text = "Driver's license"
        '
        'txtDateofbirth
        '
        Me.txtDateofbirth.Location = New System.Drawing.Point(107, 319)
        Me.txtDateofbirth.Name = "txtDateofbirth"
        Me.txtDateofbirth.Size = New System.Drawing.Size(163, 20)
        Me.txtDateofbirth.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(37, 322)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 13)
        Me.Label17.TabIndex = 125
        Me.Label17.Text = "Date of Birth"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(37, 342)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 124
        Me.Label16.Text = "Gender"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(106, 142)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(163, 20)
        Me.txtAddress2.TabIndex = 7
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(106, 120)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(163, 20)
        Me.txtAddress1.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(37, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 121
        Me.Label14.Text = "Address"
        '
        'txtNSID
        '
        Me.txtNSID.Location = New System.Drawing.Point(106, 97)
        Me.txtNSID.Name = "txtNSID"
        Me.txtNSID.Size = New System.Drawing.Size(163, 20)
        Me.txtNSID.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(37, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 119
        Me.Label13.Text = "NSID"
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(106, 75)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(163, 20)
        Me.txtYear.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(36, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 117
        Me.Label12.Text = "Year"
        '
        'txtPreferred
        '
        Me.txtPreferred.Location = New System.Drawing.Point(106, 53)
        Me.txtPreferred.Name = "txtPreferred"
        Me.txtPreferred.Size = New System.Drawing.Size(163, 20)
        Me.txtPreferred.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(36, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "Preferred"
        '
        'txtHomephone
        '
        Me.txtHomephone.Location = New System.Drawing.Point(106, 253)
        Me.txtHomephone.Name = "txtHomephone"
        Me.txtHomephone.Size = New System.Drawing.Size(163, 20)
        Me.txtHomephone.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(37, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "Home phone"
        '
        'txtCellphone
        '
        Me.txtCellphone.Location = New System.Drawing.Point(106, 275)
        Me.txtCellphone.Name = "txtCellphone"
        Me.txtCellphone.Size = New System.Drawing.Size(163, 20)
        Me.txtCellphone.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(39, 278)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 111
        Me.Label9.Text = "Cell phone"
        '
        'txtAddress3
        '
        Me.txtAddress3.Location = New System.Drawing.Point(106, 164)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(163, 20)
        Me.txtAddress3.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(41, 596)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 109
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
