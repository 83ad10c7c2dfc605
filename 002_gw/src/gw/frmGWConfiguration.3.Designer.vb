Namespace gw
Partial Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWConfiguration))
        Me.Label60.Text = "Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Physical)"
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(326, 309)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(47, 16)
        Me.Label61.TabIndex = 17
        Me.Label61.Text = "Phone"
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(324, 331)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(72, 16)
        Me.Label62.TabIndex = 16
        Me.Label62.Text = "Cell phone"
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(324, 357)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(42, 16)
        Me.Label63.TabIndex = 15
        Me.Label63.Text = "Email"
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(323, 47)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(65, 16)
        Me.Label64.TabIndex = 13
        Me.Label64.Text = "Assessor"
        Me.cmdDeleteAssessor.Location = New System.Drawing.Point(22, 451)
        Me.cmdDeleteAssessor.Name = "cmdDeleteAssessor"
        Me.cmdDeleteAssessor.Size = New System.Drawing.Size(194, 35)
        Me.cmdDeleteAssessor.TabIndex = 12
        Me.cmdDeleteAssessor.Text = "Delete the displayed assessor"
        Me.cmdDeleteAssessor.UseVisualStyleBackColor = True
        Me.cmdAddAssessor.Location = New System.Drawing.Point(22, 412)
        Me.cmdAddAssessor.Name = "cmdAddAssessor"
        Me.cmdAddAssessor.Size = New System.Drawing.Size(194, 36)
        Me.cmdAddAssessor.TabIndex = 11
        Me.cmdAddAssessor.Text = "Add a new assessor"
        Me.cmdAddAssessor.UseVisualStyleBackColor = True
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(14, 46)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(161, 16)
        Me.Label65.TabIndex = 9
        Me.Label65.Text = "Currently listed assessors"
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(13, 10)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(92, 20)
        Me.Label66.TabIndex = 8
        Me.Label66.Text = "Assessors"
        Me.TabPage13.Controls.Add(Me.Panel12)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(860, 555)
        Me.TabPage13.TabIndex = 5
        Me.TabPage13.Text = "Doctors"
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel12.Controls.Add(Me.txtDocAddress)
        Me.Panel12.Controls.Add(Me.grdDoctors)
        Me.Panel12.Controls.Add(Me.txtDocPhone)
        Me.Panel12.Controls.Add(Me.txtDoctor)
        Me.Panel12.Controls.Add(Me.Label67)
        Me.Panel12.Controls.Add(Me.Label68)
        Me.Panel12.Controls.Add(Me.Label69)
        Me.Panel12.Controls.Add(Me.cmdDeleteDoctor)
        Me.Panel12.Controls.Add(Me.cmdAddDoctor)
        Me.Panel12.Controls.Add(Me.Label70)
        Me.Panel12.Controls.Add(Me.Label48)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(860, 555)
        Me.Panel12.TabIndex = 0
        Me.txtDocAddress.Location = New System.Drawing.Point(408, 72)
        Me.txtDocAddress.MaxLength = 100
        Me.txtDocAddress.Name = "txtDocAddress"
        Me.txtDocAddress.Size = New System.Drawing.Size(223, 73)
        Me.txtDocAddress.TabIndex = 54
        Me.txtDocAddress.Text = ""
        Me.grdDoctors.CheckedImage = CType(resources.GetObject("grdDoctors.CheckedImage"), System.Drawing.Bitmap)
        Me.grdDoctors.Cols = 2
        Me.grdDoctors.DefaultFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdDoctors.ExtendLastCol = True
        Me.grdDoctors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdDoctors.Location = New System.Drawing.Point(22, 83)
        Me.grdDoctors.Name = "grdDoctors"
        Me.grdDoctors.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdDoctors.Size = New System.Drawing.Size(240, 323)
        Me.grdDoctors.TabIndex = 52
        Me.grdDoctors.UncheckedImage = CType(resources.GetObject("grdDoctors.UncheckedImage"), System.Drawing.Bitmap)
        Me.txtDocPhone.Location = New System.Drawing.Point(406, 151)
        Me.txtDocPhone.MaxLength = 30
        Me.txtDocPhone.Name = "txtDocPhone"
        Me.txtDocPhone.Size = New System.Drawing.Size(226, 20)
        Me.txtDocPhone.TabIndex = 53
        Me.txtDoctor.Location = New System.Drawing.Point(406, 46)
        Me.txtDoctor.MaxLength = 60
        Me.txtDoctor.Name = "txtDoctor"
        Me.txtDoctor.Size = New System.Drawing.Size(226, 20)
        Me.txtDoctor.TabIndex = 51
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(323, 73)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(59, 16)
        Me.Label67.TabIndex = 48
        Me.Label67.Text = "Address"
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(323, 152)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(47, 16)
        Me.Label68.TabIndex = 47
        Me.Label68.Text = "Phone"
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(323, 47)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(48, 16)
        Me.Label69.TabIndex = 46
        Me.Label69.Text = "Doctor"
        Me.cmdDeleteDoctor.Location = New System.Drawing.Point(43, 455)
        Me.cmdDeleteDoctor.Name = "cmdDeleteDoctor"
        Me.cmdDeleteDoctor.Size = New System.Drawing.Size(194, 35)
        Me.cmdDeleteDoctor.TabIndex = 45
        Me.cmdDeleteDoctor.Text = "Delete the displayed doctor"
        Me.cmdDeleteDoctor.UseVisualStyleBackColor = True
        Me.cmdAddDoctor.Location = New System.Drawing.Point(43, 416)
        Me.cmdAddDoctor.Name = "cmdAddDoctor"
        Me.cmdAddDoctor.Size = New System.Drawing.Size(194, 36)
        Me.cmdAddDoctor.TabIndex = 44
        Me.cmdAddDoctor.Text = "Add a new doctor"
        Me.cmdAddDoctor.UseVisualStyleBackColor = True
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(14, 46)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(143, 16)
        Me.Label70.TabIndex = 43
        Me.Label70.Text = "Currently listed doctors"
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(13, 10)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(72, 20)
        Me.Label48.TabIndex = 9
        Me.Label48.Text = "Doctors"
        Me.TabPage14.Controls.Add(Me.Panel13)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(860, 555)
        Me.TabPage14.TabIndex = 6
        Me.TabPage14.Text = "Em Relats"
        Me.TabPage14.UseVisualStyleBackColor = True
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel13.Controls.Add(Me.txtRelationship)
        Me.Panel13.Controls.Add(Me.Label74)
        Me.Panel13.Controls.Add(Me.Label73)
        Me.Panel13.Controls.Add(Me.lstRelats)
        Me.Panel13.Controls.Add(Me.Label71)
        Me.Panel13.Controls.Add(Me.Label72)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(860, 555)
        Me.Panel13.TabIndex = 1
        Me.txtRelationship.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRelationship.Location = New System.Drawing.Point(201, 172)
        Me.txtRelationship.MaxLength = 40
        Me.txtRelationship.Name = "txtRelationship"
        Me.txtRelationship.Size = New System.Drawing.Size(205, 22)
        Me.txtRelationship.TabIndex = 49
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(172, 118)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(268, 32)
        Me.Label74.TabIndex = 48
        Me.Label74.Text = "To ADD a NEW relationship type it in below " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and press the <Enter> key"
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(172, 87)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(274, 16)
        Me.Label73.TabIndex = 47
        Me.Label73.Text = "To DELETE a relationship click on it in the list"
        Me.lstRelats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstRelats.FormattingEnabled = True
        Me.lstRelats.ItemHeight = 16
        Me.lstRelats.Location = New System.Drawing.Point(22, 81)
        Me.lstRelats.Name = "lstRelats"
        Me.lstRelats.Size = New System.Drawing.Size(124, 276)
        Me.lstRelats.Sorted = True
        Me.lstRelats.TabIndex = 46
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(14, 46)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(174, 16)
        Me.Label71.TabIndex = 45
        Me.Label71.Text = "Currently listed relationships"
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(13, 10)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(293, 20)
        Me.Label72.TabIndex = 44
        Me.Label72.Text = "Emergency Caregiver Relationships"
        Me.TabPage15.Controls.Add(Me.Panel15)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(860, 555)
        Me.TabPage15.TabIndex = 7
        Me.TabPage15.Text = "Transport"
        Me.TabPage15.UseVisualStyleBackColor = True
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel15.Controls.Add(Me.txtTransport)
        Me.Panel15.Controls.Add(Me.Label40)
        Me.Panel15.Controls.Add(Me.Label117)
        Me.Panel15.Controls.Add(Me.lstTransport)
        Me.Panel15.Controls.Add(Me.Label118)
        Me.Panel15.Controls.Add(Me.Label119)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(0, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(860, 555)
        Me.Panel15.TabIndex = 2
        Me.txtTransport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransport.Location = New System.Drawing.Point(188, 162)
        Me.txtTransport.MaxLength = 30
        Me.txtTransport.Name = "txtTransport"
        Me.txtTransport.Size = New System.Drawing.Size(205, 22)
        Me.txtTransport.TabIndex = 49
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(172, 118)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(240, 32)
        Me.Label40.TabIndex = 48
        Me.Label40.Text = "To ADD a NEW means type it in below " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and press the <Enter> key"
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(172, 87)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(246, 16)
        Me.Label117.TabIndex = 47
        Me.Label117.Text = "To DELETE a means click on it in the list"
        Me.lstTransport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTransport.FormattingEnabled = True
        Me.lstTransport.ItemHeight = 16
        Me.lstTransport.Location = New System.Drawing.Point(22, 81)
        Me.lstTransport.Name = "lstTransport"
        Me.lstTransport.Size = New System.Drawing.Size(124, 276)
        Me.lstTransport.Sorted = True
        Me.lstTransport.TabIndex = 46
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(14, 46)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(208, 16)
        Me.Label118.TabIndex = 45
        Me.Label118.Text = "Currently listed means of transport"
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(13, 10)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(360, 20)
        Me.Label119.TabIndex = 44
        Me.Label119.Text = "Means of Transport to and from Placements"
        Me.lstPopups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPopups.FormattingEnabled = True
        Me.lstPopups.ItemHeight = 16
        Me.lstPopups.Items.AddRange(New Object() {"Courses", "Employers", "Employer Categories", "Providers", "Assessors", "Doctors", "Emergency Relationships", "Transport"})
        Me.lstPopups.Location = New System.Drawing.Point(16, 85)
        Me.lstPopups.Name = "lstPopups"
        Me.lstPopups.Size = New System.Drawing.Size(170, 164)
        Me.lstPopups.TabIndex = 9
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(27, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(151, 32)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Select the popup whose" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "entries you wish to edit"
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(22, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 20)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Default Settings"
        Me.TabPage5.Controls.Add(Me.Panel19)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1068, 601)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Financials"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.Panel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel19.Controls.Add(Me.TabControl3)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.Location = New System.Drawing.Point(0, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(1068, 601)
        Me.Panel19.TabIndex = 2
        Me.TabControl3.Controls.Add(Me.TabPage19)
        Me.TabControl3.Controls.Add(Me.TabPage20)
        Me.TabControl3.Controls.Add(Me.TabPage21)
        Me.TabControl3.Controls.Add(Me.TabPage22)
        Me.TabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.ItemSize = New System.Drawing.Size(82, 24)
        Me.TabControl3.Location = New System.Drawing.Point(0, 0)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.Padding = New System.Drawing.Point(16, 3)
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(1068, 601)
        Me.TabControl3.TabIndex = 0
        Me.TabPage19.Controls.Add(Me.Panel20)
        Me.TabPage19.Location = New System.Drawing.Point(4, 28)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.Size = New System.Drawing.Size(1060, 569)
        Me.TabPage19.TabIndex = 0
        Me.TabPage19.Text = "Income Details"
        Me.TabPage19.UseVisualStyleBackColor = True
        Me.Panel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel20.Controls.Add(Me.butLoading)
        Me.Panel20.Controls.Add(Me.Label111)
        Me.Panel20.Controls.Add(Me.Label112)
        Me.Panel20.Controls.Add(Me.Label113)
        Me.Panel20.Controls.Add(Me.Label114)
        Me.Panel20.Controls.Add(Me.Label115)
        Me.Panel20.Controls.Add(Me.Label145)
        Me.Panel20.Controls.Add(Me.Label147)
        Me.Panel20.Controls.Add(Me.Label14)
        Me.Panel20.Controls.Add(Me.Label131)
        Me.Panel20.Controls.Add(Me.txtIncome)
        Me.Panel20.Controls.Add(Me.txtBForward)
        Me.Panel20.Controls.Add(Me.txtTotalIncome)
        Me.Panel20.Controls.Add(Me.Label87)
        Me.Panel20.Controls.Add(Me.Label109)
        Me.Panel20.Controls.Add(Me.Label110)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.Location = New System.Drawing.Point(3, 3)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(1054, 563)
        Me.Panel20.TabIndex = 0
        Me.butLoading.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.butLoading.Enabled = False
        Me.butLoading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butLoading.Location = New System.Drawing.Point(217, 274)
        Me.butLoading.Name = "butLoading"
        Me.butLoading.Size = New System.Drawing.Size(360, 53)
        Me.butLoading.TabIndex = 111
        Me.butLoading.Text = "Accumulating Student Costs"
        Me.butLoading.UseVisualStyleBackColor = False
        Me.butLoading.Visible = False
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(59, 446)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(615, 32)
        Me.Label111.TabIndex = 118
        Me.Label111.Text = "Totals from all three areas are shown on the fourth tab above, along with the bala" & _
            "nce after expenditures " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are deducted from income."
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(92, 346)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(597, 32)
        Me.Label112.TabIndex = 117
        Me.Label112.Text = "Firstly, you can enter student-specific costs against each individual student. Th" & _
            "ese are accumulated " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and the totals are shown in the 'Student Costs' column on " & _
            "the Income and Expenditure screen."
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(92, 402)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(529, 16)
        Me.Label113.TabIndex = 116
        Me.Label113.Text = "Secondly, you can also enter student-specific costs as bulk sums via the third ta" & _
            "b above."
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(59, 214)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(305, 16)
        Me.Label114.TabIndex = 115
        Me.Label114.Text = "Gateway EXPENDITURE arises from TWO areas."
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(59, 246)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(663, 32)
        Me.Label115.TabIndex = 114
        Me.Label115.Text = "The first is OVERHEAD COSTS.  These are costs which do NOT relate to specific stu" & _
            "dents. They are specified " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "via the 'Overhead Costs' screen which is accessed via t" & _
            "he seond tab above."
        Me.Label145.AutoSize = True
        Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.Location = New System.Drawing.Point(59, 295)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(659, 32)
        Me.Label145.TabIndex = 113
        Me.Label145.Text = "The second area of expenditure is STUDENT-SPECIFIC COSTS.  These can be entered i" & _
            "n two different ways. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BOTH methods may be used."
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.Location = New System.Drawing.Point(59, 183)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(500, 16)
        Me.Label147.TabIndex = 112
        Me.Label147.Text = "Details of your INCOME may be added in the Income region at the top of the screen" & _
            "."
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(23, 40)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(345, 16)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "Use this screen to record details of your Gateway Income"
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(22, 12)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(129, 20)
        Me.Label131.TabIndex = 90
        Me.Label131.Text = "Income Details"
        Me.txtIncome.Location = New System.Drawing.Point(363, 70)
        Me.txtIncome.Name = "txtIncome"
        Me.txtIncome.Size = New System.Drawing.Size(74, 24)
        Me.txtIncome.TabIndex = 84
        Me.txtIncome.Tag = "1"
        Me.txtIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBForward.Location = New System.Drawing.Point(363, 97)
        Me.txtBForward.Name = "txtBForward"
        Me.txtBForward.Size = New System.Drawing.Size(74, 24)
        Me.txtBForward.TabIndex = 85
        Me.txtBForward.Tag = "1"
        Me.txtBForward.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalIncome.Location = New System.Drawing.Point(363, 123)
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtTotalIncome.Size = New System.Drawing.Size(74, 24)
        Me.txtTotalIncome.TabIndex = 86
        Me.txtTotalIncome.Tag = "1"
        Me.txtTotalIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(59, 75)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(298, 16)
        Me.Label87.TabIndex = 87
        Me.Label87.Text = "Enter your Total Funding received from TEC here"
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(59, 100)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(267, 16)
        Me.Label109.TabIndex = 88
        Me.Label109.Text = "Enter your Funds Brought Forward total here"
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(59, 128)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(150, 16)
        Me.Label110.TabIndex = 89
        Me.Label110.Text = "Total Funding Available"
        Me.TabPage20.Controls.Add(Me.Panel8)
        Me.TabPage20.Location = New System.Drawing.Point(4, 28)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.Size = New System.Drawing.Size(1060, 569)
        Me.TabPage20.TabIndex = 1
        Me.TabPage20.Text = "Overhead Expenditure"
        Me.TabPage20.UseVisualStyleBackColor = True
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.txtDetails2)
        Me.Panel8.Controls.Add(Me.txtDetails3)
        Me.Panel8.Controls.Add(Me.txtDetails4)
        Me.Panel8.Controls.Add(Me.txtDetails5)
        Me.Panel8.Controls.Add(Me.txtDetails6)
        Me.Panel8.Controls.Add(Me.txtDetails7)
        Me.Panel8.Controls.Add(Me.txtDetails8)
        Me.Panel8.Controls.Add(Me.txtDetails9)
        Me.Panel8.Controls.Add(Me.txtDetails10)
        Me.Panel8.Controls.Add(Me.txtDetails11)
        Me.Panel8.Controls.Add(Me.txtDetails12)
        Me.Panel8.Controls.Add(Me.txtDetails1)
        Me.Panel8.Controls.Add(Me.txtTotal)
        Me.Panel8.Controls.Add(Me.txtTotal12)
        Me.Panel8.Controls.Add(Me.txtTotal2)
        Me.Panel8.Controls.Add(Me.txtTotal3)
        Me.Panel8.Controls.Add(Me.txtTotal4)
        Me.Panel8.Controls.Add(Me.txtTotal5)
        Me.Panel8.Controls.Add(Me.txtTotal6)
        Me.Panel8.Controls.Add(Me.txtTotal7)
        Me.Panel8.Controls.Add(Me.txtTotal8)
        Me.Panel8.Controls.Add(Me.txtTotal9)
        Me.Panel8.Controls.Add(Me.txtTotal10)
        Me.Panel8.Controls.Add(Me.txtTotal11)
        Me.Panel8.Controls.Add(Me.txtTotal1)
        Me.Panel8.Controls.Add(Me.Label85)
        Me.Panel8.Controls.Add(Me.Label84)
        Me.Panel8.Controls.Add(Me.Label83)
        Me.Panel8.Controls.Add(Me.Label82)
        Me.Panel8.Controls.Add(Me.Label81)
        Me.Panel8.Controls.Add(Me.Label80)
        Me.Panel8.Controls.Add(Me.Label79)
        Me.Panel8.Controls.Add(Me.Label78)
        Me.Panel8.Controls.Add(Me.Label77)
        Me.Panel8.Controls.Add(Me.Label76)
        Me.Panel8.Controls.Add(Me.Label75)
        Me.Panel8.Controls.Add(Me.Label50)
        Me.Panel8.Controls.Add(Me.Label46)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Controls.Add(Me.Label24)
        Me.Panel8.Controls.Add(Me.Label23)
        Me.Panel8.Controls.Add(Me.Label15)
        Me.Panel8.Controls.Add(Me.Label21)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1054, 563)
        Me.Panel8.TabIndex = 1
        Me.txtDetails2.Location = New System.Drawing.Point(485, 153)
        Me.txtDetails2.Name = "txtDetails2"
        Me.txtDetails2.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails2.TabIndex = 51
        Me.txtDetails2.Tag = "2"
        Me.txtDetails3.Location = New System.Drawing.Point(485, 175)
        Me.txtDetails3.Name = "txtDetails3"
        Me.txtDetails3.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails3.TabIndex = 50
        Me.txtDetails3.Tag = "3"
        Me.txtDetails4.Location = New System.Drawing.Point(485, 197)
        Me.txtDetails4.Name = "txtDetails4"
        Me.txtDetails4.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails4.TabIndex = 49
        Me.txtDetails4.Tag = "4"
        Me.txtDetails5.Location = New System.Drawing.Point(485, 219)
        Me.txtDetails5.Name = "txtDetails5"
        Me.txtDetails5.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails5.TabIndex = 48
        Me.txtDetails5.Tag = "5"
        Me.txtDetails6.Location = New System.Drawing.Point(485, 241)
        Me.txtDetails6.Name = "txtDetails6"
        Me.txtDetails6.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails6.TabIndex = 47
        Me.txtDetails6.Tag = "6"
        Me.txtDetails7.Location = New System.Drawing.Point(485, 263)
        Me.txtDetails7.Name = "txtDetails7"
        Me.txtDetails7.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails7.TabIndex = 46
        Me.txtDetails7.Tag = "7"
        Me.txtDetails8.Location = New System.Drawing.Point(485, 285)
        Me.txtDetails8.Name = "txtDetails8"
        Me.txtDetails8.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails8.TabIndex = 45
        Me.txtDetails8.Tag = "8"
        Me.txtDetails9.Location = New System.Drawing.Point(485, 307)
        Me.txtDetails9.Name = "txtDetails9"
        Me.txtDetails9.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails9.TabIndex = 44
        Me.txtDetails9.Tag = "9"
        Me.txtDetails10.Location = New System.Drawing.Point(485, 329)
        Me.txtDetails10.Name = "txtDetails10"
        Me.txtDetails10.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails10.TabIndex = 43
        Me.txtDetails10.Tag = "10"
        Me.txtDetails11.Location = New System.Drawing.Point(485, 351)
        Me.txtDetails11.Name = "txtDetails11"
        Me.txtDetails11.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails11.TabIndex = 42
        Me.txtDetails11.Tag = "11"
        Me.txtDetails12.Location = New System.Drawing.Point(485, 373)
        Me.txtDetails12.Name = "txtDetails12"
        Me.txtDetails12.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails12.TabIndex = 41
        Me.txtDetails12.Tag = "12"
        Me.txtDetails1.Location = New System.Drawing.Point(485, 131)
        Me.txtDetails1.Name = "txtDetails1"
        Me.txtDetails1.Size = New System.Drawing.Size(445, 24)
        Me.txtDetails1.TabIndex = 40
        Me.txtDetails1.Tag = "1"
        Me.txtTotal.Location = New System.Drawing.Point(405, 416)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal.TabIndex = 39
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal12.Location = New System.Drawing.Point(405, 373)
        Me.txtTotal12.Name = "txtTotal12"
        Me.txtTotal12.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal12.TabIndex = 38
        Me.txtTotal12.Tag = "12"
        Me.txtTotal12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal2.Location = New System.Drawing.Point(405, 153)
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal2.TabIndex = 37
        Me.txtTotal2.Tag = "2"
        Me.txtTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal3.Location = New System.Drawing.Point(405, 175)
        Me.txtTotal3.Name = "txtTotal3"
        Me.txtTotal3.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal3.TabIndex = 36
        Me.txtTotal3.Tag = "3"
        Me.txtTotal3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal4.Location = New System.Drawing.Point(405, 197)
        Me.txtTotal4.Name = "txtTotal4"
        Me.txtTotal4.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal4.TabIndex = 35
        Me.txtTotal4.Tag = "4"
        Me.txtTotal4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal5.Location = New System.Drawing.Point(405, 219)
        Me.txtTotal5.Name = "txtTotal5"
        Me.txtTotal5.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal5.TabIndex = 34
        Me.txtTotal5.Tag = "5"
        Me.txtTotal5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal6.Location = New System.Drawing.Point(405, 241)
        Me.txtTotal6.Name = "txtTotal6"
        Me.txtTotal6.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal6.TabIndex = 33
        Me.txtTotal6.Tag = "6"
        Me.txtTotal6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal7.Location = New System.Drawing.Point(405, 263)
        Me.txtTotal7.Name = "txtTotal7"
        Me.txtTotal7.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal7.TabIndex = 32
        Me.txtTotal7.Tag = "7"
        Me.txtTotal7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal8.Location = New System.Drawing.Point(405, 285)
        Me.txtTotal8.Name = "txtTotal8"
        Me.txtTotal8.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal8.TabIndex = 31
        Me.txtTotal8.Tag = "8"
        Me.txtTotal8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal9.Location = New System.Drawing.Point(405, 307)
        Me.txtTotal9.Name = "txtTotal9"
        Me.txtTotal9.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal9.TabIndex = 30
        Me.txtTotal9.Tag = "9"
        Me.txtTotal9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal10.Location = New System.Drawing.Point(405, 329)
        Me.txtTotal10.Name = "txtTotal10"
        Me.txtTotal10.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal10.TabIndex = 29
        Me.txtTotal10.Tag = "10"
        Me.txtTotal10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal11.Location = New System.Drawing.Point(405, 351)
        Me.txtTotal11.Name = "txtTotal11"
        Me.txtTotal11.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal11.TabIndex = 28
        Me.txtTotal11.Tag = "11"
        Me.txtTotal11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal1.Location = New System.Drawing.Point(405, 131)
        Me.txtTotal1.Name = "txtTotal1"
        Me.txtTotal1.Size = New System.Drawing.Size(74, 24)
        Me.txtTotal1.TabIndex = 27
        Me.txtTotal1.Tag = "1"
        Me.txtTotal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(402, 109)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(72, 16)
        Me.Label85.TabIndex = 26
        Me.Label85.Text = "Total Cost "
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(482, 109)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(216, 16)
        Me.Label84.TabIndex = 25
        Me.Label84.Text = "Details of Costs (click line to adjust)"
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(23, 311)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(180, 16)
        Me.Label83.TabIndex = 24
        Me.Label83.Text = "Overheads : Promotion costs"
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(23, 223)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(374, 16)
        Me.Label82.TabIndex = 23
        Me.Label82.Text = "Overheads :  Purchase of learning and assessment resources"
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(23, 333)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(233, 16)
        Me.Label81.TabIndex = 22
        Me.Label81.Text = "Overheads : Purchase of capital items"
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(23, 355)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(167, 16)
        Me.Label80.TabIndex = 21
        Me.Label80.Text = "Overheads : Teacher relief"
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(23, 377)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(116, 16)
        Me.Label79.TabIndex = 20
        Me.Label79.Text = "Overheads : Other"
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(23, 417)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(183, 16)
        Me.Label78.TabIndex = 19
        Me.Label78.Text = "Total Overheads Expenditure"
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(23, 157)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(199, 16)
        Me.Label77.TabIndex = 18
        Me.Label77.Text = "Overheads : Co-ordination costs"
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(23, 179)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(203, 16)
        Me.Label76.TabIndex = 17
        Me.Label76.Text = "Overheads : Administration costs"
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(23, 201)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(180, 16)
        Me.Label75.TabIndex = 16
        Me.Label75.Text = "Overheads : Transport costs "
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(23, 245)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(193, 16)
        Me.Label50.TabIndex = 15
        Me.Label50.Text = "Overheads : Assessment costs"
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(23, 267)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(271, 16)
        Me.Label46.TabIndex = 14
        Me.Label46.Text = "Overheads : Purchase of equipment/clothing"
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(23, 289)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(124, 16)
        Me.Label34.TabIndex = 13
        Me.Label34.Text = "Overheads : Broker"
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(23, 135)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(355, 16)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Overheads : Co-ordinator/administration assistant, salaries"
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Yellow
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(23, 65)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(306, 16)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Please remember that all costs are GST Exclusive"
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(23, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(709, 16)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Use this screen to record details of expenditures which are NOT related to individ" & _
            "ual students' placements and courses"
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(22, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(406, 20)
        Me.Label21.TabIndex = 9
    End Sub

End Class
End Namespace
