Namespace gw
Partial Class frmGWPrints
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWPrints))
        Dim C1DocEngine1 As C1.C1PrintDocument.C1DocEngine = New C1.C1PrintDocument.C1DocEngine
        Dim Root1 As C1.C1PrintDocument.DocEngine.Render.Root = New C1.C1PrintDocument.DocEngine.Render.Root
        Dim DrawelRoot1 As C1.C1PrintDocument.DocEngine.Src.DrawelRoot = New C1.C1PrintDocument.DocEngine.Src.DrawelRoot
        Dim DrawelText4 As C1.C1PrintDocument.DocEngine.Src.DrawelText = New C1.C1PrintDocument.DocEngine.Src.DrawelText
        Dim C1DColors1 As C1.C1PrintDocument.DocEngine.Src.C1DColors = New C1.C1PrintDocument.DocEngine.Src.C1DColors
        Dim Widths2 As C1.C1PrintDocument.DocEngine.Src.Widths = New C1.C1PrintDocument.DocEngine.Src.Widths
        Dim Widths3 As C1.C1PrintDocument.DocEngine.Src.Widths = New C1.C1PrintDocument.DocEngine.Src.Widths
        Dim DrawelText5 As C1.C1PrintDocument.DocEngine.Src.DrawelText = New C1.C1PrintDocument.DocEngine.Src.DrawelText
        Dim C1DColors2 As C1.C1PrintDocument.DocEngine.Src.C1DColors = New C1.C1PrintDocument.DocEngine.Src.C1DColors
        Dim Widths4 As C1.C1PrintDocument.DocEngine.Src.Widths = New C1.C1PrintDocument.DocEngine.Src.Widths
        Dim Widths5 As C1.C1PrintDocument.DocEngine.Src.Widths = New C1.C1PrintDocument.DocEngine.Src.Widths
        Dim UIStrings1 As C1.Util.UIStrings = New C1.Util.UIStrings
        Me.Button20.Location = New System.Drawing.Point(475, 11)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(21, 22)
        Me.Button20.TabIndex = 1
        Me.Button20.Text = "<"
        Me.Button20.UseVisualStyleBackColor = True
        Me.TabPage16.Controls.Add(Me.Panel21)
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(632, 474)
        Me.TabPage16.TabIndex = 2
        Me.TabPage16.Text = "TabPage16"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Panel21.Controls.Add(Me.Label25)
        Me.Panel21.Controls.Add(Me.Label57)
        Me.Panel21.Controls.Add(Me.Button21)
        Me.Panel21.Controls.Add(Me.cpp3)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(0, 0)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(632, 474)
        Me.Panel21.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(208, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(358, 13)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Please note that, in the preview, codes will be replaced by the field names."
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(54, 6)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(126, 15)
        Me.Label57.TabIndex = 5
        Me.Label57.Text = "Document Preview"
        '
        'Button21
        '
        Me.Button21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button21.Location = New System.Drawing.Point(467, 3)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(162, 23)
        Me.Button21.TabIndex = 9
        Me.Button21.Text = "Return to document design"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'cpp3
        '
        Me.cpp3.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMg" & _
            "AxADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cpp3.Document = Me.cpd3
        Me.cpp3.Location = New System.Drawing.Point(0, 0)
        Me.cpp3.Name = "cpp3"
        '
        '
        '
        Me.cpp3.NavigationBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp3.NavigationBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        '
        '
        Me.cpp3.NavigationBar.OutlineView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp3.NavigationBar.OutlineView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp3.NavigationBar.OutlineView.Indent = 19
        Me.cpp3.NavigationBar.OutlineView.ItemHeight = 16
        Me.cpp3.NavigationBar.OutlineView.TabIndex = 0
        Me.cpp3.NavigationBar.OutlineView.Visible = False
        Me.cpp3.NavigationBar.Padding = New System.Drawing.Point(6, 3)
        Me.cpp3.NavigationBar.TabIndex = 2
        '
        '
        '
        Me.cpp3.NavigationBar.ThumbnailsView.AutoArrange = True
        Me.cpp3.NavigationBar.ThumbnailsView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp3.NavigationBar.ThumbnailsView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp3.NavigationBar.ThumbnailsView.TabIndex = 0
        Me.cpp3.NavigationBar.ThumbnailsView.Visible = False
        Me.cpp3.NavigationBar.Visible = False
        Me.cpp3.NavigationBar.Width = 160
        Me.cpp3.PreviewPane.ZoomFactor = 1.0!
        Me.cpp3.PreviewPane.ZoomMode = C1.Win.C1PrintPreview.ZoomModeEnum.PageWidth
        Me.cpp3.Size = New System.Drawing.Size(632, 474)
        Me.cpp3.Splitter.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.cpp3.Splitter.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.cpp3.Splitter.Width = 3
        '
        '
        '
        Me.cpp3.StatusBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp3.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpp3.StatusBar.TabIndex = 4
        Me.cpp3.TabIndex = 10
        '
        '
        '
        Me.cpp3.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.c1pBtnMouseZoom2})
        Me.cpp3.ToolBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cpp3.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cpd3
        '
        Me.cpd3.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMg" & _
            "AxADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd3.ColumnSpacingStr = "48pix"
        Me.cpd3.ColumnSpacingUnit.DefaultType = True
        Me.cpd3.ColumnSpacingUnit.UnitValue = "48pix"
        Me.cpd3.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Pixel
        Me.cpd3.DocumentName = ""
        '
        'c1pBtnMouseZoom2
        '
        Me.c1pBtnMouseZoom2.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseZoomIn
        Me.c1pBtnMouseZoom2.ImageIndex = 8
        Me.c1pBtnMouseZoom2.Name = "c1pBtnMouseZoom2"
        Me.c1pBtnMouseZoom2.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.c1pBtnMouseZoom2.ToolTipText = "Zoom In Tool"
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.C1PrintPreview1)
        Me.TabPage18.Controls.Add(Me.picLogo)
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.Size = New System.Drawing.Size(664, 524)
        Me.TabPage18.TabIndex = 1
        Me.TabPage18.Text = "TabPage18"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'C1PrintPreview1
        '
        Me.C1PrintPreview1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMg" & _
            "AxADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.C1PrintPreview1.Dock = System.Windows.Forms.DockStyle.Fill
        C1DocEngine1.DisplayName = ""
        C1DocEngine1.Name = ""
        C1DocEngine1.rnd = Root1
        DrawelRoot1.bc = Nothing
        DrawelRoot1.bo = Nothing
        DrawelRoot1.dct = Nothing
        DrawelRoot1.f = New System.Drawing.Font("Arial", 20.0!)
        DrawelRoot1.hh = Nothing
        DrawelRoot1.i = CType(45, Long)
        DrawelRoot1.ib = Nothing
        DrawelRoot1.iba = Nothing
        DrawelRoot1.mi = Nothing
        DrawelRoot1.n = "root"
        DrawelRoot1.oi = Nothing
        DrawelRoot1.pa = Nothing
        C1DColors1.Bottom = System.Drawing.Color.LightGreen
        C1DColors1.Left = System.Drawing.Color.LightGreen
        C1DColors1.Right = System.Drawing.Color.LightGreen
        C1DColors1.Top = System.Drawing.Color.Gray
        DrawelText4.bc = C1DColors1
        DrawelText4.bl = CType(1, Short)
        DrawelText4.bo = Widths2
        DrawelText4.cb = System.Drawing.Color.GhostWhite
        DrawelText4.cf = System.Drawing.Color.Blue
        DrawelText4.f = New System.Drawing.Font("Arial", 18.0!)
        DrawelText4.hh = Nothing
        DrawelText4.i = CType(47, Long)
        DrawelText4.ib = Nothing
        DrawelText4.iba = Nothing
        DrawelText4.mi = Nothing
        DrawelText4.n = "text"
        DrawelText4.oi = Nothing
        DrawelText4.pa = Widths3
        DrawelText4.s = Nothing
        DrawelText4.sp = Nothing
        DrawelText4.t = "Generated on Wednesday, 27 July 2016."
        DrawelText4.th = C1.C1PrintDocument.DocEngine.Src.Names.HorzTextAlignment.Center
        DrawelText4.ud = Nothing
        DrawelText4.ww = Nothing
        DrawelText4.xx = Nothing
        DrawelText4.yy = Nothing
        DrawelRoot1.pf = DrawelText4
        C1DColors2.Bottom = System.Drawing.Color.Gray
        C1DColors2.Left = System.Drawing.Color.LightGreen
        C1DColors2.Right = System.Drawing.Color.LightGreen
        C1DColors2.Top = System.Drawing.Color.LightGreen
        DrawelText5.bc = C1DColors2
        DrawelText5.bl = CType(1, Short)
        DrawelText5.bo = Widths4
        DrawelText5.cb = System.Drawing.Color.GhostWhite
        DrawelText5.cf = System.Drawing.Color.Blue
        DrawelText5.f = New System.Drawing.Font("Arial", 18.0!)
        DrawelText5.gn = "#p"
        DrawelText5.gt = "#P"
        DrawelText5.hh = Nothing
        DrawelText5.i = CType(46, Long)
        DrawelText5.ib = Nothing
        DrawelText5.iba = Nothing
        DrawelText5.mi = Nothing
        DrawelText5.n = "text"
        DrawelText5.oi = Nothing
        DrawelText5.pa = Widths5
        DrawelText5.s = Nothing
        DrawelText5.sp = Nothing
        DrawelText5.t = "Page #p of #P"
        DrawelText5.th = C1.C1PrintDocument.DocEngine.Src.Names.HorzTextAlignment.Center
        DrawelText5.ud = Nothing
        DrawelText5.ww = Nothing
        DrawelText5.xx = Nothing
        DrawelText5.yy = Nothing
        DrawelRoot1.ph = DrawelText5
        DrawelRoot1.ps = Nothing
        DrawelRoot1.rf = True
        DrawelRoot1.s = "block,ttb"
        DrawelRoot1.sp = Nothing
        DrawelRoot1.ud = CType(resources.GetObject("DrawelRoot1.ud"), Object)
        DrawelRoot1.ww = Nothing
        DrawelRoot1.xx = Nothing
        DrawelRoot1.yy = Nothing
        C1DocEngine1.src = DrawelRoot1
        UIStrings1.Content = New String(-1) {}
        C1DocEngine1.UIStrings = UIStrings1
        Me.C1PrintPreview1.Document = C1DocEngine1
        Me.C1PrintPreview1.Location = New System.Drawing.Point(3, 3)
        Me.C1PrintPreview1.Name = "C1PrintPreview1"
        '
        '
        '
        Me.C1PrintPreview1.NavigationBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        '
        '
        Me.C1PrintPreview1.NavigationBar.OutlineView.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.OutlineView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.NavigationBar.OutlineView.Indent = 19
        Me.C1PrintPreview1.NavigationBar.OutlineView.ItemHeight = 16
        Me.C1PrintPreview1.NavigationBar.OutlineView.TabIndex = 0
        Me.C1PrintPreview1.NavigationBar.OutlineView.Visible = False
        Me.C1PrintPreview1.NavigationBar.Padding = New System.Drawing.Point(6, 3)
        Me.C1PrintPreview1.NavigationBar.TabIndex = 2
        '
        '
        '
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.AutoArrange = True
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.TabIndex = 0
        Me.C1PrintPreview1.NavigationBar.ThumbnailsView.Visible = False
        Me.C1PrintPreview1.NavigationBar.Visible = False
        Me.C1PrintPreview1.NavigationBar.Width = 160
        Me.C1PrintPreview1.Size = New System.Drawing.Size(658, 518)
        Me.C1PrintPreview1.Splitter.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.C1PrintPreview1.Splitter.Visible = False
        Me.C1PrintPreview1.Splitter.Width = 3
        '
        '
        '
        Me.C1PrintPreview1.StatusBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.StatusBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1PrintPreview1.StatusBar.TabIndex = 4
        Me.C1PrintPreview1.StatusBar.Visible = False
        Me.C1PrintPreview1.TabIndex = 1
        '
        '
        '
        Me.C1PrintPreview1.ToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.c1pBtnFilePrint1, Me.c1pBtnMouseZoom1, Me.c1pBtnGoFirst1, Me.c1pBtnGoPrev1, Me.c1pBtnGoNext1, Me.c1pBtnGoLast1})
        Me.C1PrintPreview1.ToolBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.C1PrintPreview1.ToolBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'c1pBtnFilePrint1
        '
        Me.c1pBtnFilePrint1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.Print
        Me.c1pBtnFilePrint1.ImageIndex = 2
        Me.c1pBtnFilePrint1.Name = "c1pBtnFilePrint1"
        Me.c1pBtnFilePrint1.ToolTipText = "Print"
        '
        'c1pBtnMouseZoom1
        '
        Me.c1pBtnMouseZoom1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.MouseZoomIn
        Me.c1pBtnMouseZoom1.ImageIndex = 8
        Me.c1pBtnMouseZoom1.Name = "c1pBtnMouseZoom1"
        Me.c1pBtnMouseZoom1.ToolTipText = "Zoom In Tool"
        '
        'c1pBtnGoFirst1
        '
        Me.c1pBtnGoFirst1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoFirst
        Me.c1pBtnGoFirst1.Enabled = False
        Me.c1pBtnGoFirst1.ImageIndex = 11
        Me.c1pBtnGoFirst1.Name = "c1pBtnGoFirst1"
        Me.c1pBtnGoFirst1.ToolTipText = "First Page"
        '
        'c1pBtnGoPrev1
        '
        Me.c1pBtnGoPrev1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoPrevious
        Me.c1pBtnGoPrev1.Enabled = False
        Me.c1pBtnGoPrev1.ImageIndex = 12
        Me.c1pBtnGoPrev1.Name = "c1pBtnGoPrev1"
        Me.c1pBtnGoPrev1.ToolTipText = "Previous Page"
        '
        'c1pBtnGoNext1
        '
        Me.c1pBtnGoNext1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoNext
        Me.c1pBtnGoNext1.ImageIndex = 13
        Me.c1pBtnGoNext1.Name = "c1pBtnGoNext1"
        Me.c1pBtnGoNext1.ToolTipText = "Next Page"
        '
        'c1pBtnGoLast1
        '
        Me.c1pBtnGoLast1.Action = C1.Win.C1PrintPreview.ToolBarButtonActionEnum.GoLast
        Me.c1pBtnGoLast1.ImageIndex = 14
        Me.c1pBtnGoLast1.Name = "c1pBtnGoLast1"
        Me.c1pBtnGoLast1.ToolTipText = "Last Page"
        '
        'picLogo
        '
        Me.picLogo.Location = New System.Drawing.Point(304, 87)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(129, 100)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogo.TabIndex = 2
        Me.picLogo.TabStop = False
        Me.picLogo.Visible = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Panel8)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(879, 550)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "DocPrinting"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.grdPrintdocs)
        Me.Panel8.Controls.Add(Me.cmdGetemployers)
        Me.Panel8.Controls.Add(Me.Label29)
        Me.Panel8.Controls.Add(Me.grdYears)
        Me.Panel8.Controls.Add(Me.Panel23)
        Me.Panel8.Controls.Add(Me.optEmpdocs)
        Me.Panel8.Controls.Add(Me.optStudocs)
        Me.Panel8.Controls.Add(Me.Panel22)
        Me.Panel8.Controls.Add(Me.cmdSelall)
        Me.Panel8.Controls.Add(Me.grdDockids)
        Me.Panel8.Controls.Add(Me.Label35)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Controls.Add(Me.Label33)
        Me.Panel8.Controls.Add(Me.Label31)
        Me.Panel8.Controls.Add(Me.Label30)
        Me.Panel8.Controls.Add(Me.cmdPrintdocs)
        Me.Panel8.Controls.Add(Me.Label28)
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Controls.Add(Me.Label26)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(879, 550)
        Me.Panel8.TabIndex = 2
        '
        'grdPrintdocs
        '
        Me.grdPrintdocs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdPrintdocs.BackColorSel = System.Drawing.Color.White
        Me.grdPrintdocs.CheckedImage = CType(resources.GetObject("grdPrintdocs.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPrintdocs.Location = New System.Drawing.Point(26, 123)
        Me.grdPrintdocs.Name = "grdPrintdocs"
        Me.grdPrintdocs.SelectionMode = FlexCell.SelectionModeEnum.FreeSelection
        Me.grdPrintdocs.Size = New System.Drawing.Size(221, 323)
        Me.grdPrintdocs.TabIndex = 42
        Me.grdPrintdocs.UncheckedImage = CType(resources.GetObject("grdPrintdocs.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmdGetemployers
        '
        Me.cmdGetemployers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdGetemployers.Location = New System.Drawing.Point(556, 388)
        Me.cmdGetemployers.Name = "cmdGetemployers"
        Me.cmdGetemployers.Size = New System.Drawing.Size(175, 49)
        Me.cmdGetemployers.TabIndex = 41
        Me.cmdGetemployers.Text = "Retrieve employers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for selected years"
        Me.cmdGetemployers.UseVisualStyleBackColor = True
        Me.cmdGetemployers.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(519, 207)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(266, 48)
        Me.Label29.TabIndex = 40
        Me.Label29.Text = "You may include employers from previous " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "years. Select those years which you wish to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "include. "
        '
        'grdYears
        '
        Me.grdYears.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdYears.BackColorSel = System.Drawing.Color.White
        Me.grdYears.CheckedImage = CType(resources.GetObject("grdYears.CheckedImage"), System.Drawing.Bitmap)
        Me.grdYears.DisplayFocusRect = False
        Me.grdYears.Location = New System.Drawing.Point(556, 265)
        Me.grdYears.Name = "grdYears"
        Me.grdYears.Size = New System.Drawing.Size(175, 117)
        Me.grdYears.TabIndex = 39
        Me.grdYears.UncheckedImage = CType(resources.GetObject("grdYears.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel23.Controls.Add(Me.Label32)
        Me.Panel23.Location = New System.Drawing.Point(493, 64)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(303, 118)
        Me.Panel23.TabIndex = 38
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(12, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(279, 96)
        Me.Label32.TabIndex = 35
        Me.Label32.Text = resources.GetString("Label32.Text")
        '
        'optEmpdocs
        '
        Me.optEmpdocs.AutoSize = True
        Me.optEmpdocs.Location = New System.Drawing.Point(116, 95)
        Me.optEmpdocs.Name = "optEmpdocs"
        Me.optEmpdocs.Size = New System.Drawing.Size(91, 20)
        Me.optEmpdocs.TabIndex = 37
        Me.optEmpdocs.TabStop = True
        Me.optEmpdocs.Text = "Employers"
        Me.optEmpdocs.UseVisualStyleBackColor = True
        '
        'optStudocs
        '
        Me.optStudocs.AutoSize = True
        Me.optStudocs.Location = New System.Drawing.Point(32, 95)
        Me.optStudocs.Name = "optStudocs"
        Me.optStudocs.Size = New System.Drawing.Size(78, 20)
        Me.optStudocs.TabIndex = 36
        Me.optStudocs.TabStop = True
        Me.optStudocs.Text = "Students"
        Me.optStudocs.UseVisualStyleBackColor = True
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.optCuremps)
        Me.Panel22.Controls.Add(Me.optAllemps)
        Me.Panel22.Location = New System.Drawing.Point(279, 94)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(192, 25)
        Me.Panel22.TabIndex = 34
        Me.Panel22.Visible = False
        '
        'optCuremps
        '
        Me.optCuremps.AutoSize = True
        Me.optCuremps.Location = New System.Drawing.Point(53, 2)
        Me.optCuremps.Name = "optCuremps"
        Me.optCuremps.Size = New System.Drawing.Size(136, 20)
        Me.optCuremps.TabIndex = 34
        Me.optCuremps.TabStop = True
        Me.optCuremps.Text = "Current Employers"
        Me.optCuremps.UseVisualStyleBackColor = True
        '
        'optAllemps
        '
        Me.optAllemps.AutoSize = True
        Me.optAllemps.Location = New System.Drawing.Point(6, 2)
        Me.optAllemps.Name = "optAllemps"
        Me.optAllemps.Size = New System.Drawing.Size(41, 20)
        Me.optAllemps.TabIndex = 33
        Me.optAllemps.TabStop = True
        Me.optAllemps.Text = "All"
        Me.optAllemps.UseVisualStyleBackColor = True
        '
        'cmdSelall
        '
        Me.cmdSelall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelall.Location = New System.Drawing.Point(266, 456)
        Me.cmdSelall.Name = "cmdSelall"
        Me.cmdSelall.Size = New System.Drawing.Size(219, 25)
        Me.cmdSelall.TabIndex = 33
        Me.cmdSelall.Text = "Select all"
        Me.cmdSelall.UseVisualStyleBackColor = True
        '
        'grdDockids
        '
        Me.grdDockids.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdDockids.BackColorSel = System.Drawing.Color.White
        Me.grdDockids.CheckedImage = CType(resources.GetObject("grdDockids.CheckedImage"), System.Drawing.Bitmap)
        Me.grdDockids.Location = New System.Drawing.Point(266, 123)
        Me.grdDockids.Name = "grdDockids"
        Me.grdDockids.SelectionMode = FlexCell.SelectionModeEnum.FreeSelection
        Me.grdDockids.Size = New System.Drawing.Size(221, 323)
        Me.grdDockids.TabIndex = 28
        Me.grdDockids.UncheckedImage = CType(resources.GetObject("grdDockids.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(81, 73)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(129, 16)
        Me.Label35.TabIndex = 27
        Me.Label35.Text = "Select the document"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(334, 73)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(101, 16)
        Me.Label34.TabIndex = 26
        Me.Label34.Text = "Select Students"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(23, 449)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(187, 32)
        Me.Label33.TabIndex = 25
        Me.Label33.Text = "Note that you can select more " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than one document at a time. "
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(265, 73)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 16)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "Step 2"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(519, 185)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 16)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "Step 3"
        '
        'cmdPrintdocs
        '
        Me.cmdPrintdocs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdPrintdocs.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdPrintdocs.Location = New System.Drawing.Point(522, 443)
        Me.cmdPrintdocs.Name = "cmdPrintdocs"
        Me.cmdPrintdocs.Size = New System.Drawing.Size(232, 38)
        Me.cmdPrintdocs.TabIndex = 19
        Me.cmdPrintdocs.Text = "Generate the document(s)"
        Me.cmdPrintdocs.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(23, 73)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 16)
        Me.Label28.TabIndex = 18
        Me.Label28.Text = "Step 1"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(23, 42)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(665, 16)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "This process allows you to print student or employer-specific documents which have" & _
            " previously been designed."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(22, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(157, 20)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "Document Printing"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel7)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(879, 550)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "UDLists"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.gnCur)
        Me.Panel7.Controls.Add(Me.gbYears)
        Me.Panel7.Controls.Add(Me.cmdSelallofthem)
        Me.Panel7.Controls.Add(Me.grdUDLists)
        Me.Panel7.Controls.Add(Me.Label47)
        Me.Panel7.Controls.Add(Me.grdPlacements)
        Me.Panel7.Controls.Add(Me.GroupBox12)
        Me.Panel7.Controls.Add(Me.grpKids)
        Me.Panel7.Controls.Add(Me.gbCur)
        Me.Panel7.Controls.Add(Me.GroupBox11)
        Me.Panel7.Controls.Add(Me.Label44)
        Me.Panel7.Controls.Add(Me.grdFields)
        Me.Panel7.Controls.Add(Me.cmd2csv)
        Me.Panel7.Controls.Add(Me.cmdGenerate)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.Label46)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(879, 550)
        Me.Panel7.TabIndex = 1
        '
        'gnCur
        '
        Me.gnCur.Controls.Add(Me.butcurrent)
        Me.gnCur.Controls.Add(Me.butall)
        Me.gnCur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gnCur.Location = New System.Drawing.Point(192, 126)
        Me.gnCur.Name = "gnCur"
        Me.gnCur.Size = New System.Drawing.Size(124, 62)
        Me.gnCur.TabIndex = 30
        Me.gnCur.TabStop = False
        Me.gnCur.Text = "Include"
        '
        'butcurrent
        '
        Me.butcurrent.AutoSize = True
        Me.butcurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butcurrent.Location = New System.Drawing.Point(14, 33)
        Me.butcurrent.Name = "butcurrent"
        Me.butcurrent.Size = New System.Drawing.Size(93, 20)
        Me.butcurrent.TabIndex = 1
        Me.butcurrent.TabStop = True
        Me.butcurrent.Text = "Just current"
        Me.butcurrent.UseVisualStyleBackColor = True
        '
        'butall
        '
        Me.butall.AutoSize = True
        Me.butall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butall.Location = New System.Drawing.Point(14, 16)
        Me.butall.Name = "butall"
        Me.butall.Size = New System.Drawing.Size(41, 20)
        Me.butall.TabIndex = 0
        Me.butall.Text = "All"
        Me.butall.UseVisualStyleBackColor = True
        '
        'gbYears
        '
        Me.gbYears.Controls.Add(Me.cmdRetrieve)
        Me.gbYears.Controls.Add(Me.chkYears)
        Me.gbYears.Controls.Add(Me.Label36)
        Me.gbYears.Controls.Add(Me.grdYears2)
        Me.gbYears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbYears.Location = New System.Drawing.Point(192, 194)
        Me.gbYears.Name = "gbYears"
        Me.gbYears.Size = New System.Drawing.Size(263, 189)
        Me.gbYears.TabIndex = 29
        Me.gbYears.TabStop = False
        Me.gbYears.Text = " Include Multiple Years  "
        Me.gbYears.Visible = False
        '
        'cmdRetrieve
        '
        Me.cmdRetrieve.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRetrieve.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRetrieve.Location = New System.Drawing.Point(7, 123)
        Me.cmdRetrieve.Name = "cmdRetrieve"
        Me.cmdRetrieve.Size = New System.Drawing.Size(122, 57)
        Me.cmdRetrieve.TabIndex = 43
        Me.cmdRetrieve.Text = "Retrieve employers for selected years"
        Me.cmdRetrieve.UseVisualStyleBackColor = True
        '
        'chkYears
        '
        Me.chkYears.AutoSize = True
        Me.chkYears.Location = New System.Drawing.Point(10, 80)
        Me.chkYears.Name = "chkYears"
        Me.chkYears.Size = New System.Drawing.Size(116, 36)
        Me.chkYears.TabIndex = 42
        Me.chkYears.Text = "Print each year" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "separately"
        Me.chkYears.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkYears.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(122, 48)
        Me.Label36.TabIndex = 41
        Me.Label36.Text = "Select those years " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "which you wish to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "include"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdYears2
        '
        Me.grdYears2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdYears2.BackColorSel = System.Drawing.Color.White
        Me.grdYears2.CheckedImage = CType(resources.GetObject("grdYears2.CheckedImage"), System.Drawing.Bitmap)
        Me.grdYears2.DisplayFocusRect = False
        Me.grdYears2.Location = New System.Drawing.Point(135, 24)
        Me.grdYears2.Name = "grdYears2"
        Me.grdYears2.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdYears2.Size = New System.Drawing.Size(113, 158)
        Me.grdYears2.TabIndex = 40
        Me.grdYears2.UncheckedImage = CType(resources.GetObject("grdYears2.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmdSelallofthem
        '
        Me.cmdSelallofthem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSelallofthem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelallofthem.Location = New System.Drawing.Point(654, 357)
        Me.cmdSelallofthem.Name = "cmdSelallofthem"
        Me.cmdSelallofthem.Size = New System.Drawing.Size(209, 26)
        Me.cmdSelallofthem.TabIndex = 28
        Me.cmdSelallofthem.Text = "Select All"
        Me.cmdSelallofthem.UseVisualStyleBackColor = True
        Me.cmdSelallofthem.Visible = False
        '
        'grdUDLists
        '
        Me.grdUDLists.CheckedImage = CType(resources.GetObject("grdUDLists.CheckedImage"), System.Drawing.Bitmap)
        Me.grdUDLists.Location = New System.Drawing.Point(26, 69)
        Me.grdUDLists.Name = "grdUDLists"
        Me.grdUDLists.Size = New System.Drawing.Size(155, 244)
        Me.grdUDLists.TabIndex = 27
        Me.grdUDLists.UncheckedImage = CType(resources.GetObject("grdUDLists.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(679, 12)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(150, 48)
        Me.Label47.TabIndex = 26
        Me.Label47.Text = "Select  for printing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selecting NONE means" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "that ALL will be printed."
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label47.Visible = False
        '
        'grdPlacements
        '
        Me.grdPlacements.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdPlacements.BackColorSel = System.Drawing.Color.White
        Me.grdPlacements.CheckedImage = CType(resources.GetObject("grdPlacements.CheckedImage"), System.Drawing.Bitmap)
        Me.grdPlacements.ExtendLastCol = True
        Me.grdPlacements.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdPlacements.Location = New System.Drawing.Point(654, 71)
        Me.grdPlacements.Name = "grdPlacements"
        Me.grdPlacements.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdPlacements.SelectionMode = FlexCell.SelectionModeEnum.FreeSelection
        Me.grdPlacements.Size = New System.Drawing.Size(209, 280)
        Me.grdPlacements.TabIndex = 25
        Me.grdPlacements.UncheckedImage = CType(resources.GetObject("grdPlacements.UncheckedImage"), System.Drawing.Bitmap)
        Me.grdPlacements.Visible = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.optProviders)
        Me.GroupBox12.Controls.Add(Me.optCourses)
        Me.GroupBox12.Controls.Add(Me.optPlacements)
        Me.GroupBox12.Controls.Add(Me.optStudents)
        Me.GroupBox12.Controls.Add(Me.optEmployers)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(322, 44)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(124, 147)
        Me.GroupBox12.TabIndex = 22
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "List based on "
        '
        'optProviders
        '
        Me.optProviders.AutoSize = True
        Me.optProviders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optProviders.Location = New System.Drawing.Point(14, 117)
        Me.optProviders.Name = "optProviders"
        Me.optProviders.Size = New System.Drawing.Size(84, 20)
        Me.optProviders.TabIndex = 4
        Me.optProviders.TabStop = True
        Me.optProviders.Text = "Providers"
        Me.optProviders.UseVisualStyleBackColor = True
        '
        'optCourses
        '
        Me.optCourses.AutoSize = True
        Me.optCourses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCourses.Location = New System.Drawing.Point(14, 71)
        Me.optCourses.Name = "optCourses"
        Me.optCourses.Size = New System.Drawing.Size(76, 20)
        Me.optCourses.TabIndex = 3
        Me.optCourses.Text = "Courses"
        Me.optCourses.UseVisualStyleBackColor = True
        '
        'optPlacements
        '
        Me.optPlacements.AutoSize = True
        Me.optPlacements.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlacements.Location = New System.Drawing.Point(14, 46)
        Me.optPlacements.Name = "optPlacements"
        Me.optPlacements.Size = New System.Drawing.Size(97, 20)
        Me.optPlacements.TabIndex = 2
        Me.optPlacements.TabStop = True
        Me.optPlacements.Text = "Placements"
        Me.optPlacements.UseVisualStyleBackColor = True
        '
        'optStudents
        '
        Me.optStudents.AutoSize = True
        Me.optStudents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optStudents.Location = New System.Drawing.Point(14, 23)
        Me.optStudents.Name = "optStudents"
        Me.optStudents.Size = New System.Drawing.Size(78, 20)
        Me.optStudents.TabIndex = 1
        Me.optStudents.TabStop = True
        Me.optStudents.Text = "Students"
        Me.optStudents.UseVisualStyleBackColor = True
        '
        'optEmployers
        '
        Me.optEmployers.AutoSize = True
        Me.optEmployers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmployers.Location = New System.Drawing.Point(14, 94)
        Me.optEmployers.Name = "optEmployers"
        Me.optEmployers.Size = New System.Drawing.Size(91, 20)
        Me.optEmployers.TabIndex = 0
        Me.optEmployers.Text = "Employers"
        Me.optEmployers.UseVisualStyleBackColor = True
        '
        'grpKids
        '
        Me.grpKids.Controls.Add(Me.optSelcourse)
        Me.grpKids.Controls.Add(Me.optByyear)
        Me.grpKids.Controls.Add(Me.chkSeparate)
        Me.grpKids.Controls.Add(Me.chk14)
        Me.grpKids.Controls.Add(Me.chk13)
        Me.grpKids.Controls.Add(Me.chk11)
        Me.grpKids.Controls.Add(Me.chk12)
        Me.grpKids.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpKids.Location = New System.Drawing.Point(192, 217)
        Me.grpKids.Name = "grpKids"
        Me.grpKids.Size = New System.Drawing.Size(254, 166)
        Me.grpKids.TabIndex = 21
        Me.grpKids.TabStop = False
        Me.grpKids.Text = " Student selection "
        Me.grpKids.Visible = False
        '
        'optSelcourse
        '
        Me.optSelcourse.AutoSize = True
        Me.optSelcourse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSelcourse.Location = New System.Drawing.Point(22, 140)
        Me.optSelcourse.Name = "optSelcourse"
        Me.optSelcourse.Size = New System.Drawing.Size(116, 20)
        Me.optSelcourse.TabIndex = 10
        Me.optSelcourse.Text = "Print by Course"
        Me.optSelcourse.UseVisualStyleBackColor = True
        '
        'optByyear
        '
        Me.optByyear.AutoSize = True
        Me.optByyear.Checked = True
        Me.optByyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optByyear.Location = New System.Drawing.Point(22, 19)
        Me.optByyear.Name = "optByyear"
        Me.optByyear.Size = New System.Drawing.Size(102, 20)
        Me.optByyear.TabIndex = 9
        Me.optByyear.TabStop = True
        Me.optByyear.Text = "Print by Year"
        Me.optByyear.UseVisualStyleBackColor = True
        '
        'chkSeparate
        '
        Me.chkSeparate.AutoSize = True
        Me.chkSeparate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeparate.Location = New System.Drawing.Point(118, 70)
        Me.chkSeparate.Name = "chkSeparate"
        Me.chkSeparate.Size = New System.Drawing.Size(123, 36)
        Me.chkSeparate.TabIndex = 8
        Me.chkSeparate.Text = "Print each year " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "level separately"
        Me.chkSeparate.UseVisualStyleBackColor = True
        '
        'chk14
        '
        Me.chk14.AutoSize = True
        Me.chk14.Checked = True
        Me.chk14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk14.Location = New System.Drawing.Point(35, 114)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(57, 20)
        Me.chk14.TabIndex = 2
        Me.chk14.Text = "Yr 14"
        Me.chk14.UseVisualStyleBackColor = True
        '
        'chk13
        '
        Me.chk13.AutoSize = True
        Me.chk13.Checked = True
        Me.chk13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk13.Location = New System.Drawing.Point(35, 91)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(57, 20)
        Me.chk13.TabIndex = 7
        Me.chk13.Text = "Yr 13"
        Me.chk13.UseVisualStyleBackColor = True
        '
        'chk11
        '
        Me.chk11.AutoSize = True
        Me.chk11.Checked = True
        Me.chk11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk11.Location = New System.Drawing.Point(35, 45)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(57, 20)
        Me.chk11.TabIndex = 5
        Me.chk11.Text = "Yr 11"
        Me.chk11.UseVisualStyleBackColor = True
        '
        'chk12
        '
        Me.chk12.AutoSize = True
        Me.chk12.Checked = True
        Me.chk12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk12.Location = New System.Drawing.Point(35, 68)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(57, 20)
        Me.chk12.TabIndex = 6
        Me.chk12.Text = "Yr 12"
        Me.chk12.UseVisualStyleBackColor = True
        '
        'gbCur
        '
        Me.gbCur.Controls.Add(Me.optLLandscape)
        Me.gbCur.Controls.Add(Me.optLPortrait)
        Me.gbCur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCur.Location = New System.Drawing.Point(192, 44)
        Me.gbCur.Name = "gbCur"
        Me.gbCur.Size = New System.Drawing.Size(124, 76)
        Me.gbCur.TabIndex = 20
        Me.gbCur.TabStop = False
        Me.gbCur.Text = "Page Orientation "
        '
        'optLLandscape
        '
        Me.optLLandscape.AutoSize = True
        Me.optLLandscape.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLLandscape.Location = New System.Drawing.Point(14, 46)
        Me.optLLandscape.Name = "optLLandscape"
        Me.optLLandscape.Size = New System.Drawing.Size(94, 20)
        Me.optLLandscape.TabIndex = 1
        Me.optLLandscape.TabStop = True
        Me.optLLandscape.Text = "Landscape"
        Me.optLLandscape.UseVisualStyleBackColor = True
        '
        'optLPortrait
        '
        Me.optLPortrait.AutoSize = True
        Me.optLPortrait.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPortrait.Location = New System.Drawing.Point(14, 23)
        Me.optLPortrait.Name = "optLPortrait"
        Me.optLPortrait.Size = New System.Drawing.Size(68, 20)
        Me.optLPortrait.TabIndex = 0
        Me.optLPortrait.Text = "Portrait"
        Me.optLPortrait.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.txtListtitle)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.cmdDeletelist)
    End Sub

End Class
End Namespace
