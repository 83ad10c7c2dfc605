Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading.Thread
Imports System.Diagnostics.Process
Imports System.Net.NetworkInformation
Imports Microsoft.Win32
Imports FlexCell

Namespace gw
Partial Public Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWConfiguration))
        txtStuds10.TextAlign = HorizontalAlignment.Right
        txtStuds9.Location = New System.Drawing.Point(417, 240)
        txtStuds9.Name = "txtStuds9"
        txtStuds9.Size = New System.Drawing.Size(74, 24)
        txtStuds9.TabIndex = 30
        txtStuds9.Tag = "9"
        txtStuds9.TextAlign = HorizontalAlignment.Right
        txtStuds8.Location = New System.Drawing.Point(417, 218)
        txtStuds8.Name = "txtStuds8"
        txtStuds8.Size = New System.Drawing.Size(74, 24)
        txtStuds8.TabIndex = 31
        txtStuds8.Tag = "8"
        txtStuds8.TextAlign = HorizontalAlignment.Right
        txtStuds7.Location = New System.Drawing.Point(417, 196)
        txtStuds7.Name = "txtStuds7"
        txtStuds7.Size = New System.Drawing.Size(74, 24)
        txtStuds7.TabIndex = 32
        txtStuds7.Tag = "7"
        txtStuds7.TextAlign = HorizontalAlignment.Right
        txtStuds6.Location = New System.Drawing.Point(417, 174)
        txtStuds6.Name = "txtStuds6"
        txtStuds6.Size = New System.Drawing.Size(74, 24)
        txtStuds6.TabIndex = 33
        txtStuds6.Tag = "6"
        txtStuds6.TextAlign = HorizontalAlignment.Right
        txtStuds1.Location = New System.Drawing.Point(417, 64)
        txtStuds1.Name = "txtStuds1"
        txtStuds1.Size = New System.Drawing.Size(74, 24)
        txtStuds1.TabIndex = 27
        txtStuds1.Tag = "1"
        txtStuds1.TextAlign = HorizontalAlignment.Right
        txtStuds5.Location = New System.Drawing.Point(417, 152)
        txtStuds5.Name = "txtStuds5"
        txtStuds5.Size = New System.Drawing.Size(74, 24)
        txtStuds5.TabIndex = 34
        txtStuds5.Tag = "5"
        txtStuds5.TextAlign = HorizontalAlignment.Right
        txtStuds4.Location = New System.Drawing.Point(417, 130)
        txtStuds4.Name = "txtStuds4"
        txtStuds4.Size = New System.Drawing.Size(74, 24)
        txtStuds4.TabIndex = 35
        txtStuds4.Tag = "4"
        txtStuds4.TextAlign = HorizontalAlignment.Right
        txtStuds3.Location = New System.Drawing.Point(417, 108)
        txtStuds3.Name = "txtStuds3"
        txtStuds3.Size = New System.Drawing.Size(74, 24)
        txtStuds3.TabIndex = 36
        txtStuds3.Tag = "3"
        txtStuds3.TextAlign = HorizontalAlignment.Right
        txtStuds2.Location = New System.Drawing.Point(417, 86)
        txtStuds2.Name = "txtStuds2"
        txtStuds2.Size = New System.Drawing.Size(74, 24)
        txtStuds2.TabIndex = 37
        txtStuds2.Tag = "2"
        txtStuds2.TextAlign = HorizontalAlignment.Right
        txtStuds12.Location = New System.Drawing.Point(417, 306)
        txtStuds12.Name = "txtStuds12"
        txtStuds12.Size = New System.Drawing.Size(74, 24)
        txtStuds12.TabIndex = 38
        txtStuds12.Tag = "12"
        txtStuds12.TextAlign = HorizontalAlignment.Right
        txtStuds.Enabled = False
        txtStuds.Location = New System.Drawing.Point(417, 336)
        txtStuds.Name = "txtStuds"
        txtStuds.Size = New System.Drawing.Size(74, 24)
        txtStuds.TabIndex = 39
        txtStuds.TextAlign = HorizontalAlignment.Right
        txtOthers1.Location = New System.Drawing.Point(497, 64)
        txtOthers1.Name = "txtOthers1"
        txtOthers1.Size = New System.Drawing.Size(74, 24)
        txtOthers1.TabIndex = 70
        txtOthers1.Tag = "1"
        txtOthers1.TextAlign = HorizontalAlignment.Right
        txtOthers11.Location = New System.Drawing.Point(497, 284)
        txtOthers11.Name = "txtOthers11"
        txtOthers11.Size = New System.Drawing.Size(74, 24)
        txtOthers11.TabIndex = 71
        txtOthers11.Tag = "11"
        txtOthers11.TextAlign = HorizontalAlignment.Right
        txtOthers.Enabled = False
        txtOthers.Location = New System.Drawing.Point(497, 336)
        txtOthers.Name = "txtOthers"
        txtOthers.Size = New System.Drawing.Size(74, 24)
        txtOthers.TabIndex = 82
        txtOthers.TextAlign = HorizontalAlignment.Right
        txtOthers10.Location = New System.Drawing.Point(497, 262)
        txtOthers10.Name = "txtOthers10"
        txtOthers10.Size = New System.Drawing.Size(74, 24)
        txtOthers10.TabIndex = 72
        txtOthers10.Tag = "10"
        txtOthers10.TextAlign = HorizontalAlignment.Right
        txtOthers12.Location = New System.Drawing.Point(497, 306)
        txtOthers12.Name = "txtOthers12"
        txtOthers12.Size = New System.Drawing.Size(74, 24)
        txtOthers12.TabIndex = 81
        txtOthers12.Tag = "12"
        txtOthers12.TextAlign = HorizontalAlignment.Right
        txtOthers9.Location = New System.Drawing.Point(497, 240)
        txtOthers9.Name = "txtOthers9"
        txtOthers9.Size = New System.Drawing.Size(74, 24)
        txtOthers9.TabIndex = 73
        txtOthers9.Tag = "9"
        txtOthers9.TextAlign = HorizontalAlignment.Right
        txtOthers2.Location = New System.Drawing.Point(497, 86)
        txtOthers2.Name = "txtOthers2"
        txtOthers2.Size = New System.Drawing.Size(74, 24)
        txtOthers2.TabIndex = 80
        txtOthers2.Tag = "2"
        txtOthers2.TextAlign = HorizontalAlignment.Right
        txtOthers8.Location = New System.Drawing.Point(497, 218)
        txtOthers8.Name = "txtOthers8"
        txtOthers8.Size = New System.Drawing.Size(74, 24)
        txtOthers8.TabIndex = 74
        txtOthers8.Tag = "8"
        txtOthers8.TextAlign = HorizontalAlignment.Right
        txtOthers3.Location = New System.Drawing.Point(497, 108)
        txtOthers3.Name = "txtOthers3"
        txtOthers3.Size = New System.Drawing.Size(74, 24)
        txtOthers3.TabIndex = 79
        txtOthers3.Tag = "3"
        txtOthers3.TextAlign = HorizontalAlignment.Right
        txtOthers7.Location = New System.Drawing.Point(497, 196)
        txtOthers7.Name = "txtOthers7"
        txtOthers7.Size = New System.Drawing.Size(74, 24)
        txtOthers7.TabIndex = 75
        txtOthers7.Tag = "7"
        txtOthers7.TextAlign = HorizontalAlignment.Right
        txtOthers4.Location = New System.Drawing.Point(497, 130)
        txtOthers4.Name = "txtOthers4"
        txtOthers4.Size = New System.Drawing.Size(74, 24)
        txtOthers4.TabIndex = 78
        txtOthers4.Tag = "4"
        txtOthers4.TextAlign = HorizontalAlignment.Right
        txtOthers6.Location = New System.Drawing.Point(497, 174)
        txtOthers6.Name = "txtOthers6"
        txtOthers6.Size = New System.Drawing.Size(74, 24)
        txtOthers6.TabIndex = 76
        txtOthers6.Tag = "6"
        txtOthers6.TextAlign = HorizontalAlignment.Right
        txtOthers5.Location = New System.Drawing.Point(497, 152)
        txtOthers5.Name = "txtOthers5"
        txtOthers5.Size = New System.Drawing.Size(74, 24)
        txtOthers5.TabIndex = 77
        txtOthers5.Tag = "5"
        txtOthers5.TextAlign = HorizontalAlignment.Right
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1068, 601)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Users"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblPassword)
        Me.Panel2.Controls.Add(Me.cmdViewPassword)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.lstUsers)
        Me.Panel2.Controls.Add(Me.GroupBox8)
        Me.Panel2.Controls.Add(Me.txtPassword)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.cmdDeluser)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.txtLogin)
        Me.Panel2.Controls.Add(Me.Label58)
        Me.Panel2.Controls.Add(Me.Label59)
        Me.Panel2.Controls.Add(Me.cmdAdduser)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1068, 601)
        Me.Panel2.TabIndex = 1
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(517, 96)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(0, 16)
        Me.lblPassword.TabIndex = 90
        Me.lblPassword.Visible = False
        '
        'cmdViewPassword
        '
        Me.cmdViewPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewPassword.Location = New System.Drawing.Point(548, 132)
        Me.cmdViewPassword.Name = "cmdViewPassword"
        Me.cmdViewPassword.Size = New System.Drawing.Size(19, 19)
        Me.cmdViewPassword.TabIndex = 89
        Me.cmdViewPassword.Text = "?"
        Me.cmdViewPassword.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(271, 171)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(47, 32)
        Me.Label35.TabIndex = 87
        Me.Label35.Text = "User's" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rights"
        '
        'lstUsers
        '
        Me.lstUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUsers.FormattingEnabled = True
        Me.lstUsers.ItemHeight = 16
        Me.lstUsers.Location = New System.Drawing.Point(55, 87)
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(187, 276)
        Me.lstUsers.Sorted = True
        Me.lstUsers.TabIndex = 88
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label126)
        Me.GroupBox8.Controls.Add(Me.chkUtilities)
        Me.GroupBox8.Controls.Add(Me.chkConfig)
        Me.GroupBox8.Controls.Add(Me.chkPrintlists)
        Me.GroupBox8.Controls.Add(Me.chkUsers)
        Me.GroupBox8.Controls.Add(Me.chkViewonly)
        Me.GroupBox8.Controls.Add(Me.chkStudents)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(367, 171)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(175, 209)
        Me.GroupBox8.TabIndex = 83
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " User rights "
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(13, 145)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(20, 16)
        Me.Label126.TabIndex = 91
        Me.Label126.Text = "or"
        '
        'chkUtilities
        '
        Me.chkUtilities.AutoSize = True
        Me.chkUtilities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUtilities.Location = New System.Drawing.Point(16, 118)
        Me.chkUtilities.Name = "chkUtilities"
        Me.chkUtilities.Size = New System.Drawing.Size(118, 20)
        Me.chkUtilities.TabIndex = 11
        Me.chkUtilities.Text = "Access Utilities"
        Me.chkUtilities.UseVisualStyleBackColor = True
        '
        'chkConfig
        '
        Me.chkConfig.AutoSize = True
        Me.chkConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfig.Location = New System.Drawing.Point(16, 96)
        Me.chkConfig.Name = "chkConfig"
        Me.chkConfig.Size = New System.Drawing.Size(153, 20)
        Me.chkConfig.TabIndex = 9
        Me.chkConfig.Text = "Access Configuration"
        Me.chkConfig.UseVisualStyleBackColor = True
        '
        'chkPrintlists
        '
        Me.chkPrintlists.AutoSize = True
        Me.chkPrintlists.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintlists.Location = New System.Drawing.Point(16, 74)
        Me.chkPrintlists.Name = "chkPrintlists"
        Me.chkPrintlists.Size = New System.Drawing.Size(83, 20)
        Me.chkPrintlists.TabIndex = 8
        Me.chkPrintlists.Text = "Print Lists"
        Me.chkPrintlists.UseVisualStyleBackColor = True
        '
        'chkUsers
        '
        Me.chkUsers.AutoSize = True
        Me.chkUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsers.Location = New System.Drawing.Point(16, 52)
        Me.chkUsers.Name = "chkUsers"
        Me.chkUsers.Size = New System.Drawing.Size(89, 20)
        Me.chkUsers.TabIndex = 7
        Me.chkUsers.Text = "Edit Users"
        Me.chkUsers.UseVisualStyleBackColor = True
        '
        'chkViewonly
        '
        Me.chkViewonly.AutoSize = True
        Me.chkViewonly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkViewonly.Location = New System.Drawing.Point(16, 172)
        Me.chkViewonly.Name = "chkViewonly"
        Me.chkViewonly.Size = New System.Drawing.Size(140, 20)
        Me.chkViewonly.TabIndex = 6
        Me.chkViewonly.Text = "View-only Students"
        Me.chkViewonly.UseVisualStyleBackColor = True
        '
        'chkStudents
        '
        Me.chkStudents.AutoSize = True
        Me.chkStudents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStudents.Location = New System.Drawing.Point(16, 30)
        Me.chkStudents.Name = "chkStudents"
        Me.chkStudents.Size = New System.Drawing.Size(105, 20)
        Me.chkStudents.TabIndex = 5
        Me.chkStudents.Text = "Edit Students"
        Me.chkStudents.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(367, 132)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(175, 22)
        Me.txtPassword.TabIndex = 5
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(271, 135)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(68, 16)
        Me.Label42.TabIndex = 84
        Me.Label42.Text = "Password"
        '
        'cmdDeluser
        '
        Me.cmdDeluser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeluser.Location = New System.Drawing.Point(56, 451)
        Me.cmdDeluser.Name = "cmdDeluser"
        Me.cmdDeluser.Size = New System.Drawing.Size(217, 31)
        Me.cmdDeluser.TabIndex = 82
        Me.cmdDeluser.Text = "Delete the selected user"
        Me.cmdDeluser.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(26, 25)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(56, 20)
        Me.Label43.TabIndex = 81
        Me.Label43.Text = "Users"
        '
        'txtLogin
        '
        Me.txtLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.Location = New System.Drawing.Point(367, 96)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(175, 22)
        Me.txtLogin.TabIndex = 4
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(271, 99)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(83, 16)
        Me.Label58.TabIndex = 3
        Me.Label58.Text = "User's Login"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(52, 56)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(903, 16)
        Me.Label59.TabIndex = 2
        Me.Label59.Text = "This utility allows you to add to or delete users from the database and to adjust " & _
            "their passwords and/or their rights to the various functions of the package."
        '
        'cmdAdduser
        '
        Me.cmdAdduser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdduser.Location = New System.Drawing.Point(56, 414)
        Me.cmdAdduser.Name = "cmdAdduser"
        Me.cmdAdduser.Size = New System.Drawing.Size(217, 31)
        Me.cmdAdduser.TabIndex = 1
        Me.cmdAdduser.Text = "Add a new user"
        Me.cmdAdduser.UseVisualStyleBackColor = True
        '
        'grdReport
        '
        Me.grdReport.AutoRedraw = False
        Me.grdReport.CheckedImage = CType(resources.GetObject("grdReport.CheckedImage"), System.Drawing.Bitmap)
        Me.grdReport.Cols = 5
        Me.grdReport.ExtendLastCol = True
        Me.grdReport.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdReport.Location = New System.Drawing.Point(29, 167)
        Me.grdReport.Name = "grdReport"
        Me.grdReport.Rows = 12
        Me.grdReport.ScrollBars = FlexCell.ScrollBarsEnum.None
        Me.grdReport.Size = New System.Drawing.Size(675, 286)
        Me.grdReport.TabIndex = 0
        Me.grdReport.UncheckedImage = CType(resources.GetObject("grdReport.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'cpd1
        '
        Me.cpd1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgAxADA" & _
            "AIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd1.ColumnSpacingStr = "0.5in"
        Me.cpd1.ColumnSpacingUnit.DefaultType = True
        Me.cpd1.ColumnSpacingUnit.UnitValue = "0.5in"
        Me.cpd1.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Twip
        Me.cpd1.DocumentName = ""
        '
        'UcCourses1
        '
        Me.UcCourses1.BackColor = System.Drawing.Color.Moccasin
        Me.UcCourses1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcCourses1.Location = New System.Drawing.Point(0, 0)
        Me.UcCourses1.Name = "UcCourses1"
        Me.UcCourses1.Size = New System.Drawing.Size(854, 549)
        Me.UcCourses1.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.UcEmployers1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(860, 555)
        Me.Panel7.TabIndex = 0
        '
        'UcEmployers1
        '
        Me.UcEmployers1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcEmployers1.Location = New System.Drawing.Point(0, 0)
        Me.UcEmployers1.Name = "UcEmployers1"
        Me.UcEmployers1.Size = New System.Drawing.Size(860, 555)
        Me.UcEmployers1.TabIndex = 0
        '
        'frmGWConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1217, 627)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmGWConfiguration"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.grpEths.ResumeLayout(False)
        Me.grpEths.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.pnlVersion.ResumeLayout(False)
        Me.pnlVersion.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage19.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.TabPage20.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
End Namespace
