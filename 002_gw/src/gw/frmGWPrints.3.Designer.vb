Namespace gw
Partial Class frmGWPrints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWPrints))
        Me.GroupBox11.Controls.Add(Me.cmdNewlist)
        Me.GroupBox11.Controls.Add(Me.grdList)
        Me.GroupBox11.Location = New System.Drawing.Point(28, 389)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(831, 145)
        Me.GroupBox11.TabIndex = 18
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = " List design"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(422, 26)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(232, 13)
        Me.Label42.TabIndex = 6
        Me.Label42.Text = "Select columns for your list from the table above"
        '
        'txtListtitle
        '
        Me.txtListtitle.Location = New System.Drawing.Point(159, 21)
        Me.txtListtitle.MaxLength = 20
        Me.txtListtitle.Name = "txtListtitle"
        Me.txtListtitle.Size = New System.Drawing.Size(120, 20)
        Me.txtListtitle.TabIndex = 5
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(126, 24)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(27, 13)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "Title"
        '
        'cmdDeletelist
        '
        Me.cmdDeletelist.Location = New System.Drawing.Point(295, 21)
        Me.cmdDeletelist.Name = "cmdDeletelist"
        Me.cmdDeletelist.Size = New System.Drawing.Size(112, 23)
        Me.cmdDeletelist.TabIndex = 3
        Me.cmdDeletelist.Text = "Delete this list"
        Me.cmdDeletelist.UseVisualStyleBackColor = True
        '
        'cmdNewlist
        '
        Me.cmdNewlist.Location = New System.Drawing.Point(8, 21)
        Me.cmdNewlist.Name = "cmdNewlist"
        Me.cmdNewlist.Size = New System.Drawing.Size(112, 23)
        Me.cmdNewlist.TabIndex = 1
        Me.cmdNewlist.Text = "Create a new list"
        Me.cmdNewlist.UseVisualStyleBackColor = True
        '
        'grdList
        '
        Me.grdList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdList.CheckedImage = CType(resources.GetObject("grdList.CheckedImage"), System.Drawing.Bitmap)
        Me.grdList.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdList.Location = New System.Drawing.Point(6, 49)
        Me.grdList.Name = "grdList"
        Me.grdList.Size = New System.Drawing.Size(825, 84)
        Me.grdList.TabIndex = 0
        Me.grdList.UncheckedImage = CType(resources.GetObject("grdList.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(467, 44)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(118, 16)
        Me.Label44.TabIndex = 17
        Me.Label44.Text = "Select list columns"
        '
        'grdFields
        '
        Me.grdFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdFields.CheckedImage = CType(resources.GetObject("grdFields.CheckedImage"), System.Drawing.Bitmap)
        Me.grdFields.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdFields.Location = New System.Drawing.Point(470, 70)
        Me.grdFields.Name = "grdFields"
        Me.grdFields.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdFields.Size = New System.Drawing.Size(164, 243)
        Me.grdFields.TabIndex = 16
        Me.grdFields.UncheckedImage = CType(resources.GetObject("grdFields.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmd2csv
        '
        Me.cmd2csv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2csv.Location = New System.Drawing.Point(28, 354)
        Me.cmd2csv.Name = "cmd2csv"
        Me.cmd2csv.Size = New System.Drawing.Size(153, 29)
        Me.cmd2csv.TabIndex = 15
        Me.cmd2csv.Text = "Export to CSV file"
        Me.cmd2csv.UseVisualStyleBackColor = True
        '
        'cmdGenerate
        '
        Me.cmdGenerate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdGenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGenerate.Location = New System.Drawing.Point(28, 319)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.Size = New System.Drawing.Size(153, 29)
        Me.cmdGenerate.TabIndex = 14
        Me.cmdGenerate.Text = "Generate List"
        Me.cmdGenerate.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(25, 44)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(157, 16)
        Me.Label45.TabIndex = 13
        Me.Label45.Text = "Previously designed lists"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(22, 12)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(163, 20)
        Me.Label46.TabIndex = 12
        Me.Label46.Text = "User-designed lists"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel11)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(879, 550)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Costs"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel11.Controls.Add(Me.Label66)
        Me.Panel11.Controls.Add(Me.Label13)
        Me.Panel11.Controls.Add(Me.Label12)
        Me.Panel11.Controls.Add(Me.lstGather)
        Me.Panel11.Controls.Add(Me.cmdCostExport)
        Me.Panel11.Controls.Add(Me.cmdCostAnalysis)
        Me.Panel11.Controls.Add(Me.GroupBox3)
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(879, 550)
        Me.Panel11.TabIndex = 1
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(325, 63)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(96, 16)
        Me.Label66.TabIndex = 20
        Me.Label66.Text = "Costs Centre"
        Me.Label66.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(64, 394)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(169, 32)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "N.B. The .csv export MUST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be in Order Number order"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(325, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(143, 16)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Accumulating Costs"
        Me.Label12.Visible = False
        '
        'lstGather
        '
        Me.lstGather.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGather.FormattingEnabled = True
        Me.lstGather.Location = New System.Drawing.Point(328, 92)
        Me.lstGather.Name = "lstGather"
        Me.lstGather.Size = New System.Drawing.Size(279, 368)
        Me.lstGather.TabIndex = 17
        Me.lstGather.Visible = False
        '
        'cmdCostExport
        '
        Me.cmdCostExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCostExport.Location = New System.Drawing.Point(41, 398)
        Me.cmdCostExport.Name = "cmdCostExport"
        Me.cmdCostExport.Size = New System.Drawing.Size(207, 28)
        Me.cmdCostExport.TabIndex = 16
        Me.cmdCostExport.Text = "Export to a .csv File"
        Me.cmdCostExport.UseVisualStyleBackColor = False
        Me.cmdCostExport.Visible = False
        '
        'cmdCostAnalysis
        '
        Me.cmdCostAnalysis.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCostAnalysis.Location = New System.Drawing.Point(53, 194)
        Me.cmdCostAnalysis.Name = "cmdCostAnalysis"
        Me.cmdCostAnalysis.Size = New System.Drawing.Size(207, 62)
        Me.cmdCostAnalysis.TabIndex = 15
        Me.cmdCostAnalysis.Text = "Print the Analysis"
        Me.cmdCostAnalysis.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optFormat1)
        Me.GroupBox3.Controls.Add(Me.optFormat0)
        Me.GroupBox3.Location = New System.Drawing.Point(53, 63)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(207, 92)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "  List Format  "
        '
        'optFormat1
        '
        Me.optFormat1.AutoSize = True
        Me.optFormat1.Location = New System.Drawing.Point(20, 57)
        Me.optFormat1.Name = "optFormat1"
        Me.optFormat1.Size = New System.Drawing.Size(175, 20)
        Me.optFormat1.TabIndex = 1
        Me.optFormat1.TabStop = True
        Me.optFormat1.Text = "Order by Invoice Number"
        Me.optFormat1.UseVisualStyleBackColor = True
        '
        'optFormat0
        '
        Me.optFormat0.AutoSize = True
        Me.optFormat0.Checked = True
        Me.optFormat0.Location = New System.Drawing.Point(19, 30)
        Me.optFormat0.Name = "optFormat0"
        Me.optFormat0.Size = New System.Drawing.Size(110, 20)
        Me.optFormat0.TabIndex = 0
        Me.optFormat0.TabStop = True
        Me.optFormat0.Text = "Order by Date"
        Me.optFormat0.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Cost Analysis"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel9)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(879, 550)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Three Months"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel9.Controls.Add(Me.cmdPrint3Month)
        Me.Panel9.Controls.Add(Me.Panel19)
        Me.Panel9.Controls.Add(Me.cmdHidedone)
        Me.Panel9.Controls.Add(Me.grdOutcomes)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(879, 550)
        Me.Panel9.TabIndex = 1
        '
        'cmdPrint3Month
        '
        Me.cmdPrint3Month.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint3Month.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdPrint3Month.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint3Month.Location = New System.Drawing.Point(649, 452)
        Me.cmdPrint3Month.Name = "cmdPrint3Month"
        Me.cmdPrint3Month.Size = New System.Drawing.Size(222, 34)
        Me.cmdPrint3Month.TabIndex = 19
        Me.cmdPrint3Month.Text = "Print the Form"
        Me.cmdPrint3Month.UseVisualStyleBackColor = False
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel19.Controls.Add(Me.Label19)
        Me.Panel19.Controls.Add(Me.Label20)
        Me.Panel19.Location = New System.Drawing.Point(17, 42)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(798, 112)
        Me.Panel19.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(14, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(386, 64)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(416, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(373, 80)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = resources.GetString("Label20.Text")
        '
        'cmdHidedone
        '
        Me.cmdHidedone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHidedone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHidedone.Location = New System.Drawing.Point(26, 452)
        Me.cmdHidedone.Name = "cmdHidedone"
        Me.cmdHidedone.Size = New System.Drawing.Size(222, 34)
        Me.cmdHidedone.TabIndex = 15
        Me.cmdHidedone.Text = "Hide those previously printed"
        Me.cmdHidedone.UseVisualStyleBackColor = True
        '
        'grdOutcomes
        '
        Me.grdOutcomes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdOutcomes.CheckedImage = CType(resources.GetObject("grdOutcomes.CheckedImage"), System.Drawing.Bitmap)
        Me.grdOutcomes.DisplayFocusRect = False
        Me.grdOutcomes.Location = New System.Drawing.Point(17, 169)
        Me.grdOutcomes.Name = "grdOutcomes"
        Me.grdOutcomes.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdOutcomes.Size = New System.Drawing.Size(854, 277)
        Me.grdOutcomes.TabIndex = 14
        Me.grdOutcomes.UncheckedImage = CType(resources.GetObject("grdOutcomes.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(303, 20)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Three-month Student Outcome Form"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel10)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(879, 550)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Voc Paths"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel10.Controls.Add(Me.grdSDS)
        Me.Panel10.Controls.Add(Me.lblPrinting)
        Me.Panel10.Controls.Add(Me.cmfGenerateSummaries)
        Me.Panel10.Controls.Add(Me.Panel20)
        Me.Panel10.Controls.Add(Me.chkYear14)
        Me.Panel10.Controls.Add(Me.chkYear13)
        Me.Panel10.Controls.Add(Me.chkYear12)
        Me.Panel10.Controls.Add(Me.chkYear11)
        Me.Panel10.Controls.Add(Me.GroupBox5)
        Me.Panel10.Controls.Add(Me.Label22)
        Me.Panel10.Controls.Add(Me.GroupBox4)
        Me.Panel10.Controls.Add(Me.chkYear10)
        Me.Panel10.Controls.Add(Me.grdKids1)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Controls.Add(Me.Label6)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(879, 550)
        Me.Panel10.TabIndex = 1
        '
        'grdSDS
        '
        Me.grdSDS.CheckedImage = CType(resources.GetObject("grdSDS.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSDS.Location = New System.Drawing.Point(650, 427)
        Me.grdSDS.Name = "grdSDS"
        Me.grdSDS.Size = New System.Drawing.Size(99, 34)
        Me.grdSDS.TabIndex = 29
        Me.grdSDS.UncheckedImage = CType(resources.GetObject("grdSDS.UncheckedImage"), System.Drawing.Bitmap)
        Me.grdSDS.Visible = False
        '
        'lblPrinting
        '
        Me.lblPrinting.AutoSize = True
        Me.lblPrinting.Location = New System.Drawing.Point(397, 394)
        Me.lblPrinting.Name = "lblPrinting"
        Me.lblPrinting.Size = New System.Drawing.Size(0, 16)
        Me.lblPrinting.TabIndex = 28
        '
        'cmfGenerateSummaries
        '
        Me.cmfGenerateSummaries.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmfGenerateSummaries.Location = New System.Drawing.Point(337, 336)
        Me.cmfGenerateSummaries.Name = "cmfGenerateSummaries"
        Me.cmfGenerateSummaries.Size = New System.Drawing.Size(350, 38)
        Me.cmfGenerateSummaries.TabIndex = 16
        Me.cmfGenerateSummaries.Text = "Generate the Summaries"
        Me.cmfGenerateSummaries.UseVisualStyleBackColor = False
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel20.Controls.Add(Me.Label23)
        Me.Panel20.Location = New System.Drawing.Point(337, 164)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(350, 155)
        Me.Panel20.TabIndex = 27
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(23, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(310, 112)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = resources.GetString("Label23.Text")
        '
        'chkYear14
        '
        Me.chkYear14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkYear14.AutoSize = True
        Me.chkYear14.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkYear14.Location = New System.Drawing.Point(275, 485)
        Me.chkYear14.Name = "chkYear14"
        Me.chkYear14.Size = New System.Drawing.Size(41, 20)
        Me.chkYear14.TabIndex = 25
        Me.chkYear14.Tag = "5"
        Me.chkYear14.Text = "14"
        Me.chkYear14.UseVisualStyleBackColor = True
        '
        'chkYear13
        '
        Me.chkYear13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkYear13.AutoSize = True
        Me.chkYear13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkYear13.Location = New System.Drawing.Point(228, 485)
        Me.chkYear13.Name = "chkYear13"
        Me.chkYear13.Size = New System.Drawing.Size(41, 20)
        Me.chkYear13.TabIndex = 24
        Me.chkYear13.Tag = "4"
        Me.chkYear13.Text = "13"
        Me.chkYear13.UseVisualStyleBackColor = True
        '
        'chkYear12
        '
        Me.chkYear12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkYear12.AutoSize = True
        Me.chkYear12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkYear12.Location = New System.Drawing.Point(181, 485)
        Me.chkYear12.Name = "chkYear12"
        Me.chkYear12.Size = New System.Drawing.Size(41, 20)
        Me.chkYear12.TabIndex = 23
        Me.chkYear12.Tag = "3"
        Me.chkYear12.Text = "12"
        Me.chkYear12.UseVisualStyleBackColor = True
        '
        'chkYear11
        '
        Me.chkYear11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkYear11.AutoSize = True
        Me.chkYear11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkYear11.Location = New System.Drawing.Point(134, 485)
        Me.chkYear11.Name = "chkYear11"
        Me.chkYear11.Size = New System.Drawing.Size(41, 20)
        Me.chkYear11.TabIndex = 22
        Me.chkYear11.Tag = "2"
        Me.chkYear11.Text = "11"
        Me.chkYear11.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.optSelect1)
        Me.GroupBox5.Controls.Add(Me.optSelect0)
        Me.GroupBox5.Location = New System.Drawing.Point(337, 71)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(350, 85)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "  Printing Option  "
        '
        'optSelect1
        '
        Me.optSelect1.AutoSize = True
        Me.optSelect1.Location = New System.Drawing.Point(17, 50)
        Me.optSelect1.Name = "optSelect1"
        Me.optSelect1.Size = New System.Drawing.Size(295, 20)
        Me.optSelect1.TabIndex = 21
        Me.optSelect1.TabStop = True
        Me.optSelect1.Text = "Include the Explanation page for each student"
        Me.optSelect1.UseVisualStyleBackColor = True
        '
        'optSelect0
        '
        Me.optSelect0.AutoSize = True
        Me.optSelect0.Location = New System.Drawing.Point(17, 23)
        Me.optSelect0.Name = "optSelect0"
        Me.optSelect0.Size = New System.Drawing.Size(253, 20)
        Me.optSelect0.TabIndex = 20
        Me.optSelect0.TabStop = True
        Me.optSelect0.Text = "Print just the Summary for each student"
        Me.optSelect0.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(24, 476)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 32)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Display " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Years"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optKids1)
        Me.GroupBox4.Controls.Add(Me.optKids0)
        Me.GroupBox4.Location = New System.Drawing.Point(26, 71)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(305, 85)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "  Display for Selecton  "
        '
        'optKids1
        '
        Me.optKids1.AutoSize = True
        Me.optKids1.Location = New System.Drawing.Point(25, 50)
        Me.optKids1.Name = "optKids1"
        Me.optKids1.Size = New System.Drawing.Size(233, 20)
        Me.optKids1.TabIndex = 20
        Me.optKids1.TabStop = True
        Me.optKids1.Text = "Just Vocational Pathways Students"
        Me.optKids1.UseVisualStyleBackColor = True
        '
        'optKids0
        '
        Me.optKids0.AutoSize = True
        Me.optKids0.Location = New System.Drawing.Point(25, 23)
        Me.optKids0.Name = "optKids0"
        Me.optKids0.Size = New System.Drawing.Size(152, 20)
        Me.optKids0.TabIndex = 18
        Me.optKids0.TabStop = True
        Me.optKids0.Text = "All Gateway Students"
        Me.optKids0.UseVisualStyleBackColor = True
        '
        'chkYear10
        '
        Me.chkYear10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkYear10.AutoSize = True
        Me.chkYear10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkYear10.Location = New System.Drawing.Point(87, 485)
        Me.chkYear10.Name = "chkYear10"
        Me.chkYear10.Size = New System.Drawing.Size(41, 20)
        Me.chkYear10.TabIndex = 17
        Me.chkYear10.Tag = "1"
        Me.chkYear10.Text = "10"
        Me.chkYear10.UseVisualStyleBackColor = True
        '
        'grdKids1
        '
        Me.grdKids1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdKids1.BackColorSel = System.Drawing.Color.White
        Me.grdKids1.CheckedImage = CType(resources.GetObject("grdKids1.CheckedImage"), System.Drawing.Bitmap)
        Me.grdKids1.DisplayFocusRect = False
        Me.grdKids1.ExtendLastCol = True
        Me.grdKids1.Location = New System.Drawing.Point(31, 164)
        Me.grdKids1.Name = "grdKids1"
        Me.grdKids1.SelectionMode = CType(1, FlexCell.SelectionModeEnum)
        Me.grdKids1.Size = New System.Drawing.Size(285, 303)
        Me.grdKids1.TabIndex = 15
        Me.grdKids1.UncheckedImage = CType(resources.GetObject("grdKids1.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(23, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(116, 16)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "Select Students"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(309, 20)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Vocational Pathways Progress Charts"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Panel17)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(879, 550)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Preview"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.SplitContainer3)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Location = New System.Drawing.Point(0, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(879, 550)
        Me.Panel17.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.cmdPDF)
        Me.SplitContainer3.Panel1.Controls.Add(Me.cmdEmail)
        Me.SplitContainer3.Panel1.Controls.Add(Me.cpp2)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SplitContainer3.Size = New System.Drawing.Size(879, 550)
        Me.SplitContainer3.SplitterDistance = 516
        Me.SplitContainer3.TabIndex = 2
        '
        'cmdPDF
        '
        Me.cmdPDF.Location = New System.Drawing.Point(331, 3)
        Me.cmdPDF.Name = "cmdPDF"
        Me.cmdPDF.Size = New System.Drawing.Size(108, 24)
        Me.cmdPDF.TabIndex = 2
        Me.cmdPDF.Text = "Save as pdf"
        Me.cmdPDF.UseVisualStyleBackColor = True
        '
        'cmdEmail
        '
        Me.cmdEmail.Location = New System.Drawing.Point(217, 3)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(108, 24)
        Me.cmdEmail.TabIndex = 1
        Me.cmdEmail.Text = "Send as email"
        Me.cmdEmail.UseVisualStyleBackColor = True
        '
        'cpp2
        '
        Me.cpp2.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgA" & _
            "xADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cpp2.Document = Me.cpd2
        Me.cpp2.Location = New System.Drawing.Point(0, 0)
        Me.cpp2.Name = "cpp2"
        '
        '
        '
        Me.cpp2.NavigationBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp2.NavigationBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        '
        '
        Me.cpp2.NavigationBar.OutlineView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp2.NavigationBar.OutlineView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp2.NavigationBar.OutlineView.Indent = 19
        Me.cpp2.NavigationBar.OutlineView.ItemHeight = 16
        Me.cpp2.NavigationBar.OutlineView.TabIndex = 0
        Me.cpp2.NavigationBar.OutlineView.Visible = False
        Me.cpp2.NavigationBar.Padding = New System.Drawing.Point(6, 3)
        Me.cpp2.NavigationBar.TabIndex = 2
        '
        '
        '
        Me.cpp2.NavigationBar.ThumbnailsView.AutoArrange = True
        Me.cpp2.NavigationBar.ThumbnailsView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp2.NavigationBar.ThumbnailsView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp2.NavigationBar.ThumbnailsView.TabIndex = 0
        Me.cpp2.NavigationBar.ThumbnailsView.Visible = False
        Me.cpp2.NavigationBar.Visible = False
        Me.cpp2.NavigationBar.Width = 160
        Me.cpp2.PreviewPane.ZoomFactor = 1.0!
        Me.cpp2.PreviewPane.ZoomMode = CType(6, C1.Win.C1PrintPreview.ZoomModeEnum)
        Me.cpp2.Size = New System.Drawing.Size(879, 516)
        Me.cpp2.Splitter.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.cpp2.Splitter.Width = 3
        Me.cpp2.StatusBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp2.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp2.StatusBar.TabIndex = 4
        Me.cpp2.TabIndex = 0
        Me.cpp2.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.c1pBtnFilePrint1, Me.c1pBtnMouseZoom1, Me.c1pBtnGoFirst1, Me.c1pBtnGoPrev1, Me.c1pBtnGoNext1, Me.c1pBtnGoLast1})
        Me.cpp2.ToolBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp2.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cpd2
        '
        Me.cpd2.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgA" & _
            "xADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd2.ColumnSpacingStr = "0.5in"
        Me.cpd2.ColumnSpacingUnit.DefaultType = True
        Me.cpd2.ColumnSpacingUnit.UnitValue = "0.5in"
        Me.cpd2.DefaultUnit = CType(3, C1.C1PrintDocument.UnitTypeEnum)
        Me.cpd2.DocumentName = ""
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel26)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(879, 550)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Send email"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel26.Controls.Add(Me.Button9)
        Me.Panel26.Controls.Add(Me.txtProvider)
        Me.Panel26.Controls.Add(Me.Label37)
        Me.Panel26.Controls.Add(Me.txtSchoolemail)
        Me.Panel26.Controls.Add(Me.Label38)
        Me.Panel26.Controls.Add(Me.txtSubject)
        Me.Panel26.Controls.Add(Me.Label54)
        Me.Panel26.Controls.Add(Me.Label55)
        Me.Panel26.Controls.Add(Me.txtEmailMessage)
        Me.Panel26.Controls.Add(Me.Label59)
        Me.Panel26.Controls.Add(Me.Label60)
        Me.Panel26.Controls.Add(Me.TextBox5)
        Me.Panel26.Controls.Add(Me.Label61)
        Me.Panel26.Controls.Add(Me.Label62)
        Me.Panel26.Controls.Add(Me.cmdSendEmail)
        Me.Panel26.Controls.Add(Me.lblEmailDoc)
        Me.Panel26.Controls.Add(Me.Label63)
        Me.Panel26.Controls.Add(Me.lstEmails)
        Me.Panel26.Controls.Add(Me.Label64)
        Me.Panel26.Controls.Add(Me.Label65)
        Me.Panel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel26.Location = New System.Drawing.Point(0, 0)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(879, 550)
        Me.Panel26.TabIndex = 0
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(421, 363)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(114, 21)
        Me.Button9.TabIndex = 81
        Me.Button9.Text = "What is this?"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'txtProvider
        '
        Me.txtProvider.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvider.Location = New System.Drawing.Point(289, 391)
        Me.txtProvider.Name = "txtProvider"
        Me.txtProvider.Size = New System.Drawing.Size(246, 22)
        Me.txtProvider.TabIndex = 80
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(286, 367)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(112, 16)
        Me.Label37.TabIndex = 79
        Me.Label37.Text = "Provider address"
        '
        'txtSchoolemail
        '
        Me.txtSchoolemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchoolemail.Location = New System.Drawing.Point(289, 332)
        Me.txtSchoolemail.Name = "txtSchoolemail"
        Me.txtSchoolemail.Size = New System.Drawing.Size(246, 22)
        Me.txtSchoolemail.TabIndex = 78
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(286, 308)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(259, 16)
        Me.Label38.TabIndex = 77
        Me.Label38.Text = "Email address from which you are sending"
        '
        'txtSubject
        '
        Me.txtSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubject.Location = New System.Drawing.Point(289, 107)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(398, 22)
        Me.txtSubject.TabIndex = 76
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(286, 83)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(88, 16)
        Me.Label54.TabIndex = 75
        Me.Label54.Text = "Email subject"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(21, 378)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(224, 32)
        Me.Label55.TabIndex = 74
        Me.Label55.Text = "To edit an existing email from the list " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "double-click on it." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtEmailMessage
        '
        Me.txtEmailMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailMessage.Location = New System.Drawing.Point(289, 170)
        Me.txtEmailMessage.Multiline = True
        Me.txtEmailMessage.Name = "txtEmailMessage"
        Me.txtEmailMessage.Size = New System.Drawing.Size(398, 123)
        Me.txtEmailMessage.TabIndex = 73
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
End Namespace
