Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms.DialogResult
Imports C1.Win.C1PrintPreview
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient


Namespace gw
Partial Public Class frmGWStudents
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWStudents))
        '
        'txtOutcome
        '
        Me.txtOutcome.Multiline = True
        Me.txtOutcome.Name = "txtOutcome"
        Me.txtOutcome.Size = New System.Drawing.Size(273, 77)
        Me.txtOutcome.TabIndex = 38
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(174, 16)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Placement Outcome Details"
        '
        'txtPhn2
        '
        Me.txtPhn2.Location = New System.Drawing.Point(394, 125)
        Me.txtPhn2.Name = "txtPhn2"
        Me.txtPhn2.Size = New System.Drawing.Size(469, 22)
        Me.txtPhn2.TabIndex = 37
        '
        'txtCon2
        '
        Me.txtCon2.Location = New System.Drawing.Point(394, 101)
        Me.txtCon2.Name = "txtCon2"
        Me.txtCon2.Size = New System.Drawing.Size(469, 22)
        Me.txtCon2.TabIndex = 36
        '
        'txtEmp2
        '
        Me.txtEmp2.Location = New System.Drawing.Point(394, 77)
        Me.txtEmp2.Name = "txtEmp2"
        Me.txtEmp2.Size = New System.Drawing.Size(469, 22)
        Me.txtEmp2.TabIndex = 35
        '
        'cmbOutcome
        '
        Me.cmbOutcome.FormattingEnabled = True
        Me.cmbOutcome.Location = New System.Drawing.Point(112, 35)
        Me.cmbOutcome.Name = "cmbOutcome"
        Me.cmbOutcome.Size = New System.Drawing.Size(158, 24)
        Me.cmbOutcome.TabIndex = 0
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Panel15)
        Me.TabPage15.Location = New System.Drawing.Point(4, 25)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(541, 162)
        Me.TabPage15.TabIndex = 4
        Me.TabPage15.Text = "Notes"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Honeydew
        Me.Panel15.Controls.Add(Me.txtPlacementNotes)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(0, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(541, 162)
        Me.Panel15.TabIndex = 2
        '
        'txtPlacementNotes
        '
        Me.txtPlacementNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlacementNotes.Location = New System.Drawing.Point(18, 14)
        Me.txtPlacementNotes.Multiline = True
        Me.txtPlacementNotes.Name = "txtPlacementNotes"
        Me.txtPlacementNotes.Size = New System.Drawing.Size(541, 150)
        Me.txtPlacementNotes.TabIndex = 2
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Panel14)
        Me.TabPage16.Location = New System.Drawing.Point(4, 25)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(541, 162)
        Me.TabPage16.TabIndex = 5
        Me.TabPage16.Text = "Comments"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Honeydew
        Me.Panel14.Controls.Add(Me.Label58)
        Me.Panel14.Controls.Add(Me.Label57)
        Me.Panel14.Controls.Add(Me.txtEmployerComment)
        Me.Panel14.Controls.Add(Me.txtReportComment)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(541, 162)
        Me.Panel14.TabIndex = 2
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(20, 79)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(126, 16)
        Me.Label58.TabIndex = 4
        Me.Label58.Text = "Employer Comment"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(20, 9)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(109, 16)
        Me.Label57.TabIndex = 3
        Me.Label57.Text = "Report Comment"
        '
        'txtEmployerComment
        '
        Me.txtEmployerComment.Location = New System.Drawing.Point(23, 101)
        Me.txtEmployerComment.Multiline = True
        Me.txtEmployerComment.Name = "txtEmployerComment"
        Me.txtEmployerComment.Size = New System.Drawing.Size(513, 45)
        Me.txtEmployerComment.TabIndex = 2
        '
        'txtReportComment
        '
        Me.txtReportComment.Location = New System.Drawing.Point(23, 28)
        Me.txtReportComment.Multiline = True
        Me.txtReportComment.Name = "txtReportComment"
        Me.txtReportComment.Size = New System.Drawing.Size(513, 48)
        Me.txtReportComment.TabIndex = 1
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Panel13)
        Me.TabPage17.Location = New System.Drawing.Point(4, 25)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(541, 162)
        Me.TabPage17.TabIndex = 6
        Me.TabPage17.Text = "TEC Report"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Honeydew
        Me.Panel13.Controls.Add(Me.cmbTEC1)
        Me.Panel13.Controls.Add(Me.Label61)
        Me.Panel13.Controls.Add(Me.Label60)
        Me.Panel13.Controls.Add(Me.chkTPF)
        Me.Panel13.Controls.Add(Me.cmbTEC0)
        Me.Panel13.Controls.Add(Me.Label59)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(541, 162)
        Me.Panel13.TabIndex = 1
        '
        'cmbTEC1
        '
        Me.cmbTEC1.FormattingEnabled = True
        Me.cmbTEC1.Location = New System.Drawing.Point(194, 71)
        Me.cmbTEC1.Name = "cmbTEC1"
        Me.cmbTEC1.Size = New System.Drawing.Size(243, 24)
        Me.cmbTEC1.TabIndex = 7
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(25, 44)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(147, 16)
        Me.Label61.TabIndex = 5
        Me.Label61.Text = "Outcome - Employment"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(25, 74)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(132, 16)
        Me.Label60.TabIndex = 4
        Me.Label60.Text = "Outcome - Education"
        '
        'chkTPF
        '
        Me.chkTPF.AutoSize = True
        Me.chkTPF.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTPF.Location = New System.Drawing.Point(24, 103)
        Me.chkTPF.Name = "chkTPF"
        Me.chkTPF.Size = New System.Drawing.Size(185, 20)
        Me.chkTPF.TabIndex = 3
        Me.chkTPF.Text = "Teen Parent Funding           "
        Me.chkTPF.UseVisualStyleBackColor = True
        '
        'cmbTEC0
        '
        Me.cmbTEC0.FormattingEnabled = True
        Me.cmbTEC0.Location = New System.Drawing.Point(194, 41)
        Me.cmbTEC0.Name = "cmbTEC0"
        Me.cmbTEC0.Size = New System.Drawing.Size(243, 24)
        Me.cmbTEC0.TabIndex = 2
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(23, 15)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(320, 16)
        Me.Label59.TabIndex = 1
        Me.Label59.Text = "Information required for the TEC Spreadsheet"
        '
        'grdStudentUnits
        '
        Me.grdStudentUnits.CheckedImage = CType(resources.GetObject("grdStudentUnits.CheckedImage"), System.Drawing.Bitmap)
        Me.grdStudentUnits.DisplayFocusRect = False
        Me.grdStudentUnits.Location = New System.Drawing.Point(102, 378)
        Me.grdStudentUnits.Name = "grdStudentUnits"
        Me.grdStudentUnits.SelectionMode = FlexCell.SelectionModeEnum.CellRange
        Me.grdStudentUnits.Size = New System.Drawing.Size(628, 138)
        Me.grdStudentUnits.TabIndex = 30
        Me.grdStudentUnits.UncheckedImage = CType(resources.GetObject("grdStudentUnits.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdPlacements
        '
        Me.grdPlacements.AllowDrop = True
        Me.grdPlacements.CheckedImage = CType(resources.GetObject("grdPlacements.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPlacements.DisplayFocusRect = False
        Me.grdPlacements.ExtendLastCol = True
        Me.grdPlacements.Location = New System.Drawing.Point(19, 30)
        Me.grdPlacements.Name = "grdPlacements"
        Me.grdPlacements.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdPlacements.SelectionMode = FlexCell.SelectionModeEnum.Row
        Me.grdPlacements.Size = New System.Drawing.Size(680, 62)
        Me.grdPlacements.TabIndex = 63
        Me.grdPlacements.UncheckedImage = CType(resources.GetObject("grdPlacements.UncheckedImage"), System.Drawing.Bitmap)
        '
        'lblNonefound
        '
        Me.lblNonefound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNonefound.AutoSize = True
        Me.lblNonefound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonefound.Location = New System.Drawing.Point(94, 522)
        Me.lblNonefound.Name = "lblNonefound"
        Me.lblNonefound.Size = New System.Drawing.Size(45, 13)
        Me.lblNonefound.TabIndex = 62
        Me.lblNonefound.Text = "Label53"
        '
        'txtPComment
        '
        Me.txtPComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPComment.Location = New System.Drawing.Point(677, 121)
        Me.txtPComment.Multiline = True
        Me.txtPComment.Name = "txtPComment"
        Me.txtPComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPComment.Size = New System.Drawing.Size(710, 54)
        Me.txtPComment.TabIndex = 60
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(674, 101)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(65, 16)
        Me.Label32.TabIndex = 60
        Me.Label32.Text = "Comment"
        '
        'cmbPDay
        '
        Me.cmbPDay.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbPDay.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPDay.FormattingEnabled = True
        Me.cmbPDay.Location = New System.Drawing.Point(538, 124)
        Me.cmbPDay.MaxLength = 15
        Me.cmbPDay.Name = "cmbPDay"
        Me.cmbPDay.Size = New System.Drawing.Size(117, 24)
        Me.cmbPDay.TabIndex = 56
        '
        'cmbPathway
        '
        Me.cmbPathway.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbPathway.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPathway.FormattingEnabled = True
        Me.cmbPathway.Items.AddRange(New Object() {"Construction & Infrastructure", "Creative Industries", "Manufacturing & Technology", "Primary Industries", "Services Industries", "Social & Community Services"})
        Me.cmbPathway.Location = New System.Drawing.Point(134, 151)
        Me.cmbPathway.MaxLength = 40
        Me.cmbPathway.Name = "cmbPathway"
        Me.cmbPathway.Size = New System.Drawing.Size(169, 24)
        Me.cmbPathway.TabIndex = 52
        '
        'cmbArea
        '
        Me.cmbArea.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbArea.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbArea.FormattingEnabled = True
        Me.cmbArea.Location = New System.Drawing.Point(134, 124)
        Me.cmbArea.MaxLength = 40
        Me.cmbArea.Name = "cmbArea"
        Me.cmbArea.Size = New System.Drawing.Size(169, 24)
        Me.cmbArea.TabIndex = 51
        '
        'txtPClothing
        '
        Me.txtPClothing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPClothing.Location = New System.Drawing.Point(705, 35)
        Me.txtPClothing.Multiline = True
        Me.txtPClothing.Name = "txtPClothing"
        Me.txtPClothing.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPClothing.Size = New System.Drawing.Size(710, 57)
        Me.txtPClothing.TabIndex = 59
        '
        'txtPEnd
        '
        Me.txtPEnd.Location = New System.Drawing.Point(569, 98)
        Me.txtPEnd.MaxLength = 10
        Me.txtPEnd.Name = "txtPEnd"
        Me.txtPEnd.Size = New System.Drawing.Size(86, 22)
        Me.txtPEnd.TabIndex = 54
        '
        'txtPStart
        '
        Me.txtPStart.Location = New System.Drawing.Point(401, 98)
        Me.txtPStart.MaxLength = 10
        Me.txtPStart.Name = "txtPStart"
        Me.txtPStart.Size = New System.Drawing.Size(82, 22)
        Me.txtPStart.TabIndex = 53
        '
        'txtPDuration
        '
        Me.txtPDuration.Location = New System.Drawing.Point(401, 124)
        Me.txtPDuration.MaxLength = 50
        Me.txtPDuration.Name = "txtPDuration"
        Me.txtPDuration.Size = New System.Drawing.Size(30, 22)
        Me.txtPDuration.TabIndex = 55
        '
        'txtPTimes
        '
        Me.txtPTimes.Location = New System.Drawing.Point(502, 151)
        Me.txtPTimes.Name = "txtPTimes"
        Me.txtPTimes.Size = New System.Drawing.Size(153, 22)
        Me.txtPTimes.TabIndex = 58
        '
        'txtPHours
        '
        Me.txtPHours.Location = New System.Drawing.Point(401, 151)
        Me.txtPHours.MaxLength = 30
        Me.txtPHours.Name = "txtPHours"
        Me.txtPHours.Size = New System.Drawing.Size(28, 22)
        Me.txtPHours.TabIndex = 57
        '
        'txtPlacement
        '
        Me.txtPlacement.Location = New System.Drawing.Point(134, 98)
        Me.txtPlacement.MaxLength = 50
        Me.txtPlacement.Name = "txtPlacement"
        Me.txtPlacement.Size = New System.Drawing.Size(169, 22)
        Me.txtPlacement.TabIndex = 50
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Orange
        Me.PictureBox4.Location = New System.Drawing.Point(128, 98)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(6, 22)
        Me.PictureBox4.TabIndex = 49
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Orange
        Me.PictureBox3.Location = New System.Drawing.Point(128, 125)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(6, 22)
        Me.PictureBox3.TabIndex = 48
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Orange
        Me.PictureBox2.Location = New System.Drawing.Point(346, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(6, 18)
        Me.PictureBox2.TabIndex = 47
        Me.PictureBox2.TabStop = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(15, 373)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(85, 32)
        Me.Label46.TabIndex = 46
        Me.Label46.Text = "Placement " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Standards"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label45.Location = New System.Drawing.Point(641, 9)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(23, 16)
        Me.Label45.TabIndex = 45
        Me.Label45.Text = "....."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.lblPhysical)
        Me.GroupBox1.Controls.Add(Me.Button25)
        Me.GroupBox1.Controls.Add(Me.cmbEmpcat)
        Me.GroupBox1.Controls.Add(Me.lblCell)
        Me.GroupBox1.Controls.Add(Me.lblWebsite)
        Me.GroupBox1.Controls.Add(Me.lblPostal)
        Me.GroupBox1.Controls.Add(Me.lblPhone)
        Me.GroupBox1.Controls.Add(Me.lblEmail)
        Me.GroupBox1.Controls.Add(Me.lblContact)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.cmbEmployers)
        Me.GroupBox1.Controls.Add(Me.lblEmpID)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 174)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 198)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Employer Details "
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(9, 100)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(46, 26)
        Me.Label74.TabIndex = 152
        Me.Label74.Text = "Physical" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address"
        '
        'lblPhysical
        '
        Me.lblPhysical.AutoSize = True
        Me.lblPhysical.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhysical.Location = New System.Drawing.Point(66, 100)
        Me.lblPhysical.Name = "lblPhysical"
        Me.lblPhysical.Size = New System.Drawing.Size(45, 26)
        Me.lblPhysical.TabIndex = 151
        Me.lblPhysical.Text = "Postal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address"
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(241, 16)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(23, 21)
        Me.Button25.TabIndex = 150
        Me.Button25.Text = "..."
        Me.Button25.UseVisualStyleBackColor = True
        '
        'cmbEmpcat
        '
        Me.cmbEmpcat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmpcat.FormattingEnabled = True
        Me.cmbEmpcat.Location = New System.Drawing.Point(59, 17)
        Me.cmbEmpcat.Name = "cmbEmpcat"
        Me.cmbEmpcat.Size = New System.Drawing.Size(18, 21)
        Me.cmbEmpcat.TabIndex = 0
        '
        'lblCell
        '
        Me.lblCell.AutoSize = True
        Me.lblCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCell.Location = New System.Drawing.Point(65, 149)
        Me.lblCell.Name = "lblCell"
        Me.lblCell.Size = New System.Drawing.Size(24, 13)
        Me.lblCell.TabIndex = 15
        Me.lblCell.Text = "Cell"
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(65, 178)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(46, 13)
        Me.lblWebsite.TabIndex = 14
        Me.lblWebsite.Text = "Website"
        '
        'lblPostal
        '
        Me.lblPostal.AutoSize = True
        Me.lblPostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostal.Location = New System.Drawing.Point(65, 55)
        Me.lblPostal.Name = "lblPostal"
        Me.lblPostal.Size = New System.Drawing.Size(45, 26)
        Me.lblPostal.TabIndex = 13
        Me.lblPostal.Text = "Postal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address"
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(65, 134)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblPhone.TabIndex = 12
        Me.lblPhone.Text = "Phone"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(65, 164)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(32, 13)
        Me.lblEmail.TabIndex = 11
        Me.lblEmail.Text = "Email"
        '
        'lblContact
        '
        Me.lblContact.AutoSize = True
        Me.lblContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContact.Location = New System.Drawing.Point(66, 41)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(44, 13)
        Me.lblContact.TabIndex = 10
        Me.lblContact.Text = "Contact"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 149)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(24, 13)
        Me.Label52.TabIndex = 9
        Me.Label52.Text = "Cell"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(8, 178)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(46, 13)
        Me.Label51.TabIndex = 8
        Me.Label51.Text = "Website"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(8, 22)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(50, 13)
        Me.Label50.TabIndex = 7
        Me.Label50.Text = "Employer"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(8, 40)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(44, 13)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "Contact"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(8, 55)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(45, 26)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "Postal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(8, 134)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(38, 13)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = "Phone"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(8, 164)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(32, 13)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Email"
        '
        'cmbEmployers
        '
        Me.cmbEmployers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmployers.FormattingEnabled = True
        Me.cmbEmployers.Location = New System.Drawing.Point(83, 17)
        Me.cmbEmployers.Name = "cmbEmployers"
        Me.cmbEmployers.Size = New System.Drawing.Size(156, 21)
        Me.cmbEmployers.TabIndex = 2
        '
        'lblEmpID
        '
        Me.lblEmpID.AutoSize = True
        Me.lblEmpID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpID.Location = New System.Drawing.Point(8, 118)
        Me.lblEmpID.Name = "lblEmpID"
        Me.lblEmpID.Size = New System.Drawing.Size(49, 13)
        Me.lblEmpID.TabIndex = 1
        Me.lblEmpID.Text = "lblEmpID"
        Me.lblEmpID.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(19, 127)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(89, 16)
        Me.Label44.TabIndex = 42
        Me.Label44.Text = "Industry Type"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(19, 154)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 16)
        Me.Label43.TabIndex = 41
        Me.Label43.Text = "Voc. Pathway"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(318, 101)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(67, 16)
        Me.Label42.TabIndex = 40
        Me.Label42.Text = "Start Date"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(499, 101)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 16)
        Me.Label41.TabIndex = 39
        Me.Label41.Text = "End Date"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(318, 127)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(58, 16)
        Me.Label40.TabIndex = 38
        Me.Label40.Text = "Duration"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(437, 127)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(47, 16)
        Me.Label39.TabIndex = 37
        Me.Label39.Text = "weeks"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(499, 127)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(33, 16)
        Me.Label38.TabIndex = 36
        Me.Label38.Text = "Day"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(318, 154)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(80, 16)
        Me.Label37.TabIndex = 35
        Me.Label37.Text = "Hours/week"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(442, 154)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(46, 16)
        Me.Label36.TabIndex = 34
        Me.Label36.Text = "Times"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(702, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(56, 16)
        Me.Label35.TabIndex = 33
        Me.Label35.Text = "Clothing"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(19, 101)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(101, 16)
        Me.Label33.TabIndex = 31
        Me.Label33.Text = "Placement Title"
        '
        'lblpaths
        '
        Me.lblpaths.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblpaths.AutoSize = True
        Me.lblpaths.Location = New System.Drawing.Point(16, 520)
        Me.lblpaths.Name = "lblpaths"
        Me.lblpaths.Size = New System.Drawing.Size(72, 16)
        Me.lblpaths.TabIndex = 29
        Me.lblpaths.Text = "Pathways :"
        '
        'lblPath1
        '
        Me.lblPath1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPath1.AutoSize = True
        Me.lblPath1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.lblPath1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath1.Location = New System.Drawing.Point(94, 522)
        Me.lblPath1.Name = "lblPath1"
        Me.lblPath1.Size = New System.Drawing.Size(146, 13)
        Me.lblPath1.TabIndex = 28
        Me.lblPath1.Text = " Construction && Infrastructure "
        '
        'lblPath2
        '
        Me.lblPath2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPath2.AutoSize = True
        Me.lblPath2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.lblPath2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath2.Location = New System.Drawing.Point(239, 522)
        Me.lblPath2.Name = "lblPath2"
        Me.lblPath2.Size = New System.Drawing.Size(118, 13)
        Me.lblPath2.TabIndex = 27
        Me.lblPath2.Text = "    Creative Industries    "
        '
        'lblPath3
        '
        Me.lblPath3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPath3.AutoSize = True
        Me.lblPath3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblPath3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath3.Location = New System.Drawing.Point(354, 522)
        Me.lblPath3.Name = "lblPath3"
        Me.lblPath3.Size = New System.Drawing.Size(149, 13)
        Me.lblPath3.TabIndex = 26
        Me.lblPath3.Text = " Manufacturing && Technology "
        '
        'lblPath4
        '
        Me.lblPath4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPath4.AutoSize = True
        Me.lblPath4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.lblPath4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath4.Location = New System.Drawing.Point(503, 522)
        Me.lblPath4.Name = "lblPath4"
        Me.lblPath4.Size = New System.Drawing.Size(113, 13)
        Me.lblPath4.TabIndex = 25
        Me.lblPath4.Text = "    Primary Industries    "
        '
        'lblPath5
        '
        Me.lblPath5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPath5.AutoSize = True
        Me.lblPath5.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblPath5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath5.Location = New System.Drawing.Point(615, 522)
        Me.lblPath5.Name = "lblPath5"
        Me.lblPath5.Size = New System.Drawing.Size(115, 13)
        Me.lblPath5.TabIndex = 24
        Me.lblPath5.Text = "    Service Industries    "
        '
        'lblPath6
        '
        Me.lblPath6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPath6.AutoSize = True
        Me.lblPath6.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.lblPath6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath6.Location = New System.Drawing.Point(728, 522)
        Me.lblPath6.Name = "lblPath6"
        Me.lblPath6.Size = New System.Drawing.Size(141, 13)
        Me.lblPath6.TabIndex = 23
        Me.lblPath6.Text = " Social && Comunity Services "
        '
        'cmdDeleteplacement
        '
        Me.cmdDeleteplacement.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteplacement.Location = New System.Drawing.Point(215, 538)
        Me.cmdDeleteplacement.Name = "cmdDeleteplacement"
        Me.cmdDeleteplacement.Size = New System.Drawing.Size(183, 24)
        Me.cmdDeleteplacement.TabIndex = 22
        Me.cmdDeleteplacement.Text = "Delete this Placement"
        Me.cmdDeleteplacement.UseVisualStyleBackColor = True
        '
        'cmdCopyplacement
        '
        Me.cmdCopyplacement.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCopyplacement.Location = New System.Drawing.Point(404, 538)
        Me.cmdCopyplacement.Name = "cmdCopyplacement"
        Me.cmdCopyplacement.Size = New System.Drawing.Size(183, 24)
        Me.cmdCopyplacement.TabIndex = 21
        Me.cmdCopyplacement.Text = "Copy this Placement"
        Me.cmdCopyplacement.UseVisualStyleBackColor = True
        '
        'cmdSelplacementunits
        '
        Me.cmdSelplacementunits.Location = New System.Drawing.Point(16, 408)
        Me.cmdSelplacementunits.Name = "cmdSelplacementunits"
        Me.cmdSelplacementunits.Size = New System.Drawing.Size(80, 70)
        Me.cmdSelplacementunits.TabIndex = 20
        Me.cmdSelplacementunits.Text = "Select Standards"
        Me.cmdSelplacementunits.UseVisualStyleBackColor = True
        '
        'cmdAddplacement
        '
        Me.cmdAddplacement.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAddplacement.Location = New System.Drawing.Point(19, 538)
        Me.cmdAddplacement.Name = "cmdAddplacement"
        Me.cmdAddplacement.Size = New System.Drawing.Size(183, 24)
        Me.cmdAddplacement.TabIndex = 19
        Me.cmdAddplacement.Text = "Add a New Placement"
        Me.cmdAddplacement.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(499, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(136, 16)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "Total Placement Cost"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(354, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(129, 16)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Required data fields"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 20)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "Placements"
        '
        'lblCourses
        '
        Me.lblCourses.AutoSize = True
        Me.lblCourses.Location = New System.Drawing.Point(151, 9)
        Me.lblCourses.Name = "lblCourses"
        Me.lblCourses.Size = New System.Drawing.Size(114, 16)
        Me.lblCourses.TabIndex = 15
        Me.lblCourses.Text = "Student's courses"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(812, 588)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Courses"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel4.Controls.Add(Me.chkPaid)
        Me.Panel4.Controls.Add(Me.grdCCosts)
        Me.Panel4.Controls.Add(Me.tabCourses)
        Me.Panel4.Controls.Add(Me.Label124)
        Me.Panel4.Controls.Add(Me.lblProvider2)
        Me.Panel4.Controls.Add(Me.lblProvider1)
        Me.Panel4.Controls.Add(Me.lblCoursetitle)
        Me.Panel4.Controls.Add(Me.txtCEnddate)
        Me.Panel4.Controls.Add(Me.txtCDuration)
        Me.Panel4.Controls.Add(Me.txtCTimesnote)
        Me.Panel4.Controls.Add(Me.txtCCoursecost)
        Me.Panel4.Controls.Add(Me.txtCStartdate)
        Me.Panel4.Controls.Add(Me.Label78)
        Me.Panel4.Controls.Add(Me.cmbCourses)
        Me.Panel4.Controls.Add(Me.Button10)
        Me.Panel4.Controls.Add(Me.Button7)
        Me.Panel4.Controls.Add(Me.Button5)
        Me.Panel4.Controls.Add(Me.lblCNonefound)
        Me.Panel4.Controls.Add(Me.Label80)
        Me.Panel4.Controls.Add(Me.lblCPath1)
        Me.Panel4.Controls.Add(Me.lblCPath2)
        Me.Panel4.Controls.Add(Me.lblCPath3)
        Me.Panel4.Controls.Add(Me.lblCPath4)
        Me.Panel4.Controls.Add(Me.lblCPath5)
        Me.Panel4.Controls.Add(Me.lblCPath6)
        Me.Panel4.Controls.Add(Me.Label77)
        Me.Panel4.Controls.Add(Me.Label73)
        Me.Panel4.Controls.Add(Me.Label72)
        Me.Panel4.Controls.Add(Me.Label71)
        Me.Panel4.Controls.Add(Me.Label70)
        Me.Panel4.Controls.Add(Me.Label69)
        Me.Panel4.Controls.Add(Me.Label68)
        Me.Panel4.Controls.Add(Me.Label67)
        Me.Panel4.Controls.Add(Me.Label66)
        Me.Panel4.Controls.Add(Me.Label65)
        Me.Panel4.Controls.Add(Me.cmbAttachment)
        Me.Panel4.Controls.Add(Me.grdCourses)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(812, 588)
        Me.Panel4.TabIndex = 1
        '
        'chkPaid
        '
        Me.chkPaid.AutoSize = True
        Me.chkPaid.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPaid.Location = New System.Drawing.Point(820, 131)
        Me.chkPaid.Name = "chkPaid"
        Me.chkPaid.Size = New System.Drawing.Size(55, 20)
        Me.chkPaid.TabIndex = 87
        Me.chkPaid.Text = "Paid"
        Me.chkPaid.UseVisualStyleBackColor = True
        '
        'grdCCosts
        '
        Me.grdCCosts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCCosts.CheckedImage = CType(resources.GetObject("grdCCosts.CheckedImage"), System.Drawing.Bitmap)
        Me.grdCCosts.DisplayFocusRect = False
        Me.grdCCosts.ExtendLastCol = True
        Me.grdCCosts.Location = New System.Drawing.Point(364, 189)
        Me.grdCCosts.Name = "grdCCosts"
        Me.grdCCosts.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdCCosts.Size = New System.Drawing.Size(620, 90)
        Me.grdCCosts.TabIndex = 37
        Me.grdCCosts.UncheckedImage = CType(resources.GetObject("grdCCosts.UncheckedImage"), System.Drawing.Bitmap)
        '
        'tabCourses
        '
        Me.tabCourses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabCourses.Controls.Add(Me.TabPage14)
        Me.tabCourses.Controls.Add(Me.TabPage18)
        Me.tabCourses.Location = New System.Drawing.Point(16, 258)
        Me.tabCourses.Name = "tabCourses"
        Me.tabCourses.SelectedIndex = 0
        Me.tabCourses.Size = New System.Drawing.Size(788, 517)
        Me.tabCourses.TabIndex = 86
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel16)
        Me.TabPage14.Location = New System.Drawing.Point(4, 25)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(780, 488)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "Standards"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel16.Controls.Add(Me.Label76)
        Me.Panel16.Controls.Add(Me.Label75)
        Me.Panel16.Controls.Add(Me.Button6)
        Me.Panel16.Controls.Add(Me.grdStudentCourseUnits)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(3, 3)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(774, 482)
        Me.Panel16.TabIndex = 0
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(11, 8)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(144, 18)
        Me.Label76.TabIndex = 29
        Me.Label76.Text = "Course Standards"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(161, 10)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(445, 16)
        Me.Label75.TabIndex = 28
        Me.Label75.Text = "To adjust standards, edit the course itself (via the button at top right above)"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(571, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(192, 24)
        Me.Button6.TabIndex = 72
        Me.Button6.Text = "Reattach all course standards"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'grdStudentCourseUnits
        '
        Me.grdStudentCourseUnits.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStudentCourseUnits.CheckedImage = CType(resources.GetObject("grdStudentCourseUnits.CheckedImage"), System.Drawing.Bitmap)
        Me.grdStudentCourseUnits.DisplayFocusRect = False
        Me.grdStudentCourseUnits.Location = New System.Drawing.Point(14, 30)
        Me.grdStudentCourseUnits.Name = "grdStudentCourseUnits"
        Me.grdStudentCourseUnits.Size = New System.Drawing.Size(749, 482)
        Me.grdStudentCourseUnits.TabIndex = 38
        Me.grdStudentCourseUnits.UncheckedImage = CType(resources.GetObject("grdStudentCourseUnits.UncheckedImage"), System.Drawing.Bitmap)
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.Panel21)
        Me.TabPage18.Location = New System.Drawing.Point(4, 25)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(160, 0)
        Me.TabPage18.TabIndex = 1
        Me.TabPage18.Text = "Other Assessments"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel21.Controls.Add(Me.Label82)
        Me.Panel21.Controls.Add(Me.Label83)
        Me.Panel21.Controls.Add(Me.grdStudentCourseOthers)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(3, 3)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(154, 0)
        Me.Panel21.TabIndex = 1
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(14, 10)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(216, 18)
        Me.Label82.TabIndex = 35
        Me.Label82.Text = "Course Other Assessments"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(236, 10)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(498, 16)
        Me.Label83.TabIndex = 36
        Me.Label83.Text = "To adjust other assessments, edit the course itself (via the button at top right a" & _
            "bove)"
        '
        'grdStudentCourseOthers
        '
        Me.grdStudentCourseOthers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStudentCourseOthers.CheckedImage = CType(resources.GetObject("grdStudentCourseOthers.CheckedImage"), System.Drawing.Bitmap)
        Me.grdStudentCourseOthers.DisplayFocusRect = False
        Me.grdStudentCourseOthers.ExtendLastCol = True
        Me.grdStudentCourseOthers.Location = New System.Drawing.Point(17, 38)
        Me.grdStudentCourseOthers.Name = "grdStudentCourseOthers"
        Me.grdStudentCourseOthers.Size = New System.Drawing.Size(126, 15)
        Me.grdStudentCourseOthers.TabIndex = 39
        Me.grdStudentCourseOthers.UncheckedImage = CType(resources.GetObject("grdStudentCourseOthers.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.BackColor = System.Drawing.Color.White
        Me.Label124.Location = New System.Drawing.Point(774, 165)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(63, 16)
        Me.Label124.TabIndex = 85
        Me.Label124.Text = "Label124"
        '
        'lblProvider2
        '
        Me.lblProvider2.AutoSize = True
        Me.lblProvider2.Location = New System.Drawing.Point(295, 161)
        Me.lblProvider2.Name = "lblProvider2"
        Me.lblProvider2.Size = New System.Drawing.Size(56, 16)
        Me.lblProvider2.TabIndex = 84
        Me.lblProvider2.Text = "Label79"
        Me.lblProvider2.Visible = False
        '
        'lblProvider1
        '
        Me.lblProvider1.AutoSize = True
        Me.lblProvider1.Location = New System.Drawing.Point(215, 182)
        Me.lblProvider1.Name = "lblProvider1"
        Me.lblProvider1.Size = New System.Drawing.Size(56, 16)
        Me.lblProvider1.TabIndex = 83
        Me.lblProvider1.Text = "Label79"
        '
        'lblCoursetitle
        '
        Me.lblCoursetitle.AutoSize = True
        Me.lblCoursetitle.Location = New System.Drawing.Point(144, 133)
        Me.lblCoursetitle.Name = "lblCoursetitle"
        Me.lblCoursetitle.Size = New System.Drawing.Size(0, 16)
        Me.lblCoursetitle.TabIndex = 82
        '
        'txtCEnddate
        '
        Me.txtCEnddate.Location = New System.Drawing.Point(104, 182)
        Me.txtCEnddate.MaxLength = 10
        Me.txtCEnddate.Name = "txtCEnddate"
        Me.txtCEnddate.Size = New System.Drawing.Size(101, 22)
        Me.txtCEnddate.TabIndex = 78
    End Sub

End Class
End Namespace
