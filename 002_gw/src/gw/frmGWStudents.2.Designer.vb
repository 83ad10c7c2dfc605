Namespace gw
Partial Class frmGWStudents
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWStudents))
        Label8.Text = "Local School ID"
        txtAddress4.Location = New System.Drawing.Point(106, 184)
        txtAddress4.Name = "txtAddress4"
        txtAddress4.Size = New System.Drawing.Size(163, 20)
        txtAddress4.TabIndex = 9
        txtEmail.Location = New System.Drawing.Point(106, 297)
        txtEmail.Name = "txtEmail"
        txtEmail.Size = New System.Drawing.Size(163, 20)
        txtEmail.TabIndex = 14
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(36, 11)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(65, 13)
        Label6.TabIndex = 106
        Label6.Text = "Family name"
        txtFirstnames.Location = New System.Drawing.Point(106, 31)
        txtFirstnames.Name = "txtFirstnames"
        txtFirstnames.Size = New System.Drawing.Size(163, 20)
        txtFirstnames.TabIndex = 2
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(36, 34)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(60, 13)
        Label5.TabIndex = 104
        Label5.Text = "First names"
        txtPostcode.Location = New System.Drawing.Point(107, 229)
        txtPostcode.Name = "txtPostcode"
        txtPostcode.Size = New System.Drawing.Size(163, 20)
        txtPostcode.TabIndex = 11
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(37, 232)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(55, 13)
        Label4.TabIndex = 102
        Label4.Text = "Post code"
        txtAddress5.Location = New System.Drawing.Point(106, 206)
        txtAddress5.Name = "txtAddress5"
        txtAddress5.Size = New System.Drawing.Size(163, 20)
        txtAddress5.TabIndex = 10
        txtFamilyname.Location = New System.Drawing.Point(106, 8)
        txtFamilyname.Name = "txtFamilyname"
        txtFamilyname.Size = New System.Drawing.Size(163, 20)
        txtFamilyname.TabIndex = 1
        optDiverse.AutoSize = True
        optDiverse.Location = New System.Drawing.Point(209, 340)
        optDiverse.Name = "optDiverse"
        optDiverse.Size = New System.Drawing.Size(61, 17)
        optDiverse.TabIndex = 152
        optDiverse.TabStop = True
        optDiverse.Text = "Diverse"
        optDiverse.UseVisualStyleBackColor = True
        Label64.AutoSize = True
        Label64.Location = New System.Drawing.Point(36, 474)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(40, 13)
        Label64.TabIndex = 154
        Label64.Text = "School"
        cmbSchool.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        cmbSchool.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        cmbSchool.FormattingEnabled = True
        cmbSchool.Items.AddRange(New Object() {"Solribex College", "Evveren High School", "Cyvinor"})
        cmbSchool.Location = New System.Drawing.Point(128, 471)
        cmbSchool.Name = "cmbSchool"
        cmbSchool.Size = New System.Drawing.Size(141, 21)
        cmbSchool.TabIndex = 153
        '
        'vsiStudent
        '
        Me.vsiStudent.Controls.Add(Me.TabPage1)
        Me.vsiStudent.Controls.Add(Me.TabPage2)
        Me.vsiStudent.Controls.Add(Me.TabPage3)
        Me.vsiStudent.Controls.Add(Me.TabPage4)
        Me.vsiStudent.Controls.Add(Me.TabPage5)
        Me.vsiStudent.Controls.Add(Me.TabPage6)
        Me.vsiStudent.Controls.Add(Me.TabPage7)
        Me.vsiStudent.Controls.Add(Me.TabPage8)
        Me.vsiStudent.Controls.Add(Me.TabPage9)
        Me.vsiStudent.Controls.Add(Me.TabPage10)
        Me.vsiStudent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vsiStudent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vsiStudent.Location = New System.Drawing.Point(0, 0)
        Me.vsiStudent.Name = "vsiStudent"
        Me.vsiStudent.SelectedIndex = 0
        Me.vsiStudent.Size = New System.Drawing.Size(910, 617)
        Me.vsiStudent.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(812, 588)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Overview"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel2.Controls.Add(Me.RichTextBox1)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.grdCourses1)
        Me.Panel2.Controls.Add(Me.grdPlacements1)
        Me.Panel2.Controls.Add(Me.cmdDown)
        Me.Panel2.Controls.Add(Me.cmdRight)
        Me.Panel2.Controls.Add(Me.cmdLeft)
        Me.Panel2.Controls.Add(Me.cmdUp)
        Me.Panel2.Controls.Add(Me.picPhoto)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(806, 582)
        Me.Panel2.TabIndex = 0
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(112, 455)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(106, 61)
        Me.RichTextBox1.TabIndex = 13
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(35, 230)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(96, 21)
        Me.Button9.TabIndex = 12
        Me.Button9.Text = "Resize"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'grdCourses1
        '
        Me.grdCourses1.CheckedImage = CType(resources.GetObject("grdCourses1.CheckedImage"), System.Drawing.Bitmap)
        Me.grdCourses1.DisplayFocusRect = False
        Me.grdCourses1.ExtendLastCol = True
        Me.grdCourses1.Location = New System.Drawing.Point(174, 265)
        Me.grdCourses1.Name = "grdCourses1"
        Me.grdCourses1.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdCourses1.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdCourses1.Size = New System.Drawing.Size(680, 156)
        Me.grdCourses1.TabIndex = 11
        Me.grdCourses1.UncheckedImage = CType(resources.GetObject("grdCourses1.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdPlacements1
        '
        Me.grdPlacements1.CheckedImage = CType(resources.GetObject("grdPlacements1.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPlacements1.DisplayRowArrow = True
        Me.grdPlacements1.ExtendLastCol = True
        Me.grdPlacements1.Location = New System.Drawing.Point(174, 50)
        Me.grdPlacements1.Name = "grdPlacements1"
        Me.grdPlacements1.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdPlacements1.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdPlacements1.Size = New System.Drawing.Size(680, 156)
        Me.grdPlacements1.TabIndex = 10
        Me.grdPlacements1.UncheckedImage = CType(resources.GetObject("grdPlacements1.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmdDown
        '
        Me.cmdDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(74, 360)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(18, 26)
        Me.cmdDown.TabIndex = 9
        Me.cmdDown.UseVisualStyleBackColor = True
        Me.cmdDown.Visible = False
        '
        'cmdRight
        '
        Me.cmdRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRight.Image = CType(resources.GetObject("cmdRight.Image"), System.Drawing.Image)
        Me.cmdRight.Location = New System.Drawing.Point(92, 338)
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.Size = New System.Drawing.Size(18, 22)
        Me.cmdRight.TabIndex = 8
        Me.cmdRight.UseVisualStyleBackColor = True
        Me.cmdRight.Visible = False
        '
        'cmdLeft
        '
        Me.cmdLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLeft.Image = CType(resources.GetObject("cmdLeft.Image"), System.Drawing.Image)
        Me.cmdLeft.Location = New System.Drawing.Point(55, 338)
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.Size = New System.Drawing.Size(18, 22)
        Me.cmdLeft.TabIndex = 7
        Me.cmdLeft.UseVisualStyleBackColor = True
        Me.cmdLeft.Visible = False
        '
        'cmdUp
        '
        Me.cmdUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(74, 316)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(18, 22)
        Me.cmdUp.TabIndex = 6
        Me.cmdUp.UseVisualStyleBackColor = True
        Me.cmdUp.Visible = False
        '
        'picPhoto
        '
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPhoto.Location = New System.Drawing.Point(25, 50)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(124, 158)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPhoto.TabIndex = 5
        Me.picPhoto.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(171, 236)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 16)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Courses"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(41, 275)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 32)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Use arrows to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "resize picture"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label15.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 389)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 32)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "then click " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'Resize' again"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label7.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(171, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Placements"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Photograph"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(902, 588)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Placements"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel3.Controls.Add(Me.Panel12)
        Me.Panel3.Controls.Add(Me.Panel20)
        Me.Panel3.Controls.Add(Me.pnlEmployers)
        Me.Panel3.Controls.Add(Me.vsiPlacement)
        Me.Panel3.Controls.Add(Me.grdStudentUnits)
        Me.Panel3.Controls.Add(Me.grdPlacements)
        Me.Panel3.Controls.Add(Me.lblNonefound)
        Me.Panel3.Controls.Add(Me.txtPComment)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.cmbPDay)
        Me.Panel3.Controls.Add(Me.cmbPathway)
        Me.Panel3.Controls.Add(Me.cmbArea)
        Me.Panel3.Controls.Add(Me.txtPClothing)
        Me.Panel3.Controls.Add(Me.txtPEnd)
        Me.Panel3.Controls.Add(Me.txtPStart)
        Me.Panel3.Controls.Add(Me.txtPDuration)
        Me.Panel3.Controls.Add(Me.txtPTimes)
        Me.Panel3.Controls.Add(Me.txtPHours)
        Me.Panel3.Controls.Add(Me.txtPlacement)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.Label46)
        Me.Panel3.Controls.Add(Me.Label45)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.lblpaths)
        Me.Panel3.Controls.Add(Me.lblPath1)
        Me.Panel3.Controls.Add(Me.lblPath2)
        Me.Panel3.Controls.Add(Me.lblPath3)
        Me.Panel3.Controls.Add(Me.lblPath4)
        Me.Panel3.Controls.Add(Me.lblPath5)
        Me.Panel3.Controls.Add(Me.lblPath6)
        Me.Panel3.Controls.Add(Me.cmdDeleteplacement)
        Me.Panel3.Controls.Add(Me.cmdCopyplacement)
        Me.Panel3.Controls.Add(Me.cmdSelplacementunits)
        Me.Panel3.Controls.Add(Me.cmdAddplacement)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.lblCourses)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(896, 582)
        Me.Panel3.TabIndex = 1
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel12.Controls.Add(Me.Button22)
        Me.Panel12.Controls.Add(Me.Button21)
        Me.Panel12.Controls.Add(Me.rtbPlan)
        Me.Panel12.Controls.Add(Me.grdVisits)
        Me.Panel12.Controls.Add(Me.grdPlan)
        Me.Panel12.Controls.Add(Me.Label123)
        Me.Panel12.Controls.Add(Me.Label122)
        Me.Panel12.Controls.Add(Me.Label121)
        Me.Panel12.Controls.Add(Me.Label120)
        Me.Panel12.Controls.Add(Me.Label119)
        Me.Panel12.Controls.Add(Me.Button20)
        Me.Panel12.Controls.Add(Me.picGoBack2)
        Me.Panel12.Controls.Add(Me.PictureBox6)
        Me.Panel12.Location = New System.Drawing.Point(863, 135)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(123, 367)
        Me.Panel12.TabIndex = 65
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.White
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.Location = New System.Drawing.Point(672, 100)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(31, 27)
        Me.Button22.TabIndex = 13
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.White
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.Location = New System.Drawing.Point(672, 130)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(31, 26)
        Me.Button21.TabIndex = 12
        Me.Button21.UseVisualStyleBackColor = False
        '
        'rtbPlan
        '
        Me.rtbPlan.Location = New System.Drawing.Point(57, 229)
        Me.rtbPlan.Name = "rtbPlan"
        Me.rtbPlan.Size = New System.Drawing.Size(603, 72)
        Me.rtbPlan.TabIndex = 11
        Me.rtbPlan.Text = ""
        '
        'grdVisits
        '
        Me.grdVisits.CheckedImage = CType(resources.GetObject("grdVisits.CheckedImage"), System.Drawing.Bitmap)
        Me.grdVisits.DisplayFocusRect = False
        Me.grdVisits.Location = New System.Drawing.Point(58, 341)
        Me.grdVisits.Name = "grdVisits"
        Me.grdVisits.Size = New System.Drawing.Size(602, 111)
        Me.grdVisits.TabIndex = 10
        Me.grdVisits.UncheckedImage = CType(resources.GetObject("grdVisits.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdPlan
        '
        Me.grdPlan.CheckedImage = CType(resources.GetObject("grdPlan.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPlan.DisplayFocusRect = False
        Me.grdPlan.Location = New System.Drawing.Point(58, 71)
        Me.grdPlan.Name = "grdPlan"
        Me.grdPlan.Size = New System.Drawing.Size(602, 123)
        Me.grdPlan.TabIndex = 9
        Me.grdPlan.UncheckedImage = CType(resources.GetObject("grdPlan.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(671, 71)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(34, 26)
        Me.Label123.TabIndex = 8
        Me.Label123.Text = "Move" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Task"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(54, 44)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(192, 16)
        Me.Label122.TabIndex = 7
        Me.Label122.Text = "Learning Goals and Key Tasks"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(55, 315)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(109, 16)
        Me.Label121.TabIndex = 6
        Me.Label121.Text = "Workplace Visits"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(54, 207)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(156, 16)
        Me.Label120.TabIndex = 5
        Me.Label120.Text = "Other Assessment Notes"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(52, 15)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(119, 20)
        Me.Label119.TabIndex = 4
        Me.Label119.Text = "Learning Plan"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(666, 357)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(52, 71)
        Me.Button20.TabIndex = 3
        Me.Button20.Text = "Hide this panel"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'picGoBack2
        '
        Me.picGoBack2.Image = CType(resources.GetObject("picGoBack2.Image"), System.Drawing.Image)
        Me.picGoBack2.Location = New System.Drawing.Point(5, 238)
        Me.picGoBack2.Name = "picGoBack2"
        Me.picGoBack2.Size = New System.Drawing.Size(25, 237)
        Me.picGoBack2.TabIndex = 2
        Me.picGoBack2.TabStop = False
        Me.picGoBack2.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(5, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(25, 237)
        Me.PictureBox6.TabIndex = 1
        Me.PictureBox6.TabStop = False
        '
        'Panel20
        '
        Me.Panel20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel20.Controls.Add(Me.cmdForms12)
        Me.Panel20.Controls.Add(Me.chkForms12)
        Me.Panel20.Controls.Add(Me.Label63)
        Me.Panel20.Controls.Add(Me.Label62)
        Me.Panel20.Controls.Add(Me.Button19)
        Me.Panel20.Controls.Add(Me.cmdForms11)
        Me.Panel20.Controls.Add(Me.cmdForms10)
        Me.Panel20.Controls.Add(Me.cmdForms9)
        Me.Panel20.Controls.Add(Me.cmdForms8)
        Me.Panel20.Controls.Add(Me.cmdForms7)
        Me.Panel20.Controls.Add(Me.cmdForms6)
        Me.Panel20.Controls.Add(Me.cmdForms5)
        Me.Panel20.Controls.Add(Me.cmdForms4)
        Me.Panel20.Controls.Add(Me.cmdForms3)
        Me.Panel20.Controls.Add(Me.cmdForms2)
        Me.Panel20.Controls.Add(Me.cmdForms1)
        Me.Panel20.Controls.Add(Me.cmdForms0)
        Me.Panel20.Controls.Add(Me.picGoBack)
        Me.Panel20.Controls.Add(Me.PictureBox5)
        Me.Panel20.Controls.Add(Me.chkForms11)
        Me.Panel20.Controls.Add(Me.chkForms10)
        Me.Panel20.Controls.Add(Me.chkForms9)
        Me.Panel20.Controls.Add(Me.chkForms8)
        Me.Panel20.Controls.Add(Me.chkForms7)
        Me.Panel20.Controls.Add(Me.chkForms6)
        Me.Panel20.Controls.Add(Me.chkForms5)
        Me.Panel20.Controls.Add(Me.chkForms4)
        Me.Panel20.Controls.Add(Me.chkForms3)
        Me.Panel20.Controls.Add(Me.chkForms2)
        Me.Panel20.Controls.Add(Me.chkForms1)
        Me.Panel20.Controls.Add(Me.chkForms0)
        Me.Panel20.Controls.Add(Me.lblFormssigned)
        Me.Panel20.Location = New System.Drawing.Point(863, 6)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(516, 472)
        Me.Panel20.TabIndex = 64
        '
        'cmdForms12
        '
        Me.cmdForms12.Location = New System.Drawing.Point(341, 242)
        Me.cmdForms12.Name = "cmdForms12"
        Me.cmdForms12.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms12.TabIndex = 67
        Me.cmdForms12.Tag = "12"
        Me.cmdForms12.Text = "Print"
        Me.cmdForms12.UseVisualStyleBackColor = True
        '
        'chkForms12
        '
        Me.chkForms12.AutoSize = True
        Me.chkForms12.Location = New System.Drawing.Point(44, 246)
        Me.chkForms12.Name = "chkForms12"
        Me.chkForms12.Size = New System.Drawing.Size(239, 20)
        Me.chkForms12.TabIndex = 66
        Me.chkForms12.Text = "Placement Agreement (new) signed"
        Me.chkForms12.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(177, 16)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(127, 16)
        Me.Label63.TabIndex = 44
        Me.Label63.Text = "No student selected"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(431, 98)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(130, 96)
        Me.Label62.TabIndex = 43
        Me.Label62.Text = "* These are official" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TEC documents." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The rest are user-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "defined and can be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "modified via" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Printing / Documents"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(281, 432)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(159, 24)
        Me.Button19.TabIndex = 41
        Me.Button19.Text = "Hide this panel"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'cmdForms11
        '
        Me.cmdForms11.Location = New System.Drawing.Point(341, 402)
        Me.cmdForms11.Name = "cmdForms11"
        Me.cmdForms11.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms11.TabIndex = 40
        Me.cmdForms11.Tag = "11"
        Me.cmdForms11.Text = "Print"
        Me.cmdForms11.UseVisualStyleBackColor = True
        '
        'cmdForms10
        '
        Me.cmdForms10.Location = New System.Drawing.Point(341, 376)
        Me.cmdForms10.Name = "cmdForms10"
        Me.cmdForms10.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms10.TabIndex = 39
        Me.cmdForms10.Tag = "10"
        Me.cmdForms10.Text = "Print"
        Me.cmdForms10.UseVisualStyleBackColor = True
        '
        'cmdForms9
        '
        Me.cmdForms9.Location = New System.Drawing.Point(341, 341)
        Me.cmdForms9.Name = "cmdForms9"
        Me.cmdForms9.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms9.TabIndex = 38
        Me.cmdForms9.Tag = "9"
        Me.cmdForms9.Text = "Print"
        Me.cmdForms9.UseVisualStyleBackColor = True
        '
        'cmdForms8
        '
        Me.cmdForms8.Location = New System.Drawing.Point(341, 299)
        Me.cmdForms8.Name = "cmdForms8"
        Me.cmdForms8.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms8.TabIndex = 37
        Me.cmdForms8.Tag = "8"
        Me.cmdForms8.Text = "Print"
        Me.cmdForms8.UseVisualStyleBackColor = True
        '
        'cmdForms7
        '
        Me.cmdForms7.Location = New System.Drawing.Point(341, 269)
        Me.cmdForms7.Name = "cmdForms7"
        Me.cmdForms7.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms7.TabIndex = 36
        Me.cmdForms7.Tag = "7"
        Me.cmdForms7.Text = "Print"
        Me.cmdForms7.UseVisualStyleBackColor = True
        '
        'cmdForms6
        '
        Me.cmdForms6.Location = New System.Drawing.Point(341, 215)
        Me.cmdForms6.Name = "cmdForms6"
        Me.cmdForms6.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms6.TabIndex = 35
        Me.cmdForms6.Tag = "6"
        Me.cmdForms6.Text = "Print"
        Me.cmdForms6.UseVisualStyleBackColor = True
        '
        'cmdForms5
        '
        Me.cmdForms5.Location = New System.Drawing.Point(341, 188)
        Me.cmdForms5.Name = "cmdForms5"
        Me.cmdForms5.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms5.TabIndex = 34
        Me.cmdForms5.Tag = "5"
        Me.cmdForms5.Text = "Print"
        Me.cmdForms5.UseVisualStyleBackColor = True
        '
        'cmdForms4
        '
        Me.cmdForms4.Location = New System.Drawing.Point(341, 161)
        Me.cmdForms4.Name = "cmdForms4"
        Me.cmdForms4.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms4.TabIndex = 33
        Me.cmdForms4.Tag = "4"
        Me.cmdForms4.Text = "Print"
        Me.cmdForms4.UseVisualStyleBackColor = True
        '
        'cmdForms3
        '
        Me.cmdForms3.Location = New System.Drawing.Point(341, 134)
        Me.cmdForms3.Name = "cmdForms3"
        Me.cmdForms3.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms3.TabIndex = 32
        Me.cmdForms3.Tag = "3"
        Me.cmdForms3.Text = "Print"
        Me.cmdForms3.UseVisualStyleBackColor = True
        '
        'cmdForms2
        '
        Me.cmdForms2.Location = New System.Drawing.Point(341, 107)
        Me.cmdForms2.Name = "cmdForms2"
        Me.cmdForms2.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms2.TabIndex = 31
        Me.cmdForms2.Tag = "2"
        Me.cmdForms2.Text = "Print"
        Me.cmdForms2.UseVisualStyleBackColor = True
        '
        'cmdForms1
        '
        Me.cmdForms1.Location = New System.Drawing.Point(341, 80)
        Me.cmdForms1.Name = "cmdForms1"
        Me.cmdForms1.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms1.TabIndex = 30
        Me.cmdForms1.Tag = "1"
        Me.cmdForms1.Text = "Print"
        Me.cmdForms1.UseVisualStyleBackColor = True
        '
        'cmdForms0
        '
        Me.cmdForms0.Location = New System.Drawing.Point(341, 53)
        Me.cmdForms0.Name = "cmdForms0"
        Me.cmdForms0.Size = New System.Drawing.Size(84, 24)
        Me.cmdForms0.TabIndex = 29
        Me.cmdForms0.Tag = "0"
        Me.cmdForms0.Text = "Print"
        Me.cmdForms0.UseVisualStyleBackColor = True
        '
        'picGoBack
        '
        Me.picGoBack.Image = CType(resources.GetObject("picGoBack.Image"), System.Drawing.Image)
        Me.picGoBack.Location = New System.Drawing.Point(0, 244)
        Me.picGoBack.Name = "picGoBack"
        Me.picGoBack.Size = New System.Drawing.Size(25, 242)
        Me.picGoBack.TabIndex = 28
        Me.picGoBack.TabStop = False
        Me.picGoBack.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 2)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(25, 242)
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        '
        'chkForms11
        '
        Me.chkForms11.AutoSize = True
        Me.chkForms11.Location = New System.Drawing.Point(44, 405)
        Me.chkForms11.Name = "chkForms11"
        Me.chkForms11.Size = New System.Drawing.Size(165, 20)
        Me.chkForms11.TabIndex = 27
        Me.chkForms11.Text = "Gateway Learning Plan"
        Me.chkForms11.UseVisualStyleBackColor = True
        '
        'chkForms10
        '
        Me.chkForms10.AutoSize = True
        Me.chkForms10.Location = New System.Drawing.Point(44, 379)
        Me.chkForms10.Name = "chkForms10"
        Me.chkForms10.Size = New System.Drawing.Size(144, 20)
        Me.chkForms10.TabIndex = 26
        Me.chkForms10.Text = "Student Detail Form"
        Me.chkForms10.UseVisualStyleBackColor = True
        '
        'chkForms9
        '
        Me.chkForms9.AutoSize = True
        Me.chkForms9.Location = New System.Drawing.Point(44, 336)
        Me.chkForms9.Name = "chkForms9"
        Me.chkForms9.Size = New System.Drawing.Size(262, 36)
        Me.chkForms9.TabIndex = 25
        Me.chkForms9.Text = "Gateway Programme Parent/Caregiver " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Permission and Agreement form signed"
        Me.chkForms9.UseVisualStyleBackColor = True
        '
        'chkForms8
        '
        Me.chkForms8.AutoSize = True
        Me.chkForms8.Location = New System.Drawing.Point(44, 294)
        Me.chkForms8.Name = "chkForms8"
        Me.chkForms8.Size = New System.Drawing.Size(282, 36)
        Me.chkForms8.TabIndex = 24
        Me.chkForms8.Text = "Gateway Work Place Learning Opportunity " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Parent/Legal Guardian Consent signed"
        Me.chkForms8.UseVisualStyleBackColor = True
        '
        'chkForms7
        '
        Me.chkForms7.AutoSize = True
        Me.chkForms7.Location = New System.Drawing.Point(44, 272)
        Me.chkForms7.Name = "chkForms7"
        Me.chkForms7.Size = New System.Drawing.Size(247, 20)
        Me.chkForms7.TabIndex = 23
        Me.chkForms7.Text = "Gateway Medical Declaration signed"
        Me.chkForms7.UseVisualStyleBackColor = True
        '
        'chkForms6
        '
        Me.chkForms6.AutoSize = True
        Me.chkForms6.Location = New System.Drawing.Point(44, 219)
        Me.chkForms6.Name = "chkForms6"
        Me.chkForms6.Size = New System.Drawing.Size(193, 20)
        Me.chkForms6.TabIndex = 22
        Me.chkForms6.Text = "Gateway Agreement signed"
        Me.chkForms6.UseVisualStyleBackColor = True
        '
        'chkForms5
        '
        Me.chkForms5.AutoSize = True
        Me.chkForms5.Location = New System.Drawing.Point(44, 191)
        Me.chkForms5.Name = "chkForms5"
        Me.chkForms5.Size = New System.Drawing.Size(260, 20)
        Me.chkForms5.TabIndex = 21
        Me.chkForms5.Text = "Gateway Placement Agreement signed"
        Me.chkForms5.UseVisualStyleBackColor = True
        '
        'chkForms4
        '
        Me.chkForms4.AutoSize = True
        Me.chkForms4.Location = New System.Drawing.Point(44, 164)
        Me.chkForms4.Name = "chkForms4"
        Me.chkForms4.Size = New System.Drawing.Size(224, 20)
        Me.chkForms4.TabIndex = 20
        Me.chkForms4.Text = "Gateway Student Contract signed"
        Me.chkForms4.UseVisualStyleBackColor = True
        '
        'chkForms3
        '
        Me.chkForms3.AutoSize = True
        Me.chkForms3.Location = New System.Drawing.Point(44, 137)
        Me.chkForms3.Name = "chkForms3"
        Me.chkForms3.Size = New System.Drawing.Size(235, 20)
        Me.chkForms3.TabIndex = 19
        Me.chkForms3.Text = "Gateway Unit results (*TEC) signed"
        Me.chkForms3.UseVisualStyleBackColor = True
        '
        'chkForms2
        '
        Me.chkForms2.AutoSize = True
        Me.chkForms2.Location = New System.Drawing.Point(44, 110)
        Me.chkForms2.Name = "chkForms2"
        Me.chkForms2.Size = New System.Drawing.Size(284, 20)
        Me.chkForms2.TabIndex = 18
        Me.chkForms2.Text = "Gateway Student Withdrawal (*TEC) signed"
        Me.chkForms2.UseVisualStyleBackColor = True
        '
        'chkForms1
        '
        Me.chkForms1.AutoSize = True
        Me.chkForms1.Location = New System.Drawing.Point(44, 85)
        Me.chkForms1.Name = "chkForms1"
        Me.chkForms1.Size = New System.Drawing.Size(290, 20)
        Me.chkForms1.TabIndex = 17
        Me.chkForms1.Text = "Gateway Student Amendment (*TEC) signed"
        Me.chkForms1.UseVisualStyleBackColor = True
        '
        'chkForms0
        '
        Me.chkForms0.AutoSize = True
        Me.chkForms0.Location = New System.Drawing.Point(44, 56)
        Me.chkForms0.Name = "chkForms0"
        Me.chkForms0.Size = New System.Drawing.Size(278, 20)
        Me.chkForms0.TabIndex = 16
        Me.chkForms0.Text = "Gateway Student Enrolment (*TEC) signed"
        Me.chkForms0.UseVisualStyleBackColor = True
        '
        'lblFormssigned
        '
        Me.lblFormssigned.AutoSize = True
        Me.lblFormssigned.Location = New System.Drawing.Point(41, 16)
        Me.lblFormssigned.Name = "lblFormssigned"
        Me.lblFormssigned.Size = New System.Drawing.Size(121, 16)
        Me.lblFormssigned.TabIndex = 14
        Me.lblFormssigned.Text = "Forms sprinted for :"
        '
        'pnlEmployers
        '
        Me.pnlEmployers.Controls.Add(Me.Button2)
        Me.pnlEmployers.Controls.Add(Me.UcEmployers1)
        Me.pnlEmployers.Location = New System.Drawing.Point(0, 1)
        Me.pnlEmployers.Name = "pnlEmployers"
        Me.pnlEmployers.Size = New System.Drawing.Size(77, 150)
        Me.pnlEmployers.TabIndex = 66
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(420, 521)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(302, 41)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "All done - Return to Placements"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'UcEmployers1
        '
        Me.UcEmployers1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcEmployers1.Location = New System.Drawing.Point(0, 0)
        Me.UcEmployers1.Margin = New System.Windows.Forms.Padding(4)
        Me.UcEmployers1.Name = "UcEmployers1"
        Me.UcEmployers1.Size = New System.Drawing.Size(77, 150)
        Me.UcEmployers1.TabIndex = 0
        Me.UcEmployers1.Visible = False
        '
        'vsiPlacement
        '
        Me.vsiPlacement.Controls.Add(Me.TabPage11)
        Me.vsiPlacement.Controls.Add(Me.TabPage12)
        Me.vsiPlacement.Controls.Add(Me.TabPage13)
        Me.vsiPlacement.Controls.Add(Me.TabPage15)
        Me.vsiPlacement.Controls.Add(Me.TabPage16)
        Me.vsiPlacement.Controls.Add(Me.TabPage17)
        Me.vsiPlacement.Location = New System.Drawing.Point(289, 180)
        Me.vsiPlacement.Name = "vsiPlacement"
        Me.vsiPlacement.SelectedIndex = 0
        Me.vsiPlacement.Size = New System.Drawing.Size(549, 191)
        Me.vsiPlacement.TabIndex = 44
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Panel19)
        Me.TabPage11.Location = New System.Drawing.Point(4, 25)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(541, 162)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = "Costs"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Honeydew
        Me.Panel19.Controls.Add(Me.grdPCosts)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.Location = New System.Drawing.Point(3, 3)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(535, 156)
        Me.Panel19.TabIndex = 2
        '
        'grdPCosts
        '
        Me.grdPCosts.CheckedImage = CType(resources.GetObject("grdPCosts.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPCosts.DisplayFocusRect = False
        Me.grdPCosts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPCosts.ExtendLastCol = True
        Me.grdPCosts.Location = New System.Drawing.Point(0, 0)
        Me.grdPCosts.Name = "grdPCosts"
        Me.grdPCosts.Size = New System.Drawing.Size(535, 156)
        Me.grdPCosts.TabIndex = 0
        Me.grdPCosts.UncheckedImage = CType(resources.GetObject("grdPCosts.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Panel18)
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(541, 162)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "Transport"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Honeydew
        Me.Panel18.Controls.Add(Me.cmbTransFrom)
        Me.Panel18.Controls.Add(Me.Label28)
        Me.Panel18.Controls.Add(Me.Label27)
        Me.Panel18.Controls.Add(Me.txtTransDetail)
        Me.Panel18.Controls.Add(Me.Button4)
        Me.Panel18.Controls.Add(Me.cmbTransTo)
        Me.Panel18.Controls.Add(Me.Label26)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Location = New System.Drawing.Point(3, 3)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(535, 156)
        Me.Panel18.TabIndex = 2
        '
        'cmbTransFrom
        '
        Me.cmbTransFrom.FormattingEnabled = True
        Me.cmbTransFrom.Location = New System.Drawing.Point(237, 48)
        Me.cmbTransFrom.Name = "cmbTransFrom"
        Me.cmbTransFrom.Size = New System.Drawing.Size(144, 24)
        Me.cmbTransFrom.TabIndex = 6
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(22, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(195, 16)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Transport FROM the placement"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(22, 77)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 16)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Details"
        '
        'txtTransDetail
        '
        Me.txtTransDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTransDetail.Location = New System.Drawing.Point(237, 76)
        Me.txtTransDetail.Multiline = True
        Me.txtTransDetail.Name = "txtTransDetail"
        Me.txtTransDetail.Size = New System.Drawing.Size(535, 82)
        Me.txtTransDetail.TabIndex = 3
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(387, 21)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 28)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cmbTransTo
        '
        Me.cmbTransTo.FormattingEnabled = True
        Me.cmbTransTo.Location = New System.Drawing.Point(237, 22)
        Me.cmbTransTo.Name = "cmbTransTo"
        Me.cmbTransTo.Size = New System.Drawing.Size(144, 24)
        Me.cmbTransTo.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(22, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(175, 16)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Transport TO the placement"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Panel17)
        Me.TabPage13.Location = New System.Drawing.Point(4, 25)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(541, 162)
        Me.TabPage13.TabIndex = 2
        Me.TabPage13.Text = "Outcome / Withdrawn"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Honeydew
        Me.Panel17.Controls.Add(Me.Label89)
        Me.Panel17.Controls.Add(Me.cmbWithdrawn)
        Me.Panel17.Controls.Add(Me.txtDateReported)
        Me.Panel17.Controls.Add(Me.txtDatewithdrawn)
        Me.Panel17.Controls.Add(Me.Label56)
        Me.Panel17.Controls.Add(Me.Label54)
        Me.Panel17.Controls.Add(Me.Label55)
        Me.Panel17.Controls.Add(Me.Label53)
        Me.Panel17.Controls.Add(Me.Label31)
        Me.Panel17.Controls.Add(Me.Label30)
        Me.Panel17.Controls.Add(Me.txtOutcome)
        Me.Panel17.Controls.Add(Me.Label29)
        Me.Panel17.Controls.Add(Me.txtPhn2)
        Me.Panel17.Controls.Add(Me.txtCon2)
        Me.Panel17.Controls.Add(Me.txtEmp2)
        Me.Panel17.Controls.Add(Me.cmbOutcome)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Location = New System.Drawing.Point(0, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(541, 162)
        Me.Panel17.TabIndex = 2
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(291, 10)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(70, 16)
        Me.Label89.TabIndex = 40
        Me.Label89.Text = "Withdrawn"
        '
        'cmbWithdrawn
        '
        Me.cmbWithdrawn.FormattingEnabled = True
        Me.cmbWithdrawn.Items.AddRange(New Object() {"Not withdrawn", "Learner withdrew after 1 month", "Employer withdrew within 3 months"})
        Me.cmbWithdrawn.Location = New System.Drawing.Point(396, 4)
        Me.cmbWithdrawn.Name = "cmbWithdrawn"
        Me.cmbWithdrawn.Size = New System.Drawing.Size(200, 24)
        Me.cmbWithdrawn.TabIndex = 39
        '
        'txtDateReported
        '
        Me.txtDateReported.Location = New System.Drawing.Point(394, 53)
        Me.txtDateReported.Name = "txtDateReported"
        Me.txtDateReported.Size = New System.Drawing.Size(469, 22)
        Me.txtDateReported.TabIndex = 34
        '
        'txtDatewithdrawn
        '
        Me.txtDatewithdrawn.Location = New System.Drawing.Point(394, 29)
        Me.txtDatewithdrawn.Name = "txtDatewithdrawn"
        Me.txtDatewithdrawn.Size = New System.Drawing.Size(469, 22)
        Me.txtDatewithdrawn.TabIndex = 33
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(290, 32)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(102, 16)
        Me.Label56.TabIndex = 32
        Me.Label56.Text = "Date Withdrawn"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(290, 56)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(97, 16)
        Me.Label54.TabIndex = 31
        Me.Label54.Text = "Date Reported"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 38)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(98, 32)
        Me.Label55.TabIndex = 10
        Me.Label55.Text = "Outcome Code" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and comment"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(290, 81)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(75, 16)
        Me.Label53.TabIndex = 8
        Me.Label53.Text = "Destination"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(290, 104)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(99, 16)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "Contact Person"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(290, 128)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 16)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Contact Number"
        '
        'txtOutcome
        '
        Me.txtOutcome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOutcome.Location = New System.Drawing.Point(11, 73)
    End Sub

End Class
End Namespace
