Namespace gw
Partial Class frmGWPrints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWPrints))
        Me.Panel24.Controls.Add(Me.Label49)
        Me.Panel24.Controls.Add(Me.Label48)
        Me.Panel24.Controls.Add(Me.txtDate2)
        Me.Panel24.Controls.Add(Me.Label41)
        Me.Panel24.Controls.Add(Me.Label40)
        Me.Panel24.Controls.Add(Me.chkVarious)
        Me.Panel24.Controls.Add(Me.Label39)
        Me.Panel24.Controls.Add(Me.cmbTransport)
        Me.Panel24.Controls.Add(Me.txtDate1)
        Me.Panel24.Location = New System.Drawing.Point(278, 101)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(161, 213)
        Me.Panel24.TabIndex = 46
        Me.Panel24.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(78, 5)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(60, 16)
        Me.Label49.TabIndex = 8
        Me.Label49.Text = "Between"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(87, 49)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(31, 16)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "and"
        '
        'txtDate2
        '
        Me.txtDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate2.Location = New System.Drawing.Point(71, 69)
        Me.txtDate2.Name = "txtDate2"
        Me.txtDate2.Size = New System.Drawing.Size(74, 22)
        Me.txtDate2.TabIndex = 6
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(17, 27)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(47, 16)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "Date 1"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(17, 72)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(47, 16)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "Date 2"
        '
        'chkVarious
        '
        Me.chkVarious.AutoSize = True
        Me.chkVarious.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVarious.Location = New System.Drawing.Point(2, 107)
        Me.chkVarious.Name = "chkVarious"
        Me.chkVarious.Size = New System.Drawing.Size(158, 20)
        Me.chkVarious.TabIndex = 3
        Me.chkVarious.Text = "Include 'Various' days"
        Me.chkVarious.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(2, 143)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(157, 16)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "Include Transport Details"
        '
        'cmbTransport
        '
        Me.cmbTransport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTransport.FormattingEnabled = True
        Me.cmbTransport.Location = New System.Drawing.Point(9, 172)
        Me.cmbTransport.Name = "cmbTransport"
        Me.cmbTransport.Size = New System.Drawing.Size(142, 24)
        Me.cmbTransport.TabIndex = 1
        '
        'txtDate1
        '
        Me.txtDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate1.Location = New System.Drawing.Point(71, 24)
        Me.txtDate1.Name = "txtDate1"
        Me.txtDate1.Size = New System.Drawing.Size(74, 22)
        Me.txtDate1.TabIndex = 0
        '
        'picSample
        '
        Me.picSample.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picSample.Location = New System.Drawing.Point(95, 378)
        Me.picSample.Name = "picSample"
        Me.picSample.Size = New System.Drawing.Size(571, 150)
        Me.picSample.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSample.TabIndex = 45
        Me.picSample.TabStop = False
        '
        'optList27
        '
        Me.optList27.AutoSize = True
        Me.optList27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList27.Location = New System.Drawing.Point(462, 293)
        Me.optList27.Name = "optList27"
        Me.optList27.Size = New System.Drawing.Size(99, 20)
        Me.optList27.TabIndex = 44
        Me.optList27.Text = "Course Lists"
        Me.optList27.UseVisualStyleBackColor = True
        '
        'optList14
        '
        Me.optList14.AutoSize = True
        Me.optList14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList14.Location = New System.Drawing.Point(20, 352)
        Me.optList14.Name = "optList14"
        Me.optList14.Size = New System.Drawing.Size(160, 20)
        Me.optList14.TabIndex = 42
        Me.optList14.Text = "Unreturned Loan Items"
        Me.optList14.UseVisualStyleBackColor = True
        '
        'optList13
        '
        Me.optList13.AutoSize = True
        Me.optList13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList13.Location = New System.Drawing.Point(20, 328)
        Me.optList13.Name = "optList13"
        Me.optList13.Size = New System.Drawing.Size(200, 20)
        Me.optList13.TabIndex = 41
        Me.optList13.Text = "Medical Details and Contacts"
        Me.optList13.UseVisualStyleBackColor = True
        '
        'optList12
        '
        Me.optList12.AutoSize = True
        Me.optList12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList12.Location = New System.Drawing.Point(20, 304)
        Me.optList12.Name = "optList12"
        Me.optList12.Size = New System.Drawing.Size(129, 20)
        Me.optList12.TabIndex = 40
        Me.optList12.Text = "Medical Contacts"
        Me.optList12.UseVisualStyleBackColor = True
        '
        'optList24
        '
        Me.optList24.AutoSize = True
        Me.optList24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList24.Location = New System.Drawing.Point(461, 240)
        Me.optList24.Name = "optList24"
        Me.optList24.Size = New System.Drawing.Size(285, 20)
        Me.optList24.TabIndex = 37
        Me.optList24.Text = "Vocational Pathways Analysis - by numbers"
        Me.optList24.UseVisualStyleBackColor = True
        '
        'optList23
        '
        Me.optList23.AutoSize = True
        Me.optList23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList23.Location = New System.Drawing.Point(461, 215)
        Me.optList23.Name = "optList23"
        Me.optList23.Size = New System.Drawing.Size(236, 20)
        Me.optList23.TabIndex = 36
        Me.optList23.Text = "Employers Details and Placements"
        Me.optList23.UseVisualStyleBackColor = True
        '
        'optList22
        '
        Me.optList22.AutoSize = True
        Me.optList22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList22.Location = New System.Drawing.Point(461, 190)
        Me.optList22.Name = "optList22"
        Me.optList22.Size = New System.Drawing.Size(190, 20)
        Me.optList22.TabIndex = 35
        Me.optList22.Text = "Employers and their Details"
        Me.optList22.UseVisualStyleBackColor = True
        '
        'optList21
        '
        Me.optList21.AutoSize = True
        Me.optList21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList21.Location = New System.Drawing.Point(461, 165)
        Me.optList21.Name = "optList21"
        Me.optList21.Size = New System.Drawing.Size(290, 20)
        Me.optList21.TabIndex = 34
        Me.optList21.Text = "Providers, their Standards and Assessments"
        Me.optList21.UseVisualStyleBackColor = True
        '
        'optList26
        '
        Me.optList26.AutoSize = True
        Me.optList26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList26.Location = New System.Drawing.Point(462, 268)
        Me.optList26.Name = "optList26"
        Me.optList26.Size = New System.Drawing.Size(195, 20)
        Me.optList26.TabIndex = 32
        Me.optList26.Text = "Gender by Ethnicity Analysis"
        Me.optList26.UseVisualStyleBackColor = True
        '
        'optList20
        '
        Me.optList20.AutoSize = True
        Me.optList20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList20.Location = New System.Drawing.Point(20, 111)
        Me.optList20.Name = "optList20"
        Me.optList20.Size = New System.Drawing.Size(227, 20)
        Me.optList20.TabIndex = 31
        Me.optList20.Text = "Costs of Placements and Courses"
        Me.optList20.UseVisualStyleBackColor = True
        '
        'optList19
        '
        Me.optList19.AutoSize = True
        Me.optList19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList19.Location = New System.Drawing.Point(461, 140)
        Me.optList19.Name = "optList19"
        Me.optList19.Size = New System.Drawing.Size(254, 20)
        Me.optList19.TabIndex = 30
        Me.optList19.Text = "Placement Visits in the Next           Days"
        Me.optList19.UseVisualStyleBackColor = True
        '
        'optList18
        '
        Me.optList18.AutoSize = True
        Me.optList18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList18.Location = New System.Drawing.Point(461, 115)
        Me.optList18.Name = "optList18"
        Me.optList18.Size = New System.Drawing.Size(252, 20)
        Me.optList18.TabIndex = 29
        Me.optList18.Text = "Placement Visits in the Last           Days"
        Me.optList18.UseVisualStyleBackColor = True
        '
        'optList17
        '
        Me.optList17.AutoSize = True
        Me.optList17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList17.Location = New System.Drawing.Point(461, 90)
        Me.optList17.Name = "optList17"
        Me.optList17.Size = New System.Drawing.Size(143, 20)
        Me.optList17.TabIndex = 28
        Me.optList17.Text = "All Placement Visits"
        Me.optList17.UseVisualStyleBackColor = True
        '
        'optList16
        '
        Me.optList16.AutoSize = True
        Me.optList16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList16.Location = New System.Drawing.Point(461, 65)
        Me.optList16.Name = "optList16"
        Me.optList16.Size = New System.Drawing.Size(290, 20)
        Me.optList16.TabIndex = 27
        Me.optList16.Text = "Which Placement Forms have been Printed?"
        Me.optList16.UseVisualStyleBackColor = True
        '
        'optList15
        '
        Me.optList15.AutoSize = True
        Me.optList15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList15.Location = New System.Drawing.Point(461, 40)
        Me.optList15.Name = "optList15"
        Me.optList15.Size = New System.Drawing.Size(196, 20)
        Me.optList15.TabIndex = 26
        Me.optList15.Text = "Placements and their Details"
        Me.optList15.UseVisualStyleBackColor = True
        '
        'optList9
        '
        Me.optList9.AutoSize = True
        Me.optList9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList9.Location = New System.Drawing.Point(20, 256)
        Me.optList9.Name = "optList9"
        Me.optList9.Size = New System.Drawing.Size(261, 20)
        Me.optList9.TabIndex = 24
        Me.optList9.Text = "Progress Dates in the Next Seven Days"
        Me.optList9.UseVisualStyleBackColor = True
        '
        'optList8
        '
        Me.optList8.AutoSize = True
        Me.optList8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList8.Location = New System.Drawing.Point(20, 232)
        Me.optList8.Name = "optList8"
        Me.optList8.Size = New System.Drawing.Size(233, 20)
        Me.optList8.TabIndex = 23
        Me.optList8.Text = "Standards List with Progress Dates"
        Me.optList8.UseVisualStyleBackColor = True
        '
        'optList7
        '
        Me.optList7.AutoSize = True
        Me.optList7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList7.Location = New System.Drawing.Point(20, 208)
        Me.optList7.Name = "optList7"
        Me.optList7.Size = New System.Drawing.Size(215, 20)
        Me.optList7.TabIndex = 22
        Me.optList7.Text = "Standards Summary Final Lines"
        Me.optList7.UseVisualStyleBackColor = True
        '
        'optList6
        '
        Me.optList6.AutoSize = True
        Me.optList6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList6.Location = New System.Drawing.Point(20, 184)
        Me.optList6.Name = "optList6"
        Me.optList6.Size = New System.Drawing.Size(203, 20)
        Me.optList6.TabIndex = 21
        Me.optList6.Text = "Students Standards Summary"
        Me.optList6.UseVisualStyleBackColor = True
        '
        'optList5
        '
        Me.optList5.AutoSize = True
        Me.optList5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList5.Location = New System.Drawing.Point(20, 160)
        Me.optList5.Name = "optList5"
        Me.optList5.Size = New System.Drawing.Size(174, 20)
        Me.optList5.TabIndex = 20
        Me.optList5.Text = "Students out between ......"
        Me.optList5.UseVisualStyleBackColor = True
        '
        'optList4
        '
        Me.optList4.AutoSize = True
        Me.optList4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList4.Location = New System.Drawing.Point(20, 136)
        Me.optList4.Name = "optList4"
        Me.optList4.Size = New System.Drawing.Size(242, 20)
        Me.optList4.TabIndex = 19
        Me.optList4.Text = "Include Placement Transport Details"
        Me.optList4.UseVisualStyleBackColor = True
        '
        'optList10
        '
        Me.optList10.AutoSize = True
        Me.optList10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList10.Location = New System.Drawing.Point(20, 280)
        Me.optList10.Name = "optList10"
        Me.optList10.Size = New System.Drawing.Size(154, 20)
        Me.optList10.TabIndex = 18
        Me.optList10.Text = "Ovedue Submissions"
        Me.optList10.UseVisualStyleBackColor = True
        '
        'optList2
        '
        Me.optList2.AutoSize = True
        Me.optList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList2.Location = New System.Drawing.Point(20, 64)
        Me.optList2.Name = "optList2"
        Me.optList2.Size = New System.Drawing.Size(222, 20)
        Me.optList2.TabIndex = 17
        Me.optList2.Text = "Include Placements and Courses"
        Me.optList2.UseVisualStyleBackColor = True
        '
        'optList1
        '
        Me.optList1.AutoSize = True
        Me.optList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optList1.Location = New System.Drawing.Point(20, 40)
        Me.optList1.Name = "optList1"
        Me.optList1.Size = New System.Drawing.Size(176, 20)
        Me.optList1.TabIndex = 16
        Me.optList1.Text = "Basic Student Information"
        Me.optList1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Pre-designed lists"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(879, 550)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TEC"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.lstGather2)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.txtAdvisor)
        Me.Panel5.Controls.Add(Me.txtSubmitter)
        Me.Panel5.Controls.Add(Me.txtEdumis)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.cmdTECGenerate)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(879, 550)
        Me.Panel5.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(28, 160)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(92, 16)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "Submitted by :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(402, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(143, 16)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "Accumulating Costs"
        Me.Label17.Visible = False
        '
        'lstGather2
        '
        Me.lstGather2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGather2.FormattingEnabled = True
        Me.lstGather2.Location = New System.Drawing.Point(405, 85)
        Me.lstGather2.Name = "lstGather2"
        Me.lstGather2.Size = New System.Drawing.Size(279, 368)
        Me.lstGather2.TabIndex = 21
        Me.lstGather2.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(28, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 16)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Investment Advisor :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(28, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 16)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "School number (Edumis) :"
        '
        'txtAdvisor
        '
        Me.txtAdvisor.Location = New System.Drawing.Point(204, 122)
        Me.txtAdvisor.Name = "txtAdvisor"
        Me.txtAdvisor.Size = New System.Drawing.Size(168, 22)
        Me.txtAdvisor.TabIndex = 18
        '
        'txtSubmitter
        '
        Me.txtSubmitter.Location = New System.Drawing.Point(204, 157)
        Me.txtSubmitter.Name = "txtSubmitter"
        Me.txtSubmitter.Size = New System.Drawing.Size(168, 22)
        Me.txtSubmitter.TabIndex = 17
        '
        'txtEdumis
        '
        Me.txtEdumis.Location = New System.Drawing.Point(204, 91)
        Me.txtEdumis.Name = "txtEdumis"
        Me.txtEdumis.Size = New System.Drawing.Size(168, 22)
        Me.txtEdumis.TabIndex = 16
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(28, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(329, 16)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Enter the following information to appear on the returns."
        '
        'cmdTECGenerate
        '
        Me.cmdTECGenerate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdTECGenerate.Location = New System.Drawing.Point(131, 219)
        Me.cmdTECGenerate.Name = "cmdTECGenerate"
        Me.cmdTECGenerate.Size = New System.Drawing.Size(114, 90)
        Me.cmdTECGenerate.TabIndex = 14
        Me.cmdTECGenerate.Text = "Generate the returns"
        Me.cmdTECGenerate.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "The old TEC return"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.SplitContainer2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(879, 550)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Doc Design"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel6)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel12)
        Me.SplitContainer2.Size = New System.Drawing.Size(879, 550)
        Me.SplitContainer2.SplitterDistance = 203
        Me.SplitContainer2.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.cmdDuplicateDoc)
        Me.Panel6.Controls.Add(Me.GroupBox6)
        Me.Panel6.Controls.Add(Me.cmdSelfield)
        Me.Panel6.Controls.Add(Me.Button11)
        Me.Panel6.Controls.Add(Me.cmdPreview)
        Me.Panel6.Controls.Add(Me.GroupBox13)
        Me.Panel6.Controls.Add(Me.rtb2)
        Me.Panel6.Controls.Add(Me.cmdDeldoc)
        Me.Panel6.Controls.Add(Me.cmdNewdoc)
        Me.Panel6.Controls.Add(Me.txtTitle)
        Me.Panel6.Controls.Add(Me.Label51)
        Me.Panel6.Controls.Add(Me.Label58)
        Me.Panel6.Controls.Add(Me.grdDocs)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(203, 550)
        Me.Panel6.TabIndex = 0
        '
        'cmdDuplicateDoc
        '
        Me.cmdDuplicateDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDuplicateDoc.Location = New System.Drawing.Point(15, 466)
        Me.cmdDuplicateDoc.Name = "cmdDuplicateDoc"
        Me.cmdDuplicateDoc.Size = New System.Drawing.Size(169, 30)
        Me.cmdDuplicateDoc.TabIndex = 48
        Me.cmdDuplicateDoc.Text = "Duplicate this document"
        Me.cmdDuplicateDoc.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.optEmployer)
        Me.GroupBox6.Controls.Add(Me.optStudent)
        Me.GroupBox6.Location = New System.Drawing.Point(16, 278)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(168, 29)
        Me.GroupBox6.TabIndex = 47
        Me.GroupBox6.TabStop = False
        '
        'optEmployer
        '
        Me.optEmployer.AutoSize = True
        Me.optEmployer.Location = New System.Drawing.Point(72, 8)
        Me.optEmployer.Name = "optEmployer"
        Me.optEmployer.Size = New System.Drawing.Size(68, 17)
        Me.optEmployer.TabIndex = 1
        Me.optEmployer.Text = "Employer"
        Me.optEmployer.UseVisualStyleBackColor = True
        '
        'optStudent
        '
        Me.optStudent.AutoSize = True
        Me.optStudent.Location = New System.Drawing.Point(7, 8)
        Me.optStudent.Name = "optStudent"
        Me.optStudent.Size = New System.Drawing.Size(62, 17)
        Me.optStudent.TabIndex = 0
        Me.optStudent.Text = "Student"
        Me.optStudent.UseVisualStyleBackColor = True
        '
        'cmdSelfield
        '
        Me.cmdSelfield.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelfield.Location = New System.Drawing.Point(15, 338)
        Me.cmdSelfield.Name = "cmdSelfield"
        Me.cmdSelfield.Size = New System.Drawing.Size(169, 30)
        Me.cmdSelfield.TabIndex = 46
        Me.cmdSelfield.Text = "Select a Data Field"
        Me.cmdSelfield.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button11.Location = New System.Drawing.Point(15, 370)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(169, 30)
        Me.Button11.TabIndex = 45
        Me.Button11.Text = "Document Logo"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'cmdPreview
        '
        Me.cmdPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPreview.Location = New System.Drawing.Point(15, 402)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(169, 30)
        Me.cmdPreview.TabIndex = 44
        Me.cmdPreview.Text = "Preview this Document"
        Me.cmdPreview.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.optDocLandscape)
        Me.GroupBox13.Controls.Add(Me.optDocPortrait)
        Me.GroupBox13.Location = New System.Drawing.Point(16, 305)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(168, 29)
        Me.GroupBox13.TabIndex = 41
        Me.GroupBox13.TabStop = False
        '
        'optDocLandscape
        '
        Me.optDocLandscape.AutoSize = True
        Me.optDocLandscape.Location = New System.Drawing.Point(72, 8)
        Me.optDocLandscape.Name = "optDocLandscape"
        Me.optDocLandscape.Size = New System.Drawing.Size(78, 17)
        Me.optDocLandscape.TabIndex = 1
        Me.optDocLandscape.Text = "Landscape"
        Me.optDocLandscape.UseVisualStyleBackColor = True
        '
        'optDocPortrait
        '
        Me.optDocPortrait.AutoSize = True
        Me.optDocPortrait.Location = New System.Drawing.Point(8, 8)
        Me.optDocPortrait.Name = "optDocPortrait"
        Me.optDocPortrait.Size = New System.Drawing.Size(58, 17)
        Me.optDocPortrait.TabIndex = 0
        Me.optDocPortrait.Text = "Portrait"
        Me.optDocPortrait.UseVisualStyleBackColor = True
        '
        'rtb2
        '
        Me.rtb2.Location = New System.Drawing.Point(172, 324)
        Me.rtb2.Name = "rtb2"
        Me.rtb2.Size = New System.Drawing.Size(24, 20)
        Me.rtb2.TabIndex = 40
        Me.rtb2.Text = ""
        Me.rtb2.Visible = False
        '
        'cmdDeldoc
        '
        Me.cmdDeldoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDeldoc.Location = New System.Drawing.Point(15, 498)
        Me.cmdDeldoc.Name = "cmdDeldoc"
        Me.cmdDeldoc.Size = New System.Drawing.Size(169, 30)
        Me.cmdDeldoc.TabIndex = 38
        Me.cmdDeldoc.Text = "Delete this document"
        Me.cmdDeldoc.UseVisualStyleBackColor = True
        '
        'cmdNewdoc
        '
        Me.cmdNewdoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNewdoc.Location = New System.Drawing.Point(15, 434)
        Me.cmdNewdoc.Name = "cmdNewdoc"
        Me.cmdNewdoc.Size = New System.Drawing.Size(169, 30)
        Me.cmdNewdoc.TabIndex = 37
        Me.cmdNewdoc.Text = "Start a new document"
        Me.cmdNewdoc.UseVisualStyleBackColor = True
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(36, 257)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(157, 20)
        Me.txtTitle.TabIndex = 36
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(4, 260)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(27, 13)
        Me.Label51.TabIndex = 35
        Me.Label51.Text = "Title"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(11, 9)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(119, 16)
        Me.Label58.TabIndex = 24
        Me.Label58.Text = "Your documents"
        '
        'grdDocs
        '
        Me.grdDocs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdDocs.CheckedImage = CType(resources.GetObject("grdDocs.CheckedImage"), System.Drawing.Bitmap)
        Me.grdDocs.Cols = 11
        Me.grdDocs.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdDocs.Location = New System.Drawing.Point(7, 31)
        Me.grdDocs.Name = "grdDocs"
        Me.grdDocs.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdDocs.Size = New System.Drawing.Size(186, 222)
        Me.grdDocs.TabIndex = 23
        Me.grdDocs.UncheckedImage = CType(resources.GetObject("grdDocs.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.TabControl2)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(672, 550)
        Me.Panel12.TabIndex = 0
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage17)
        Me.TabControl2.Controls.Add(Me.TabPage18)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(672, 550)
        Me.TabControl2.TabIndex = 5
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.TabControl5)
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(12)
        Me.TabPage17.Size = New System.Drawing.Size(664, 524)
        Me.TabPage17.TabIndex = 0
        Me.TabPage17.Text = "TabPage17"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'TabControl5
        '
        Me.TabControl5.Controls.Add(Me.TabPage14)
        Me.TabControl5.Controls.Add(Me.TabPage15)
        Me.TabControl5.Controls.Add(Me.TabPage16)
        Me.TabControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl5.Location = New System.Drawing.Point(12, 12)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(640, 500)
        Me.TabControl5.TabIndex = 3
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel13)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(632, 474)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Panel13.Controls.Add(Me.Label24)
        Me.Panel13.Controls.Add(Me.rtbDoc)
        Me.Panel13.Controls.Add(Me.picColours)
        Me.Panel13.Controls.Add(Me.Button12)
        Me.Panel13.Controls.Add(Me.cmbFontsize)
        Me.Panel13.Controls.Add(Me.Label52)
        Me.Panel13.Controls.Add(Me.cmbFontName)
        Me.Panel13.Controls.Add(Me.cmdItalic)
        Me.Panel13.Controls.Add(Me.cmdUnderline)
        Me.Panel13.Controls.Add(Me.cmdBold)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(3, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(626, 468)
        Me.Panel13.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(380, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(392, 16)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Please note that this display show only the TEXT of the document"
        '
        'rtbDoc
        '
        Me.rtbDoc.AcceptsTab = True
        Me.rtbDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbDoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbDoc.Location = New System.Drawing.Point(65, 45)
        Me.rtbDoc.Name = "rtbDoc"
        Me.rtbDoc.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbDoc.Size = New System.Drawing.Size(492, 420)
        Me.rtbDoc.TabIndex = 11
        Me.rtbDoc.Text = ""
        '
        'picColours
        '
        Me.picColours.Image = CType(resources.GetObject("picColours.Image"), System.Drawing.Image)
        Me.picColours.Location = New System.Drawing.Point(200, 5)
        Me.picColours.Name = "picColours"
        Me.picColours.Size = New System.Drawing.Size(18, 18)
        Me.picColours.TabIndex = 10
        Me.picColours.TabStop = False
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(305, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(23, 21)
        Me.Button12.TabIndex = 7
        Me.Button12.UseVisualStyleBackColor = True
        '
        'cmbFontsize
        '
        Me.cmbFontsize.FormattingEnabled = True
        Me.cmbFontsize.Location = New System.Drawing.Point(147, 3)
        Me.cmbFontsize.Name = "cmbFontsize"
        Me.cmbFontsize.Size = New System.Drawing.Size(46, 21)
        Me.cmbFontsize.TabIndex = 5
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label52.Location = New System.Drawing.Point(12, 7)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(28, 13)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "Font"
        '
        'cmbFontName
        '
        Me.cmbFontName.FormattingEnabled = True
        Me.cmbFontName.Location = New System.Drawing.Point(46, 3)
        Me.cmbFontName.Name = "cmbFontName"
        Me.cmbFontName.Size = New System.Drawing.Size(95, 21)
        Me.cmbFontName.TabIndex = 3
        '
        'cmdItalic
        '
        Me.cmdItalic.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdItalic.Location = New System.Drawing.Point(251, 3)
        Me.cmdItalic.Name = "cmdItalic"
        Me.cmdItalic.Size = New System.Drawing.Size(23, 21)
        Me.cmdItalic.TabIndex = 2
        Me.cmdItalic.Text = "I"
        Me.cmdItalic.UseVisualStyleBackColor = True
        '
        'cmdUnderline
        '
        Me.cmdUnderline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnderline.Location = New System.Drawing.Point(278, 3)
        Me.cmdUnderline.Name = "cmdUnderline"
        Me.cmdUnderline.Size = New System.Drawing.Size(23, 21)
        Me.cmdUnderline.TabIndex = 1
        Me.cmdUnderline.Text = "U"
        Me.cmdUnderline.UseVisualStyleBackColor = True
        '
        'cmdBold
        '
        Me.cmdBold.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.cmdBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBold.Location = New System.Drawing.Point(224, 3)
        Me.cmdBold.Name = "cmdBold"
        Me.cmdBold.Size = New System.Drawing.Size(23, 21)
        Me.cmdBold.TabIndex = 0
        Me.cmdBold.Text = "B"
        Me.cmdBold.UseVisualStyleBackColor = False
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Panel15)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(632, 474)
        Me.TabPage15.TabIndex = 1
        Me.TabPage15.Text = "TabPage15"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Panel15.Controls.Add(Me.cmdLogoDown)
        Me.Panel15.Controls.Add(Me.cmdLogoUp)
        Me.Panel15.Controls.Add(Me.Label67)
        Me.Panel15.Controls.Add(Me.cmdLogoRight)
        Me.Panel15.Controls.Add(Me.cmdLogoLeft)
        Me.Panel15.Controls.Add(Me.chkLogostart)
        Me.Panel15.Controls.Add(Me.Panel14)
        Me.Panel15.Controls.Add(Me.Label53)
        Me.Panel15.Controls.Add(Me.cmdNone)
        Me.Panel15.Controls.Add(Me.Button16)
        Me.Panel15.Controls.Add(Me.txtLogo)
        Me.Panel15.Controls.Add(Me.Button17)
        Me.Panel15.Controls.Add(Me.Button18)
        Me.Panel15.Controls.Add(Me.Label56)
        Me.Panel15.Controls.Add(Me.Button19)
        Me.Panel15.Controls.Add(Me.Button20)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(3, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(626, 468)
        Me.Panel15.TabIndex = 0
        '
        'cmdLogoDown
        '
        Me.cmdLogoDown.Image = CType(resources.GetObject("cmdLogoDown.Image"), System.Drawing.Image)
        Me.cmdLogoDown.Location = New System.Drawing.Point(366, 38)
        Me.cmdLogoDown.Name = "cmdLogoDown"
        Me.cmdLogoDown.Size = New System.Drawing.Size(21, 22)
        Me.cmdLogoDown.TabIndex = 52
        Me.cmdLogoDown.UseVisualStyleBackColor = True
        '
        'cmdLogoUp
        '
        Me.cmdLogoUp.Image = CType(resources.GetObject("cmdLogoUp.Image"), System.Drawing.Image)
        Me.cmdLogoUp.Location = New System.Drawing.Point(339, 38)
        Me.cmdLogoUp.Name = "cmdLogoUp"
        Me.cmdLogoUp.Size = New System.Drawing.Size(21, 22)
        Me.cmdLogoUp.TabIndex = 53
        Me.cmdLogoUp.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(265, 19)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(56, 32)
        Me.Label67.TabIndex = 51
        Me.Label67.Text = "Logo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Position"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdLogoRight
        '
        Me.cmdLogoRight.Location = New System.Drawing.Point(366, 11)
        Me.cmdLogoRight.Name = "cmdLogoRight"
        Me.cmdLogoRight.Size = New System.Drawing.Size(21, 22)
        Me.cmdLogoRight.TabIndex = 50
        Me.cmdLogoRight.Text = ">"
        Me.cmdLogoRight.UseVisualStyleBackColor = True
        '
        'cmdLogoLeft
        '
        Me.cmdLogoLeft.Location = New System.Drawing.Point(339, 11)
        Me.cmdLogoLeft.Name = "cmdLogoLeft"
        Me.cmdLogoLeft.Size = New System.Drawing.Size(21, 22)
        Me.cmdLogoLeft.TabIndex = 47
        Me.cmdLogoLeft.Text = "<"
        Me.cmdLogoLeft.UseVisualStyleBackColor = True
        '
        'chkLogostart
        '
        Me.chkLogostart.AutoSize = True
        Me.chkLogostart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogostart.Location = New System.Drawing.Point(16, 49)
        Me.chkLogostart.Name = "chkLogostart"
        Me.chkLogostart.Size = New System.Drawing.Size(208, 20)
        Me.chkLogostart.TabIndex = 46
        Me.chkLogostart.Text = "Start text at top (level with logo)"
        Me.chkLogostart.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.White
        Me.Panel14.Controls.Add(Me.picLogoFrame)
        Me.Panel14.Location = New System.Drawing.Point(16, 74)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(787, 191)
        Me.Panel14.TabIndex = 45
        '
        'picLogoFrame
        '
        Me.picLogoFrame.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLogoFrame.BackColor = System.Drawing.Color.White
        Me.picLogoFrame.Location = New System.Drawing.Point(144, 36)
        Me.picLogoFrame.Name = "picLogoFrame"
        Me.picLogoFrame.Size = New System.Drawing.Size(490, 63)
        Me.picLogoFrame.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogoFrame.TabIndex = 44
        Me.picLogoFrame.TabStop = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(13, 6)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(39, 15)
        Me.Label53.TabIndex = 10
        Me.Label53.Text = "Logo"
        '
        'cmdNone
        '
        Me.cmdNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNone.Location = New System.Drawing.Point(556, 11)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(94, 49)
        Me.cmdNone.TabIndex = 42
        Me.cmdNone.Text = "Remove Logo "
        Me.cmdNone.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(656, 11)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(95, 49)
        Me.Button16.TabIndex = 9
        Me.Button16.Text = "Return to design"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'txtLogo
        '
        Me.txtLogo.Location = New System.Drawing.Point(16, 26)
        Me.txtLogo.MaxLength = 60
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.Size = New System.Drawing.Size(204, 20)
        Me.txtLogo.TabIndex = 43
        Me.txtLogo.Text = "Click here to select logo"
        '
        'Button17
        '
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(502, 39)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(21, 22)
        Me.Button17.TabIndex = 1
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(475, 39)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(21, 22)
        Me.Button18.TabIndex = 2
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(423, 17)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(39, 32)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Logo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Size"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(502, 11)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(21, 22)
        Me.Button19.TabIndex = 2
        Me.Button19.Text = ">"
        Me.Button19.UseVisualStyleBackColor = True
    End Sub

End Class
End Namespace
