Namespace gw
Partial Class frmGWStudents
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWStudents))
        '
        'txtCDuration
        '
        Me.txtCDuration.Location = New System.Drawing.Point(104, 206)
        Me.txtCDuration.MaxLength = 15
        Me.txtCDuration.Name = "txtCDuration"
        Me.txtCDuration.Size = New System.Drawing.Size(101, 22)
        Me.txtCDuration.TabIndex = 79
        '
        'txtCTimesnote
        '
        Me.txtCTimesnote.Location = New System.Drawing.Point(104, 230)
        Me.txtCTimesnote.Name = "txtCTimesnote"
        Me.txtCTimesnote.Size = New System.Drawing.Size(101, 22)
        Me.txtCTimesnote.TabIndex = 80
        '
        'txtCCoursecost
        '
        Me.txtCCoursecost.Location = New System.Drawing.Point(772, 130)
        Me.txtCCoursecost.MaxLength = 10
        Me.txtCCoursecost.Name = "txtCCoursecost"
        Me.txtCCoursecost.Size = New System.Drawing.Size(44, 22)
        Me.txtCCoursecost.TabIndex = 81
        '
        'txtCStartdate
        '
        Me.txtCStartdate.Location = New System.Drawing.Point(104, 158)
        Me.txtCStartdate.MaxLength = 10
        Me.txtCStartdate.Name = "txtCStartdate"
        Me.txtCStartdate.Size = New System.Drawing.Size(101, 22)
        Me.txtCStartdate.TabIndex = 77
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(691, 9)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(101, 16)
        Me.Label78.TabIndex = 76
        Me.Label78.Text = "Select a course"
        '
        'cmbCourses
        '
        Me.cmbCourses.FormattingEnabled = True
        Me.cmbCourses.Location = New System.Drawing.Point(676, 29)
        Me.cmbCourses.Name = "cmbCourses"
        Me.cmbCourses.Size = New System.Drawing.Size(146, 24)
        Me.cmbCourses.TabIndex = 75
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(676, 59)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(146, 24)
        Me.Button10.TabIndex = 74
        Me.Button10.Text = "Specify Courses"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(223, 228)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(130, 24)
        Me.Button7.TabIndex = 73
        Me.Button7.Text = "View Provider Details"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(676, 89)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(146, 26)
        Me.Button5.TabIndex = 71
        Me.Button5.Text = "Remove this course"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'lblCNonefound
        '
        Me.lblCNonefound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCNonefound.AutoSize = True
        Me.lblCNonefound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCNonefound.Location = New System.Drawing.Point(90, 564)
        Me.lblCNonefound.Name = "lblCNonefound"
        Me.lblCNonefound.Size = New System.Drawing.Size(131, 13)
        Me.lblCNonefound.TabIndex = 70
        Me.lblCNonefound.Text = "No linked standards found"
        '
        'Label80
        '
        Me.Label80.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(12, 562)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(72, 16)
        Me.Label80.TabIndex = 69
        Me.Label80.Text = "Pathways :"
        '
        'lblCPath1
        '
        Me.lblCPath1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCPath1.AutoSize = True
        Me.lblCPath1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.lblCPath1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPath1.Location = New System.Drawing.Point(90, 564)
        Me.lblCPath1.Name = "lblCPath1"
        Me.lblCPath1.Size = New System.Drawing.Size(146, 13)
        Me.lblCPath1.TabIndex = 68
        Me.lblCPath1.Text = " Construction && Infrastructure "
        '
        'lblCPath2
        '
        Me.lblCPath2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCPath2.AutoSize = True
        Me.lblCPath2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.lblCPath2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPath2.Location = New System.Drawing.Point(235, 564)
        Me.lblCPath2.Name = "lblCPath2"
        Me.lblCPath2.Size = New System.Drawing.Size(118, 13)
        Me.lblCPath2.TabIndex = 67
        Me.lblCPath2.Text = "    Creative Industries    "
        '
        'lblCPath3
        '
        Me.lblCPath3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCPath3.AutoSize = True
        Me.lblCPath3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblCPath3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPath3.Location = New System.Drawing.Point(353, 565)
        Me.lblCPath3.Name = "lblCPath3"
        Me.lblCPath3.Size = New System.Drawing.Size(149, 13)
        Me.lblCPath3.TabIndex = 66
        Me.lblCPath3.Text = " Manufacturing && Technology "
        '
        'lblCPath4
        '
        Me.lblCPath4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCPath4.AutoSize = True
        Me.lblCPath4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.lblCPath4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPath4.Location = New System.Drawing.Point(502, 565)
        Me.lblCPath4.Name = "lblCPath4"
        Me.lblCPath4.Size = New System.Drawing.Size(113, 13)
        Me.lblCPath4.TabIndex = 65
        Me.lblCPath4.Text = "    Primary Industries    "
        '
        'lblCPath5
        '
        Me.lblCPath5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCPath5.AutoSize = True
        Me.lblCPath5.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblCPath5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPath5.Location = New System.Drawing.Point(614, 565)
        Me.lblCPath5.Name = "lblCPath5"
        Me.lblCPath5.Size = New System.Drawing.Size(115, 13)
        Me.lblCPath5.TabIndex = 64
        Me.lblCPath5.Text = "    Service Industries    "
        '
        'lblCPath6
        '
        Me.lblCPath6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCPath6.AutoSize = True
        Me.lblCPath6.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lblCPath6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPath6.Location = New System.Drawing.Point(729, 564)
        Me.lblCPath6.Name = "lblCPath6"
        Me.lblCPath6.Size = New System.Drawing.Size(141, 13)
        Me.lblCPath6.TabIndex = 63
        Me.lblCPath6.Text = " Social && Comunity Services "
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(366, 165)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(175, 18)
        Me.Label77.TabIndex = 40
        Me.Label77.Text = "Student Course Costs"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(17, 161)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(67, 16)
        Me.Label73.TabIndex = 26
        Me.Label73.Text = "Start Date"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(557, 165)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(192, 16)
        Me.Label72.TabIndex = 25
        Me.Label72.Text = "Total of all Costs for the Course"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(17, 185)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(64, 16)
        Me.Label71.TabIndex = 24
        Me.Label71.Text = "End Date"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(215, 160)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(59, 16)
        Me.Label70.TabIndex = 23
        Me.Label70.Text = "Provider"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(17, 209)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(58, 16)
        Me.Label69.TabIndex = 22
        Me.Label69.Text = "Duration"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(17, 233)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(78, 16)
        Me.Label68.TabIndex = 21
        Me.Label68.Text = "Times Note"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(684, 133)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(87, 16)
        Me.Label67.TabIndex = 20
        Me.Label67.Text = "Course Cost :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(368, 133)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(148, 16)
        Me.Label66.TabIndex = 19
        Me.Label66.Text = "Attached to Placement :"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(13, 131)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(120, 18)
        Me.Label65.TabIndex = 17
        Me.Label65.Text = "Course Details"
        '
        'cmbAttachment
        '
        Me.cmbAttachment.FormattingEnabled = True
        Me.cmbAttachment.Location = New System.Drawing.Point(522, 130)
        Me.cmbAttachment.Name = "cmbAttachment"
        Me.cmbAttachment.Size = New System.Drawing.Size(156, 24)
        Me.cmbAttachment.TabIndex = 13
        '
        'grdCourses
        '
        Me.grdCourses.CheckedImage = CType(resources.GetObject("grdCourses.CheckedImage"), System.Drawing.Bitmap)
        Me.grdCourses.ExtendLastCol = True
        Me.grdCourses.Location = New System.Drawing.Point(16, 10)
        Me.grdCourses.Name = "grdCourses"
        Me.grdCourses.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdCourses.Size = New System.Drawing.Size(652, 114)
        Me.grdCourses.TabIndex = 12
        Me.grdCourses.UncheckedImage = CType(resources.GetObject("grdCourses.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(812, 588)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Achievements"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.Label84)
        Me.Panel5.Controls.Add(Me.Label81)
        Me.Panel5.Controls.Add(Me.Label79)
        Me.Panel5.Controls.Add(Me.grdOthers)
        Me.Panel5.Controls.Add(Me.grdCreds)
        Me.Panel5.Controls.Add(Me.grdSummary)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(812, 588)
        Me.Panel5.TabIndex = 3
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button11.Location = New System.Drawing.Point(20, 547)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(136, 30)
        Me.Button11.TabIndex = 22
        Me.Button11.Text = "Print this screen "
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label84
        '
        Me.Label84.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(17, 441)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(118, 16)
        Me.Label84.TabIndex = 21
        Me.Label84.Text = "Other Outcomes"
        '
        'Label81
        '
        Me.Label81.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(17, 366)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(223, 16)
        Me.Label81.TabIndex = 20
        Me.Label81.Text = "Standards Progress (in credits)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(16, 14)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(317, 20)
        Me.Label79.TabIndex = 19
        Me.Label79.Text = "Student is taking the standards shown"
        '
        'grdOthers
        '
        Me.grdOthers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdOthers.CheckedImage = CType(resources.GetObject("grdOthers.CheckedImage"), System.Drawing.Bitmap)
        Me.grdOthers.DisplayFocusRect = False
        Me.grdOthers.ExtendLastCol = True
        Me.grdOthers.Location = New System.Drawing.Point(20, 462)
        Me.grdOthers.Name = "grdOthers"
        Me.grdOthers.Size = New System.Drawing.Size(856, 79)
        Me.grdOthers.TabIndex = 2
        Me.grdOthers.UncheckedImage = CType(resources.GetObject("grdOthers.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdCreds
        '
        Me.grdCreds.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdCreds.CheckedImage = CType(resources.GetObject("grdCreds.CheckedImage"), System.Drawing.Bitmap)
        Me.grdCreds.DisplayFocusRect = False
        Me.grdCreds.ExtendLastCol = True
        Me.grdCreds.Location = New System.Drawing.Point(20, 389)
        Me.grdCreds.Name = "grdCreds"
        Me.grdCreds.Rows = 2
        Me.grdCreds.Size = New System.Drawing.Size(856, 46)
        Me.grdCreds.TabIndex = 1
        Me.grdCreds.UncheckedImage = CType(resources.GetObject("grdCreds.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdSummary
        '
        Me.grdSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSummary.CheckedImage = CType(resources.GetObject("grdSummary.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSummary.DisplayFocusRect = False
        Me.grdSummary.Location = New System.Drawing.Point(20, 43)
        Me.grdSummary.Name = "grdSummary"
        Me.grdSummary.Size = New System.Drawing.Size(856, 517)
        Me.grdSummary.TabIndex = 0
        Me.grdSummary.UncheckedImage = CType(resources.GetObject("grdSummary.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(812, 588)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Costs"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel6.Controls.Add(Me.Button12)
        Me.Panel6.Controls.Add(Me.grdCostSummary)
        Me.Panel6.Controls.Add(Me.Label85)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(812, 588)
        Me.Panel6.TabIndex = 1
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button12.Location = New System.Drawing.Point(20, 512)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(136, 30)
        Me.Button12.TabIndex = 23
        Me.Button12.Text = "Print this screen "
        Me.Button12.UseVisualStyleBackColor = True
        '
        'grdCostSummary
        '
        Me.grdCostSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdCostSummary.CheckedImage = CType(resources.GetObject("grdCostSummary.CheckedImage"), System.Drawing.Bitmap)
        Me.grdCostSummary.Location = New System.Drawing.Point(20, 43)
        Me.grdCostSummary.Name = "grdCostSummary"
        Me.grdCostSummary.Size = New System.Drawing.Size(843, 517)
        Me.grdCostSummary.TabIndex = 21
        Me.grdCostSummary.UncheckedImage = CType(resources.GetObject("grdCostSummary.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(16, 14)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(214, 20)
        Me.Label85.TabIndex = 20
        Me.Label85.Text = "Costs incurred by student"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel7)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(812, 588)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Pathways"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel7.Controls.Add(Me.Button18)
        Me.Panel7.Controls.Add(Me.Button16)
        Me.Panel7.Controls.Add(Me.Button17)
        Me.Panel7.Controls.Add(Me.PictureBox7)
        Me.Panel7.Controls.Add(Me.C1PrintPreview1)
        Me.Panel7.Controls.Add(Me.Button15)
        Me.Panel7.Controls.Add(Me.grdSds)
        Me.Panel7.Controls.Add(Me.Label117)
        Me.Panel7.Controls.Add(Me.Label118)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(812, 588)
        Me.Panel7.TabIndex = 1
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(384, 45)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(96, 21)
        Me.Button18.TabIndex = 33
        Me.Button18.Text = "Print Both"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button16.BackColor = System.Drawing.Color.LightGreen
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(576, 6)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(159, 34)
        Me.Button16.TabIndex = 29
        Me.Button16.Text = "Switch to Explanation View"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(281, 45)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 21)
        Me.Button17.TabIndex = 32
        Me.Button17.Text = "Print to PDF"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(751, 6)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(44, 42)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 30
        Me.PictureBox7.TabStop = False
        '
        'C1PrintPreview1
        '
        Me.C1PrintPreview1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1PrintPreview1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgA" & _
            "xADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.C1PrintPreview1.Document = Me.cpd2
        Me.C1PrintPreview1.Location = New System.Drawing.Point(203, 43)
        Me.C1PrintPreview1.Name = "C1PrintPreview1"
        Me.C1PrintPreview1.NavigationBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.NavigationBar.OutlineView.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.OutlineView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.NavigationBar.OutlineView.Indent = 19
        Me.C1PrintPreview1.NavigationBar.OutlineView.ItemHeight = 18
        Me.C1PrintPreview1.NavigationBar.OutlineView.TabIndex = 0
        Me.C1PrintPreview1.NavigationBar.OutlineView.Visible = False
        Me.C1PrintPreview1.NavigationBar.Padding = New System.Drawing.Point(6, 3)
        Me.C1PrintPreview1.NavigationBar.TabIndex = 2
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.AutoArrange = True
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.TabIndex = 0
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Visible = False
        Me.C1PrintPreview1.NavigationBar.Visible = False
        Me.C1PrintPreview1.NavigationBar.Width = 160
        Me.C1PrintPreview1.Size = New System.Drawing.Size(620, 517)
        Me.C1PrintPreview1.Splitter.BackColor = System.Drawing.Color.LemonChiffon
        Me.C1PrintPreview1.Splitter.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.C1PrintPreview1.Splitter.Width = 3
        Me.C1PrintPreview1.StatusBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.StatusBar.TabIndex = 4
        Me.C1PrintPreview1.TabIndex = 31
        Me.C1PrintPreview1.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.c1pBtnFilePrint2, Me.c1pBtnMouseZoom2})
        Me.C1PrintPreview1.ToolBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cpd2
        '
        Me.cpd2.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgA" & _
            "xADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd2.ColumnSpacingStr = "0.5in"
        Me.cpd2.ColumnSpacingUnit.DefaultType = True
        Me.cpd2.ColumnSpacingUnit.UnitValue = "0.5in"
        Me.cpd2.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Inch
        Me.cpd2.DocumentName = ""
        '
        'c1pBtnFilePrint2
        '
        Me.c1pBtnFilePrint2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Print
        Me.c1pBtnFilePrint2.ImageIndex = 2
        Me.c1pBtnFilePrint2.Name = "c1pBtnFilePrint2"
        Me.c1pBtnFilePrint2.ToolTipText = "Print"
        '
        'c1pBtnMouseZoom2
        '
        Me.c1pBtnMouseZoom2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MousePointerZoom
        Me.c1pBtnMouseZoom2.ImageIndex = 8
        Me.c1pBtnMouseZoom2.Name = "c1pBtnMouseZoom2"
        Me.c1pBtnMouseZoom2.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnMouseZoom2.ToolTipText = "Zoom In Tool"
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(108, 45)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(89, 21)
        Me.Button15.TabIndex = 28
        Me.Button15.Text = "Some missing?"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'grdSds
        '
        Me.grdSds.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSds.CheckedImage = CType(resources.GetObject("grdSds.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSds.Location = New System.Drawing.Point(20, 74)
        Me.grdSds.Name = "grdSds"
        Me.grdSds.Size = New System.Drawing.Size(177, 517)
        Me.grdSds.TabIndex = 27
        Me.grdSds.UncheckedImage = CType(resources.GetObject("grdSds.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(17, 49)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(85, 13)
        Me.Label117.TabIndex = 26
        Me.Label117.Text = "Standards taken"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(16, 14)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(527, 20)
        Me.Label118.TabIndex = 25
        Me.Label118.Text = "Student has made the following progress in Vocational Pathways"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Panel8)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(812, 588)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Notes and Loaned Items"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel8.Controls.Add(Me.Button14)
        Me.Panel8.Controls.Add(Me.Button13)
        Me.Panel8.Controls.Add(Me.Label88)
        Me.Panel8.Controls.Add(Me.Label87)
        Me.Panel8.Controls.Add(Me.grdLoaned)
        Me.Panel8.Controls.Add(Me.grdNotes)
        Me.Panel8.Controls.Add(Me.Label86)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(812, 588)
        Me.Panel8.TabIndex = 1
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button14.Location = New System.Drawing.Point(724, 379)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(134, 26)
        Me.Button14.TabIndex = 27
        Me.Button14.Text = "Print Loaned Items"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(724, 17)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(134, 26)
        Me.Button13.TabIndex = 26
        Me.Button13.Text = "Print Notes"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label88
        '
        Me.Label88.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(16, 378)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(119, 20)
        Me.Label88.TabIndex = 25
        Me.Label88.Text = "Loaned Items"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(97, 17)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(266, 16)
        Me.Label87.TabIndex = 24
        Me.Label87.Text = "Use this area to record any notes concering"
        '
        'grdLoaned
        '
        Me.grdLoaned.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdLoaned.CheckedImage = CType(resources.GetObject("grdLoaned.CheckedImage"), System.Drawing.Bitmap)
        Me.grdLoaned.DisplayFocusRect = False
        Me.grdLoaned.ExtendLastCol = True
        Me.grdLoaned.Location = New System.Drawing.Point(44, 407)
        Me.grdLoaned.Name = "grdLoaned"
        Me.grdLoaned.Size = New System.Drawing.Size(742, 127)
        Me.grdLoaned.TabIndex = 23
        Me.grdLoaned.UncheckedImage = CType(resources.GetObject("grdLoaned.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdNotes
        '
        Me.grdNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdNotes.CheckedImage = CType(resources.GetObject("grdNotes.CheckedImage"), System.Drawing.Bitmap)
        Me.grdNotes.DisplayFocusRect = False
        Me.grdNotes.ExtendLastCol = True
        Me.grdNotes.Location = New System.Drawing.Point(44, 49)
        Me.grdNotes.Name = "grdNotes"
        Me.grdNotes.Size = New System.Drawing.Size(742, 517)
        Me.grdNotes.TabIndex = 22
        Me.grdNotes.UncheckedImage = CType(resources.GetObject("grdNotes.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(16, 14)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(56, 20)
        Me.Label86.TabIndex = 21
        Me.Label86.Text = "Notes"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Panel9)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(812, 588)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Contacts and Medical"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel9.Controls.Add(Me.GroupBox5)
        Me.Panel9.Controls.Add(Me.GroupBox3)
        Me.Panel9.Controls.Add(Me.GroupBox2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(812, 588)
        Me.Panel9.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Button24)
        Me.GroupBox5.Controls.Add(Me.optTetNo)
        Me.GroupBox5.Controls.Add(Me.optTetYes)
        Me.GroupBox5.Controls.Add(Me.Label106)
        Me.GroupBox5.Controls.Add(Me.Label109)
        Me.GroupBox5.Controls.Add(Me.cmbDoctors)
        Me.GroupBox5.Controls.Add(Me.Label107)
        Me.GroupBox5.Controls.Add(Me.txtMedother)
        Me.GroupBox5.Controls.Add(Me.Label108)
        Me.GroupBox5.Controls.Add(Me.Label110)
        Me.GroupBox5.Controls.Add(Me.txtMedications)
        Me.GroupBox5.Controls.Add(Me.Label111)
        Me.GroupBox5.Controls.Add(Me.txtTetanus)
        Me.GroupBox5.Controls.Add(Me.Label112)
        Me.GroupBox5.Controls.Add(Me.txtMedical)
        Me.GroupBox5.Controls.Add(Me.Label113)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(21, 287)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(768, 517)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "  Medical Details  "
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(77, 26)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(26, 24)
        Me.Button24.TabIndex = 46
        Me.Button24.Text = "..."
        Me.Button24.UseVisualStyleBackColor = True
        '
        'optTetNo
        '
        Me.optTetNo.AutoSize = True
        Me.optTetNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTetNo.Location = New System.Drawing.Point(270, 148)
        Me.optTetNo.Name = "optTetNo"
        Me.optTetNo.Size = New System.Drawing.Size(44, 20)
        Me.optTetNo.TabIndex = 35
        Me.optTetNo.TabStop = True
        Me.optTetNo.Text = "No"
        Me.optTetNo.UseVisualStyleBackColor = True
        '
        'optTetYes
        '
        Me.optTetYes.AutoSize = True
        Me.optTetYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTetYes.Location = New System.Drawing.Point(214, 148)
        Me.optTetYes.Name = "optTetYes"
        Me.optTetYes.Size = New System.Drawing.Size(50, 20)
        Me.optTetYes.TabIndex = 34
        Me.optTetYes.TabStop = True
        Me.optTetYes.Text = "Yes"
        Me.optTetYes.UseVisualStyleBackColor = True
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(25, 54)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(59, 16)
        Me.Label106.TabIndex = 31
        Me.Label106.Text = "Address"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(320, 150)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(293, 16)
        Me.Label109.TabIndex = 33
        Me.Label109.Text = "Date of last Tetanus Injection (may be year only)"
        '
        'cmbDoctors
        '
        Me.cmbDoctors.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbDoctors.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDoctors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDoctors.FormattingEnabled = True
        Me.cmbDoctors.Location = New System.Drawing.Point(110, 27)
        Me.cmbDoctors.Name = "cmbDoctors"
        Me.cmbDoctors.Size = New System.Drawing.Size(210, 24)
        Me.cmbDoctors.TabIndex = 30
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(351, 32)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(47, 16)
        Me.Label107.TabIndex = 29
        Me.Label107.Text = "Phone"
        '
        'txtMedother
        '
        Me.txtMedother.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMedother.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedother.Location = New System.Drawing.Point(110, 172)
        Me.txtMedother.Multiline = True
        Me.txtMedother.Name = "txtMedother"
        Me.txtMedother.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMedother.Size = New System.Drawing.Size(637, 494)
        Me.txtMedother.TabIndex = 32
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(25, 32)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(48, 16)
        Me.Label108.TabIndex = 28
        Me.Label108.Text = "Doctor"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(26, 175)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(73, 48)
        Me.Label110.TabIndex = 31
        Me.Label110.Text = "Other" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "relevant" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "information" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtMedications
        '
        Me.txtMedications.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMedications.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedications.Location = New System.Drawing.Point(110, 121)
        Me.txtMedications.Name = "txtMedications"
        Me.txtMedications.Size = New System.Drawing.Size(638, 22)
        Me.txtMedications.TabIndex = 30
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(26, 150)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(171, 16)
        Me.Label111.TabIndex = 29
        Me.Label111.Text = "Tetanus Injection Received"
        '
        'txtTetanus
        '
        Me.txtTetanus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTetanus.Location = New System.Drawing.Point(619, 147)
        Me.txtTetanus.MaxLength = 10
        Me.txtTetanus.Name = "txtTetanus"
        Me.txtTetanus.Size = New System.Drawing.Size(129, 22)
        Me.txtTetanus.TabIndex = 28
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(26, 126)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(81, 16)
        Me.Label112.TabIndex = 27
        Me.Label112.Text = "Medications"
        '
        'txtMedical
        '
        Me.txtMedical.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMedical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedical.Location = New System.Drawing.Point(110, 73)
        Me.txtMedical.Multiline = True
        Me.txtMedical.Name = "txtMedical"
        Me.txtMedical.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMedical.Size = New System.Drawing.Size(638, 44)
        Me.txtMedical.TabIndex = 26
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(25, 76)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(71, 32)
        Me.Label113.TabIndex = 25
        Me.Label113.Text = "Medical" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Conditions"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Button23)
        Me.GroupBox3.Controls.Add(Me.cmbCG2Relat)
        Me.GroupBox3.Controls.Add(Me.txtCG2Email)
        Me.GroupBox3.Controls.Add(Me.txtCG2Cell)
        Me.GroupBox3.Controls.Add(Me.txtCG2Phone)
        Me.GroupBox3.Controls.Add(Me.txtCG2Name)
        Me.GroupBox3.Controls.Add(Me.Label94)
        Me.GroupBox3.Controls.Add(Me.Label96)
        Me.GroupBox3.Controls.Add(Me.Label127)
        Me.GroupBox3.Controls.Add(Me.Label100)
        Me.GroupBox3.Controls.Add(Me.Label102)
        Me.GroupBox3.Controls.Add(Me.Label104)
        Me.GroupBox3.Controls.Add(Me.Label105)
        Me.GroupBox3.Controls.Add(Me.Label92)
        Me.GroupBox3.Controls.Add(Me.cmbCG1Relat)
        Me.GroupBox3.Controls.Add(Me.Label103)
        Me.GroupBox3.Controls.Add(Me.txtSalutation)
        Me.GroupBox3.Controls.Add(Me.Label126)
        Me.GroupBox3.Controls.Add(Me.Label101)
        Me.GroupBox3.Controls.Add(Me.txtCG1Email)
        Me.GroupBox3.Controls.Add(Me.Label125)
        Me.GroupBox3.Controls.Add(Me.Label99)
        Me.GroupBox3.Controls.Add(Me.txtCG1Cell)
        Me.GroupBox3.Controls.Add(Me.Label97)
        Me.GroupBox3.Controls.Add(Me.txtCG1Phone)
        Me.GroupBox3.Controls.Add(Me.Label95)
        Me.GroupBox3.Controls.Add(Me.txtCG1Name)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Location = New System.Drawing.Point(21, 69)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(768, 212)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "  Caregiver Contact Details   "
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(657, 65)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(27, 24)
        Me.Button23.TabIndex = 45
        Me.Button23.Text = "..."
        Me.Button23.UseVisualStyleBackColor = True
        '
        'cmbCG2Relat
        '
        Me.cmbCG2Relat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCG2Relat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCG2Relat.FormattingEnabled = True
        Me.cmbCG2Relat.Location = New System.Drawing.Point(441, 73)
        Me.cmbCG2Relat.Name = "cmbCG2Relat"
        Me.cmbCG2Relat.Size = New System.Drawing.Size(210, 24)
        Me.cmbCG2Relat.TabIndex = 44
        '
        'txtCG2Email
        '
        Me.txtCG2Email.Location = New System.Drawing.Point(441, 150)
        Me.txtCG2Email.Name = "txtCG2Email"
        Me.txtCG2Email.Size = New System.Drawing.Size(208, 22)
        Me.txtCG2Email.TabIndex = 43
        '
        'txtCG2Cell
        '
        Me.txtCG2Cell.Location = New System.Drawing.Point(441, 125)
        Me.txtCG2Cell.Name = "txtCG2Cell"
        Me.txtCG2Cell.Size = New System.Drawing.Size(208, 22)
        Me.txtCG2Cell.TabIndex = 42
        '
        'txtCG2Phone
        '
        Me.txtCG2Phone.Location = New System.Drawing.Point(441, 100)
        Me.txtCG2Phone.Name = "txtCG2Phone"
        Me.txtCG2Phone.Size = New System.Drawing.Size(208, 22)
        Me.txtCG2Phone.TabIndex = 41
        '
        'txtCG2Name
        '
        Me.txtCG2Name.Location = New System.Drawing.Point(443, 48)
        Me.txtCG2Name.Name = "txtCG2Name"
        Me.txtCG2Name.Size = New System.Drawing.Size(208, 22)
        Me.txtCG2Name.TabIndex = 40
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(338, 33)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(96, 16)
        Me.Label94.TabIndex = 39
        Me.Label94.Text = "Caregiver Two"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(351, 84)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(83, 16)
        Me.Label96.TabIndex = 37
        Me.Label96.Text = "Relationship"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(549, 284)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(42, 16)
        Me.Label127.TabIndex = 33
        Me.Label127.Text = "Email"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(351, 164)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(42, 16)
        Me.Label100.TabIndex = 33
        Me.Label100.Text = "Email"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(351, 136)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(72, 16)
        Me.Label102.TabIndex = 31
        Me.Label102.Text = "Cell phone"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(351, 111)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(47, 16)
        Me.Label104.TabIndex = 29
        Me.Label104.Text = "Phone"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
    End Sub

End Class
End Namespace
