Namespace gw
Partial Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Label21.Text = "Expenditure Relating to Gateway Overhead Costs"
        Me.TabPage21.Controls.Add(Me.Panel9)
        Me.TabPage21.Location = New System.Drawing.Point(4, 28)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(1060, 569)
        Me.TabPage21.TabIndex = 2
        Me.TabPage21.Text = "Student Expenditure (Bulk)"
        Me.TabPage21.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel9.Controls.Add(Me.Label102)
        Me.Panel9.Controls.Add(Me.Label103)
        Me.Panel9.Controls.Add(Me.Label106)
        Me.Panel9.Controls.Add(Me.Label89)
        Me.Panel9.Controls.Add(Me.Label108)
        Me.Panel9.Controls.Add(Me.Label105)
        Me.Panel9.Controls.Add(Me.txtOvers)
        Me.Panel9.Controls.Add(Me.txtOvers12)
        Me.Panel9.Controls.Add(Me.txtOvers2)
        Me.Panel9.Controls.Add(Me.txtOvers3)
        Me.Panel9.Controls.Add(Me.txtOvers4)
        Me.Panel9.Controls.Add(Me.txtOvers5)
        Me.Panel9.Controls.Add(Me.txtOvers6)
        Me.Panel9.Controls.Add(Me.txtOvers7)
        Me.Panel9.Controls.Add(Me.txtOvers8)
        Me.Panel9.Controls.Add(Me.txtOvers9)
        Me.Panel9.Controls.Add(Me.txtOvers10)
        Me.Panel9.Controls.Add(Me.txtOvers11)
        Me.Panel9.Controls.Add(Me.txtOvers1)
        Me.Panel9.Controls.Add(Me.Label104)
        Me.Panel9.Controls.Add(Me.txtStudets2)
        Me.Panel9.Controls.Add(Me.txtStudets3)
        Me.Panel9.Controls.Add(Me.txtStudets4)
        Me.Panel9.Controls.Add(Me.txtStudets5)
        Me.Panel9.Controls.Add(Me.txtStudets6)
        Me.Panel9.Controls.Add(Me.txtStudets7)
        Me.Panel9.Controls.Add(Me.txtStudets8)
        Me.Panel9.Controls.Add(Me.txtStudets9)
        Me.Panel9.Controls.Add(Me.txtStudets10)
        Me.Panel9.Controls.Add(Me.txtStudets11)
        Me.Panel9.Controls.Add(Me.txtStudets12)
        Me.Panel9.Controls.Add(Me.txtStudets1)
        Me.Panel9.Controls.Add(Me.Label88)
        Me.Panel9.Controls.Add(Me.Label90)
        Me.Panel9.Controls.Add(Me.Label91)
        Me.Panel9.Controls.Add(Me.Label92)
        Me.Panel9.Controls.Add(Me.Label93)
        Me.Panel9.Controls.Add(Me.Label94)
        Me.Panel9.Controls.Add(Me.Label95)
        Me.Panel9.Controls.Add(Me.Label96)
        Me.Panel9.Controls.Add(Me.Label97)
        Me.Panel9.Controls.Add(Me.Label98)
        Me.Panel9.Controls.Add(Me.Label99)
        Me.Panel9.Controls.Add(Me.Label100)
        Me.Panel9.Controls.Add(Me.Label101)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1060, 569)
        Me.Panel9.TabIndex = 2
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.BackColor = System.Drawing.Color.Yellow
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(22, 90)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(306, 16)
        Me.Label102.TabIndex = 114
        Me.Label102.Text = "Please remember that all costs are GST Exclusive"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(23, 42)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(586, 16)
        Me.Label103.TabIndex = 113
        Me.Label103.Text = "Use this screen to record details of bulk expenditures related to students' place" & _
            "ments and courses"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(22, 12)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(328, 20)
        Me.Label106.TabIndex = 112
        Me.Label106.Text = "Expenditure Relating to Students (Bulk)"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(22, 255)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(295, 16)
        Me.Label89.TabIndex = 23
        Me.Label89.Text = "Purchase of learning and assessment resources"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(405, 116)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(233, 32)
        Me.Label108.TabIndex = 68
        Me.Label108.Text = "Details of Student-Specific Bulk Costs " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Click in these lines to enter costs" & _
            ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(22, 131)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(90, 16)
        Me.Label105.TabIndex = 66
        Me.Label105.Text = "Expenditure"
        '
        'txtOvers
        '
        Me.txtOvers.Enabled = False
        Me.txtOvers.Location = New System.Drawing.Point(325, 450)
        Me.txtOvers.Name = "txtOvers"
        Me.txtOvers.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers.TabIndex = 65
        Me.txtOvers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers12
        '
        Me.txtOvers12.Location = New System.Drawing.Point(325, 418)
        Me.txtOvers12.Name = "txtOvers12"
        Me.txtOvers12.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers12.TabIndex = 64
        Me.txtOvers12.Tag = "12"
        Me.txtOvers12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers2
        '
        Me.txtOvers2.Location = New System.Drawing.Point(325, 178)
        Me.txtOvers2.Name = "txtOvers2"
        Me.txtOvers2.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers2.TabIndex = 63
        Me.txtOvers2.Tag = "2"
        Me.txtOvers2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers3
        '
        Me.txtOvers3.Location = New System.Drawing.Point(325, 202)
        Me.txtOvers3.Name = "txtOvers3"
        Me.txtOvers3.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers3.TabIndex = 62
        Me.txtOvers3.Tag = "3"
        Me.txtOvers3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers4
        '
        Me.txtOvers4.Location = New System.Drawing.Point(325, 226)
        Me.txtOvers4.Name = "txtOvers4"
        Me.txtOvers4.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers4.TabIndex = 61
        Me.txtOvers4.Tag = "4"
        Me.txtOvers4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers5
        '
        Me.txtOvers5.Location = New System.Drawing.Point(325, 250)
        Me.txtOvers5.Name = "txtOvers5"
        Me.txtOvers5.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers5.TabIndex = 60
        Me.txtOvers5.Tag = "5"
        Me.txtOvers5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers6
        '
        Me.txtOvers6.Location = New System.Drawing.Point(325, 274)
        Me.txtOvers6.Name = "txtOvers6"
        Me.txtOvers6.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers6.TabIndex = 59
        Me.txtOvers6.Tag = "6"
        Me.txtOvers6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers7
        '
        Me.txtOvers7.Location = New System.Drawing.Point(325, 298)
        Me.txtOvers7.Name = "txtOvers7"
        Me.txtOvers7.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers7.TabIndex = 58
        Me.txtOvers7.Tag = "7"
        Me.txtOvers7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers8
        '
        Me.txtOvers8.Location = New System.Drawing.Point(325, 322)
        Me.txtOvers8.Name = "txtOvers8"
        Me.txtOvers8.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers8.TabIndex = 57
        Me.txtOvers8.Tag = "8"
        Me.txtOvers8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers9
        '
        Me.txtOvers9.Location = New System.Drawing.Point(325, 346)
        Me.txtOvers9.Name = "txtOvers9"
        Me.txtOvers9.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers9.TabIndex = 56
        Me.txtOvers9.Tag = "9"
        Me.txtOvers9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers10
        '
        Me.txtOvers10.Location = New System.Drawing.Point(325, 370)
        Me.txtOvers10.Name = "txtOvers10"
        Me.txtOvers10.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers10.TabIndex = 55
        Me.txtOvers10.Tag = "10"
        Me.txtOvers10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers11
        '
        Me.txtOvers11.Location = New System.Drawing.Point(325, 394)
        Me.txtOvers11.Name = "txtOvers11"
        Me.txtOvers11.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers11.TabIndex = 54
        Me.txtOvers11.Tag = "11"
        Me.txtOvers11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOvers1
        '
        Me.txtOvers1.Location = New System.Drawing.Point(325, 154)
        Me.txtOvers1.Name = "txtOvers1"
        Me.txtOvers1.Size = New System.Drawing.Size(74, 24)
        Me.txtOvers1.TabIndex = 53
        Me.txtOvers1.Tag = "1"
        Me.txtOvers1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(322, 132)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(46, 16)
        Me.Label104.TabIndex = 52
        Me.Label104.Text = "Totals"
        '
        'txtStudets2
        '
        Me.txtStudets2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets2.Location = New System.Drawing.Point(405, 178)
        Me.txtStudets2.Multiline = True
        Me.txtStudets2.Name = "txtStudets2"
        Me.txtStudets2.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets2.TabIndex = 51
        Me.txtStudets2.Tag = "2"
        '
        'txtStudets3
        '
        Me.txtStudets3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets3.Location = New System.Drawing.Point(405, 202)
        Me.txtStudets3.Multiline = True
        Me.txtStudets3.Name = "txtStudets3"
        Me.txtStudets3.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets3.TabIndex = 50
        Me.txtStudets3.Tag = "3"
        '
        'txtStudets4
        '
        Me.txtStudets4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets4.Location = New System.Drawing.Point(405, 226)
        Me.txtStudets4.Multiline = True
        Me.txtStudets4.Name = "txtStudets4"
        Me.txtStudets4.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets4.TabIndex = 49
        Me.txtStudets4.Tag = "4"
        '
        'txtStudets5
        '
        Me.txtStudets5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets5.Location = New System.Drawing.Point(405, 250)
        Me.txtStudets5.Multiline = True
        Me.txtStudets5.Name = "txtStudets5"
        Me.txtStudets5.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets5.TabIndex = 48
        Me.txtStudets5.Tag = "5"
        '
        'txtStudets6
        '
        Me.txtStudets6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets6.Location = New System.Drawing.Point(405, 274)
        Me.txtStudets6.Multiline = True
        Me.txtStudets6.Name = "txtStudets6"
        Me.txtStudets6.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets6.TabIndex = 47
        Me.txtStudets6.Tag = "6"
        '
        'txtStudets7
        '
        Me.txtStudets7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets7.Location = New System.Drawing.Point(405, 298)
        Me.txtStudets7.Multiline = True
        Me.txtStudets7.Name = "txtStudets7"
        Me.txtStudets7.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets7.TabIndex = 46
        Me.txtStudets7.Tag = "7"
        '
        'txtStudets8
        '
        Me.txtStudets8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets8.Location = New System.Drawing.Point(405, 322)
        Me.txtStudets8.Multiline = True
        Me.txtStudets8.Name = "txtStudets8"
        Me.txtStudets8.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets8.TabIndex = 45
        Me.txtStudets8.Tag = "8"
        '
        'txtStudets9
        '
        Me.txtStudets9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets9.Location = New System.Drawing.Point(405, 346)
        Me.txtStudets9.Multiline = True
        Me.txtStudets9.Name = "txtStudets9"
        Me.txtStudets9.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets9.TabIndex = 44
        Me.txtStudets9.Tag = "9"
        '
        'txtStudets10
        '
        Me.txtStudets10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets10.Location = New System.Drawing.Point(405, 370)
        Me.txtStudets10.Multiline = True
        Me.txtStudets10.Name = "txtStudets10"
        Me.txtStudets10.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets10.TabIndex = 43
        Me.txtStudets10.Tag = "10"
        '
        'txtStudets11
        '
        Me.txtStudets11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets11.Location = New System.Drawing.Point(405, 394)
        Me.txtStudets11.Multiline = True
        Me.txtStudets11.Name = "txtStudets11"
        Me.txtStudets11.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets11.TabIndex = 42
        Me.txtStudets11.Tag = "11"
        '
        'txtStudets12
        '
        Me.txtStudets12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets12.Location = New System.Drawing.Point(405, 418)
        Me.txtStudets12.Multiline = True
        Me.txtStudets12.Name = "txtStudets12"
        Me.txtStudets12.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets12.TabIndex = 41
        Me.txtStudets12.Tag = "12"
        '
        'txtStudets1
        '
        Me.txtStudets1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStudets1.Location = New System.Drawing.Point(405, 154)
        Me.txtStudets1.Multiline = True
        Me.txtStudets1.Name = "txtStudets1"
        Me.txtStudets1.Size = New System.Drawing.Size(368, 24)
        Me.txtStudets1.TabIndex = 40
        Me.txtStudets1.Tag = "1"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(23, 351)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(104, 16)
        Me.Label88.TabIndex = 24
        Me.Label88.Text = "Promotion costs"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(22, 375)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(157, 16)
        Me.Label90.TabIndex = 22
        Me.Label90.Text = "Purchase of capital items"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(22, 399)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(91, 16)
        Me.Label91.TabIndex = 21
        Me.Label91.Text = "Teacher relief"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(23, 423)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(40, 16)
        Me.Label92.TabIndex = 20
        Me.Label92.Text = "Other"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(23, 455)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(113, 16)
        Me.Label93.TabIndex = 19
        Me.Label93.Text = "Total Expenditure"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(23, 183)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(123, 16)
        Me.Label94.TabIndex = 18
        Me.Label94.Text = "Co-ordination costs"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(22, 207)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(127, 16)
        Me.Label95.TabIndex = 17
        Me.Label95.Text = "Administration costs"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(22, 231)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(104, 16)
        Me.Label96.TabIndex = 16
        Me.Label96.Text = "Transport costs "
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(22, 279)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(117, 16)
        Me.Label97.TabIndex = 15
        Me.Label97.Text = "Assessment costs"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(22, 303)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(195, 16)
        Me.Label98.TabIndex = 14
        Me.Label98.Text = "Purchase of equipment/clothing"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(22, 327)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(48, 16)
        Me.Label99.TabIndex = 13
        Me.Label99.Text = "Broker"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(23, 159)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(279, 16)
        Me.Label100.TabIndex = 12
        Me.Label100.Text = "Co-ordinator/administration assistant, salaries"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.BackColor = System.Drawing.Color.Yellow
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(23, 63)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(547, 16)
        Me.Label101.TabIndex = 11
        Me.Label101.Text = "Please remember that you can also have student expediture entered via individual " & _
            "students"
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.Panel21)
        Me.TabPage22.Location = New System.Drawing.Point(4, 28)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(1060, 569)
        Me.TabPage22.TabIndex = 3
        Me.TabPage22.Text = "Income and Expenditure Summary"
        Me.TabPage22.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel21.Controls.Add(Me.Label152)
        Me.Panel21.Controls.Add(Me.cmdPrintcosts)
        Me.Panel21.Controls.Add(Me.Label151)
        Me.Panel21.Controls.Add(Me.Label150)
        Me.Panel21.Controls.Add(Me.Label149)
        Me.Panel21.Controls.Add(Me.txtNetIncome)
        Me.Panel21.Controls.Add(Me.Label148)
        Me.Panel21.Controls.Add(Me.txtOHTotal)
        Me.Panel21.Controls.Add(Me.txtOH12)
        Me.Panel21.Controls.Add(Me.txtOH2)
        Me.Panel21.Controls.Add(Me.txtOH3)
        Me.Panel21.Controls.Add(Me.txtBalance)
        Me.Panel21.Controls.Add(Me.txtTotExp)
        Me.Panel21.Controls.Add(Me.txtOH4)
        Me.Panel21.Controls.Add(Me.txtOH5)
        Me.Panel21.Controls.Add(Me.txtOH6)
        Me.Panel21.Controls.Add(Me.txtOH7)
        Me.Panel21.Controls.Add(Me.txtOH8)
        Me.Panel21.Controls.Add(Me.txtOH9)
        Me.Panel21.Controls.Add(Me.txtOH10)
        Me.Panel21.Controls.Add(Me.txtOH11)
        Me.Panel21.Controls.Add(Me.txtOH1)
        Me.Panel21.Controls.Add(Me.Label146)
        Me.Panel21.Controls.Add(Me.Label116)
        Me.Panel21.Controls.Add(Me.txtGTotal1)
        Me.Panel21.Controls.Add(Me.txtGTotal11)
        Me.Panel21.Controls.Add(Me.Label132)
        Me.Panel21.Controls.Add(Me.txtGTotal10)
        Me.Panel21.Controls.Add(Me.Label133)
        Me.Panel21.Controls.Add(Me.txtGTotal9)
        Me.Panel21.Controls.Add(Me.Label134)
        Me.Panel21.Controls.Add(Me.txtGTotal)
        Me.Panel21.Controls.Add(Me.Label135)
        Me.Panel21.Controls.Add(Me.txtGTotal8)
        Me.Panel21.Controls.Add(Me.Label136)
        Me.Panel21.Controls.Add(Me.txtGTotal12)
        Me.Panel21.Controls.Add(Me.Label137)
        Me.Panel21.Controls.Add(Me.txtGTotal7)
        Me.Panel21.Controls.Add(Me.Label138)
        Me.Panel21.Controls.Add(Me.txtGTotal2)
        Me.Panel21.Controls.Add(Me.Label139)
        Me.Panel21.Controls.Add(Me.txtGTotal6)
        Me.Panel21.Controls.Add(Me.Label140)
        Me.Panel21.Controls.Add(Me.txtGTotal3)
        Me.Panel21.Controls.Add(Me.Label141)
        Me.Panel21.Controls.Add(Me.txtGTotal5)
        Me.Panel21.Controls.Add(Me.Label142)
        Me.Panel21.Controls.Add(Me.txtGTotal4)
        Me.Panel21.Controls.Add(Me.Label143)
        Me.Panel21.Controls.Add(Me.Label144)
        Me.Panel21.Controls.Add(Me.Label107)
        Me.Panel21.Controls.Add(Me.Label86)
        Me.Panel21.Controls.Add(Me.txtStuds11)
        Me.Panel21.Controls.Add(Me.txtStuds10)
        Me.Panel21.Controls.Add(Me.txtStuds9)
        Me.Panel21.Controls.Add(Me.txtStuds8)
        Me.Panel21.Controls.Add(Me.txtStuds7)
        Me.Panel21.Controls.Add(Me.txtStuds6)
        Me.Panel21.Controls.Add(Me.txtStuds1)
        Me.Panel21.Controls.Add(Me.txtStuds5)
        Me.Panel21.Controls.Add(Me.txtStuds4)
        Me.Panel21.Controls.Add(Me.txtStuds3)
        Me.Panel21.Controls.Add(Me.txtStuds2)
        Me.Panel21.Controls.Add(Me.txtStuds12)
        Me.Panel21.Controls.Add(Me.txtStuds)
        Me.Panel21.Controls.Add(Me.txtOthers1)
        Me.Panel21.Controls.Add(Me.txtOthers11)
        Me.Panel21.Controls.Add(Me.txtOthers)
        Me.Panel21.Controls.Add(Me.txtOthers10)
        Me.Panel21.Controls.Add(Me.txtOthers12)
        Me.Panel21.Controls.Add(Me.txtOthers9)
        Me.Panel21.Controls.Add(Me.txtOthers2)
        Me.Panel21.Controls.Add(Me.txtOthers8)
        Me.Panel21.Controls.Add(Me.txtOthers3)
        Me.Panel21.Controls.Add(Me.txtOthers7)
        Me.Panel21.Controls.Add(Me.txtOthers4)
        Me.Panel21.Controls.Add(Me.txtOthers6)
        Me.Panel21.Controls.Add(Me.txtOthers5)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(0, 0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(1060, 569)
        Me.Panel21.TabIndex = 115
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.Location = New System.Drawing.Point(23, 489)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(328, 13)
        Me.Label152.TabIndex = 132
        Me.Label152.Text = "** You can view the components of these totals by clicking on them."
        '
        'cmdPrintcosts
        '
        Me.cmdPrintcosts.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdPrintcosts.Location = New System.Drawing.Point(680, 385)
        Me.cmdPrintcosts.Name = "cmdPrintcosts"
        Me.cmdPrintcosts.Size = New System.Drawing.Size(108, 79)
        Me.cmdPrintcosts.TabIndex = 131
        Me.cmdPrintcosts.Text = "Print"
        Me.cmdPrintcosts.UseVisualStyleBackColor = False
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.Location = New System.Drawing.Point(23, 449)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(58, 16)
        Me.Label151.TabIndex = 130
        Me.Label151.Text = "Balance"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(22, 421)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(113, 16)
        Me.Label150.TabIndex = 129
        Me.Label150.Text = "Total Expenditure"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(23, 393)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(86, 16)
        Me.Label149.TabIndex = 128
        Me.Label149.Text = "Total Income"
        '
        'txtNetIncome
        '
        Me.txtNetIncome.Enabled = False
        Me.txtNetIncome.Location = New System.Drawing.Point(579, 385)
        Me.txtNetIncome.Name = "txtNetIncome"
        Me.txtNetIncome.Size = New System.Drawing.Size(74, 24)
        Me.txtNetIncome.TabIndex = 127
        Me.txtNetIncome.Tag = "1"
        Me.txtNetIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(21, 341)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(95, 16)
        Me.Label148.TabIndex = 126
        Me.Label148.Text = "Totals of costs"
        '
        'txtOHTotal
        '
        Me.txtOHTotal.Location = New System.Drawing.Point(334, 336)
        Me.txtOHTotal.Name = "txtOHTotal"
        Me.txtOHTotal.Size = New System.Drawing.Size(74, 24)
        Me.txtOHTotal.TabIndex = 125
        Me.txtOHTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH12
        '
        Me.txtOH12.Location = New System.Drawing.Point(334, 305)
        Me.txtOH12.Name = "txtOH12"
        Me.txtOH12.Size = New System.Drawing.Size(74, 24)
        Me.txtOH12.TabIndex = 124
        Me.txtOH12.Tag = "12"
        Me.txtOH12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH2
        '
        Me.txtOH2.Location = New System.Drawing.Point(334, 85)
        Me.txtOH2.Name = "txtOH2"
        Me.txtOH2.Size = New System.Drawing.Size(74, 24)
        Me.txtOH2.TabIndex = 123
        Me.txtOH2.Tag = "2"
        Me.txtOH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH3
        '
        Me.txtOH3.Location = New System.Drawing.Point(334, 107)
        Me.txtOH3.Name = "txtOH3"
        Me.txtOH3.Size = New System.Drawing.Size(74, 24)
        Me.txtOH3.TabIndex = 122
        Me.txtOH3.Tag = "3"
        Me.txtOH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBalance
        '
        Me.txtBalance.Enabled = False
        Me.txtBalance.Location = New System.Drawing.Point(579, 441)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Size = New System.Drawing.Size(74, 24)
        Me.txtBalance.TabIndex = 90
        Me.txtBalance.Tag = "1"
        Me.txtBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotExp
        '
        Me.txtTotExp.Enabled = False
        Me.txtTotExp.Location = New System.Drawing.Point(579, 413)
        Me.txtTotExp.Name = "txtTotExp"
        Me.txtTotExp.Size = New System.Drawing.Size(74, 24)
        Me.txtTotExp.TabIndex = 92
        Me.txtTotExp.Tag = "1"
        Me.txtTotExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH4
        '
        Me.txtOH4.Location = New System.Drawing.Point(334, 129)
        Me.txtOH4.Name = "txtOH4"
        Me.txtOH4.Size = New System.Drawing.Size(74, 24)
        Me.txtOH4.TabIndex = 121
        Me.txtOH4.Tag = "4"
        Me.txtOH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH5
        '
        Me.txtOH5.Location = New System.Drawing.Point(334, 151)
        Me.txtOH5.Name = "txtOH5"
        Me.txtOH5.Size = New System.Drawing.Size(74, 24)
        Me.txtOH5.TabIndex = 120
        Me.txtOH5.Tag = "5"
        Me.txtOH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH6
        '
        Me.txtOH6.Location = New System.Drawing.Point(334, 173)
        Me.txtOH6.Name = "txtOH6"
        Me.txtOH6.Size = New System.Drawing.Size(74, 24)
        Me.txtOH6.TabIndex = 119
        Me.txtOH6.Tag = "6"
        Me.txtOH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH7
        '
        Me.txtOH7.Location = New System.Drawing.Point(334, 195)
        Me.txtOH7.Name = "txtOH7"
        Me.txtOH7.Size = New System.Drawing.Size(74, 24)
        Me.txtOH7.TabIndex = 118
        Me.txtOH7.Tag = "7"
        Me.txtOH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH8
        '
        Me.txtOH8.Location = New System.Drawing.Point(334, 217)
        Me.txtOH8.Name = "txtOH8"
        Me.txtOH8.Size = New System.Drawing.Size(74, 24)
        Me.txtOH8.TabIndex = 117
        Me.txtOH8.Tag = "8"
        Me.txtOH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH9
        '
        Me.txtOH9.Location = New System.Drawing.Point(334, 239)
        Me.txtOH9.Name = "txtOH9"
        Me.txtOH9.Size = New System.Drawing.Size(74, 24)
        Me.txtOH9.TabIndex = 116
        Me.txtOH9.Tag = "9"
        Me.txtOH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH10
        '
        Me.txtOH10.Location = New System.Drawing.Point(334, 261)
        Me.txtOH10.Name = "txtOH10"
        Me.txtOH10.Size = New System.Drawing.Size(74, 24)
        Me.txtOH10.TabIndex = 115
        Me.txtOH10.Tag = "10"
        Me.txtOH10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH11
        '
        Me.txtOH11.Location = New System.Drawing.Point(334, 283)
        Me.txtOH11.Name = "txtOH11"
        Me.txtOH11.Size = New System.Drawing.Size(74, 24)
        Me.txtOH11.TabIndex = 114
        Me.txtOH11.Tag = "11"
        Me.txtOH11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOH1
        '
        Me.txtOH1.Location = New System.Drawing.Point(334, 63)
        Me.txtOH1.Name = "txtOH1"
        Me.txtOH1.Size = New System.Drawing.Size(74, 24)
        Me.txtOH1.TabIndex = 113
        Me.txtOH1.Tag = "1"
        Me.txtOH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.Location = New System.Drawing.Point(331, 19)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(75, 16)
        Me.Label146.TabIndex = 111
        Me.Label146.Text = "Overheads"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(574, 14)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(79, 32)
        Me.Label116.TabIndex = 97
        Me.Label116.Text = "Expenditure" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     Totals"
        '
        'txtGTotal1
        '
        Me.txtGTotal1.Enabled = False
        Me.txtGTotal1.Location = New System.Drawing.Point(577, 64)
        Me.txtGTotal1.Name = "txtGTotal1"
        Me.txtGTotal1.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal1.TabIndex = 98
        Me.txtGTotal1.Tag = "1"
        Me.txtGTotal1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGTotal11
        '
        Me.txtGTotal11.Enabled = False
        Me.txtGTotal11.Location = New System.Drawing.Point(577, 284)
        Me.txtGTotal11.Name = "txtGTotal11"
        Me.txtGTotal11.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal11.TabIndex = 99
        Me.txtGTotal11.Tag = "11"
        Me.txtGTotal11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(21, 157)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(295, 16)
        Me.Label132.TabIndex = 77
        Me.Label132.Text = "Purchase of learning and assessment resources"
        '
        'txtGTotal10
        '
        Me.txtGTotal10.Enabled = False
        Me.txtGTotal10.Location = New System.Drawing.Point(577, 262)
        Me.txtGTotal10.Name = "txtGTotal10"
        Me.txtGTotal10.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal10.TabIndex = 100
        Me.txtGTotal10.Tag = "10"
        Me.txtGTotal10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.Location = New System.Drawing.Point(21, 42)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(105, 20)
        Me.Label133.TabIndex = 79
        Me.Label133.Text = "Expenditure"
        '
        'txtGTotal9
        '
        Me.txtGTotal9.Enabled = False
        Me.txtGTotal9.Location = New System.Drawing.Point(577, 240)
        Me.txtGTotal9.Name = "txtGTotal9"
        Me.txtGTotal9.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal9.TabIndex = 101
        Me.txtGTotal9.Tag = "9"
        Me.txtGTotal9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(21, 244)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(104, 16)
        Me.Label134.TabIndex = 78
        Me.Label134.Text = "Promotion costs"
        '
        'txtGTotal
        '
        Me.txtGTotal.Enabled = False
        Me.txtGTotal.Location = New System.Drawing.Point(577, 336)
        Me.txtGTotal.Name = "txtGTotal"
        Me.txtGTotal.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal.TabIndex = 110
        Me.txtGTotal.Tag = "1"
        Me.txtGTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(21, 266)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(157, 16)
        Me.Label135.TabIndex = 76
        Me.Label135.Text = "Purchase of capital items"
        '
        'txtGTotal8
        '
        Me.txtGTotal8.Enabled = False
        Me.txtGTotal8.Location = New System.Drawing.Point(577, 218)
        Me.txtGTotal8.Name = "txtGTotal8"
        Me.txtGTotal8.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal8.TabIndex = 102
        Me.txtGTotal8.Tag = "8"
        Me.txtGTotal8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(21, 288)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(126, 16)
        Me.Label136.TabIndex = 75
        Me.Label136.Text = "Teacher relief costs"
        '
        'txtGTotal12
        '
        Me.txtGTotal12.Enabled = False
        Me.txtGTotal12.Location = New System.Drawing.Point(577, 306)
        Me.txtGTotal12.Name = "txtGTotal12"
        Me.txtGTotal12.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal12.TabIndex = 109
        Me.txtGTotal12.Tag = "12"
        Me.txtGTotal12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(21, 310)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(75, 16)
        Me.Label137.TabIndex = 74
        Me.Label137.Text = "Other costs"
        '
        'txtGTotal7
        '
        Me.txtGTotal7.Enabled = False
        Me.txtGTotal7.Location = New System.Drawing.Point(577, 196)
        Me.txtGTotal7.Name = "txtGTotal7"
        Me.txtGTotal7.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal7.TabIndex = 103
        Me.txtGTotal7.Tag = "7"
        Me.txtGTotal7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.Location = New System.Drawing.Point(21, 90)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(123, 16)
        Me.Label138.TabIndex = 73
        Me.Label138.Text = "Co-ordination costs"
        '
        'txtGTotal2
        '
        Me.txtGTotal2.Enabled = False
        Me.txtGTotal2.Location = New System.Drawing.Point(577, 86)
        Me.txtGTotal2.Name = "txtGTotal2"
        Me.txtGTotal2.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal2.TabIndex = 108
        Me.txtGTotal2.Tag = "2"
        Me.txtGTotal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(21, 112)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(127, 16)
        Me.Label139.TabIndex = 72
        Me.Label139.Text = "Administration costs"
        '
        'txtGTotal6
        '
        Me.txtGTotal6.Enabled = False
        Me.txtGTotal6.Location = New System.Drawing.Point(577, 174)
        Me.txtGTotal6.Name = "txtGTotal6"
        Me.txtGTotal6.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal6.TabIndex = 104
        Me.txtGTotal6.Tag = "6"
        Me.txtGTotal6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(21, 134)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(104, 16)
        Me.Label140.TabIndex = 71
        Me.Label140.Text = "Transport costs "
        '
        'txtGTotal3
        '
        Me.txtGTotal3.Enabled = False
        Me.txtGTotal3.Location = New System.Drawing.Point(577, 108)
        Me.txtGTotal3.Name = "txtGTotal3"
        Me.txtGTotal3.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal3.TabIndex = 107
        Me.txtGTotal3.Tag = "3"
        Me.txtGTotal3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(21, 178)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(117, 16)
        Me.Label141.TabIndex = 70
        Me.Label141.Text = "Assessment costs"
        '
        'txtGTotal5
        '
        Me.txtGTotal5.Enabled = False
        Me.txtGTotal5.Location = New System.Drawing.Point(577, 152)
        Me.txtGTotal5.Name = "txtGTotal5"
        Me.txtGTotal5.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal5.TabIndex = 105
        Me.txtGTotal5.Tag = "5"
        Me.txtGTotal5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.Location = New System.Drawing.Point(21, 200)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(195, 16)
        Me.Label142.TabIndex = 69
        Me.Label142.Text = "Purchase of equipment/clothing"
        '
        'txtGTotal4
        '
        Me.txtGTotal4.Enabled = False
        Me.txtGTotal4.Location = New System.Drawing.Point(577, 130)
        Me.txtGTotal4.Name = "txtGTotal4"
        Me.txtGTotal4.Size = New System.Drawing.Size(74, 24)
        Me.txtGTotal4.TabIndex = 106
        Me.txtGTotal4.Tag = "4"
        Me.txtGTotal4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(21, 222)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(83, 16)
        Me.Label143.TabIndex = 68
        Me.Label143.Text = "Broker costs"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.Location = New System.Drawing.Point(21, 68)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(279, 16)
        Me.Label144.TabIndex = 67
        Me.Label144.Text = "Co-ordinator/administration assistant, salaries"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(424, 14)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(60, 48)
        Me.Label107.TabIndex = 69
        Me.Label107.Text = "   From" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Students" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       **"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(507, 10)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(53, 48)
        Me.Label86.TabIndex = 26
        Me.Label86.Text = "Student" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Costs " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Bulk)"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtStuds11
        '
        Me.txtStuds11.Location = New System.Drawing.Point(417, 284)
        Me.txtStuds11.Name = "txtStuds11"
        Me.txtStuds11.Size = New System.Drawing.Size(74, 24)
        Me.txtStuds11.TabIndex = 28
        Me.txtStuds11.Tag = "11"
        Me.txtStuds11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtStuds10
        '
        Me.txtStuds10.Location = New System.Drawing.Point(417, 262)
        Me.txtStuds10.Name = "txtStuds10"
        Me.txtStuds10.Size = New System.Drawing.Size(74, 24)
        Me.txtStuds10.TabIndex = 29
        Me.txtStuds10.Tag = "10"

    End Sub

End Class
End Namespace
