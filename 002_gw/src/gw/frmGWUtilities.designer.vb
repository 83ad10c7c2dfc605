Namespace gw
Partial Class frmGWUtilities
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWUtilities))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.cmdCompact = New System.Windows.Forms.Button
        Me.cmdEmployers = New System.Windows.Forms.Button
        Me.cmdNZQA = New System.Windows.Forms.Button
        Me.cmdTEC2 = New System.Windows.Forms.Button
        Me.cmdTEC1 = New System.Windows.Forms.Button
        Me.cmdAudit = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdNotes = New System.Windows.Forms.Button
        Me.cmdDataExport = New System.Windows.Forms.Button
        Me.cmdCopyDatabase = New System.Windows.Forms.Button
        Me.cmdEmails = New System.Windows.Forms.Button
        Me.cmdEOY = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.gbox2 = New System.Windows.Forms.GroupBox
        Me.lblProg5 = New System.Windows.Forms.Label
        Me.lblProg2 = New System.Windows.Forms.Label
        Me.lblProg3 = New System.Windows.Forms.Label
        Me.lblProg4 = New System.Windows.Forms.Label
        Me.lblProg1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.cmdRollover = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optEmp3 = New System.Windows.Forms.RadioButton
        Me.optEmp2 = New System.Windows.Forms.RadioButton
        Me.optEmp1 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.cmdCaregiver2 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtEmails = New System.Windows.Forms.TextBox
        Me.cmdStudentemails = New System.Windows.Forms.Button
        Me.cmdCaregiverall = New System.Windows.Forms.Button
        Me.cmdCaregiver1 = New System.Windows.Forms.Button
        Me.cmdEmployeremails = New System.Windows.Forms.Button
        Me.CmdCurrentemps = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblWarn = New System.Windows.Forms.Label
        Me.lblBackupDate = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblTo2 = New System.Windows.Forms.Label
        Me.lblFrom2 = New System.Windows.Forms.Label
        Me.lblFrom1 = New System.Windows.Forms.Label
        Me.lblTo1 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtBackupdir = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chkExcel = New System.Windows.Forms.CheckBox
        Me.chkQuotes = New System.Windows.Forms.CheckBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cmdExport = New System.Windows.Forms.Button
        Me.txtDestination = New System.Windows.Forms.TextBox
        Me.grdFields = New FlexCell.Grid
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.optEmployers = New System.Windows.Forms.RadioButton
        Me.optStudents = New System.Windows.Forms.RadioButton
        Me.Label36 = New System.Windows.Forms.Label
        Me.cmdStart = New System.Windows.Forms.Button
        Me.txtFormat = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.lstFormats = New System.Windows.Forms.ListBox
        Me.grdExportfields = New FlexCell.Grid
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.pgb1 = New System.Windows.Forms.ProgressBar
        Me.grpDone = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label56 = New System.Windows.Forms.Label
        Me.lstStandards = New System.Windows.Forms.ListBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.cmdPrintnotes = New System.Windows.Forms.Button
        Me.grdNotes = New FlexCell.Grid
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblWho = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optAll = New System.Windows.Forms.RadioButton
        Me.optChanges = New System.Windows.Forms.RadioButton
        Me.lstChanges = New System.Windows.Forms.ListBox
        Me.cmdMusac2 = New System.Windows.Forms.Button
        Me.cmdMusac1 = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.grdMissing = New FlexCell.Grid
        Me.cmdKamar3 = New System.Windows.Forms.Button
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.optAllKamar = New System.Windows.Forms.RadioButton
        Me.optChangesKamar = New System.Windows.Forms.RadioButton
        Me.lstKamar = New System.Windows.Forms.ListBox
        Me.cmdKamar2 = New System.Windows.Forms.Button
        Me.cmdKamar1 = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.grdAudit = New FlexCell.Grid
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.txtSpreadsheet = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.lstTEC1 = New System.Windows.Forms.ListBox
        Me.cmdGatherem = New System.Windows.Forms.Button
        Me.cmbTLA = New System.Windows.Forms.ComboBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.grdHold = New FlexCell.Grid
        Me.chkAchievements = New System.Windows.Forms.CheckBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lstTEC2 = New System.Windows.Forms.ListBox
        Me.cmdGatherResults = New System.Windows.Forms.Button
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.chkShowkids = New System.Windows.Forms.CheckBox
        Me.txtEmpCategory = New System.Windows.Forms.TextBox
        Me.txtEmpPhone = New System.Windows.Forms.TextBox
        Me.txtEmpAddress = New System.Windows.Forms.TextBox
        Me.grdResults = New FlexCell.Grid
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.txtEmpContact = New System.Windows.Forms.TextBox
        Me.txtEmpName = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.grdYears = New FlexCell.Grid
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.lstCredits = New System.Windows.Forms.ListBox
        Me.cmdCheckcreds = New System.Windows.Forms.Button
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.fbd1 = New System.Windows.Forms.FolderBrowserDialog
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog
        Me.cpd1 = New C1.C1PrintDocument.C1PrintDocument
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.txtDomain = New System.Windows.Forms.TextBox
        Me.txtCredits = New System.Windows.Forms.TextBox
        Me.txtLevel = New System.Windows.Forms.TextBox
        Me.txtVersion = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gbox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.grpDone.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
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
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdCompact)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdEmployers)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdNZQA)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdTEC2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdTEC1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdAudit)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdUpdate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdNotes)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdDataExport)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdCopyDatabase)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdEmails)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmdEOY)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(955, 652)
        Me.SplitContainer1.SplitterDistance = 137
        Me.SplitContainer1.TabIndex = 0
        '
        'cmdCompact
        '
        Me.cmdCompact.BackColor = System.Drawing.Color.White
        Me.cmdCompact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCompact.Location = New System.Drawing.Point(9, 445)
        Me.cmdCompact.Name = "cmdCompact"
        Me.cmdCompact.Size = New System.Drawing.Size(120, 45)
        Me.cmdCompact.TabIndex = 31
        Me.cmdCompact.Text = "Compact and Repair"
        Me.cmdCompact.UseVisualStyleBackColor = False
        '
        'cmdEmployers
        '
        Me.cmdEmployers.BackColor = System.Drawing.Color.White
        Me.cmdEmployers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmployers.Location = New System.Drawing.Point(9, 399)
        Me.cmdEmployers.Name = "cmdEmployers"
        Me.cmdEmployers.Size = New System.Drawing.Size(120, 45)
        Me.cmdEmployers.TabIndex = 30
        Me.cmdEmployers.Text = "Find Employers"
        Me.cmdEmployers.UseVisualStyleBackColor = False
        '
        'cmdNZQA
        '
        Me.cmdNZQA.BackColor = System.Drawing.Color.White
        Me.cmdNZQA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNZQA.Location = New System.Drawing.Point(9, 215)
        Me.cmdNZQA.Name = "cmdNZQA"
        Me.cmdNZQA.Size = New System.Drawing.Size(120, 45)
        Me.cmdNZQA.TabIndex = 29
        Me.cmdNZQA.Text = "Import Standards" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from NZQA"
        Me.cmdNZQA.UseVisualStyleBackColor = False
        '
        'cmdTEC2
        '
        Me.cmdTEC2.BackColor = System.Drawing.Color.White
        Me.cmdTEC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTEC2.Location = New System.Drawing.Point(9, 538)
        Me.cmdTEC2.Name = "cmdTEC2"
        Me.cmdTEC2.Size = New System.Drawing.Size(120, 45)
        Me.cmdTEC2.TabIndex = 23
        Me.cmdTEC2.Text = "TEC Results" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Export"
        Me.cmdTEC2.UseVisualStyleBackColor = False
        '
        'cmdTEC1
        '
        Me.cmdTEC1.BackColor = System.Drawing.Color.White
        Me.cmdTEC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTEC1.Location = New System.Drawing.Point(9, 492)
        Me.cmdTEC1.Name = "cmdTEC1"
        Me.cmdTEC1.Size = New System.Drawing.Size(120, 45)
        Me.cmdTEC1.TabIndex = 22
        Me.cmdTEC1.Text = "TEC Placements" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Export"
        Me.cmdTEC1.UseVisualStyleBackColor = False
        '
        'cmdAudit
        '
        Me.cmdAudit.BackColor = System.Drawing.Color.White
        Me.cmdAudit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAudit.Location = New System.Drawing.Point(9, 353)
        Me.cmdAudit.Name = "cmdAudit"
        Me.cmdAudit.Size = New System.Drawing.Size(120, 45)
        Me.cmdAudit.TabIndex = 23
        Me.cmdAudit.Text = "View" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Audit Trail"
        Me.cmdAudit.UseVisualStyleBackColor = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.White
        Me.cmdUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Location = New System.Drawing.Point(9, 307)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(120, 45)
        Me.cmdUpdate.TabIndex = 24
        Me.cmdUpdate.Text = "Update Data from MUSAC"
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'cmdNotes
        '
        Me.cmdNotes.BackColor = System.Drawing.Color.White
        Me.cmdNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNotes.Location = New System.Drawing.Point(9, 261)
        Me.cmdNotes.Name = "cmdNotes"
        Me.cmdNotes.Size = New System.Drawing.Size(120, 45)
        Me.cmdNotes.TabIndex = 25
        Me.cmdNotes.Text = "General" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Notes"
        Me.cmdNotes.UseVisualStyleBackColor = False
        '
        'cmdDataExport
        '
        Me.cmdDataExport.BackColor = System.Drawing.Color.White
        Me.cmdDataExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDataExport.Location = New System.Drawing.Point(9, 169)
        Me.cmdDataExport.Name = "cmdDataExport"
        Me.cmdDataExport.Size = New System.Drawing.Size(120, 45)
        Me.cmdDataExport.TabIndex = 26
        Me.cmdDataExport.Text = "Data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Export"
        Me.cmdDataExport.UseVisualStyleBackColor = False
        '
        'cmdCopyDatabase
        '
        Me.cmdCopyDatabase.BackColor = System.Drawing.Color.White
        Me.cmdCopyDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopyDatabase.Location = New System.Drawing.Point(9, 123)
        Me.cmdCopyDatabase.Name = "cmdCopyDatabase"
        Me.cmdCopyDatabase.Size = New System.Drawing.Size(120, 45)
        Me.cmdCopyDatabase.TabIndex = 27
        Me.cmdCopyDatabase.Text = "Backup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Database"
        Me.cmdCopyDatabase.UseVisualStyleBackColor = False
        '
        'cmdEmails
        '
        Me.cmdEmails.BackColor = System.Drawing.Color.White
        Me.cmdEmails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmails.Location = New System.Drawing.Point(9, 77)
        Me.cmdEmails.Name = "cmdEmails"
        Me.cmdEmails.Size = New System.Drawing.Size(120, 45)
        Me.cmdEmails.TabIndex = 28
        Me.cmdEmails.Text = "Send " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Emails"
        Me.cmdEmails.UseVisualStyleBackColor = False
        '
        'cmdEOY
        '
        Me.cmdEOY.BackColor = System.Drawing.Color.White
        Me.cmdEOY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEOY.Location = New System.Drawing.Point(9, 31)
        Me.cmdEOY.Name = "cmdEOY"
        Me.cmdEOY.Size = New System.Drawing.Size(120, 45)
        Me.cmdEOY.TabIndex = 20
        Me.cmdEOY.Text = "End-of-Year " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Process"
        Me.cmdEOY.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(814, 652)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(806, 626)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Blank"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 620)
        Me.Panel2.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(806, 626)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "End-of-Year"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbox2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.cmdRollover)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 620)
        Me.Panel1.TabIndex = 2
        '
        'gbox2
        '
        Me.gbox2.Controls.Add(Me.lblProg5)
        Me.gbox2.Controls.Add(Me.lblProg2)
        Me.gbox2.Controls.Add(Me.lblProg3)
        Me.gbox2.Controls.Add(Me.lblProg4)
        Me.gbox2.Controls.Add(Me.lblProg1)
        Me.gbox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbox2.Location = New System.Drawing.Point(109, 389)
        Me.gbox2.Name = "gbox2"
        Me.gbox2.Size = New System.Drawing.Size(511, 51)
        Me.gbox2.TabIndex = 48
        Me.gbox2.TabStop = False
        Me.gbox2.Text = "   Update Progress Report  "
        Me.gbox2.Visible = False
        '
        'lblProg5
        '
        Me.lblProg5.AutoSize = True
        Me.lblProg5.Location = New System.Drawing.Point(434, 22)
        Me.lblProg5.Name = "lblProg5"
        Me.lblProg5.Size = New System.Drawing.Size(55, 16)
        Me.lblProg5.TabIndex = 4
        Me.lblProg5.Text = "Doctors"
        '
        'lblProg2
        '
        Me.lblProg2.AutoSize = True
        Me.lblProg2.Location = New System.Drawing.Point(139, 22)
        Me.lblProg2.Name = "lblProg2"
        Me.lblProg2.Size = New System.Drawing.Size(73, 16)
        Me.lblProg2.TabIndex = 3
        Me.lblProg2.Text = "Employers"
        '
        'lblProg3
        '
        Me.lblProg3.AutoSize = True
        Me.lblProg3.Location = New System.Drawing.Point(237, 22)
        Me.lblProg3.Name = "lblProg3"
        Me.lblProg3.Size = New System.Drawing.Size(66, 16)
        Me.lblProg3.TabIndex = 2
        Me.lblProg3.Text = "Providers"
        '
        'lblProg4
        '
        Me.lblProg4.AutoSize = True
        Me.lblProg4.Location = New System.Drawing.Point(336, 22)
        Me.lblProg4.Name = "lblProg4"
        Me.lblProg4.Size = New System.Drawing.Size(72, 16)
        Me.lblProg4.TabIndex = 1
        Me.lblProg4.Text = "Assessors"
        '
        'lblProg1
        '
        Me.lblProg1.AutoSize = True
        Me.lblProg1.Location = New System.Drawing.Point(17, 22)
        Me.lblProg1.Name = "lblProg1"
        Me.lblProg1.Size = New System.Drawing.Size(99, 16)
        Me.lblProg1.TabIndex = 0
        Me.lblProg1.Text = "Default settings"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(658, 64)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 263)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(599, 32)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "The process will include a 'Compact and Repair' of the new year's database to rega" & _
            "in space lost by " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the deletion of the previous year's data."
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Crimson
        Me.Label48.Location = New System.Drawing.Point(396, 480)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(125, 14)
        Me.Label48.TabIndex = 45
        Me.Label48.Text = "Process terminated"
        Me.Label48.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Green
        Me.Label47.Location = New System.Drawing.Point(396, 389)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 14)
        Me.Label47.TabIndex = 44
        Me.Label47.Text = "Succeeded"
        Me.Label47.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Green
        Me.Label46.Location = New System.Drawing.Point(396, 455)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(72, 14)
        Me.Label46.TabIndex = 43
        Me.Label46.Text = "Succeeded"
        Me.Label46.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Green
        Me.Label45.Location = New System.Drawing.Point(396, 433)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(72, 14)
        Me.Label45.TabIndex = 42
        Me.Label45.Text = "Succeeded"
        Me.Label45.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(469, 455)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(163, 14)
        Me.Label44.TabIndex = 41
        Me.Label44.Text = "Database size after process :"
        Me.Label44.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(469, 389)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(177, 14)
        Me.Label43.TabIndex = 40
        Me.Label43.Text = "Database size prior to process :"
        Me.Label43.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Green
        Me.Label42.Location = New System.Drawing.Point(396, 411)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 14)
        Me.Label42.TabIndex = 39
        Me.Label42.Text = "Succeeded"
        Me.Label42.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(642, 389)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(26, 14)
        Me.Label41.TabIndex = 38
        Me.Label41.Text = "size"
        Me.Label41.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(642, 455)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(26, 14)
        Me.Label40.TabIndex = 37
        Me.Label40.Text = "size"
        Me.Label40.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(34, 455)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(262, 14)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "4.  And the copy renamed back to the original" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label39.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(34, 433)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(338, 14)
        Me.Label38.TabIndex = 35
        Me.Label38.Text = "3.  If successfull your uncompacted database will be deleted"
        Me.Label38.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(34, 411)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(251, 14)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "2.  Attempt to compact and repair the copy"
        Me.Label32.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(34, 389)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(213, 14)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "1.  Make a copy of the new database"
        Me.Label31.Visible = False
        '
        'cmdRollover
        '
        Me.cmdRollover.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdRollover.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRollover.Location = New System.Drawing.Point(87, 482)
        Me.cmdRollover.Name = "cmdRollover"
        Me.cmdRollover.Size = New System.Drawing.Size(237, 42)
        Me.cmdRollover.TabIndex = 21
        Me.cmdRollover.Text = "Proceed"
        Me.cmdRollover.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optEmp3)
        Me.GroupBox1.Controls.Add(Me.optEmp2)
        Me.GroupBox1.Controls.Add(Me.optEmp1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(26, 309)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(696, 63)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "  Select Required Employer Statii  "
        '
        'optEmp3
        '
        Me.optEmp3.AutoSize = True
        Me.optEmp3.Location = New System.Drawing.Point(432, 24)
        Me.optEmp3.Name = "optEmp3"
        Me.optEmp3.Size = New System.Drawing.Size(257, 20)
        Me.optEmp3.TabIndex = 2
        Me.optEmp3.Text = "Make ALL employers NON-CURRENT"
        Me.optEmp3.UseVisualStyleBackColor = True
        '
        'optEmp2
        '
        Me.optEmp2.AutoSize = True
        Me.optEmp2.Location = New System.Drawing.Point(199, 24)
        Me.optEmp2.Name = "optEmp2"
        Me.optEmp2.Size = New System.Drawing.Size(223, 20)
        Me.optEmp2.TabIndex = 1
        Me.optEmp2.Text = "Make ALL employers CURRENT"
        Me.optEmp2.UseVisualStyleBackColor = True
        '
        'optEmp1
        '
        Me.optEmp1.AutoSize = True
        Me.optEmp1.Checked = True
        Me.optEmp1.Location = New System.Drawing.Point(21, 24)
        Me.optEmp1.Name = "optEmp1"
        Me.optEmp1.Size = New System.Drawing.Size(164, 20)
        Me.optEmp1.TabIndex = 0
        Me.optEmp1.TabStop = True
        Me.optEmp1.Text = "Leave statii unchanged"
        Me.optEmp1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Yellow
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(301, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(349, 32)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "N.B.  This process HAS already been performed, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "so only the configuration " & _
            "files will be updated."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Red
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(527, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(141, 20)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "<<< Please Note"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(597, 64)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(317, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "This process can be repeated as often as your wish."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(22, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(246, 20)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "End-of-Year Rollover Process"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(627, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The end-of-year process involves making a copy of your current database for the ne" & _
            "w year.  (Remember " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that you will ALWAYS be able to return to any pre" & _
            "vious year's database.)  "
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage11.Controls.Add(Me.Panel12)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(806, 626)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Send emails"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.cmdCaregiver2)
        Me.Panel12.Controls.Add(Me.Label8)
        Me.Panel12.Controls.Add(Me.Label10)
        Me.Panel12.Controls.Add(Me.Label9)
        Me.Panel12.Controls.Add(Me.Label11)
        Me.Panel12.Controls.Add(Me.Label12)
        Me.Panel12.Controls.Add(Me.txtEmails)
        Me.Panel12.Controls.Add(Me.cmdStudentemails)
        Me.Panel12.Controls.Add(Me.cmdCaregiverall)
        Me.Panel12.Controls.Add(Me.cmdCaregiver1)
        Me.Panel12.Controls.Add(Me.cmdEmployeremails)
        Me.Panel12.Controls.Add(Me.CmdCurrentemps)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(806, 626)
        Me.Panel12.TabIndex = 27
        '
        'cmdCaregiver2
        '
        Me.cmdCaregiver2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCaregiver2.Location = New System.Drawing.Point(38, 350)
        Me.cmdCaregiver2.Name = "cmdCaregiver2"
        Me.cmdCaregiver2.Size = New System.Drawing.Size(183, 38)
        Me.cmdCaregiver2.TabIndex = 20
        Me.cmdCaregiver2.Tag = "5"
        Me.cmdCaregiver2.Text = "Second Caregivers"
        Me.cmdCaregiver2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(188, 20)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Sending Group Emails"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 109)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(682, 32)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(690, 48)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(35, 469)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(702, 32)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(302, 442)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 16)
        Me.Label12.TabIndex = 26
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Visible = False
        '
        'txtEmails
        '
        Me.txtEmails.Location = New System.Drawing.Point(241, 173)
        Me.txtEmails.Multiline = True
        Me.txtEmails.Name = "txtEmails"
        Me.txtEmails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmails.Size = New System.Drawing.Size(465, 259)
        Me.txtEmails.TabIndex = 24
        '
        'cmdStudentemails
        '
        Me.cmdStudentemails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStudentemails.Location = New System.Drawing.Point(38, 173)
        Me.cmdStudentemails.Name = "cmdStudentemails"
        Me.cmdStudentemails.Size = New System.Drawing.Size(183, 38)
        Me.cmdStudentemails.TabIndex = 18
        Me.cmdStudentemails.Tag = "1"
        Me.cmdStudentemails.Text = "Students"
        Me.cmdStudentemails.UseVisualStyleBackColor = True
        '
        'cmdCaregiverall
        '
        Me.cmdCaregiverall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCaregiverall.Location = New System.Drawing.Point(38, 394)
        Me.cmdCaregiverall.Name = "cmdCaregiverall"
        Me.cmdCaregiverall.Size = New System.Drawing.Size(183, 38)
        Me.cmdCaregiverall.TabIndex = 19
        Me.cmdCaregiverall.Tag = "6"
        Me.cmdCaregiverall.Text = "All Caregivers"
        Me.cmdCaregiverall.UseVisualStyleBackColor = True
        '
        'cmdCaregiver1
        '
        Me.cmdCaregiver1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCaregiver1.Location = New System.Drawing.Point(38, 306)
        Me.cmdCaregiver1.Name = "cmdCaregiver1"
        Me.cmdCaregiver1.Size = New System.Drawing.Size(183, 38)
        Me.cmdCaregiver1.TabIndex = 21
        Me.cmdCaregiver1.Tag = "4"
        Me.cmdCaregiver1.Text = "First Caregivers"
        Me.cmdCaregiver1.UseVisualStyleBackColor = True
        '
        'cmdEmployeremails
        '
        Me.cmdEmployeremails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEmployeremails.Location = New System.Drawing.Point(38, 217)
        Me.cmdEmployeremails.Name = "cmdEmployeremails"
        Me.cmdEmployeremails.Size = New System.Drawing.Size(183, 38)
        Me.cmdEmployeremails.TabIndex = 23
        Me.cmdEmployeremails.Tag = "2"
        Me.cmdEmployeremails.Text = "All Employers"
        Me.cmdEmployeremails.UseVisualStyleBackColor = True
        '
        'CmdCurrentemps
        '
        Me.CmdCurrentemps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCurrentemps.Location = New System.Drawing.Point(38, 262)
        Me.CmdCurrentemps.Name = "CmdCurrentemps"
        Me.CmdCurrentemps.Size = New System.Drawing.Size(183, 38)
        Me.CmdCurrentemps.TabIndex = 22
        Me.CmdCurrentemps.Tag = "3"
        Me.CmdCurrentemps.Text = "Just Current Employers"
        Me.CmdCurrentemps.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(806, 626)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Copy Database"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lblWarn)
        Me.Panel3.Controls.Add(Me.lblBackupDate)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.lblTo2)
        Me.Panel3.Controls.Add(Me.lblFrom2)
        Me.Panel3.Controls.Add(Me.lblFrom1)
        Me.Panel3.Controls.Add(Me.lblTo1)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.txtBackupdir)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(806, 626)
        Me.Panel3.TabIndex = 1
        '
        'lblWarn
        '
        Me.lblWarn.AutoSize = True
        Me.lblWarn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarn.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblWarn.Location = New System.Drawing.Point(701, 201)
        Me.lblWarn.Name = "lblWarn"
        Me.lblWarn.Size = New System.Drawing.Size(31, 20)
        Me.lblWarn.TabIndex = 33
        Me.lblWarn.Text = "< *"
        Me.lblWarn.Visible = False
        '
        'lblBackupDate
        '
        Me.lblBackupDate.AutoSize = True
        Me.lblBackupDate.BackColor = System.Drawing.Color.White
        Me.lblBackupDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackupDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackupDate.Location = New System.Drawing.Point(322, 237)
        Me.lblBackupDate.Name = "lblBackupDate"
        Me.lblBackupDate.Size = New System.Drawing.Size(146, 18)
        Me.lblBackupDate.TabIndex = 32
        Me.lblBackupDate.Text = "Date of the last backup"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 237)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(144, 16)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Date of the last backup"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(434, 359)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(194, 29)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "<-- Copy from There to Here"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(67, 359)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(194, 29)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Copy from Here to There -->"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblTo2
        '
        Me.lblTo2.AutoSize = True
        Me.lblTo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo2.Location = New System.Drawing.Point(375, 330)
        Me.lblTo2.Name = "lblTo2"
        Me.lblTo2.Size = New System.Drawing.Size(81, 16)
        Me.lblTo2.TabIndex = 28
        Me.lblTo2.Text = "Date/Time : "
        '
        'lblFrom2
        '
        Me.lblFrom2.AutoSize = True
        Me.lblFrom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom2.Location = New System.Drawing.Point(47, 330)
        Me.lblFrom2.Name = "lblFrom2"
        Me.lblFrom2.Size = New System.Drawing.Size(81, 16)
        Me.lblFrom2.TabIndex = 27
        Me.lblFrom2.Text = "Date/Time : "
        '
        'lblFrom1
        '
        Me.lblFrom1.AutoSize = True
        Me.lblFrom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom1.Location = New System.Drawing.Point(47, 299)
        Me.lblFrom1.Name = "lblFrom1"
        Me.lblFrom1.Size = New System.Drawing.Size(39, 16)
        Me.lblFrom1.TabIndex = 26
        Me.lblFrom1.Text = "File : "
        '
        'lblTo1
        '
        Me.lblTo1.AutoSize = True
        Me.lblTo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo1.Location = New System.Drawing.Point(375, 299)
        Me.lblTo1.Name = "lblTo1"
        Me.lblTo1.Size = New System.Drawing.Size(39, 16)
        Me.lblTo1.TabIndex = 25
        Me.lblTo1.Text = "File : "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(499, 268)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 16)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "There"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(147, 268)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 16)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "Here"
        '
        'txtBackupdir
        '
        Me.txtBackupdir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBackupdir.Location = New System.Drawing.Point(322, 200)
        Me.txtBackupdir.Name = "txtBackupdir"
        Me.txtBackupdir.Size = New System.Drawing.Size(374, 22)
        Me.txtBackupdir.TabIndex = 22
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(15, 203)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(304, 16)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Where do you wish the backup copy to be saved?"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(15, 131)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(677, 48)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = resources.GetString("Label17.Text")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(662, 32)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = resources.GetString("Label16.Text")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(22, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(312, 20)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Make a backup copy of your database"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(655, 16)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "This process will transfer a copy of your current database between its home direct" & _
            "ory and another destination. "
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(806, 626)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Data Export"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.chkExcel)
        Me.Panel4.Controls.Add(Me.chkQuotes)
        Me.Panel4.Controls.Add(Me.Label53)
        Me.Panel4.Controls.Add(Me.Label52)
        Me.Panel4.Controls.Add(Me.cmdExport)
        Me.Panel4.Controls.Add(Me.txtDestination)
        Me.Panel4.Controls.Add(Me.grdFields)
        Me.Panel4.Controls.Add(Me.Label50)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.optEmployers)
        Me.Panel4.Controls.Add(Me.optStudents)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.cmdStart)
        Me.Panel4.Controls.Add(Me.txtFormat)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.lstFormats)
        Me.Panel4.Controls.Add(Me.grdExportfields)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(806, 626)
        Me.Panel4.TabIndex = 1
        '
        'chkExcel
        '
        Me.chkExcel.AutoSize = True
        Me.chkExcel.Location = New System.Drawing.Point(561, 156)
        Me.chkExcel.Name = "chkExcel"
        Me.chkExcel.Size = New System.Drawing.Size(217, 30)
        Me.chkExcel.TabIndex = 48
        Me.chkExcel.Text = "Once the file has been created proceed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "directly" & _
            " to view its contents in EXCEL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkExcel.UseVisualStyleBackColor = True
        '
        'chkQuotes
        '
        Me.chkQuotes.AutoSize = True
        Me.chkQuotes.Location = New System.Drawing.Point(562, 196)
        Me.chkQuotes.Name = "chkQuotes"
        Me.chkQuotes.Size = New System.Drawing.Size(140, 17)
        Me.chkQuotes.TabIndex = 47
        Me.chkQuotes.Text = "Enclose data in quotes?"
        Me.chkQuotes.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(550, 396)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(174, 16)
        Me.Label53.TabIndex = 46
        Me.Label53.Text = "Step 4   The final step...."
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(559, 224)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(228, 117)
        Me.Label52.TabIndex = 45
        Me.Label52.Text = resources.GetString("Label52.Text")
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdExport
        '
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Location = New System.Drawing.Point(553, 425)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(221, 34)
        Me.cmdExport.TabIndex = 44
        Me.cmdExport.Text = "Generate the export file"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'txtDestination
        '
        Me.txtDestination.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDestination.Location = New System.Drawing.Point(563, 94)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(211, 22)
        Me.txtDestination.TabIndex = 42
        '
        'grdFields
        '
        Me.grdFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdFields.CheckedImage = CType(resources.GetObject("grdFields.CheckedImage"), System.Drawing.Bitmap)
        Me.grdFields.Cols = 3
        Me.grdFields.DisplayFocusRect = False
        Me.grdFields.Location = New System.Drawing.Point(374, 116)
        Me.grdFields.Name = "grdFields"
        Me.grdFields.Size = New System.Drawing.Size(160, 422)
        Me.grdFields.TabIndex = 41
        Me.grdFields.UncheckedImage = CType(resources.GetObject("grdFields.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(371, 97)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(132, 13)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "Selected export data fields"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(179, 242)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(27, 13)
        Me.Label49.TabIndex = 38
        Me.Label49.Text = "Title"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(170, 269)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(181, 13)
        Me.Label37.TabIndex = 37
        Me.Label37.Text = "... and select the data fields to export"
        '
        'optEmployers
        '
        Me.optEmployers.AutoSize = True
        Me.optEmployers.Location = New System.Drawing.Point(271, 215)
        Me.optEmployers.Name = "optEmployers"
        Me.optEmployers.Size = New System.Drawing.Size(73, 17)
        Me.optEmployers.TabIndex = 36
        Me.optEmployers.Text = "Employers"
        Me.optEmployers.UseVisualStyleBackColor = True
        '
        'optStudents
        '
        Me.optStudents.AutoSize = True
        Me.optStudents.Checked = True
        Me.optStudents.Location = New System.Drawing.Point(197, 215)
        Me.optStudents.Name = "optStudents"
        Me.optStudents.Size = New System.Drawing.Size(67, 17)
        Me.optStudents.TabIndex = 35
        Me.optStudents.TabStop = True
        Me.optStudents.Text = "Students"
        Me.optStudents.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(180, 197)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 13)
        Me.Label36.TabIndex = 34
        Me.Label36.Text = "Export data relating to"
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(183, 157)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(166, 29)
        Me.cmdStart.TabIndex = 33
        Me.cmdStart.Text = "Start a new export format"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'txtFormat
        '
        Me.txtFormat.Location = New System.Drawing.Point(216, 239)
        Me.txtFormat.Name = "txtFormat"
        Me.txtFormat.Size = New System.Drawing.Size(133, 20)
        Me.txtFormat.TabIndex = 32
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(26, 504)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(143, 34)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "Delete selected format"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'lstFormats
        '
        Me.lstFormats.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstFormats.FormattingEnabled = True
        Me.lstFormats.Location = New System.Drawing.Point(26, 157)
        Me.lstFormats.Name = "lstFormats"
        Me.lstFormats.Size = New System.Drawing.Size(143, 342)
        Me.lstFormats.TabIndex = 30
        '
        'grdExportfields
        '
        Me.grdExportfields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdExportfields.CheckedImage = CType(resources.GetObject("grdExportfields.CheckedImage"), System.Drawing.Bitmap)
        Me.grdExportfields.Cols = 3
        Me.grdExportfields.Location = New System.Drawing.Point(189, 285)
        Me.grdExportfields.Name = "grdExportfields"
        Me.grdExportfields.Size = New System.Drawing.Size(160, 253)
        Me.grdExportfields.TabIndex = 29
        Me.grdExportfields.UncheckedImage = CType(resources.GetObject("grdExportfields.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(23, 92)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 16)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "Either"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(179, 92)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(24, 16)
        Me.Label34.TabIndex = 27
        Me.Label34.Text = "Or"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(23, 116)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(114, 26)
        Me.Label33.TabIndex = 26
        Me.Label33.Text = "Select a previously-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "designed export format"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(179, 116)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(136, 13)
        Me.Label30.TabIndex = 25
        Me.Label30.Text = "Design a new export format"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(560, 66)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(218, 16)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "Step 2  Select your destination"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(560, 126)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(159, 16)
        Me.Label28.TabIndex = 23
        Me.Label28.Text = "Step 3   Other choices"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(23, 66)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(229, 16)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "Step 1 - Selection of export data"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(22, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(105, 20)
        Me.Label24.TabIndex = 20
        Me.Label24.Text = "Data Export"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(23, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(659, 16)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "You can use this process to export Gateway data in the form on an Excel-ready fil" & _
            "e of (comma separated) data."
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(806, 626)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Import NZQA"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Panel15)
        Me.Panel5.Controls.Add(Me.pgb1)
        Me.Panel5.Controls.Add(Me.grpDone)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.Label56)
        Me.Panel5.Controls.Add(Me.lstStandards)
        Me.Panel5.Controls.Add(Me.Label57)
        Me.Panel5.Controls.Add(Me.Label58)
        Me.Panel5.Controls.Add(Me.Label59)
        Me.Panel5.Controls.Add(Me.Label60)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(806, 626)
        Me.Panel5.TabIndex = 1
        '
        'pgb1
        '
        Me.pgb1.BackColor = System.Drawing.Color.PaleGreen
        Me.pgb1.Location = New System.Drawing.Point(81, 315)
        Me.pgb1.Margin = New System.Windows.Forms.Padding(8)
        Me.pgb1.Maximum = 40
        Me.pgb1.Name = "pgb1"
        Me.pgb1.Size = New System.Drawing.Size(367, 31)
        Me.pgb1.Step = 1
        Me.pgb1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgb1.TabIndex = 36
        Me.pgb1.Visible = False
        '
        'grpDone
        '
        Me.grpDone.BackColor = System.Drawing.Color.Gold
        Me.grpDone.Controls.Add(Me.Label55)
        Me.grpDone.Location = New System.Drawing.Point(81, 241)
        Me.grpDone.Name = "grpDone"
        Me.grpDone.Size = New System.Drawing.Size(367, 52)
        Me.grpDone.TabIndex = 32
        Me.grpDone.TabStop = False
        Me.grpDone.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(18, 11)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(328, 32)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "The current file of standards has already been imported" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             " & _
            "... but you can do it again if you insist!"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.LawnGreen
        Me.Button5.Location = New System.Drawing.Point(37, 159)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(96, 40)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "Import the standards"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.LightSalmon
        Me.Label56.Location = New System.Drawing.Point(142, 160)
        Me.Label56.Margin = New System.Windows.Forms.Padding(6)
        Me.Label56.Name = "Label56"
        Me.Label56.Padding = New System.Windows.Forms.Padding(6)
        Me.Label56.Size = New System.Drawing.Size(262, 38)
        Me.Label56.TabIndex = 30
        Me.Label56.Text = "Please note :  During this process only every fiftieth " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "standard will be l" & _
            "isted. They ARE all being imported."
        '
        'lstStandards
        '
        Me.lstStandards.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstStandards.FormattingEnabled = True
        Me.lstStandards.Location = New System.Drawing.Point(37, 205)
        Me.lstStandards.Name = "lstStandards"
        Me.lstStandards.Size = New System.Drawing.Size(454, 355)
        Me.lstStandards.TabIndex = 29
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(34, 122)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(145, 14)
        Me.Label57.TabIndex = 28
        Me.Label57.Text = "The file 'standards.txt'"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(34, 97)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(527, 14)
        Me.Label58.TabIndex = 27
        Me.Label58.Text = "Please ensure that the file 'standards.txt' from NZQA has been copied into your \" & _
            "gw directory."
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(34, 58)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(583, 28)
        Me.Label59.TabIndex = 26
        Me.Label59.Text = "The latest file of standards ('standards'txt') is regularly obtained from NZQA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This proc" & _
            "ess will extract the latest versions of units standards from that file into your " & _
            "Gateway database. "
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(22, 12)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(356, 20)
        Me.Label60.TabIndex = 25
        Me.Label60.Text = "Import the latest unit standards from NZQA"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(806, 626)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Notes"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.cmdPrintnotes)
        Me.Panel6.Controls.Add(Me.grdNotes)
        Me.Panel6.Controls.Add(Me.Label51)
        Me.Panel6.Controls.Add(Me.Label54)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(806, 626)
        Me.Panel6.TabIndex = 1
        '
        'cmdPrintnotes
        '
        Me.cmdPrintnotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintnotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintnotes.Location = New System.Drawing.Point(28, 536)
        Me.cmdPrintnotes.Name = "cmdPrintnotes"
        Me.cmdPrintnotes.Size = New System.Drawing.Size(113, 28)
        Me.cmdPrintnotes.TabIndex = 30
        Me.cmdPrintnotes.Text = "Print notes"
        Me.cmdPrintnotes.UseVisualStyleBackColor = True
        '
        'grdNotes
        '
        Me.grdNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdNotes.CheckedImage = CType(resources.GetObject("grdNotes.CheckedImage"), System.Drawing.Bitmap)
        Me.grdNotes.DisplayFocusRect = False
        Me.grdNotes.Location = New System.Drawing.Point(28, 86)
        Me.grdNotes.Name = "grdNotes"
        Me.grdNotes.Size = New System.Drawing.Size(744, 444)
        Me.grdNotes.TabIndex = 29
        Me.grdNotes.UncheckedImage = CType(resources.GetObject("grdNotes.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(23, 42)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(424, 28)
        Me.Label51.TabIndex = 28
        Me.Label51.Text = "Use this area to record general notes - e.g. reminders of things to be done." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can r" & _
            "ight-click on an entry to delete it."
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(22, 12)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(125, 20)
        Me.Label54.TabIndex = 27
        Me.Label54.Text = "General Notes"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(806, 626)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Update"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.lblWho)
        Me.Panel7.Controls.Add(Me.GroupBox3)
        Me.Panel7.Controls.Add(Me.lstChanges)
        Me.Panel7.Controls.Add(Me.cmdMusac2)
        Me.Panel7.Controls.Add(Me.cmdMusac1)
        Me.Panel7.Controls.Add(Me.Label65)
        Me.Panel7.Controls.Add(Me.Label64)
        Me.Panel7.Controls.Add(Me.Label63)
        Me.Panel7.Controls.Add(Me.Label61)
        Me.Panel7.Controls.Add(Me.Label62)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(806, 626)
        Me.Panel7.TabIndex = 1
        '
        'lblWho
        '
        Me.lblWho.BackColor = System.Drawing.Color.LightGreen
        Me.lblWho.Location = New System.Drawing.Point(289, 234)
        Me.lblWho.Name = "lblWho"
        Me.lblWho.Size = New System.Drawing.Size(207, 23)
        Me.lblWho.TabIndex = 38
        Me.lblWho.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.PaleGreen
        Me.GroupBox3.Controls.Add(Me.optAll)
        Me.GroupBox3.Controls.Add(Me.optChanges)
        Me.GroupBox3.Location = New System.Drawing.Point(207, 169)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(372, 49)
        Me.GroupBox3.TabIndex = 37
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Reporting"
        '
        'optAll
        '
        Me.optAll.AutoSize = True
        Me.optAll.Checked = True
        Me.optAll.Location = New System.Drawing.Point(22, 19)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(182, 17)
        Me.optAll.TabIndex = 21
        Me.optAll.TabStop = True
        Me.optAll.Text = "Report ALL checks and changes"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'optChanges
        '
        Me.optChanges.AutoSize = True
        Me.optChanges.Location = New System.Drawing.Point(224, 19)
        Me.optChanges.Name = "optChanges"
        Me.optChanges.Size = New System.Drawing.Size(133, 17)
        Me.optChanges.TabIndex = 22
        Me.optChanges.Text = "Report ONLY changes"
        Me.optChanges.UseVisualStyleBackColor = True
        '
        'lstChanges
        '
        Me.lstChanges.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstChanges.FormattingEnabled = True
        Me.lstChanges.Location = New System.Drawing.Point(31, 265)
        Me.lstChanges.Name = "lstChanges"
        Me.lstChanges.Size = New System.Drawing.Size(752, 290)
        Me.lstChanges.TabIndex = 36
        '
        'cmdMusac2
        '
        Me.cmdMusac2.Location = New System.Drawing.Point(617, 178)
        Me.cmdMusac2.Name = "cmdMusac2"
        Me.cmdMusac2.Size = New System.Drawing.Size(166, 37)
        Me.cmdMusac2.TabIndex = 35
        Me.cmdMusac2.Text = "Proceed"
        Me.cmdMusac2.UseVisualStyleBackColor = True
        '
        'cmdMusac1
        '
        Me.cmdMusac1.Location = New System.Drawing.Point(31, 178)
        Me.cmdMusac1.Name = "cmdMusac1"
        Me.cmdMusac1.Size = New System.Drawing.Size(150, 37)
        Me.cmdMusac1.TabIndex = 34
        Me.cmdMusac1.Text = "Proceed"
        Me.cmdMusac1.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(404, 51)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(188, 18)
        Me.Label65.TabIndex = 33
        Me.Label65.Text = "Update students' details"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(24, 51)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(190, 18)
        Me.Label64.TabIndex = 32
        Me.Label64.Text = "Update students' results"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(404, 89)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(380, 42)
        Me.Label63.TabIndex = 31
        Me.Label63.Text = "This process will revisit the MUSAC database to reimport the basic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "details for each stu" & _
            "dent. Existing data will be replaced by the latest " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "information fr" & _
            "om the MUSAC database."
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(25, 89)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(373, 70)
        Me.Label61.TabIndex = 30
        Me.Label61.Text = resources.GetString("Label61.Text")
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(22, 12)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(239, 20)
        Me.Label62.TabIndex = 29
        Me.Label62.Text = "Update from MUSAC Classic"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel11)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(806, 626)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Kamar"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel11.Controls.Add(Me.grdMissing)
        Me.Panel11.Controls.Add(Me.cmdKamar3)
        Me.Panel11.Controls.Add(Me.Label72)
        Me.Panel11.Controls.Add(Me.Label73)
        Me.Panel11.Controls.Add(Me.Label66)
        Me.Panel11.Controls.Add(Me.GroupBox4)
        Me.Panel11.Controls.Add(Me.lstKamar)
        Me.Panel11.Controls.Add(Me.cmdKamar2)
        Me.Panel11.Controls.Add(Me.cmdKamar1)
        Me.Panel11.Controls.Add(Me.Label67)
        Me.Panel11.Controls.Add(Me.Label68)
        Me.Panel11.Controls.Add(Me.Label69)
        Me.Panel11.Controls.Add(Me.Label70)
        Me.Panel11.Controls.Add(Me.Label71)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(806, 626)
        Me.Panel11.TabIndex = 2
        '
        'grdMissing
        '
        Me.grdMissing.CheckedImage = CType(resources.GetObject("grdMissing.CheckedImage"), System.Drawing.Bitmap)
        Me.grdMissing.Location = New System.Drawing.Point(640, 239)
        Me.grdMissing.Name = "grdMissing"
        Me.grdMissing.Size = New System.Drawing.Size(110, 58)
        Me.grdMissing.TabIndex = 52
        Me.grdMissing.UncheckedImage = CType(resources.GetObject("grdMissing.UncheckedImage"), System.Drawing.Bitmap)
        Me.grdMissing.Visible = False
        '
        'cmdKamar3
        '
        Me.cmdKamar3.Location = New System.Drawing.Point(585, 173)
        Me.cmdKamar3.Name = "cmdKamar3"
        Me.cmdKamar3.Size = New System.Drawing.Size(166, 37)
        Me.cmdKamar3.TabIndex = 51
        Me.cmdKamar3.Text = "Proceed"
        Me.cmdKamar3.UseVisualStyleBackColor = True
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(549, 42)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(228, 36)
        Me.Label72.TabIndex = 50
        Me.Label72.Text = "Import standards from a " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "previous year's selbetor.csv "
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(549, 90)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(245, 56)
        Me.Label73.TabIndex = 49
        Me.Label73.Text = "If you still have a selbetor.csv file (maybe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "renamed or relocated) f" & _
            "rom an earlier year" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "then you can import and standards'" & _
            " results " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "found for current students."
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.LightGreen
        Me.Label66.Location = New System.Drawing.Point(282, 275)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(207, 23)
        Me.Label66.TabIndex = 48
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.PaleGreen
        Me.GroupBox4.Controls.Add(Me.optAllKamar)
        Me.GroupBox4.Controls.Add(Me.optChangesKamar)
        Me.GroupBox4.Location = New System.Drawing.Point(186, 216)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(372, 49)
        Me.GroupBox4.TabIndex = 47
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Reporting"
        '
        'optAllKamar
        '
        Me.optAllKamar.AutoSize = True
        Me.optAllKamar.Checked = True
        Me.optAllKamar.Location = New System.Drawing.Point(22, 19)
        Me.optAllKamar.Name = "optAllKamar"
        Me.optAllKamar.Size = New System.Drawing.Size(182, 17)
        Me.optAllKamar.TabIndex = 21
        Me.optAllKamar.TabStop = True
        Me.optAllKamar.Text = "Report ALL checks and changes"
        Me.optAllKamar.UseVisualStyleBackColor = True
        '
        'optChangesKamar
        '
        Me.optChangesKamar.AutoSize = True
        Me.optChangesKamar.Location = New System.Drawing.Point(224, 19)
        Me.optChangesKamar.Name = "optChangesKamar"
        Me.optChangesKamar.Size = New System.Drawing.Size(133, 17)
        Me.optChangesKamar.TabIndex = 22
        Me.optChangesKamar.Text = "Report ONLY changes"
        Me.optChangesKamar.UseVisualStyleBackColor = True
        '
        'lstKamar
        '
        Me.lstKamar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstKamar.FormattingEnabled = True
        Me.lstKamar.Location = New System.Drawing.Point(30, 305)
        Me.lstKamar.Name = "lstKamar"
        Me.lstKamar.Size = New System.Drawing.Size(752, 264)
        Me.lstKamar.TabIndex = 46
        '
        'cmdKamar2
        '
        Me.cmdKamar2.Location = New System.Drawing.Point(304, 173)
        Me.cmdKamar2.Name = "cmdKamar2"
        Me.cmdKamar2.Size = New System.Drawing.Size(166, 37)
        Me.cmdKamar2.TabIndex = 45
        Me.cmdKamar2.Text = "Proceed"
        Me.cmdKamar2.UseVisualStyleBackColor = True
        '
        'cmdKamar1
        '
        Me.cmdKamar1.Location = New System.Drawing.Point(30, 173)
        Me.cmdKamar1.Name = "cmdKamar1"
        Me.cmdKamar1.Size = New System.Drawing.Size(150, 37)
        Me.cmdKamar1.TabIndex = 44
        Me.cmdKamar1.Text = "Proceed"
        Me.cmdKamar1.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(282, 52)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(188, 18)
        Me.Label67.TabIndex = 43
        Me.Label67.Text = "Update students' details"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(23, 52)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(190, 18)
        Me.Label68.TabIndex = 42
        Me.Label68.Text = "Update students' results"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(282, 90)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(249, 70)
        Me.Label69.TabIndex = 41
        Me.Label69.Text = "This process will revisit the Kamar/ Edge " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "export file to reimport the bas" & _
            "ic details for " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "each student. Existing data will be replac" & _
            "ed " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by the latest information from the Kamar/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Edge file."
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(24, 90)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(245, 70)
        Me.Label70.TabIndex = 40
        Me.Label70.Text = "This process will check the Kamar/Edge " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "export file for standards taken by G" & _
            "ateway " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "students and, where results are found " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "which are 'better' than tho" & _
            "se already " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "here, they will be replaced. "
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(22, 12)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(280, 20)
        Me.Label71.TabIndex = 39
        Me.Label71.Text = "Update from Kamar (selbetor.csv)"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel8)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(806, 626)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Audit Trail"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.grdAudit)
        Me.Panel8.Controls.Add(Me.Label75)
        Me.Panel8.Controls.Add(Me.Label74)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(806, 626)
        Me.Panel8.TabIndex = 1
        '
        'grdAudit
        '
        Me.grdAudit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdAudit.CheckedImage = CType(resources.GetObject("grdAudit.CheckedImage"), System.Drawing.Bitmap)
        Me.grdAudit.DisplayFocusRect = False
        Me.grdAudit.ExtendLastCol = True
        Me.grdAudit.Location = New System.Drawing.Point(26, 88)
        Me.grdAudit.Name = "grdAudit"
        Me.grdAudit.Size = New System.Drawing.Size(760, 468)
        Me.grdAudit.TabIndex = 42
        Me.grdAudit.UncheckedImage = CType(resources.GetObject("grdAudit.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(23, 44)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(635, 16)
        Me.Label75.TabIndex = 41
        Me.Label75.Text = "Each time a student is added to or deleted from the database this information is " & _
            "recorded on the audit trail.  "
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(22, 12)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(164, 20)
        Me.Label74.TabIndex = 40
        Me.Label74.Text = "View the Audit Trail"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Panel9)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(806, 626)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "TEC 1"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel9.Controls.Add(Me.txtSpreadsheet)
        Me.Panel9.Controls.Add(Me.PictureBox1)
        Me.Panel9.Controls.Add(Me.Label80)
        Me.Panel9.Controls.Add(Me.lstTEC1)
        Me.Panel9.Controls.Add(Me.cmdGatherem)
        Me.Panel9.Controls.Add(Me.cmbTLA)
        Me.Panel9.Controls.Add(Me.Label79)
        Me.Panel9.Controls.Add(Me.Label78)
        Me.Panel9.Controls.Add(Me.Label76)
        Me.Panel9.Controls.Add(Me.Label77)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(806, 626)
        Me.Panel9.TabIndex = 1
        '
        'txtSpreadsheet
        '
        Me.txtSpreadsheet.Location = New System.Drawing.Point(241, 187)
        Me.txtSpreadsheet.Multiline = True
        Me.txtSpreadsheet.Name = "txtSpreadsheet"
        Me.txtSpreadsheet.Size = New System.Drawing.Size(473, 141)
        Me.txtSpreadsheet.TabIndex = 52
        Me.txtSpreadsheet.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(28, 259)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(612, 260)
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(23, 103)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(577, 32)
        Me.Label80.TabIndex = 50
        Me.Label80.Text = "You can test this routine at any time by opening up a blank spreadsheet in Excel a" & _
            "nd pasting into " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the top left-hand cell of that."
        '
        'lstTEC1
        '
        Me.lstTEC1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstTEC1.FormattingEnabled = True
        Me.lstTEC1.Location = New System.Drawing.Point(139, 148)
        Me.lstTEC1.Name = "lstTEC1"
        Me.lstTEC1.Size = New System.Drawing.Size(501, 95)
        Me.lstTEC1.TabIndex = 48
        '
        'cmdGatherem
        '
        Me.cmdGatherem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdGatherem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGatherem.Location = New System.Drawing.Point(26, 148)
        Me.cmdGatherem.Name = "cmdGatherem"
        Me.cmdGatherem.Size = New System.Drawing.Size(107, 95)
        Me.cmdGatherem.TabIndex = 47
        Me.cmdGatherem.Text = "Prepare the Students' Details"
        Me.cmdGatherem.UseVisualStyleBackColor = False
        '
        'cmbTLA
        '
        Me.cmbTLA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbTLA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTLA.FormattingEnabled = True
        Me.cmbTLA.Location = New System.Drawing.Point(477, 14)
        Me.cmbTLA.Name = "cmbTLA"
        Me.cmbTLA.Size = New System.Drawing.Size(186, 21)
        Me.cmbTLA.TabIndex = 46
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(28, 529)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(641, 32)
        Me.Label79.TabIndex = 45
        Me.Label79.Text = resources.GetString("Label79.Text")
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(311, 15)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(146, 16)
        Me.Label78.TabIndex = 44
        Me.Label78.Text = "Select your default TLA"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(23, 46)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(600, 48)
        Me.Label76.TabIndex = 43
        Me.Label76.Text = resources.GetString("Label76.Text")
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(22, 12)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(229, 20)
        Me.Label77.TabIndex = 42
        Me.Label77.Text = "Fill in the TEC Spreadsheet"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Panel10)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(806, 626)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "TEC 2"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel10.Controls.Add(Me.grdHold)
        Me.Panel10.Controls.Add(Me.chkAchievements)
        Me.Panel10.Controls.Add(Me.Label83)
        Me.Panel10.Controls.Add(Me.PictureBox2)
        Me.Panel10.Controls.Add(Me.lstTEC2)
        Me.Panel10.Controls.Add(Me.cmdGatherResults)
        Me.Panel10.Controls.Add(Me.Label81)
        Me.Panel10.Controls.Add(Me.Label82)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(806, 626)
        Me.Panel10.TabIndex = 1
        '
        'grdHold
        '
        Me.grdHold.CheckedImage = CType(resources.GetObject("grdHold.CheckedImage"), System.Drawing.Bitmap)
        Me.grdHold.Location = New System.Drawing.Point(654, 195)
        Me.grdHold.Name = "grdHold"
        Me.grdHold.Size = New System.Drawing.Size(129, 181)
        Me.grdHold.TabIndex = 32
        Me.grdHold.UncheckedImage = CType(resources.GetObject("grdHold.UncheckedImage"), System.Drawing.Bitmap)
        Me.grdHold.Visible = False
        '
        'chkAchievements
        '
        Me.chkAchievements.AutoSize = True
        Me.chkAchievements.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAchievements.Location = New System.Drawing.Point(444, 12)
        Me.chkAchievements.Name = "chkAchievements"
        Me.chkAchievements.Size = New System.Drawing.Size(221, 20)
        Me.chkAchievements.TabIndex = 58
        Me.chkAchievements.Text = "Exclude Achievement Standards"
        Me.chkAchievements.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(23, 103)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(658, 32)
        Me.Label83.TabIndex = 57
        Me.Label83.Text = resources.GetString("Label83.Text")
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(24, 272)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(612, 238)
        Me.PictureBox2.TabIndex = 56
        Me.PictureBox2.TabStop = False
        '
        'lstTEC2
        '
        Me.lstTEC2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstTEC2.FormattingEnabled = True
        Me.lstTEC2.Location = New System.Drawing.Point(135, 154)
        Me.lstTEC2.Name = "lstTEC2"
        Me.lstTEC2.Size = New System.Drawing.Size(501, 108)
        Me.lstTEC2.TabIndex = 55
        '
        'cmdGatherResults
        '
        Me.cmdGatherResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdGatherResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGatherResults.Location = New System.Drawing.Point(22, 154)
        Me.cmdGatherResults.Name = "cmdGatherResults"
        Me.cmdGatherResults.Size = New System.Drawing.Size(107, 85)
        Me.cmdGatherResults.TabIndex = 54
        Me.cmdGatherResults.Text = "Prepare the Students' Results"
        Me.cmdGatherResults.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(21, 43)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(646, 48)
        Me.Label81.TabIndex = 53
        Me.Label81.Text = resources.GetString("Label81.Text")
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(22, 12)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(295, 20)
        Me.Label82.TabIndex = 52
        Me.Label82.Text = "Fill in the TEC Results Spreadsheet"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Panel13)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(806, 626)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "Employers"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel13.Controls.Add(Me.Label94)
        Me.Panel13.Controls.Add(Me.Label93)
        Me.Panel13.Controls.Add(Me.Label92)
        Me.Panel13.Controls.Add(Me.Label91)
        Me.Panel13.Controls.Add(Me.Label89)
        Me.Panel13.Controls.Add(Me.Label88)
        Me.Panel13.Controls.Add(Me.chkShowkids)
        Me.Panel13.Controls.Add(Me.txtEmpCategory)
        Me.Panel13.Controls.Add(Me.txtEmpPhone)
        Me.Panel13.Controls.Add(Me.txtEmpAddress)
        Me.Panel13.Controls.Add(Me.grdResults)
        Me.Panel13.Controls.Add(Me.Button6)
        Me.Panel13.Controls.Add(Me.Button4)
        Me.Panel13.Controls.Add(Me.txtEmpContact)
        Me.Panel13.Controls.Add(Me.txtEmpName)
        Me.Panel13.Controls.Add(Me.Label90)
        Me.Panel13.Controls.Add(Me.Label87)
        Me.Panel13.Controls.Add(Me.Label86)
        Me.Panel13.Controls.Add(Me.grdYears)
        Me.Panel13.Controls.Add(Me.Label84)
        Me.Panel13.Controls.Add(Me.Label85)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(806, 626)
        Me.Panel13.TabIndex = 0
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(161, 162)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(124, 16)
        Me.Label94.TabIndex = 87
        Me.Label94.Text = "by Employer Name"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(161, 209)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(71, 16)
        Me.Label93.TabIndex = 86
        Me.Label93.Text = "by Contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(161, 256)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(81, 16)
        Me.Label92.TabIndex = 85
        Me.Label92.Text = "by Category"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(161, 350)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(116, 16)
        Me.Label91.TabIndex = 84
        Me.Label91.Text = "by Phone Number"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(161, 303)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(77, 16)
        Me.Label89.TabIndex = 83
        Me.Label89.Text = "by Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(175, 119)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(107, 32)
        Me.Label88.TabIndex = 82
        Me.Label88.Text = "Enter any part of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the text sought"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkShowkids
        '
        Me.chkShowkids.AutoSize = True
        Me.chkShowkids.Checked = True
        Me.chkShowkids.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowkids.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowkids.Location = New System.Drawing.Point(159, 400)
        Me.chkShowkids.Name = "chkShowkids"
        Me.chkShowkids.Size = New System.Drawing.Size(135, 52)
        Me.chkShowkids.TabIndex = 81
        Me.chkShowkids.Text = "Include Students' " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Placements in the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Search Results"
        Me.chkShowkids.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkShowkids.UseVisualStyleBackColor = True
        '
        'txtEmpCategory
        '
        Me.txtEmpCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpCategory.Location = New System.Drawing.Point(159, 275)
        Me.txtEmpCategory.Name = "txtEmpCategory"
        Me.txtEmpCategory.Size = New System.Drawing.Size(143, 22)
        Me.txtEmpCategory.TabIndex = 75
        '
        'txtEmpPhone
        '
        Me.txtEmpPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpPhone.Location = New System.Drawing.Point(157, 369)
        Me.txtEmpPhone.Name = "txtEmpPhone"
        Me.txtEmpPhone.Size = New System.Drawing.Size(143, 22)
        Me.txtEmpPhone.TabIndex = 73
        '
        'txtEmpAddress
        '
        Me.txtEmpAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpAddress.Location = New System.Drawing.Point(159, 322)
        Me.txtEmpAddress.Name = "txtEmpAddress"
        Me.txtEmpAddress.Size = New System.Drawing.Size(143, 22)
        Me.txtEmpAddress.TabIndex = 72
        '
        'grdResults
        '
        Me.grdResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdResults.CheckedImage = CType(resources.GetObject("grdResults.CheckedImage"), System.Drawing.Bitmap)
        Me.grdResults.DisplayFocusRect = False
        Me.grdResults.ExtendLastCol = True
        Me.grdResults.Location = New System.Drawing.Point(328, 122)
        Me.grdResults.Name = "grdResults"
        Me.grdResults.Size = New System.Drawing.Size(455, 392)
        Me.grdResults.TabIndex = 67
        Me.grdResults.UncheckedImage = CType(resources.GetObject("grdResults.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(328, 520)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(121, 33)
        Me.Button6.TabIndex = 65
        Me.Button6.Text = "Print"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(159, 460)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(145, 93)
        Me.Button4.TabIndex = 64
        Me.Button4.Text = "Start the Search"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'txtEmpContact
        '
        Me.txtEmpContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpContact.Location = New System.Drawing.Point(159, 228)
        Me.txtEmpContact.Name = "txtEmpContact"
        Me.txtEmpContact.Size = New System.Drawing.Size(143, 22)
        Me.txtEmpContact.TabIndex = 63
        '
        'txtEmpName
        '
        Me.txtEmpName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpName.Location = New System.Drawing.Point(159, 181)
        Me.txtEmpName.Name = "txtEmpName"
        Me.txtEmpName.Size = New System.Drawing.Size(143, 22)
        Me.txtEmpName.TabIndex = 62
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(154, 98)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(96, 16)
        Me.Label90.TabIndex = 61
        Me.Label90.Text = "Search Criteria" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(325, 98)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(99, 16)
        Me.Label87.TabIndex = 58
        Me.Label87.Text = "Search Results"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(35, 98)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(93, 16)
        Me.Label86.TabIndex = 57
        Me.Label86.Text = "Select Year(s)"
        '
        'grdYears
        '
        Me.grdYears.CheckedImage = CType(resources.GetObject("grdYears.CheckedImage"), System.Drawing.Bitmap)
        Me.grdYears.Location = New System.Drawing.Point(38, 122)
        Me.grdYears.Name = "grdYears"
        Me.grdYears.Size = New System.Drawing.Size(90, 233)
        Me.grdYears.TabIndex = 56
        Me.grdYears.UncheckedImage = CType(resources.GetObject("grdYears.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(23, 47)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(627, 32)
        Me.Label84.TabIndex = 55
        Me.Label84.Text = "Thus utility allows you to search back through this and previous years' databases " & _
            "to find employers which" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you have previously used. (Of course only " & _
            "databases found for previous years will be listed)"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(22, 12)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(132, 20)
        Me.Label85.TabIndex = 54
        Me.Label85.Text = "Find Employers"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel14)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(806, 626)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "Compact"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel14.Controls.Add(Me.lstCredits)
        Me.Panel14.Controls.Add(Me.cmdCheckcreds)
        Me.Panel14.Controls.Add(Me.Label101)
        Me.Panel14.Controls.Add(Me.Label103)
        Me.Panel14.Controls.Add(Me.Label111)
        Me.Panel14.Controls.Add(Me.Label109)
        Me.Panel14.Controls.Add(Me.Label110)
        Me.Panel14.Controls.Add(Me.Label96)
        Me.Panel14.Controls.Add(Me.Label97)
        Me.Panel14.Controls.Add(Me.Label98)
        Me.Panel14.Controls.Add(Me.Label99)
        Me.Panel14.Controls.Add(Me.Label100)
        Me.Panel14.Controls.Add(Me.Label102)
        Me.Panel14.Controls.Add(Me.Label104)
        Me.Panel14.Controls.Add(Me.Label105)
        Me.Panel14.Controls.Add(Me.Label106)
        Me.Panel14.Controls.Add(Me.Label107)
        Me.Panel14.Controls.Add(Me.Label108)
        Me.Panel14.Controls.Add(Me.Button7)
        Me.Panel14.Controls.Add(Me.Label27)
        Me.Panel14.Controls.Add(Me.Label95)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(806, 626)
        Me.Panel14.TabIndex = 0
        '
        'lstCredits
        '
        Me.lstCredits.FormattingEnabled = True
        Me.lstCredits.Location = New System.Drawing.Point(422, 356)
        Me.lstCredits.Name = "lstCredits"
        Me.lstCredits.Size = New System.Drawing.Size(301, 173)
        Me.lstCredits.TabIndex = 78
        '
        'cmdCheckcreds
        '
        Me.cmdCheckcreds.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCheckcreds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCheckcreds.Location = New System.Drawing.Point(26, 490)
        Me.cmdCheckcreds.Name = "cmdCheckcreds"
        Me.cmdCheckcreds.Size = New System.Drawing.Size(237, 42)
        Me.cmdCheckcreds.TabIndex = 77
        Me.cmdCheckcreds.Text = "Proceed"
        Me.cmdCheckcreds.UseVisualStyleBackColor = False
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(23, 384)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(340, 80)
        Me.Label101.TabIndex = 76
        Me.Label101.Text = resources.GetString("Label101.Text")
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(22, 351)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(121, 20)
        Me.Label103.TabIndex = 75
        Me.Label103.Text = "Check Credits"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(23, 155)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(571, 18)
        Me.Label111.TabIndex = 74
        Me.Label111.Text = "Please make sure that no-one else is using the database when you do this."
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(23, 124)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(210, 16)
        Me.Label109.TabIndex = 73
        Me.Label109.Text = "Your database is currently of size :"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(238, 124)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(32, 16)
        Me.Label110.TabIndex = 72
        Me.Label110.Text = "size"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Crimson
        Me.Label96.Location = New System.Drawing.Point(401, 284)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(124, 16)
        Me.Label96.TabIndex = 71
        Me.Label96.Text = "Process terminated"
        Me.Label96.Visible = False
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Green
        Me.Label97.Location = New System.Drawing.Point(401, 193)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(78, 16)
        Me.Label97.TabIndex = 70
        Me.Label97.Text = "Succeeded"
        Me.Label97.Visible = False
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Green
        Me.Label98.Location = New System.Drawing.Point(401, 259)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(78, 16)
        Me.Label98.TabIndex = 69
        Me.Label98.Text = "Succeeded"
        Me.Label98.Visible = False
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Green
        Me.Label99.Location = New System.Drawing.Point(401, 237)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(78, 16)
        Me.Label99.TabIndex = 68
        Me.Label99.Text = "Succeeded"
        Me.Label99.Visible = False
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(488, 259)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(182, 16)
        Me.Label100.TabIndex = 67
        Me.Label100.Text = "Database size after process :"
        Me.Label100.Visible = False
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Green
        Me.Label102.Location = New System.Drawing.Point(401, 215)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(78, 16)
        Me.Label102.TabIndex = 65
        Me.Label102.Text = "Succeeded"
        Me.Label102.Visible = False
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(670, 265)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(32, 16)
        Me.Label104.TabIndex = 63
        Me.Label104.Text = "size"
        Me.Label104.Visible = False
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(23, 259)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(274, 16)
        Me.Label105.TabIndex = 62
        Me.Label105.Text = "4.  And the copy renamed back to the original" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(23, 237)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(363, 16)
        Me.Label106.TabIndex = 61
        Me.Label106.Text = "3.  If successfull your uncompacted database will be deleted"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(23, 215)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(256, 16)
        Me.Label107.TabIndex = 60
        Me.Label107.Text = "2.  Attempt to compact and repair the copy"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(23, 193)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(225, 16)
        Me.Label108.TabIndex = 59
        Me.Label108.Text = "1.  Make a copy of the new database"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(26, 293)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(237, 42)
        Me.Button7.TabIndex = 58
        Me.Button7.Text = "Proceed"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(23, 45)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(553, 64)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = resources.GetString("Label27.Text")
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(22, 12)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(132, 20)
        Me.Label95.TabIndex = 56
        Me.Label95.Text = "Find Employers"
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'Timer4
        '
        Me.Timer4.Interval = 2000
        '
        'Timer3
        '
        Me.Timer3.Interval = 2000
        '
        'cpd1
        '
        Me.cpd1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgA" & _
            "xADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd1.ColumnSpacingStr = "0.5in"
        CType(Me.cpd1.ColumnSpacingUnit, C1.C1PrintDocument.UnitBase).DefaultType = True
        Me.cpd1.ColumnSpacingUnit.UnitValue = "0.5in"
        Me.cpd1.DefaultUnit = CType(3, C1.C1PrintDocument.UnitTypeEnum)
        Me.cpd1.DocumentName = ""
        '
        'ofd1
        '
        Me.ofd1.FileName = "OpenFileDialog1"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Button9)
        Me.Panel15.Controls.Add(Me.Button8)
        Me.Panel15.Controls.Add(Me.txtVersion)
        Me.Panel15.Controls.Add(Me.txtLevel)
        Me.Panel15.Controls.Add(Me.txtCredits)
        Me.Panel15.Controls.Add(Me.txtDomain)
        Me.Panel15.Controls.Add(Me.txtTitle)
        Me.Panel15.Controls.Add(Me.txtCode)
        Me.Panel15.Controls.Add(Me.Label116)
        Me.Panel15.Controls.Add(Me.Label115)
        Me.Panel15.Controls.Add(Me.Label114)
        Me.Panel15.Controls.Add(Me.Label113)
        Me.Panel15.Controls.Add(Me.Label112)
        Me.Panel15.Controls.Add(Me.Label23)
        Me.Panel15.Controls.Add(Me.Label22)
        Me.Panel15.Location = New System.Drawing.Point(511, 207)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(268, 352)
        Me.Panel15.TabIndex = 37
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(35, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(195, 15)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Add a new standard manually"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(17, 55)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Code"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(17, 238)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(43, 13)
        Me.Label112.TabIndex = 2
        Me.Label112.Text = "Domain"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(17, 159)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(27, 13)
        Me.Label113.TabIndex = 3
        Me.Label113.Text = "Title"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(17, 133)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(39, 13)
        Me.Label114.TabIndex = 4
        Me.Label114.Text = "Credits"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(17, 107)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(33, 13)
        Me.Label115.TabIndex = 5
        Me.Label115.Text = "Level"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(17, 81)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(42, 13)
        Me.Label116.TabIndex = 6
        Me.Label116.Text = "Version"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(67, 52)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(96, 20)
        Me.txtCode.TabIndex = 7
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(67, 156)
        Me.txtTitle.Multiline = True
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(163, 73)
        Me.txtTitle.TabIndex = 11
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(67, 235)
        Me.txtDomain.Multiline = True
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(163, 49)
        Me.txtDomain.TabIndex = 12
        '
        'txtCredits
        '
        Me.txtCredits.Location = New System.Drawing.Point(67, 130)
        Me.txtCredits.Name = "txtCredits"
        Me.txtCredits.Size = New System.Drawing.Size(46, 20)
        Me.txtCredits.TabIndex = 10
        '
        'txtLevel
        '
        Me.txtLevel.Location = New System.Drawing.Point(67, 104)
        Me.txtLevel.Name = "txtLevel"
        Me.txtLevel.Size = New System.Drawing.Size(46, 20)
        Me.txtLevel.TabIndex = 9
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(66, 78)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(47, 20)
        Me.txtVersion.TabIndex = 8
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(23, 309)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(89, 28)
        Me.Button8.TabIndex = 13
        Me.Button8.Text = "Add new "
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(141, 309)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(89, 28)
        Me.Button9.TabIndex = 13
        Me.Button9.Text = "Save"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'frmGWUtilities
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(955, 652)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmGWUtilities"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbox2.ResumeLayout(False)
        Me.gbox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.grpDone.ResumeLayout(False)
        Me.grpDone.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
