Namespace gw
Partial Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWConfiguration))
        GroupBox9.Name = "GroupBox9"
        GroupBox9.Size = New System.Drawing.Size(478, 72)
        GroupBox9.TabIndex = 8
        GroupBox9.TabStop = False
        GroupBox9.Text = " Cost Details  "
        chkHide1.AutoSize = True
        chkHide1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkHide1.Location = New System.Drawing.Point(28, 46)
        chkHide1.Name = "chkHide1"
        chkHide1.Size = New System.Drawing.Size(435, 20)
        chkHide1.TabIndex = 1
        chkHide1.Text = "Hide the Unit Standard columns relating to Due Dates, Completed etc"
        chkHide1.UseVisualStyleBackColor = True
        chkHide0.AutoSize = True
        chkHide0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkHide0.Location = New System.Drawing.Point(28, 21)
        chkHide0.Name = "chkHide0"
        chkHide0.Size = New System.Drawing.Size(364, 20)
        chkHide0.TabIndex = 0
        chkHide0.Text = "Hide the Cost columns relating to Order Number, Paid etc"
        chkHide0.UseVisualStyleBackColor = True
        GroupBox5.BackColor = System.Drawing.Color.White
        GroupBox5.Controls.Add(Me.txtPrognum)
        GroupBox5.Controls.Add(Me.Label7)
        GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox5.Location = New System.Drawing.Point(44, 182)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(478, 72)
        GroupBox5.TabIndex = 7
        GroupBox5.TabStop = False
        GroupBox5.Text = " Gateway Programme  Number "
        txtPrognum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPrognum.Location = New System.Drawing.Point(253, 19)
        txtPrognum.Name = "txtPrognum"
        txtPrognum.Size = New System.Drawing.Size(85, 22)
        txtPrognum.TabIndex = 3
        Label7.AutoSize = True
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.Location = New System.Drawing.Point(25, 25)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(190, 32)
        Label7.TabIndex = 2
        Label7.Text = "What is your school's Gateway" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Programme number?"
        Label6.AutoSize = True
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.Location = New System.Drawing.Point(22, 12)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(140, 20)
        Label6.TabIndex = 6
        Label6.Text = "Default Settings"
        GroupBox4.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlVersion)
        GroupBox4.Controls.Add(Me.cmdVersioncheck)
        GroupBox4.Controls.Add(Me.cmbAutocheck)
        GroupBox4.Controls.Add(Me.Label55)
        GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox4.Location = New System.Drawing.Point(44, 416)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(478, 134)
        GroupBox4.TabIndex = 5
        GroupBox4.TabStop = False
        GroupBox4.Text = " Checking automatically for a new version "
        pnlVersion.BackColor = System.Drawing.Color.Khaki
        pnlVersion.Controls.Add(Me.Label57)
        pnlVersion.Controls.Add(Me.pb1)
        pnlVersion.Controls.Add(Me.cmdSkip)
        pnlVersion.Controls.Add(Me.cmdDownload)
        pnlVersion.Controls.Add(Me.lblNewStandards)
        pnlVersion.Controls.Add(Me.lblNewStar)
        pnlVersion.Controls.Add(Me.Label56)
        pnlVersion.Location = New System.Drawing.Point(173, 87)
        pnlVersion.Name = "pnlVersion"
        pnlVersion.Size = New System.Drawing.Size(336, 196)
        pnlVersion.TabIndex = 14
        pnlVersion.Visible = False
        Label57.AutoSize = True
        Label57.Location = New System.Drawing.Point(32, 147)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(0, 16)
        Label57.TabIndex = 8
        pb1.Location = New System.Drawing.Point(35, 163)
        pb1.Name = "pb1"
        pb1.Size = New System.Drawing.Size(272, 19)
        pb1.TabIndex = 7
        cmdSkip.BackColor = System.Drawing.Color.White
        cmdSkip.Location = New System.Drawing.Point(174, 96)
        cmdSkip.Name = "cmdSkip"
        cmdSkip.Size = New System.Drawing.Size(133, 30)
        cmdSkip.TabIndex = 4
        cmdSkip.Text = "Not now"
        cmdSkip.UseVisualStyleBackColor = False
        cmdDownload.BackColor = System.Drawing.Color.White
        cmdDownload.Location = New System.Drawing.Point(35, 96)
        cmdDownload.Name = "cmdDownload"
        cmdDownload.Size = New System.Drawing.Size(133, 30)
        cmdDownload.TabIndex = 3
        cmdDownload.Text = "Download"
        cmdDownload.UseVisualStyleBackColor = False
        lblNewStandards.AutoSize = True
        lblNewStandards.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblNewStandards.Location = New System.Drawing.Point(15, 71)
        lblNewStandards.Name = "lblNewStandards"
        lblNewStandards.Size = New System.Drawing.Size(307, 16)
        lblNewStandards.TabIndex = 2
        lblNewStandards.Text = "Standards file dd/mm/yyyy is available for download"
        lblNewStar.AutoSize = True
        lblNewStar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblNewStar.Location = New System.Drawing.Point(43, 45)
        lblNewStar.Name = "lblNewStar"
        lblNewStar.Size = New System.Drawing.Size(278, 16)
        lblNewStar.TabIndex = 1
        lblNewStar.Text = "Gateway version x.x.x is available for download"
        Label56.AutoSize = True
        Label56.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label56.Location = New System.Drawing.Point(77, 18)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(183, 16)
        Label56.TabIndex = 0
        Label56.Text = "Checking for a new version"
        cmdVersioncheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdVersioncheck.Location = New System.Drawing.Point(318, 87)
        cmdVersioncheck.Name = "cmdVersioncheck"
        cmdVersioncheck.Size = New System.Drawing.Size(127, 30)
        cmdVersioncheck.TabIndex = 4
        cmdVersioncheck.Text = "Check now"
        cmdVersioncheck.UseVisualStyleBackColor = True
        cmbAutocheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmbAutocheck.FormattingEnabled = True
        cmbAutocheck.Location = New System.Drawing.Point(28, 91)
        cmbAutocheck.Name = "cmbAutocheck"
        cmbAutocheck.Size = New System.Drawing.Size(267, 24)
        cmbAutocheck.TabIndex = 3
        Label55.AutoSize = True
        Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label55.Location = New System.Drawing.Point(25, 25)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(372, 48)
        Label55.TabIndex = 2
        Label55.Text = "The program can check the Selbetor Software website to see" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if there is a new version of the program o" & _
            "r of the standards " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "file available."
        GroupBox2.BackColor = System.Drawing.Color.White
        GroupBox2.Controls.Add(Me.txtSchoolNo)
        GroupBox2.Controls.Add(Me.Label4)
        GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        GroupBox2.Location = New System.Drawing.Point(44, 40)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(478, 55)
        GroupBox2.TabIndex = 4
        GroupBox2.TabStop = False
        GroupBox2.Text = " MOE Number "
        txtSchoolNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSchoolNo.Location = New System.Drawing.Point(253, 21)
        txtSchoolNo.Name = "txtSchoolNo"
        txtSchoolNo.Size = New System.Drawing.Size(85, 22)
        txtSchoolNo.TabIndex = 3
        Label4.AutoSize = True
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.Location = New System.Drawing.Point(25, 25)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(222, 16)
        Label4.TabIndex = 2
        Label4.Text = "What is your school's MOE number?"
        GroupBox3.BackColor = System.Drawing.Color.White
        GroupBox3.Controls.Add(Me.optVerlatest)
        GroupBox3.Controls.Add(Me.optVerall)
        GroupBox3.Controls.Add(Me.Label5)
        GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.Location = New System.Drawing.Point(44, 102)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(478, 73)
        GroupBox3.TabIndex = 3
        GroupBox3.TabStop = False
        GroupBox3.Text = "Selection of Unit Standards "
        optVerlatest.AutoSize = True
        optVerlatest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optVerlatest.Location = New System.Drawing.Point(252, 43)
        optVerlatest.Name = "optVerlatest"
        optVerlatest.Size = New System.Drawing.Size(193, 20)
        optVerlatest.TabIndex = 2
        optVerlatest.TabStop = True
        optVerlatest.Text = "Show only LATESTversions"
        optVerlatest.UseVisualStyleBackColor = True
        optVerall.AutoSize = True
        optVerall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        optVerall.Location = New System.Drawing.Point(252, 17)
        optVerall.Name = "optVerall"
        optVerall.Size = New System.Drawing.Size(139, 20)
        optVerall.TabIndex = 1
        optVerall.TabStop = True
        optVerall.Text = "Show ALL versions"
        optVerall.UseVisualStyleBackColor = True
        Label5.AutoSize = True
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.Location = New System.Drawing.Point(22, 28)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(189, 32)
        Label5.TabIndex = 0
        Label5.Text = "When selecting unit standards " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to attach to courses"
        TabPage16.Controls.Add(Me.Panel16)
        TabPage16.Location = New System.Drawing.Point(4, 22)
        TabPage16.Name = "TabPage16"
        TabPage16.Size = New System.Drawing.Size(1068, 601)
        TabPage16.TabIndex = 7
        TabPage16.Text = "Email Settings"
        TabPage16.UseVisualStyleBackColor = True
        Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Panel16.Controls.Add(Me.Panel17)
        Panel16.Controls.Add(Me.Label124)
        Panel16.Controls.Add(Me.txtMessage)
        Panel16.Controls.Add(Me.txtSchoolemail)
        Panel16.Controls.Add(Me.Label123)
        Panel16.Controls.Add(Me.Label122)
        Panel16.Controls.Add(Me.txtSchoolprovider)
        Panel16.Controls.Add(Me.Label121)
        Panel16.Controls.Add(Me.Label120)
        Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Panel16.Location = New System.Drawing.Point(0, 0)
        Panel16.Name = "Panel16"
        Panel16.Size = New System.Drawing.Size(1068, 601)
        Panel16.TabIndex = 0
        Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Panel17.Controls.Add(Me.Label125)
        Panel17.Location = New System.Drawing.Point(509, 38)
        Panel17.Name = "Panel17"
        Panel17.Size = New System.Drawing.Size(386, 169)
        Panel17.TabIndex = 16
        Label125.AutoSize = True
        Label125.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label125.Location = New System.Drawing.Point(15, 13)
        Label125.Name = "Label125"
        Label125.Size = New System.Drawing.Size(362, 144)
        Label125.TabIndex = 15
        Label125.Text = resources.GetString("Label125.Text")
        Label124.AutoSize = True
        Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label124.Location = New System.Drawing.Point(38, 301)
        Label124.Name = "Label124"
        Label124.Size = New System.Drawing.Size(358, 32)
        Label124.TabIndex = 14
        Label124.Text = "3.   Enter the default message which you wish to go with any " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      documents emailed to students."
        txtMessage.Location = New System.Drawing.Point(59, 344)
        txtMessage.Multiline = True
        txtMessage.Name = "txtMessage"
        txtMessage.Size = New System.Drawing.Size(335, 157)
        txtMessage.TabIndex = 13
        txtSchoolemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSchoolemail.Location = New System.Drawing.Point(59, 130)
        txtSchoolemail.Name = "txtSchoolemail"
        txtSchoolemail.Size = New System.Drawing.Size(350, 22)
        txtSchoolemail.TabIndex = 12
        Label123.AutoSize = True
        Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label123.Location = New System.Drawing.Point(38, 101)
        Label123.Name = "Label123"
        Label123.Size = New System.Drawing.Size(371, 16)
        Label123.TabIndex = 11
        Label123.Text = "1.  The email address FROM which you are sending the email"
        Label122.AutoSize = True
        Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label122.Location = New System.Drawing.Point(38, 182)
        Label122.Name = "Label122"
        Label122.Size = New System.Drawing.Size(375, 64)
        Label122.TabIndex = 10
        Label122.Text = resources.GetString("Label122.Text")
        txtSchoolprovider.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtSchoolprovider.Location = New System.Drawing.Point(59, 261)
        txtSchoolprovider.Name = "txtSchoolprovider"
        txtSchoolprovider.Size = New System.Drawing.Size(350, 22)
        txtSchoolprovider.TabIndex = 9
        Label121.AutoSize = True
        Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label121.Location = New System.Drawing.Point(38, 51)
        Label121.Name = "Label121"
        Label121.Size = New System.Drawing.Size(417, 32)
        Label121.TabIndex = 8
        Label121.Text = "Before you can send emails from within this program you must specify" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "two pieces of informatio" & _
            "n relating to your school's email system."
        Label120.AutoSize = True
        Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label120.Location = New System.Drawing.Point(22, 12)
        Label120.Name = "Label120"
        Label120.Size = New System.Drawing.Size(125, 20)
        Label120.TabIndex = 7
        Label120.Text = "Email Settings"
        TabPage4.Controls.Add(Me.Panel6)
        TabPage4.Location = New System.Drawing.Point(4, 22)
        TabPage4.Name = "TabPage4"
        TabPage4.Size = New System.Drawing.Size(1068, 601)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Popups"
        TabPage4.UseVisualStyleBackColor = True
        Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Panel6.Controls.Add(Me.PictureBox1)
        Panel6.Controls.Add(Me.TabControl2)
        Panel6.Controls.Add(Me.lstPopups)
        Panel6.Controls.Add(Me.Label17)
        Panel6.Controls.Add(Me.Label11)
        Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Panel6.Location = New System.Drawing.Point(0, 0)
        Panel6.Name = "Panel6"
        Panel6.Size = New System.Drawing.Size(1068, 601)
        Panel6.TabIndex = 1
        PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        PictureBox1.Location = New System.Drawing.Point(191, 12)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(862, 10)
        PictureBox1.TabIndex = 12
        PictureBox1.TabStop = False
        TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TabControl2.Controls.Add(Me.TabPage8)
        TabControl2.Controls.Add(Me.TabPage9)
        TabControl2.Controls.Add(Me.TabPage10)
        TabControl2.Controls.Add(Me.TabPage17)
        TabControl2.Controls.Add(Me.TabPage11)
        TabControl2.Controls.Add(Me.TabPage12)
        TabControl2.Controls.Add(Me.TabPage13)
        TabControl2.Controls.Add(Me.TabPage14)
        TabControl2.Controls.Add(Me.TabPage15)
        TabControl2.Location = New System.Drawing.Point(192, 12)
        TabControl2.Margin = New System.Windows.Forms.Padding(0)
        TabControl2.Name = "TabControl2"
        TabControl2.SelectedIndex = 0
        TabControl2.Size = New System.Drawing.Size(868, 581)
        TabControl2.TabIndex = 10
        TabPage8.Location = New System.Drawing.Point(4, 22)
        TabPage8.Name = "TabPage8"
        TabPage8.Padding = New System.Windows.Forms.Padding(3)
        TabPage8.Size = New System.Drawing.Size(860, 555)
        TabPage8.TabIndex = 0
        TabPage8.Text = "Blank"
        TabPage8.UseVisualStyleBackColor = True
        TabPage9.Controls.Add(Me.Panel14)
        TabPage9.Location = New System.Drawing.Point(4, 22)
        TabPage9.Name = "TabPage9"
        TabPage9.Padding = New System.Windows.Forms.Padding(3)
        TabPage9.Size = New System.Drawing.Size(860, 555)
        TabPage9.TabIndex = 1
        TabPage9.Text = "Courses"
        TabPage9.UseVisualStyleBackColor = True
        Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Panel14.Controls.Add(Me.UcCourses1)
        Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Panel14.Location = New System.Drawing.Point(3, 3)
        Panel14.Name = "Panel14"
        Panel14.Size = New System.Drawing.Size(854, 549)
        Panel14.TabIndex = 1
        TabPage10.Controls.Add(Me.Panel7)
        TabPage10.Location = New System.Drawing.Point(4, 22)
        TabPage10.Name = "TabPage10"
        TabPage10.Size = New System.Drawing.Size(860, 555)
        TabPage10.TabIndex = 2
        TabPage10.Text = "Employers"
        TabPage10.UseVisualStyleBackColor = True
        grdEmployers.AutoRedraw = False
        grdEmployers.Cols = 2
        grdEmployers.ExtendLastCol = True
        grdEmployers.Location = New System.Drawing.Point(22, 83)
        grdEmployers.Name = "grdEmployers"
        grdEmployers.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        grdEmployers.Size = New System.Drawing.Size(194, 323)
        grdEmployers.TabIndex = 42
        TabPage17.Controls.Add(Me.Panel18)
        TabPage17.Location = New System.Drawing.Point(4, 22)
        TabPage17.Name = "TabPage17"
        TabPage17.Size = New System.Drawing.Size(860, 555)
        TabPage17.TabIndex = 8
        TabPage17.Text = "EmpCats"
        TabPage17.UseVisualStyleBackColor = True
        Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Panel18.Controls.Add(Me.txtEmpcat)
        Panel18.Controls.Add(Me.Label127)
        Panel18.Controls.Add(Me.Label128)
        Panel18.Controls.Add(Me.lstEmpcats)
        Panel18.Controls.Add(Me.Label129)
        Panel18.Controls.Add(Me.Label130)
        Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Panel18.Location = New System.Drawing.Point(0, 0)
        Panel18.Name = "Panel18"
        Panel18.Size = New System.Drawing.Size(860, 555)
        Panel18.TabIndex = 0
        txtEmpcat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtEmpcat.Location = New System.Drawing.Point(187, 162)
        txtEmpcat.MaxLength = 30
        txtEmpcat.Name = "txtEmpcat"
        txtEmpcat.Size = New System.Drawing.Size(205, 22)
        txtEmpcat.TabIndex = 55
        Label127.AutoSize = True
        Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label127.Location = New System.Drawing.Point(172, 112)
        Label127.Name = "Label127"
        Label127.Size = New System.Drawing.Size(252, 32)
        Label127.TabIndex = 54
        Label127.Text = "To ADD a NEW category type it in below " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and press the <Enter> key"
        Label128.AutoSize = True
        Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label128.Location = New System.Drawing.Point(172, 81)
        Label128.Name = "Label128"
        Label128.Size = New System.Drawing.Size(258, 16)
        Label128.TabIndex = 53
        Label128.Text = "To DELETE a category click on it in the list"
        lstEmpcats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lstEmpcats.FormattingEnabled = True
        lstEmpcats.ItemHeight = 16
        lstEmpcats.Location = New System.Drawing.Point(22, 75)
        lstEmpcats.Name = "lstEmpcats"
        lstEmpcats.Size = New System.Drawing.Size(124, 276)
        lstEmpcats.Sorted = True
        lstEmpcats.TabIndex = 52
        Label129.AutoSize = True
        Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label129.Location = New System.Drawing.Point(14, 46)
        Label129.Name = "Label129"
        Label129.Size = New System.Drawing.Size(162, 16)
        Label129.TabIndex = 51
        Label129.Text = "Currently listed categories"
        Label130.AutoSize = True
        Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label130.Location = New System.Drawing.Point(13, 10)
        Label130.Name = "Label130"
        Label130.Size = New System.Drawing.Size(175, 20)
        Label130.TabIndex = 50
        Label130.Text = "Employer Categories"
        TabPage11.Controls.Add(Me.Panel10)
        TabPage11.Location = New System.Drawing.Point(4, 22)
        TabPage11.Name = "TabPage11"
        TabPage11.Size = New System.Drawing.Size(860, 555)
        TabPage11.TabIndex = 3
        TabPage11.Text = "Providers"
        TabPage11.UseVisualStyleBackColor = True
        Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Panel10.Controls.Add(Me.txtProvLocation)
        Panel10.Controls.Add(Me.grdProviders)
        Panel10.Controls.Add(Me.txtProvCell)
        Panel10.Controls.Add(Me.txtProvEmail)
        Panel10.Controls.Add(Me.txtProvNumber)
        Panel10.Controls.Add(Me.txtProvPhone)
        Panel10.Controls.Add(Me.txtProvAddPhysical2)
        Panel10.Controls.Add(Me.txtProvAddPhysical3)
        Panel10.Controls.Add(Me.txtProvAddPhysical4)
        Panel10.Controls.Add(Me.txtProvAddPhysical1)
        Panel10.Controls.Add(Me.txtProvAddPostal2)
        Panel10.Controls.Add(Me.txtProvAddPostal3)
        Panel10.Controls.Add(Me.txtProvAddPostal4)
        Panel10.Controls.Add(Me.txtProvAddPostal1)
        Panel10.Controls.Add(Me.txtProvContact)
        Panel10.Controls.Add(Me.txtProvider)
        Panel10.Controls.Add(Me.Label36)
        Panel10.Controls.Add(Me.Label37)
        Panel10.Controls.Add(Me.Label38)
        Panel10.Controls.Add(Me.Label39)
        Panel10.Controls.Add(Me.Label41)
        Panel10.Controls.Add(Me.Label44)
        Panel10.Controls.Add(Me.Label45)
        Panel10.Controls.Add(Me.Label47)
        Panel10.Controls.Add(Me.Label49)
        Panel10.Controls.Add(Me.cmdDeleteProvider)
        Panel10.Controls.Add(Me.cmdAddProvider)
        Panel10.Controls.Add(Me.Label51)
        Panel10.Controls.Add(Me.Label52)
        Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Panel10.Location = New System.Drawing.Point(0, 0)
        Panel10.Name = "Panel10"
        Panel10.Size = New System.Drawing.Size(860, 555)
        Panel10.TabIndex = 1
        txtProvLocation.Location = New System.Drawing.Point(552, 98)
        txtProvLocation.Name = "txtProvLocation"
        txtProvLocation.Size = New System.Drawing.Size(80, 20)
        txtProvLocation.TabIndex = 23
        grdProviders.CheckedImage = CType(resources.GetObject("grdProviders.CheckedImage"), System.Drawing.Bitmap)
        grdProviders.Cols = 3
        grdProviders.ExtendLastCol = True
        grdProviders.Location = New System.Drawing.Point(22, 83)
        grdProviders.Name = "grdProviders"
        grdProviders.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        grdProviders.Size = New System.Drawing.Size(240, 323)
        grdProviders.TabIndex = 42
        grdProviders.UncheckedImage = CType(resources.GetObject("grdProviders.UncheckedImage"), System.Drawing.Bitmap)
        txtProvCell.Location = New System.Drawing.Point(406, 353)
        txtProvCell.MaxLength = 30
        txtProvCell.Name = "txtProvCell"
        txtProvCell.Size = New System.Drawing.Size(226, 20)
        txtProvCell.TabIndex = 34
        txtProvEmail.Location = New System.Drawing.Point(406, 379)
        txtProvEmail.MaxLength = 50
        txtProvEmail.Name = "txtProvEmail"
        txtProvEmail.Size = New System.Drawing.Size(226, 20)
        txtProvEmail.TabIndex = 35
        txtProvNumber.Location = New System.Drawing.Point(552, 72)
        txtProvNumber.Name = "txtProvNumber"
        txtProvNumber.Size = New System.Drawing.Size(80, 20)
        txtProvNumber.TabIndex = 22
        txtProvPhone.Location = New System.Drawing.Point(406, 331)
        txtProvPhone.MaxLength = 30
        txtProvPhone.Name = "txtProvPhone"
        txtProvPhone.Size = New System.Drawing.Size(226, 20)
        txtProvPhone.TabIndex = 33
        txtProvAddPhysical2.Location = New System.Drawing.Point(406, 261)
        txtProvAddPhysical2.MaxLength = 50
        txtProvAddPhysical2.Name = "txtProvAddPhysical2"
        txtProvAddPhysical2.Size = New System.Drawing.Size(226, 20)
        txtProvAddPhysical2.TabIndex = 30
        txtProvAddPhysical3.Location = New System.Drawing.Point(406, 283)
        txtProvAddPhysical3.MaxLength = 50
        txtProvAddPhysical3.Name = "txtProvAddPhysical3"
        txtProvAddPhysical3.Size = New System.Drawing.Size(226, 20)
        txtProvAddPhysical3.TabIndex = 31
        txtProvAddPhysical4.Location = New System.Drawing.Point(406, 305)
        txtProvAddPhysical4.MaxLength = 50
        txtProvAddPhysical4.Name = "txtProvAddPhysical4"
        txtProvAddPhysical4.Size = New System.Drawing.Size(226, 20)
        txtProvAddPhysical4.TabIndex = 32
        txtProvAddPhysical1.Location = New System.Drawing.Point(406, 239)
        txtProvAddPhysical1.MaxLength = 50
        txtProvAddPhysical1.Name = "txtProvAddPhysical1"
        txtProvAddPhysical1.Size = New System.Drawing.Size(226, 20)
        txtProvAddPhysical1.TabIndex = 29
        txtProvAddPostal2.Location = New System.Drawing.Point(406, 169)
        txtProvAddPostal2.MaxLength = 50
        txtProvAddPostal2.Name = "txtProvAddPostal2"
        txtProvAddPostal2.Size = New System.Drawing.Size(226, 20)
        txtProvAddPostal2.TabIndex = 26
        txtProvAddPostal3.Location = New System.Drawing.Point(406, 191)
        txtProvAddPostal3.MaxLength = 50
        txtProvAddPostal3.Name = "txtProvAddPostal3"
        txtProvAddPostal3.Size = New System.Drawing.Size(226, 20)
        txtProvAddPostal3.TabIndex = 27
        txtProvAddPostal4.Location = New System.Drawing.Point(406, 213)
        txtProvAddPostal4.MaxLength = 50
        txtProvAddPostal4.Name = "txtProvAddPostal4"
        txtProvAddPostal4.Size = New System.Drawing.Size(226, 20)
        txtProvAddPostal4.TabIndex = 28
        txtProvAddPostal1.Location = New System.Drawing.Point(406, 147)
        txtProvAddPostal1.MaxLength = 50
        txtProvAddPostal1.Name = "txtProvAddPostal1"
        txtProvAddPostal1.Size = New System.Drawing.Size(226, 20)
        txtProvAddPostal1.TabIndex = 25
        txtProvContact.Location = New System.Drawing.Point(406, 122)
        txtProvContact.MaxLength = 30
        txtProvContact.Name = "txtProvContact"
        txtProvContact.Size = New System.Drawing.Size(226, 20)
        txtProvContact.TabIndex = 24
        txtProvider.Location = New System.Drawing.Point(406, 46)
        txtProvider.MaxLength = 50
        txtProvider.Name = "txtProvider"
        txtProvider.Size = New System.Drawing.Size(226, 20)
        txtProvider.TabIndex = 21
        Label36.AutoSize = True
        Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.Location = New System.Drawing.Point(323, 73)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(167, 16)
        Label36.TabIndex = 22
        Label36.Text = "Provider Number (e.g. 225)"
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.Location = New System.Drawing.Point(323, 95)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(136, 16)
        Label37.TabIndex = 21
        Label37.Text = "Location code (e.g. 5)"
        Label38.AutoSize = True
        Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label38.Location = New System.Drawing.Point(324, 123)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(53, 16)
        Label38.TabIndex = 20
        Label38.Text = "Contact"
        Label39.AutoSize = True
        Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.Location = New System.Drawing.Point(323, 148)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(59, 32)
        Label39.TabIndex = 19
        Label39.Text = "Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Postal)"
        Label41.AutoSize = True
        Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label41.Location = New System.Drawing.Point(323, 240)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(67, 32)
        Label41.TabIndex = 18
        Label41.Text = "Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Physical)"
        Label44.AutoSize = True
        Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label44.Location = New System.Drawing.Point(326, 332)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(47, 16)
        Label44.TabIndex = 17
        Label44.Text = "Phone"
        Label45.AutoSize = True
        Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label45.Location = New System.Drawing.Point(324, 354)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(72, 16)
        Label45.TabIndex = 16
        Label45.Text = "Cell phone"
        Label47.AutoSize = True
        Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label47.Location = New System.Drawing.Point(324, 380)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(42, 16)
        Label47.TabIndex = 15
        Label47.Text = "Email"
        Label49.AutoSize = True
        Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label49.Location = New System.Drawing.Point(323, 47)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(59, 16)
        Label49.TabIndex = 13
        Label49.Text = "Provider"
        cmdDeleteProvider.Location = New System.Drawing.Point(22, 451)
        cmdDeleteProvider.Name = "cmdDeleteProvider"
        cmdDeleteProvider.Size = New System.Drawing.Size(194, 35)
        cmdDeleteProvider.TabIndex = 12
        cmdDeleteProvider.Text = "Delete the displayed provider"
        cmdDeleteProvider.UseVisualStyleBackColor = True
        cmdAddProvider.Location = New System.Drawing.Point(22, 412)
        cmdAddProvider.Name = "cmdAddProvider"
        cmdAddProvider.Size = New System.Drawing.Size(194, 36)
        cmdAddProvider.TabIndex = 11
        cmdAddProvider.Text = "Add a new provider"
        cmdAddProvider.UseVisualStyleBackColor = True
        Label51.AutoSize = True
        Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label51.Location = New System.Drawing.Point(14, 46)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(155, 16)
        Label51.TabIndex = 9
        Label51.Text = "Currently listed providers"
        Label52.AutoSize = True
        Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label52.Location = New System.Drawing.Point(13, 10)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(83, 20)
        Label52.TabIndex = 8
        Label52.Text = "Providers"
        TabPage12.Controls.Add(Me.Panel11)
        TabPage12.Location = New System.Drawing.Point(4, 22)
        TabPage12.Name = "TabPage12"
        TabPage12.Size = New System.Drawing.Size(860, 555)
        TabPage12.TabIndex = 4
        TabPage12.Text = "Assessors"
        TabPage12.UseVisualStyleBackColor = True
        Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Panel11.Controls.Add(Me.grdAssessors)
        Panel11.Controls.Add(Me.txtAssCell)
        Panel11.Controls.Add(Me.txtAssEmail)
        Panel11.Controls.Add(Me.txtAssNumber)
        Panel11.Controls.Add(Me.txtAssPhone)
        Panel11.Controls.Add(Me.txtAssAddPhysical2)
        Panel11.Controls.Add(Me.txtAssAddPhysical3)
        Panel11.Controls.Add(Me.txtAssAddPhysical4)
        Panel11.Controls.Add(Me.txtAssAddPhysical1)
        Panel11.Controls.Add(Me.txtAssAddPostal2)
        Panel11.Controls.Add(Me.txtAssAddPostal3)
        Panel11.Controls.Add(Me.txtAssAddPostal4)
        Panel11.Controls.Add(Me.txtAssAddPostal1)
        Panel11.Controls.Add(Me.txtAssContact)
        Panel11.Controls.Add(Me.txtAssessor)
        Panel11.Controls.Add(Me.Label33)
        Panel11.Controls.Add(Me.Label53)
        Panel11.Controls.Add(Me.Label54)
        Panel11.Controls.Add(Me.Label60)
        Panel11.Controls.Add(Me.Label61)
        Panel11.Controls.Add(Me.Label62)
        Panel11.Controls.Add(Me.Label63)
        Panel11.Controls.Add(Me.Label64)
        Panel11.Controls.Add(Me.cmdDeleteAssessor)
        Panel11.Controls.Add(Me.cmdAddAssessor)
        Panel11.Controls.Add(Me.Label65)
        Panel11.Controls.Add(Me.Label66)
        Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Panel11.Location = New System.Drawing.Point(0, 0)
        Panel11.Name = "Panel11"
        Panel11.Size = New System.Drawing.Size(860, 555)
        Panel11.TabIndex = 2
        grdAssessors.CheckedImage = CType(resources.GetObject("grdAssessors.CheckedImage"), System.Drawing.Bitmap)
        grdAssessors.Cols = 3
        grdAssessors.DefaultFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grdAssessors.ExtendLastCol = True
        grdAssessors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grdAssessors.Location = New System.Drawing.Point(22, 83)
        grdAssessors.Name = "grdAssessors"
        grdAssessors.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        grdAssessors.Size = New System.Drawing.Size(240, 323)
        grdAssessors.TabIndex = 42
        grdAssessors.UncheckedImage = CType(resources.GetObject("grdAssessors.UncheckedImage"), System.Drawing.Bitmap)
        txtAssCell.Location = New System.Drawing.Point(406, 330)
        txtAssCell.MaxLength = 30
        txtAssCell.Name = "txtAssCell"
        txtAssCell.Size = New System.Drawing.Size(226, 20)
        txtAssCell.TabIndex = 43
        txtAssEmail.Location = New System.Drawing.Point(406, 356)
        txtAssEmail.MaxLength = 50
        txtAssEmail.Name = "txtAssEmail"
        txtAssEmail.Size = New System.Drawing.Size(226, 20)
        txtAssEmail.TabIndex = 44
        txtAssNumber.Location = New System.Drawing.Point(552, 72)
        txtAssNumber.MaxLength = 10
        txtAssNumber.Name = "txtAssNumber"
        txtAssNumber.Size = New System.Drawing.Size(80, 20)
        txtAssNumber.TabIndex = 32
        txtAssPhone.Location = New System.Drawing.Point(406, 308)
        txtAssPhone.MaxLength = 30
        txtAssPhone.Name = "txtAssPhone"
        txtAssPhone.Size = New System.Drawing.Size(226, 20)
        txtAssPhone.TabIndex = 42
        txtAssAddPhysical2.Location = New System.Drawing.Point(406, 238)
        txtAssAddPhysical2.MaxLength = 50
        txtAssAddPhysical2.Name = "txtAssAddPhysical2"
        txtAssAddPhysical2.Size = New System.Drawing.Size(226, 20)
        txtAssAddPhysical2.TabIndex = 39
        txtAssAddPhysical3.Location = New System.Drawing.Point(406, 260)
        txtAssAddPhysical3.MaxLength = 50
        txtAssAddPhysical3.Name = "txtAssAddPhysical3"
        txtAssAddPhysical3.Size = New System.Drawing.Size(226, 20)
        txtAssAddPhysical3.TabIndex = 40
        txtAssAddPhysical4.Location = New System.Drawing.Point(406, 282)
        txtAssAddPhysical4.MaxLength = 50
        txtAssAddPhysical4.Name = "txtAssAddPhysical4"
        txtAssAddPhysical4.Size = New System.Drawing.Size(226, 20)
        txtAssAddPhysical4.TabIndex = 41
        txtAssAddPhysical1.Location = New System.Drawing.Point(406, 216)
        txtAssAddPhysical1.MaxLength = 50
        txtAssAddPhysical1.Name = "txtAssAddPhysical1"
        txtAssAddPhysical1.Size = New System.Drawing.Size(226, 20)
        txtAssAddPhysical1.TabIndex = 38
        txtAssAddPostal2.Location = New System.Drawing.Point(406, 146)
        txtAssAddPostal2.MaxLength = 50
        txtAssAddPostal2.Name = "txtAssAddPostal2"
        txtAssAddPostal2.Size = New System.Drawing.Size(226, 20)
        txtAssAddPostal2.TabIndex = 35
        txtAssAddPostal3.Location = New System.Drawing.Point(406, 168)
        txtAssAddPostal3.MaxLength = 50
        txtAssAddPostal3.Name = "txtAssAddPostal3"
        txtAssAddPostal3.Size = New System.Drawing.Size(226, 20)
        txtAssAddPostal3.TabIndex = 36
        txtAssAddPostal4.Location = New System.Drawing.Point(406, 190)
        txtAssAddPostal4.MaxLength = 50
        txtAssAddPostal4.Name = "txtAssAddPostal4"
        txtAssAddPostal4.Size = New System.Drawing.Size(226, 20)
        txtAssAddPostal4.TabIndex = 37
        txtAssAddPostal1.Location = New System.Drawing.Point(406, 124)
        txtAssAddPostal1.MaxLength = 50
        txtAssAddPostal1.Name = "txtAssAddPostal1"
        txtAssAddPostal1.Size = New System.Drawing.Size(226, 20)
        txtAssAddPostal1.TabIndex = 34
        txtAssContact.Location = New System.Drawing.Point(406, 99)
        txtAssContact.MaxLength = 30
        txtAssContact.Name = "txtAssContact"
        txtAssContact.Size = New System.Drawing.Size(226, 20)
        txtAssContact.TabIndex = 33
        txtAssessor.Location = New System.Drawing.Point(406, 46)
        txtAssessor.MaxLength = 20
        txtAssessor.Name = "txtAssessor"
        txtAssessor.Size = New System.Drawing.Size(226, 20)
        txtAssessor.TabIndex = 31
        Label33.AutoSize = True
        Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label33.Location = New System.Drawing.Point(323, 73)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(173, 16)
        Label33.TabIndex = 22
        Label33.Text = "Assessor Number (e.g. 225)"
        Label53.AutoSize = True
        Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label53.Location = New System.Drawing.Point(324, 100)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(53, 16)
        Label53.TabIndex = 20
        Label53.Text = "Contact"
        Label54.AutoSize = True
        Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label54.Location = New System.Drawing.Point(323, 125)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(59, 32)
        Label54.TabIndex = 19
        Label54.Text = "Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Postal)"
        Label60.AutoSize = True
        Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label60.Location = New System.Drawing.Point(323, 217)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(67, 32)
        Label60.TabIndex = 18
    End Sub
End Class
End Namespace
