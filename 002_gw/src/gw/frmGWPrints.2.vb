Namespace gw
Partial Public Class frmGWPrints
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWPrints))
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(286, 142)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(252, 16)
        Me.Label59.TabIndex = 72
        Me.Label59.Text = "Message to accompany the emailed file :"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(21, 83)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(216, 16)
        Me.Label60.TabIndex = 71
        Me.Label60.Text = "Select an mail address from this list" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(24, 348)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(232, 22)
        Me.TextBox5.TabIndex = 70
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(22, 426)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(226, 32)
        Me.Label61.TabIndex = 69
        Me.Label61.Text = "To remove an existing email from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "list, first select it t" & _
        "hen right-click on it." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(21, 308)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(233, 32)
        Me.Label62.TabIndex = 68
        Me.Label62.Text = "To add a new email address to the list" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "type it in below and pr" & _
        "ess <Enter>." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdSendEmail
        '
        Me.cmdSendEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdSendEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSendEmail.Location = New System.Drawing.Point(573, 332)
        Me.cmdSendEmail.Name = "cmdSendEmail"
        Me.cmdSendEmail.Size = New System.Drawing.Size(114, 79)
        Me.cmdSendEmail.TabIndex = 67
        Me.cmdSendEmail.Text = "Send email"
        Me.cmdSendEmail.UseVisualStyleBackColor = False
        '
        'lblEmailDoc
        '
        Me.lblEmailDoc.AutoSize = True
        Me.lblEmailDoc.BackColor = System.Drawing.Color.White
        Me.lblEmailDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmailDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailDoc.Location = New System.Drawing.Point(289, 54)
        Me.lblEmailDoc.Name = "lblEmailDoc"
        Me.lblEmailDoc.Size = New System.Drawing.Size(190, 18)
        Me.lblEmailDoc.TabIndex = 66
        Me.lblEmailDoc.Text = "Click here to select attachment"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(21, 54)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(160, 16)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "Document to be emailed :"
        '
        'lstEmails
        '
        Me.lstEmails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEmails.FormattingEnabled = True
        Me.lstEmails.ItemHeight = 16
        Me.lstEmails.Location = New System.Drawing.Point(24, 107)
        Me.lstEmails.Name = "lstEmails"
        Me.lstEmails.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstEmails.Size = New System.Drawing.Size(232, 180)
        Me.lstEmails.Sorted = True
        Me.lstEmails.TabIndex = 64
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(286, 24)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(505, 16)
        Me.Label64.TabIndex = 63
        Me.Label64.Text = "This routine may be used to email the generated PDF (named below) to a recipients" & _
        "."
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(21, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(216, 19)
        Me.Label65.TabIndex = 62
        Me.Label65.Text = "Emailing a PDF document"
        '
        'grdData
        '
        Me.grdData.AutoRedraw = False
        Me.grdData.CheckedImage = CType(resources.GetObject("grdData.CheckedImage"), System.Drawing.Bitmap)
        Me.grdData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdData.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdData.Location = New System.Drawing.Point(3, 3)
        Me.grdData.Name = "grdData"
        Me.grdData.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdData.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdData.Size = New System.Drawing.Size(176, 90)
        Me.grdData.TabIndex = 0
        Me.grdData.UncheckedImage = CType(resources.GetObject("grdData.UncheckedImage"), System.Drawing.Bitmap)
        '
        'grdTables
        '
        Me.grdTables.AutoRedraw = False
        Me.grdTables.CheckedImage = CType(resources.GetObject("grdTables.CheckedImage"), System.Drawing.Bitmap)
        Me.grdTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTables.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdTables.Location = New System.Drawing.Point(3, 3)
        Me.grdTables.Name = "grdTables"
        Me.grdTables.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdTables.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.grdTables.Size = New System.Drawing.Size(176, 90)
        Me.grdTables.TabIndex = 0
        Me.grdTables.UncheckedImage = CType(resources.GetObject("grdTables.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Grid5
        '
        Me.Grid5.AutoRedraw = False
        Me.Grid5.CheckedImage = CType(resources.GetObject("Grid5.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid5.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid5.Location = New System.Drawing.Point(3, 3)
        Me.Grid5.Name = "Grid5"
        Me.Grid5.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.Grid5.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.Grid5.Size = New System.Drawing.Size(176, 153)
        Me.Grid5.TabIndex = 0
        Me.Grid5.UncheckedImage = CType(resources.GetObject("Grid5.UncheckedImage"), System.Drawing.Bitmap)
        '
        'Grid6
        '
        Me.Grid6.AutoRedraw = False
        Me.Grid6.CheckedImage = CType(resources.GetObject("Grid6.CheckedImage"), System.Drawing.Bitmap)
        Me.Grid6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid6.GridColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Grid6.Location = New System.Drawing.Point(3, 3)
        Me.Grid6.Name = "Grid6"
        Me.Grid6.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.Grid6.SelectionMode = FlexCell.SelectionModeEnum.ByRow
        Me.Grid6.Size = New System.Drawing.Size(176, 90)
        Me.Grid6.TabIndex = 0
        Me.Grid6.UncheckedImage = CType(resources.GetObject("Grid6.UncheckedImage"), System.Drawing.Bitmap)
        '
        'ofd1
        '
        Me.ofd1.FileName = "OpenFileDialog1"
        '
        'frmGWPrints
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 576)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmGWPrints"
        Me.Text = "Printing Facilities"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        CType(Me.picSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.picColours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage15.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        CType(Me.picLogoFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage16.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        CType(Me.cpp3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        CType(Me.C1PrintPreview1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.gnCur.ResumeLayout(False)
        Me.gnCur.PerformLayout()
        Me.gbYears.ResumeLayout(False)
        Me.gbYears.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.grpKids.ResumeLayout(False)
        Me.grpKids.PerformLayout()
        Me.gbCur.ResumeLayout(False)
        Me.gbCur.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.cpp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
