Namespace gw
Partial Class frmGWStudents
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5() 'NOTE this is part 5 of a component
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWStudents))
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(351, 59)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(45, 16)
        Me.Label105.TabIndex = 27
        Me.Label105.Text = "Name"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(12, 33)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(95, 16)
        Me.Label92.TabIndex = 26
        Me.Label92.Text = "Caregiver One"
        '
        'cmbCG1Relat
        '
        Me.cmbCG1Relat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbCG1Relat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCG1Relat.FormattingEnabled = True
        Me.cmbCG1Relat.Location = New System.Drawing.Point(110, 73)
        Me.cmbCG1Relat.Name = "cmbCG1Relat"
        Me.cmbCG1Relat.Size = New System.Drawing.Size(210, 24)
        Me.cmbCG1Relat.TabIndex = 25
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(20, 84)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(83, 16)
        Me.Label103.TabIndex = 24
        Me.Label103.Text = "Relationship"
        '
        'txtSalutation
        '
        Me.txtSalutation.Location = New System.Drawing.Point(110, 175)
        Me.txtSalutation.Name = "txtSalutation"
        Me.txtSalutation.Size = New System.Drawing.Size(208, 22)
        Me.txtSalutation.TabIndex = 22
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(218, 309)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(67, 16)
        Me.Label126.TabIndex = 20
        Me.Label126.Text = "Salutation"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(20, 189)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(67, 16)
        Me.Label101.TabIndex = 20
        Me.Label101.Text = "Salutation"
        '
        'txtCG1Email
        '
        Me.txtCG1Email.Location = New System.Drawing.Point(110, 150)
        Me.txtCG1Email.Name = "txtCG1Email"
        Me.txtCG1Email.Size = New System.Drawing.Size(208, 22)
        Me.txtCG1Email.TabIndex = 18
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(218, 284)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(42, 16)
        Me.Label125.TabIndex = 16
        Me.Label125.Text = "Email"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(20, 164)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(42, 16)
        Me.Label99.TabIndex = 16
        Me.Label99.Text = "Email"
        '
        'txtCG1Cell
        '
        Me.txtCG1Cell.Location = New System.Drawing.Point(110, 125)
        Me.txtCG1Cell.Name = "txtCG1Cell"
        Me.txtCG1Cell.Size = New System.Drawing.Size(208, 22)
        Me.txtCG1Cell.TabIndex = 14
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(20, 136)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(72, 16)
        Me.Label97.TabIndex = 12
        Me.Label97.Text = "Cell phone"
        '
        'txtCG1Phone
        '
        Me.txtCG1Phone.Location = New System.Drawing.Point(110, 100)
        Me.txtCG1Phone.Name = "txtCG1Phone"
        Me.txtCG1Phone.Size = New System.Drawing.Size(208, 22)
        Me.txtCG1Phone.TabIndex = 10
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(20, 111)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(47, 16)
        Me.Label95.TabIndex = 8
        Me.Label95.Text = "Phone"
        '
        'txtCG1Name
        '
        Me.txtCG1Name.Location = New System.Drawing.Point(110, 48)
        Me.txtCG1Name.Name = "txtCG1Name"
        Me.txtCG1Name.Size = New System.Drawing.Size(208, 22)
        Me.txtCG1Name.TabIndex = 6
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(20, 59)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(45, 16)
        Me.Label93.TabIndex = 4
        Me.Label93.Text = "Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtCellPhone2)
        Me.GroupBox2.Controls.Add(Me.txtHomePhone2)
        Me.GroupBox2.Controls.Add(Me.Label91)
        Me.GroupBox2.Controls.Add(Me.Label90)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(768, 54)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "  Student Details  "
        '
        'txtCellPhone2
        '
        Me.txtCellPhone2.Location = New System.Drawing.Point(441, 22)
        Me.txtCellPhone2.Name = "txtCellPhone2"
        Me.txtCellPhone2.Size = New System.Drawing.Size(208, 22)
        Me.txtCellPhone2.TabIndex = 3
        '
        'txtHomePhone2
        '
        Me.txtHomePhone2.Location = New System.Drawing.Point(110, 22)
        Me.txtHomePhone2.Name = "txtHomePhone2"
        Me.txtHomePhone2.Size = New System.Drawing.Size(208, 22)
        Me.txtHomePhone2.TabIndex = 2
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(348, 25)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(73, 16)
        Me.Label91.TabIndex = 1
        Me.Label91.Text = "Cell Phone"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(17, 25)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(87, 16)
        Me.Label90.TabIndex = 0
        Me.Label90.Text = "Home Phone"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Panel10)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(812, 588)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Missing Standards"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel10.Controls.Add(Me.grdMissing)
        Me.Panel10.Controls.Add(Me.lstRetrieved)
        Me.Panel10.Controls.Add(Me.cmdKeep)
        Me.Panel10.Controls.Add(Me.cmdImport)
        Me.Panel10.Controls.Add(Me.Label116)
        Me.Panel10.Controls.Add(Me.Label115)
        Me.Panel10.Controls.Add(Me.Label114)
        Me.Panel10.Controls.Add(Me.Label98)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(812, 588)
        Me.Panel10.TabIndex = 1
        '
        'grdMissing
        '
        Me.grdMissing.CheckedImage = CType(resources.GetObject("grdMissing.CheckedImage"), System.Drawing.Bitmap)
        Me.grdMissing.Cols = 7
        Me.grdMissing.Location = New System.Drawing.Point(46, 173)
        Me.grdMissing.Name = "grdMissing"
        Me.grdMissing.Size = New System.Drawing.Size(292, 321)
        Me.grdMissing.TabIndex = 25
        Me.grdMissing.UncheckedImage = CType(resources.GetObject("grdMissing.UncheckedImage"), System.Drawing.Bitmap)
        '
        'lstRetrieved
        '
        Me.lstRetrieved.FormattingEnabled = True
        Me.lstRetrieved.ItemHeight = 16
        Me.lstRetrieved.Location = New System.Drawing.Point(382, 250)
        Me.lstRetrieved.Name = "lstRetrieved"
        Me.lstRetrieved.Size = New System.Drawing.Size(276, 244)
        Me.lstRetrieved.TabIndex = 24
        '
        'cmdKeep
        '
        Me.cmdKeep.Location = New System.Drawing.Point(103, 504)
        Me.cmdKeep.Name = "cmdKeep"
        Me.cmdKeep.Size = New System.Drawing.Size(189, 28)
        Me.cmdKeep.TabIndex = 23
        Me.cmdKeep.Text = "Save these standards"
        Me.cmdKeep.UseVisualStyleBackColor = True
        '
        'cmdImport
        '
        Me.cmdImport.Location = New System.Drawing.Point(382, 173)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(276, 37)
        Me.cmdImport.TabIndex = 22
        Me.cmdImport.Text = "Import from an earlier selbetor.csv"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(379, 227)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(122, 16)
        Me.Label116.TabIndex = 21
        Me.Label116.Text = "Records Retrieved"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(43, 130)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(690, 32)
        Me.Label115.TabIndex = 20
        Me.Label115.Text = resources.GetString("Label115.Text")
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(43, 56)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(687, 64)
        Me.Label114.TabIndex = 19
        Me.Label114.Text = resources.GetString("Label114.Text")
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(16, 14)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(157, 20)
        Me.Label98.TabIndex = 18
        Me.Label98.Text = "Missing Standards"
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Panel11)
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(812, 588)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Print Preview"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel11.Controls.Add(Me.SplitContainer2)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(812, 588)
        Me.Panel11.TabIndex = 1
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.cpp1)
        Me.SplitContainer2.Size = New System.Drawing.Size(812, 588)
        Me.SplitContainer2.SplitterDistance = 558
        Me.SplitContainer2.TabIndex = 1
        '
        'cpp1
        '
        Me.cpp1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cpp1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgAxADA" & _
            "AIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpp1.Document = Me.cpd1
        Me.cpp1.Location = New System.Drawing.Point(0, 0)
        Me.cpp1.Name = "cpp1"
        '
        'cpp1.NavigationBar
        '
        Me.cpp1.NavigationBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.NavigationBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cpp1.NavigationBar.OutlineView
        '
        Me.cpp1.NavigationBar.OutlineView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.NavigationBar.OutlineView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp1.NavigationBar.OutlineView.Indent = 19
        Me.cpp1.NavigationBar.OutlineView.ItemHeight = 18
        Me.cpp1.NavigationBar.OutlineView.TabIndex = 0
        Me.cpp1.NavigationBar.OutlineView.Visible = False
        Me.cpp1.NavigationBar.Padding = New System.Drawing.Point(6, 3)
        Me.cpp1.NavigationBar.TabIndex = 2
        '
        'cpp1.NavigationBar.ThumbnailsView
        '
        Me.cpp1.NavigationBar.ThumbnailsView.AutoArrange = True
        Me.cpp1.NavigationBar.ThumbnailsView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.NavigationBar.ThumbnailsView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp1.NavigationBar.ThumbnailsView.TabIndex = 0
        Me.cpp1.NavigationBar.ThumbnailsView.Visible = False
        Me.cpp1.NavigationBar.Visible = False
        Me.cpp1.NavigationBar.Width = 160
        Me.cpp1.Size = New System.Drawing.Size(812, 558)
        '
        'cpp1.Splitter
        '
        Me.cpp1.Splitter.BackColor = System.Drawing.Color.LemonChiffon
        Me.cpp1.Splitter.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.cpp1.Splitter.Width = 3
        '
        'cpp1.StatusBar
        '
        Me.cpp1.StatusBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp1.StatusBar.TabIndex = 4
        Me.cpp1.TabIndex = 0
        '
        'cpp1.ToolBar
        '
        Me.cpp1.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.c1pBtnPageSetup1, Me.c1pBtnStop1, Me.c1pBtnSeparator1, Me.c1pBtnMouseZoom1, Me.c1pBtnFilePrint1, Me.c1pBtnMouseZoomOut1, Me.c1pBtnSeparator3, Me.c1pBtnGoFirst1, Me.c1pBtnGoPrev1, Me.c1pBtnGoNext1, Me.c1pBtnGoLast1, Me.c1pBtnSeparator4, Me.c1pBtnZoomOut1, Me.c1pBtnZoomIn1, Me.c1pBtnSeparator6, Me.ToolBarButton1, Me.ToolBarButton2})
        Me.cpp1.ToolBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp1.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cpd1
        '
        Me.cpd1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgAxADA" & _
            "AIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd1.ColumnSpacingStr = "0.5in"
        Me.cpd1.ColumnSpacingUnit.DefaultType = True
        Me.cpd1.ColumnSpacingUnit.UnitValue = "0.5in"
        Me.cpd1.DefaultUnit = CType(3, C1.C1PrintDocument.UnitTypeEnum)
        Me.cpd1.DocumentName = ""
        '
        'c1pBtnPageSetup1
        '
        Me.c1pBtnPageSetup1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ShowPageSetup
        Me.c1pBtnPageSetup1.ImageIndex = 3
        Me.c1pBtnPageSetup1.Name = "c1pBtnPageSetup1"
        Me.c1pBtnPageSetup1.ToolTipText = "Page Setup"
        '
        'c1pBtnStop1
        '
        Me.c1pBtnStop1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Cancel
        Me.c1pBtnStop1.ImageIndex = 5
        Me.c1pBtnStop1.Name = "c1pBtnStop1"
        Me.c1pBtnStop1.ToolTipText = "Stop"
        Me.c1pBtnStop1.Visible = False
        '
        'c1pBtnSeparator1
        '
        Me.c1pBtnSeparator1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator1.Name = "c1pBtnSeparator1"
        Me.c1pBtnSeparator1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'c1pBtnMouseZoom1
        '
        Me.c1pBtnMouseZoom1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseZoom
        Me.c1pBtnMouseZoom1.ImageIndex = 8
        Me.c1pBtnMouseZoom1.Name = "c1pBtnMouseZoom1"
        Me.c1pBtnMouseZoom1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnMouseZoom1.ToolTipText = "Zoom In Tool"
        '
        'c1pBtnFilePrint1
        '
        Me.c1pBtnFilePrint1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Print
        Me.c1pBtnFilePrint1.ImageIndex = 2
        Me.c1pBtnFilePrint1.Name = "c1pBtnFilePrint1"
        Me.c1pBtnFilePrint1.ToolTipText = "Print"
        '
        'c1pBtnMouseZoomOut1
        '
        Me.c1pBtnMouseZoomOut1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseZoomOut
        Me.c1pBtnMouseZoomOut1.ImageIndex = 25
        Me.c1pBtnMouseZoomOut1.Name = "c1pBtnMouseZoomOut1"
        Me.c1pBtnMouseZoomOut1.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnMouseZoomOut1.ToolTipText = "Zoom Out Tool"
        Me.c1pBtnMouseZoomOut1.Visible = False
        '
        'c1pBtnSeparator3
        '
        Me.c1pBtnSeparator3.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator3.Name = "c1pBtnSeparator3"
        Me.c1pBtnSeparator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'c1pBtnGoFirst1
        '
        Me.c1pBtnGoFirst1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoToFirstPage
        Me.c1pBtnGoFirst1.Enabled = False
        Me.c1pBtnGoFirst1.ImageIndex = 11
        Me.c1pBtnGoFirst1.Name = "c1pBtnGoFirst1"
        Me.c1pBtnGoFirst1.ToolTipText = "First Page"
        '
        'c1pBtnGoPrev1
        '
        Me.c1pBtnGoPrev1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoToPreviousPage
        Me.c1pBtnGoPrev1.Enabled = False
        Me.c1pBtnGoPrev1.ImageIndex = 12
        Me.c1pBtnGoPrev1.Name = "c1pBtnGoPrev1"
        Me.c1pBtnGoPrev1.ToolTipText = "Previous Page"
        '
        'c1pBtnGoNext1
        '
        Me.c1pBtnGoNext1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoToNextPage
        Me.c1pBtnGoNext1.ImageIndex = 13
        Me.c1pBtnGoNext1.Name = "c1pBtnGoNext1"
        Me.c1pBtnGoNext1.ToolTipText = "Next Page"
        '
        'c1pBtnGoLast1
        '
        Me.c1pBtnGoLast1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoToLastPage
        Me.c1pBtnGoLast1.ImageIndex = 14
        Me.c1pBtnGoLast1.Name = "c1pBtnGoLast1"
        Me.c1pBtnGoLast1.ToolTipText = "Last Page"
        '
        'c1pBtnSeparator4
        '
        Me.c1pBtnSeparator4.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator4.Name = "c1pBtnSeparator4"
        Me.c1pBtnSeparator4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'c1pBtnZoomOut1
        '
        Me.c1pBtnZoomOut1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomOut
        Me.c1pBtnZoomOut1.ImageIndex = 17
        Me.c1pBtnZoomOut1.Name = "c1pBtnZoomOut1"
        Me.c1pBtnZoomOut1.ToolTipText = "Zoom Out"
        Me.c1pBtnZoomOut1.Visible = False
        '
        'c1pBtnZoomIn1
        '
        Me.c1pBtnZoomIn1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.ZoomIn
        Me.c1pBtnZoomIn1.ImageIndex = 18
        Me.c1pBtnZoomIn1.Name = "c1pBtnZoomIn1"
        Me.c1pBtnZoomIn1.ToolTipText = "Zoom In"
        Me.c1pBtnZoomIn1.Visible = False
        '
        'c1pBtnSeparator6
        '
        Me.c1pBtnSeparator6.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.None
        Me.c1pBtnSeparator6.Name = "c1pBtnSeparator6"
        Me.c1pBtnSeparator6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.c1pBtnSeparator6.Visible = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        '
        'ofd1
        '
        Me.ofd1.FileName = "OpenFileDialog1"
        '
        'frmGWStudents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1204, 617)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmGWStudents"
        Me.ShowIcon = False
        Me.Text = "Students"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlSelect.ResumeLayout(False)
        Me.pnlSelect.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.vsiStudent.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.picGoBack2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        CType(Me.picGoBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEmployers.ResumeLayout(False)
        Me.vsiPlacement.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.tabCourses.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PrintPreview1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.cpp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
