Namespace gw
Partial Class frmGWPrints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWPrints))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbSchool = New System.Windows.Forms.ComboBox()
        Me.cmdEmaildocs = New System.Windows.Forms.Button()
        Me.rtbTransfer = New System.Windows.Forms.RichTextBox()
        Me.cmdDocPrint = New System.Windows.Forms.Button()
        Me.cmdVocpaths = New System.Windows.Forms.Button()
        Me.cmdThreemonths = New System.Windows.Forms.Button()
        Me.cmdCosts = New System.Windows.Forms.Button()
        Me.cmdUDLists = New System.Windows.Forms.Button()
        Me.cmdDocuments = New System.Windows.Forms.Button()
        Me.cmdTEC = New System.Windows.Forms.Button()
        Me.cmdPredesigned = New System.Windows.Forms.Button()
        Me.cmdIndividuals = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.grdHold = New FlexCell.Grid()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdAllStudents0 = New System.Windows.Forms.Button()
        Me.cmdGenerate_Individual_documents = New System.Windows.Forms.Button()
        Me.grdKids0 = New FlexCell.Grid()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.chkIndividuals3 = New System.Windows.Forms.CheckBox()
        Me.optGateway1 = New System.Windows.Forms.RadioButton()
        Me.optGateway0 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.optTitles1 = New System.Windows.Forms.RadioButton()
        Me.chkIndividuals1 = New System.Windows.Forms.CheckBox()
        Me.chkIndividuals2 = New System.Windows.Forms.CheckBox()
        Me.optTitles0 = New System.Windows.Forms.RadioButton()
        Me.chkIndividuals0 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkCombined = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.chkCSV = New System.Windows.Forms.CheckBox()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.chkBycat = New System.Windows.Forms.CheckBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.grdYears3 = New FlexCell.Grid()
        Me.chkEmps2 = New System.Windows.Forms.CheckBox()
        Me.chkEmps1 = New System.Windows.Forms.CheckBox()
        Me.txtDays2 = New System.Windows.Forms.TextBox()
        Me.txtDays1 = New System.Windows.Forms.TextBox()
        Me.cmdGeneratelist = New System.Windows.Forms.Button()
        Me.optList3 = New System.Windows.Forms.RadioButton()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtDate2 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkVarious = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbTransport = New System.Windows.Forms.ComboBox()
        Me.txtDate1 = New System.Windows.Forms.TextBox()
        Me.picSample = New System.Windows.Forms.PictureBox()
        Me.optList27 = New System.Windows.Forms.RadioButton()
        Me.optList14 = New System.Windows.Forms.RadioButton()
        Me.optList13 = New System.Windows.Forms.RadioButton()
        Me.optList12 = New System.Windows.Forms.RadioButton()
        Me.optList24 = New System.Windows.Forms.RadioButton()
        Me.optList23 = New System.Windows.Forms.RadioButton()
        Me.optList22 = New System.Windows.Forms.RadioButton()
        Me.optList21 = New System.Windows.Forms.RadioButton()
        Me.optList26 = New System.Windows.Forms.RadioButton()
        Me.optList20 = New System.Windows.Forms.RadioButton()
        Me.optList19 = New System.Windows.Forms.RadioButton()
        Me.optList18 = New System.Windows.Forms.RadioButton()
        Me.optList17 = New System.Windows.Forms.RadioButton()
        Me.optList16 = New System.Windows.Forms.RadioButton()
        Me.optList15 = New System.Windows.Forms.RadioButton()
        Me.optList9 = New System.Windows.Forms.RadioButton()
        Me.optList8 = New System.Windows.Forms.RadioButton()
        Me.optList7 = New System.Windows.Forms.RadioButton()
        Me.optList6 = New System.Windows.Forms.RadioButton()
        Me.optList5 = New System.Windows.Forms.RadioButton()
        Me.optList4 = New System.Windows.Forms.RadioButton()
        Me.optList10 = New System.Windows.Forms.RadioButton()
        Me.optList2 = New System.Windows.Forms.RadioButton()
        Me.optList1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lstGather2 = New System.Windows.Forms.ListBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAdvisor = New System.Windows.Forms.TextBox()
        Me.txtSubmitter = New System.Windows.Forms.TextBox()
        Me.txtEdumis = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdTECGenerate = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cmdDuplicateDoc = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.optEmployer = New System.Windows.Forms.RadioButton()
        Me.optStudent = New System.Windows.Forms.RadioButton()
        Me.cmdSelfield = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.optDocLandscape = New System.Windows.Forms.RadioButton()
        Me.optDocPortrait = New System.Windows.Forms.RadioButton()
        Me.rtb2 = New System.Windows.Forms.RichTextBox()
        Me.cmdDeldoc = New System.Windows.Forms.Button()
        Me.cmdNewdoc = New System.Windows.Forms.Button()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.grdDocs = New FlexCell.Grid()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.rtbDoc = New System.Windows.Forms.RichTextBox()
        Me.picColours = New System.Windows.Forms.PictureBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.cmbFontsize = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmbFontName = New System.Windows.Forms.ComboBox()
        Me.cmdItalic = New System.Windows.Forms.Button()
        Me.cmdUnderline = New System.Windows.Forms.Button()
        Me.cmdBold = New System.Windows.Forms.Button()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.cmdLogoDown = New System.Windows.Forms.Button()
        Me.cmdLogoUp = New System.Windows.Forms.Button()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cmdLogoRight = New System.Windows.Forms.Button()
        Me.cmdLogoLeft = New System.Windows.Forms.Button()
        Me.chkLogostart = New System.Windows.Forms.CheckBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.picLogoFrame = New System.Windows.Forms.PictureBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.txtLogo = New System.Windows.Forms.TextBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.cpp3 = New C1.Win.C1PrintPreview.C1PrintPreview()
        Me.cpd3 = New C1.C1PrintDocument.C1PrintDocument()
        Me.c1pBtnMouseZoom2 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.C1PrintPreview1 = New C1.Win.C1PrintPreview.C1PrintPreview()
        Me.c1pBtnFilePrint1 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.c1pBtnMouseZoom1 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.c1pBtnGoFirst1 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.c1pBtnGoPrev1 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.c1pBtnGoNext1 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.c1pBtnGoLast1 = New C1.Win.C1PrintPreview.PreviewToolBarButton()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.grdPrintdocs = New FlexCell.Grid()
        Me.cmdGetemployers = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grdYears = New FlexCell.Grid()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.optEmpdocs = New System.Windows.Forms.RadioButton()
        Me.optStudocs = New System.Windows.Forms.RadioButton()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.optCuremps = New System.Windows.Forms.RadioButton()
        Me.optAllemps = New System.Windows.Forms.RadioButton()
        Me.cmdSelall = New System.Windows.Forms.Button()
        Me.grdDockids = New FlexCell.Grid()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmdPrintdocs = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.gnCur = New System.Windows.Forms.GroupBox()
        Me.butcurrent = New System.Windows.Forms.RadioButton()
        Me.butall = New System.Windows.Forms.RadioButton()
        Me.gbYears = New System.Windows.Forms.GroupBox()
        Me.cmdRetrieve = New System.Windows.Forms.Button()
        Me.chkYears = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.grdYears2 = New FlexCell.Grid()
        Me.cmdSelallofthem = New System.Windows.Forms.Button()
        Me.grdUDLists = New FlexCell.Grid()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.grdPlacements = New FlexCell.Grid()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.optProviders = New System.Windows.Forms.RadioButton()
        Me.optCourses = New System.Windows.Forms.RadioButton()
        Me.optPlacements = New System.Windows.Forms.RadioButton()
        Me.optStudents = New System.Windows.Forms.RadioButton()
        Me.optEmployers = New System.Windows.Forms.RadioButton()
        Me.grpKids = New System.Windows.Forms.GroupBox()
        Me.optSelcourse = New System.Windows.Forms.RadioButton()
        Me.optByyear = New System.Windows.Forms.RadioButton()
        Me.chkSeparate = New System.Windows.Forms.CheckBox()
        Me.chk14 = New System.Windows.Forms.CheckBox()
        Me.chk13 = New System.Windows.Forms.CheckBox()
        Me.chk11 = New System.Windows.Forms.CheckBox()
        Me.chk12 = New System.Windows.Forms.CheckBox()
        Me.gbCur = New System.Windows.Forms.GroupBox()
        Me.optLLandscape = New System.Windows.Forms.RadioButton()
        Me.optLPortrait = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtListtitle = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cmdDeletelist = New System.Windows.Forms.Button()
        Me.cmdNewlist = New System.Windows.Forms.Button()
        Me.grdList = New FlexCell.Grid()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.grdFields = New FlexCell.Grid()
        Me.cmd2csv = New System.Windows.Forms.Button()
        Me.cmdGenerate = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lstGather = New System.Windows.Forms.ListBox()
        Me.cmdCostExport = New System.Windows.Forms.Button()
        Me.cmdCostAnalysis = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.optFormat1 = New System.Windows.Forms.RadioButton()
        Me.optFormat0 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cmdPrint3Month = New System.Windows.Forms.Button()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdHidedone = New System.Windows.Forms.Button()
        Me.grdOutcomes = New FlexCell.Grid()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.grdSDS = New FlexCell.Grid()
        Me.lblPrinting = New System.Windows.Forms.Label()
        Me.cmfGenerateSummaries = New System.Windows.Forms.Button()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkYear14 = New System.Windows.Forms.CheckBox()
        Me.chkYear13 = New System.Windows.Forms.CheckBox()
        Me.chkYear12 = New System.Windows.Forms.CheckBox()
        Me.chkYear11 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.optSelect1 = New System.Windows.Forms.RadioButton()
        Me.optSelect0 = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.optKids1 = New System.Windows.Forms.RadioButton()
        Me.optKids0 = New System.Windows.Forms.RadioButton()
        Me.chkYear10 = New System.Windows.Forms.CheckBox()
        Me.grdKids1 = New FlexCell.Grid()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.cmdPDF = New System.Windows.Forms.Button()
        Me.cmdEmail = New System.Windows.Forms.Button()
        Me.cpp2 = New C1.Win.C1PrintPreview.C1PrintPreview()
        Me.cpd2 = New C1.C1PrintDocument.C1PrintDocument()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.txtProvider = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSchoolemail = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtEmailMessage = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.cmdSendEmail = New System.Windows.Forms.Button()
        Me.lblEmailDoc = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lstEmails = New System.Windows.Forms.ListBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.grdData = New FlexCell.Grid()
        Me.grdTables = New FlexCell.Grid()
        Me.Grid5 = New FlexCell.Grid()
        Me.Grid6 = New FlexCell.Grid()
        Me.cdl1 = New System.Windows.Forms.ColorDialog()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel24.SuspendLayout()
        CType(Me.picSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.picColours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage15.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.picLogoFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage16.SuspendLayout()
        Me.Panel21.SuspendLayout()
        CType(Me.cpp3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage18.SuspendLayout()
        CType(Me.C1PrintPreview1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.gnCur.SuspendLayout()
        Me.gbYears.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.grpKids.SuspendLayout()
        Me.gbCur.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.cpp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.SuspendLayout()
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1028, 576)
        Me.SplitContainer1.SplitterDistance = 137
        Me.SplitContainer1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmbSchool)
        Me.Panel1.Controls.Add(Me.cmdEmaildocs)
        Me.Panel1.Controls.Add(Me.rtbTransfer)
        Me.Panel1.Controls.Add(Me.cmdDocPrint)
        Me.Panel1.Controls.Add(Me.cmdVocpaths)
        Me.Panel1.Controls.Add(Me.cmdThreemonths)
        Me.Panel1.Controls.Add(Me.cmdCosts)
        Me.Panel1.Controls.Add(Me.cmdUDLists)
        Me.Panel1.Controls.Add(Me.cmdDocuments)
        Me.Panel1.Controls.Add(Me.cmdTEC)
        Me.Panel1.Controls.Add(Me.cmdPredesigned)
        Me.Panel1.Controls.Add(Me.cmdIndividuals)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(137, 576)
        Me.Panel1.TabIndex = 0
        '
        'cmbSchool
        '
        Me.cmbSchool.FormattingEnabled = True
        Me.cmbSchool.Items.AddRange(New Object() {"All students", "Solribex College", "Evveren", "Cyvinor"})
        Me.cmbSchool.Location = New System.Drawing.Point(14, 528)
        Me.cmbSchool.Name = "cmbSchool"
        Me.cmbSchool.Size = New System.Drawing.Size(112, 21)
        Me.cmbSchool.TabIndex = 1
        Me.cmbSchool.Visible = False
        '
        'cmdEmaildocs
        '
        Me.cmdEmaildocs.BackColor = System.Drawing.Color.White
        Me.cmdEmaildocs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmaildocs.Location = New System.Drawing.Point(12, 474)
        Me.cmdEmaildocs.Name = "cmdEmaildocs"
        Me.cmdEmaildocs.Size = New System.Drawing.Size(114, 48)
        Me.cmdEmaildocs.TabIndex = 39
        Me.cmdEmaildocs.Text = "Email documents"
        Me.cmdEmaildocs.UseVisualStyleBackColor = False
        '
        'rtbTransfer
        '
        Me.rtbTransfer.Location = New System.Drawing.Point(29, 545)
        Me.rtbTransfer.Name = "rtbTransfer"
        Me.rtbTransfer.Size = New System.Drawing.Size(97, 19)
        Me.rtbTransfer.TabIndex = 38
        Me.rtbTransfer.Text = ""
        Me.rtbTransfer.Visible = False
        '
        'cmdDocPrint
        '
        Me.cmdDocPrint.BackColor = System.Drawing.Color.White
        Me.cmdDocPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDocPrint.Location = New System.Drawing.Point(12, 216)
        Me.cmdDocPrint.Name = "cmdDocPrint"
        Me.cmdDocPrint.Size = New System.Drawing.Size(114, 48)
        Me.cmdDocPrint.TabIndex = 37
        Me.cmdDocPrint.Text = "Document Printing"
        Me.cmdDocPrint.UseVisualStyleBackColor = False
        '
        'cmdVocpaths
        '
        Me.cmdVocpaths.BackColor = System.Drawing.Color.White
        Me.cmdVocpaths.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVocpaths.Location = New System.Drawing.Point(14, 420)
        Me.cmdVocpaths.Name = "cmdVocpaths"
        Me.cmdVocpaths.Size = New System.Drawing.Size(114, 48)
        Me.cmdVocpaths.TabIndex = 32
        Me.cmdVocpaths.Text = "Vocational Pathways"
        Me.cmdVocpaths.UseVisualStyleBackColor = False
        '
        'cmdThreemonths
        '
        Me.cmdThreemonths.BackColor = System.Drawing.Color.White
        Me.cmdThreemonths.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThreemonths.Location = New System.Drawing.Point(14, 369)
        Me.cmdThreemonths.Name = "cmdThreemonths"
        Me.cmdThreemonths.Size = New System.Drawing.Size(114, 48)
        Me.cmdThreemonths.TabIndex = 34
        Me.cmdThreemonths.Text = "Three Month Student Outcome"
        Me.cmdThreemonths.UseVisualStyleBackColor = False
        '
        'cmdCosts
        '
        Me.cmdCosts.BackColor = System.Drawing.Color.White
        Me.cmdCosts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCosts.Location = New System.Drawing.Point(14, 318)
        Me.cmdCosts.Name = "cmdCosts"
        Me.cmdCosts.Size = New System.Drawing.Size(114, 48)
        Me.cmdCosts.TabIndex = 35
        Me.cmdCosts.Text = "Full Costs Analysis"
        Me.cmdCosts.UseVisualStyleBackColor = False
        '
        'cmdUDLists
        '
        Me.cmdUDLists.BackColor = System.Drawing.Color.White
        Me.cmdUDLists.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUDLists.Location = New System.Drawing.Point(12, 267)
        Me.cmdUDLists.Name = "cmdUDLists"
        Me.cmdUDLists.Size = New System.Drawing.Size(114, 48)
        Me.cmdUDLists.TabIndex = 28
        Me.cmdUDLists.Text = "User-Defined Lists"
        Me.cmdUDLists.UseVisualStyleBackColor = False
        '
        'cmdDocuments
        '
        Me.cmdDocuments.BackColor = System.Drawing.Color.White
        Me.cmdDocuments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDocuments.Location = New System.Drawing.Point(12, 165)
        Me.cmdDocuments.Name = "cmdDocuments"
        Me.cmdDocuments.Size = New System.Drawing.Size(114, 48)
        Me.cmdDocuments.TabIndex = 26
        Me.cmdDocuments.Text = "Document Design "
        Me.cmdDocuments.UseVisualStyleBackColor = False
        '
        'cmdTEC
        '
        Me.cmdTEC.BackColor = System.Drawing.Color.White
        Me.cmdTEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTEC.Location = New System.Drawing.Point(12, 114)
        Me.cmdTEC.Name = "cmdTEC"
        Me.cmdTEC.Size = New System.Drawing.Size(114, 48)
        Me.cmdTEC.TabIndex = 27
        Me.cmdTEC.Text = "Old TEC Return"
        Me.cmdTEC.UseVisualStyleBackColor = False
        '
        'cmdPredesigned
        '
        Me.cmdPredesigned.BackColor = System.Drawing.Color.White
        Me.cmdPredesigned.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPredesigned.Location = New System.Drawing.Point(12, 63)
        Me.cmdPredesigned.Name = "cmdPredesigned"
        Me.cmdPredesigned.Size = New System.Drawing.Size(114, 48)
        Me.cmdPredesigned.TabIndex = 29
        Me.cmdPredesigned.Text = "Pre-Designed Lists"
        Me.cmdPredesigned.UseVisualStyleBackColor = False
        '
        'cmdIndividuals
        '
        Me.cmdIndividuals.BackColor = System.Drawing.Color.White
        Me.cmdIndividuals.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIndividuals.Location = New System.Drawing.Point(12, 12)
        Me.cmdIndividuals.Name = "cmdIndividuals"
        Me.cmdIndividuals.Size = New System.Drawing.Size(114, 48)
        Me.cmdIndividuals.TabIndex = 30
        Me.cmdIndividuals.Text = "Individual Student Forms"
        Me.cmdIndividuals.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(887, 576)
        Me.Panel2.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(887, 576)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Panel16)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(879, 550)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Blank"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel16.Controls.Add(Me.grdHold)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(0, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(879, 550)
        Me.Panel16.TabIndex = 2
        '
        'grdHold
        '
        Me.grdHold.CheckedImage = CType(resources.GetObject("grdHold.CheckedImage"), System.Drawing.Bitmap)
        Me.grdHold.Location = New System.Drawing.Point(301, 96)
        Me.grdHold.Name = "grdHold"
        Me.grdHold.Size = New System.Drawing.Size(140, 75)
        Me.grdHold.TabIndex = 0
        Me.grdHold.UncheckedImage = CType(resources.GetObject("grdHold.UncheckedImage"), System.Drawing.Bitmap)
        Me.grdHold.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(879, 550)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Individuals"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.cmdAllStudents0)
        Me.Panel3.Controls.Add(Me.cmdGenerate_Individual_documents)
        Me.Panel3.Controls.Add(Me.grdKids0)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(873, 544)
        Me.Panel3.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(383, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 16)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Select Students"
        '
        'cmdAllStudents0
        '
        Me.cmdAllStudents0.Location = New System.Drawing.Point(386, 509)
        Me.cmdAllStudents0.Name = "cmdAllStudents0"
        Me.cmdAllStudents0.Size = New System.Drawing.Size(285, 29)
        Me.cmdAllStudents0.TabIndex = 17
        Me.cmdAllStudents0.Text = "Select All Students"
        Me.cmdAllStudents0.UseVisualStyleBackColor = True
        '
        'cmdGenerate_Individual_documents
        '
        Me.cmdGenerate_Individual_documents.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdGenerate_Individual_documents.Location = New System.Drawing.Point(677, 76)
        Me.cmdGenerate_Individual_documents.Name = "cmdGenerate_Individual_documents"
        Me.cmdGenerate_Individual_documents.Size = New System.Drawing.Size(111, 72)
        Me.cmdGenerate_Individual_documents.TabIndex = 16
        Me.cmdGenerate_Individual_documents.Text = "Generate Documents"
        Me.cmdGenerate_Individual_documents.UseVisualStyleBackColor = False
        '
        'grdKids0
        '
        Me.grdKids0.BackColorSel = System.Drawing.Color.White
        Me.grdKids0.CheckedImage = CType(resources.GetObject("grdKids0.CheckedImage"), System.Drawing.Bitmap)
        Me.grdKids0.ExtendLastCol = True
        Me.grdKids0.Location = New System.Drawing.Point(386, 76)
        Me.grdKids0.Name = "grdKids0"
        Me.grdKids0.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdKids0.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdKids0.Size = New System.Drawing.Size(285, 427)
        Me.grdKids0.TabIndex = 15
        Me.grdKids0.UncheckedImage = CType(resources.GetObject("grdKids0.UncheckedImage"), System.Drawing.Bitmap)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel18)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.optTitles1)
        Me.GroupBox1.Controls.Add(Me.chkIndividuals1)
        Me.GroupBox1.Controls.Add(Me.chkIndividuals2)
        Me.GroupBox1.Controls.Add(Me.optTitles0)
        Me.GroupBox1.Controls.Add(Me.chkIndividuals0)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(38, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(323, 454)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.chkIndividuals3)
        Me.Panel18.Controls.Add(Me.optGateway1)
        Me.Panel18.Controls.Add(Me.optGateway0)
        Me.Panel18.Controls.Add(Me.Label9)
        Me.Panel18.Location = New System.Drawing.Point(0, 360)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(303, 94)
        Me.Panel18.TabIndex = 13
        '
        'chkIndividuals3
        '
        Me.chkIndividuals3.AutoSize = True
        Me.chkIndividuals3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIndividuals3.Location = New System.Drawing.Point(29, 8)
        Me.chkIndividuals3.Name = "chkIndividuals3"
        Me.chkIndividuals3.Size = New System.Drawing.Size(195, 20)
        Me.chkIndividuals3.TabIndex = 6
        Me.chkIndividuals3.Text = "Gateway Results form (TEC)"
        Me.chkIndividuals3.UseVisualStyleBackColor = True
        '
        'optGateway1
        '
        Me.optGateway1.AutoSize = True
        Me.optGateway1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGateway1.Location = New System.Drawing.Point(49, 60)
        Me.optGateway1.Name = "optGateway1"
        Me.optGateway1.Size = New System.Drawing.Size(69, 20)
        Me.optGateway1.TabIndex = 12
        Me.optGateway1.TabStop = True
        Me.optGateway1.Text = "Include"
        Me.optGateway1.UseVisualStyleBackColor = True
        '
        'optGateway0
        '
        Me.optGateway0.AutoSize = True
        Me.optGateway0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGateway0.Location = New System.Drawing.Point(49, 34)
        Me.optGateway0.Name = "optGateway0"
        Me.optGateway0.Size = New System.Drawing.Size(74, 20)
        Me.optGateway0.TabIndex = 11
        Me.optGateway0.TabStop = True
        Me.optGateway0.Text = "Exclude"
        Me.optGateway0.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(139, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 32)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Levels, results and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "credits gained"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 341)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Or"
        '
        'optTitles1
        '
        Me.optTitles1.AutoSize = True
        Me.optTitles1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTitles1.Location = New System.Drawing.Point(65, 213)
        Me.optTitles1.Name = "optTitles1"
        Me.optTitles1.Size = New System.Drawing.Size(215, 20)
        Me.optTitles1.TabIndex = 9
        Me.optTitles1.TabStop = True
        Me.optTitles1.Text = "Exclude placement/course titles"
        Me.optTitles1.UseVisualStyleBackColor = True
        '
        'chkIndividuals1
        '
        Me.chkIndividuals1.AutoSize = True
        Me.chkIndividuals1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIndividuals1.Location = New System.Drawing.Point(24, 136)
        Me.chkIndividuals1.Name = "chkIndividuals1"
        Me.chkIndividuals1.Size = New System.Drawing.Size(110, 20)
        Me.chkIndividuals1.TabIndex = 8
        Me.chkIndividuals1.Text = "Costs Sumary"
        Me.chkIndividuals1.UseVisualStyleBackColor = True
        '
        'chkIndividuals2
        '
        Me.chkIndividuals2.AutoSize = True
        Me.chkIndividuals2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIndividuals2.Location = New System.Drawing.Point(24, 162)
        Me.chkIndividuals2.Name = "chkIndividuals2"
        Me.chkIndividuals2.Size = New System.Drawing.Size(172, 20)
        Me.chkIndividuals2.TabIndex = 7
        Me.chkIndividuals2.Text = "Achievements Summary"
        Me.chkIndividuals2.UseVisualStyleBackColor = True
        '
        'optTitles0
        '
        Me.optTitles0.AutoSize = True
        Me.optTitles0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTitles0.Location = New System.Drawing.Point(65, 188)
        Me.optTitles0.Name = "optTitles0"
        Me.optTitles0.Size = New System.Drawing.Size(210, 20)
        Me.optTitles0.TabIndex = 3
        Me.optTitles0.TabStop = True
        Me.optTitles0.Text = "Include placement/course titles"
        Me.optTitles0.UseVisualStyleBackColor = True
        '
        'chkIndividuals0
        '
        Me.chkIndividuals0.AutoSize = True
        Me.chkIndividuals0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIndividuals0.Location = New System.Drawing.Point(24, 110)
        Me.chkIndividuals0.Name = "chkIndividuals0"
        Me.chkIndividuals0.Size = New System.Drawing.Size(237, 20)
        Me.chkIndividuals0.TabIndex = 2
        Me.chkIndividuals0.Text = "Placements and Courses Summary"
        Me.chkIndividuals0.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Select Either"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(290, 48)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "You may select more than one form at a time. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Where a student has more than one" & _
            " placement, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a form for each placement will be generated."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkCombined)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(24, 246)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(251, 92)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Printing Option "
        '
        'chkCombined
        '
        Me.chkCombined.AutoSize = True
        Me.chkCombined.Location = New System.Drawing.Point(25, 26)
        Me.chkCombined.Name = "chkCombined"
        Me.chkCombined.Size = New System.Drawing.Size(196, 52)
        Me.chkCombined.TabIndex = 8
        Me.chkCombined.Text = "Combine all of the above " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "requests onto a single pa" & _
            "ge " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(where possible)"
        Me.chkCombined.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Individual Student Documents"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(879, 550)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pre-designed"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Panel27)
        Me.Panel4.Controls.Add(Me.Panel25)
        Me.Panel4.Controls.Add(Me.chkEmps2)
        Me.Panel4.Controls.Add(Me.chkEmps1)
        Me.Panel4.Controls.Add(Me.txtDays2)
        Me.Panel4.Controls.Add(Me.txtDays1)
        Me.Panel4.Controls.Add(Me.cmdGeneratelist)
        Me.Panel4.Controls.Add(Me.optList3)
        Me.Panel4.Controls.Add(Me.Panel24)
        Me.Panel4.Controls.Add(Me.picSample)
        Me.Panel4.Controls.Add(Me.optList27)
        Me.Panel4.Controls.Add(Me.optList14)
        Me.Panel4.Controls.Add(Me.optList13)
        Me.Panel4.Controls.Add(Me.optList12)
        Me.Panel4.Controls.Add(Me.optList24)
        Me.Panel4.Controls.Add(Me.optList23)
        Me.Panel4.Controls.Add(Me.optList22)
        Me.Panel4.Controls.Add(Me.optList21)
        Me.Panel4.Controls.Add(Me.optList26)
        Me.Panel4.Controls.Add(Me.optList20)
        Me.Panel4.Controls.Add(Me.optList19)
        Me.Panel4.Controls.Add(Me.optList18)
        Me.Panel4.Controls.Add(Me.optList17)
        Me.Panel4.Controls.Add(Me.optList16)
        Me.Panel4.Controls.Add(Me.optList15)
        Me.Panel4.Controls.Add(Me.optList9)
        Me.Panel4.Controls.Add(Me.optList8)
        Me.Panel4.Controls.Add(Me.optList7)
        Me.Panel4.Controls.Add(Me.optList6)
        Me.Panel4.Controls.Add(Me.optList5)
        Me.Panel4.Controls.Add(Me.optList4)
        Me.Panel4.Controls.Add(Me.optList10)
        Me.Panel4.Controls.Add(Me.optList2)
        Me.Panel4.Controls.Add(Me.optList1)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(873, 544)
        Me.Panel4.TabIndex = 1
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.chkCSV)
        Me.Panel27.Location = New System.Drawing.Point(264, 187)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(132, 63)
        Me.Panel27.TabIndex = 55
        Me.Panel27.Visible = False
        '
        'chkCSV
        '
        Me.chkCSV.AutoSize = True
        Me.chkCSV.Location = New System.Drawing.Point(19, 18)
        Me.chkCSV.Name = "chkCSV"
        Me.chkCSV.Size = New System.Drawing.Size(93, 30)
        Me.chkCSV.TabIndex = 0
        Me.chkCSV.Text = "Export this list " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as a CSV file"
        Me.chkCSV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkCSV.UseVisualStyleBackColor = True
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.chkBycat)
        Me.Panel25.Controls.Add(Me.Label50)
        Me.Panel25.Controls.Add(Me.grdYears3)
        Me.Panel25.Location = New System.Drawing.Point(298, 64)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(154, 293)
        Me.Panel25.TabIndex = 53
        Me.Panel25.Visible = False
        '
        'chkBycat
        '
        Me.chkBycat.AutoSize = True
        Me.chkBycat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBycat.ForeColor = System.Drawing.Color.Crimson
        Me.chkBycat.Location = New System.Drawing.Point(14, 265)
        Me.chkBycat.Name = "chkBycat"
        Me.chkBycat.Size = New System.Drawing.Size(129, 20)
        Me.chkBycat.TabIndex = 43
        Me.chkBycat.Text = "Print by Category"
        Me.chkBycat.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(19, 8)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(118, 48)
        Me.Label50.TabIndex = 42
        Me.Label50.Text = "Include employers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from previous " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "years. "
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdYears3
        '
        Me.grdYears3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdYears3.BackColorSel = System.Drawing.Color.White
        Me.grdYears3.CheckedImage = CType(resources.GetObject("grdYears3.CheckedImage"), System.Drawing.Bitmap)
        Me.grdYears3.DisplayFocusRect = False
        Me.grdYears3.Location = New System.Drawing.Point(37, 64)
        Me.grdYears3.Name = "grdYears3"
        Me.grdYears3.Size = New System.Drawing.Size(84, 189)
        Me.grdYears3.TabIndex = 41
        Me.grdYears3.UncheckedImage = CType(resources.GetObject("grdYears3.UncheckedImage"), System.Drawing.Bitmap)
        '
        'chkEmps2
        '
        Me.chkEmps2.AutoSize = True
        Me.chkEmps2.Location = New System.Drawing.Point(700, 218)
        Me.chkEmps2.Name = "chkEmps2"
        Me.chkEmps2.Size = New System.Drawing.Size(120, 17)
        Me.chkEmps2.TabIndex = 51
        Me.chkEmps2.Text = "Include Non-current"
        Me.chkEmps2.UseVisualStyleBackColor = True
        '
        'chkEmps1
        '
        Me.chkEmps1.AutoSize = True
        Me.chkEmps1.Location = New System.Drawing.Point(700, 193)
        Me.chkEmps1.Name = "chkEmps1"
        Me.chkEmps1.Size = New System.Drawing.Size(120, 17)
        Me.chkEmps1.TabIndex = 50
        Me.chkEmps1.Text = "Include Non-current"
        Me.chkEmps1.UseVisualStyleBackColor = True
        '
        'txtDays2
        '
        Me.txtDays2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDays2.Location = New System.Drawing.Point(647, 138)
        Me.txtDays2.Name = "txtDays2"
        Me.txtDays2.Size = New System.Drawing.Size(23, 22)
        Me.txtDays2.TabIndex = 49
        Me.txtDays2.Text = "7"
        '
        'txtDays1
        '
        Me.txtDays1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDays1.Location = New System.Drawing.Point(647, 114)
        Me.txtDays1.Name = "txtDays1"
        Me.txtDays1.Size = New System.Drawing.Size(23, 22)
        Me.txtDays1.TabIndex = 48
        Me.txtDays1.Text = "7"
        '
        'cmdGeneratelist
        '
        Me.cmdGeneratelist.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdGeneratelist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGeneratelist.Location = New System.Drawing.Point(492, 320)
        Me.cmdGeneratelist.Name = "cmdGeneratelist"
        Me.cmdGeneratelist.Size = New System.Drawing.Size(221, 52)
        Me.cmdGeneratelist.TabIndex = 47
        Me.cmdGeneratelist.Text = "Generate the List"
        Me.cmdGeneratelist.UseVisualStyleBackColor = False
        '
        'optList3
        '
        Me.optList3.AutoSize = True
        Me.optList3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList3.Location = New System.Drawing.Point(21, 88)
        Me.optList3.Name = "optList3"
        Me.optList3.Size = New System.Drawing.Size(279, 20)
        Me.optList3.TabIndex = 43
        Me.optList3.Text = "Include Standards and Other Assessments"
        Me.optList3.UseVisualStyleBackColor = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
End Namespace
