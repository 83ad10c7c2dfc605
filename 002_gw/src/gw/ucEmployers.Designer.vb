Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucEmployers
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucEmployers))
    Me.Panel7 = New System.Windows.Forms.Panel()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.Button4 = New System.Windows.Forms.Button()
    Me.grdEmployers = New FlexCell.Grid()
    Me.rtbEmpNotes = New System.Windows.Forms.RichTextBox()
    Me.Label32 = New System.Windows.Forms.Label()
    Me.chkEmpCurrent = New System.Windows.Forms.CheckBox()
    Me.cmbEmpCategory = New System.Windows.Forms.ComboBox()
    Me.txtEmpCell = New System.Windows.Forms.TextBox()
    Me.txtEmpEmail = New System.Windows.Forms.TextBox()
    Me.txtEmpWeb = New System.Windows.Forms.TextBox()
    Me.txtEmpPhone = New System.Windows.Forms.TextBox()
    Me.txtEmpAddPhysical2 = New System.Windows.Forms.TextBox()
    Me.txtEmpAddPhysical3 = New System.Windows.Forms.TextBox()
    Me.txtEmpAddPhysical4 = New System.Windows.Forms.TextBox()
    Me.txtEmpAddPhysical1 = New System.Windows.Forms.TextBox()
    Me.txtEmpAddPostal2 = New System.Windows.Forms.TextBox()
    Me.txtEmpAddPostal3 = New System.Windows.Forms.TextBox()
    Me.txtEmpAddPostal4 = New System.Windows.Forms.TextBox()
    Me.txtEmpAddPostal1 = New System.Windows.Forms.TextBox()
    Me.txtEmpContact = New System.Windows.Forms.TextBox()
    Me.txtEmployer = New System.Windows.Forms.TextBox()
    Me.Label31 = New System.Windows.Forms.Label()
    Me.Label30 = New System.Windows.Forms.Label()
    Me.Label29 = New System.Windows.Forms.Label()
    Me.Label28 = New System.Windows.Forms.Label()
    Me.Label27 = New System.Windows.Forms.Label()
    Me.Label26 = New System.Windows.Forms.Label()
    Me.Label25 = New System.Windows.Forms.Label()
    Me.Label22 = New System.Windows.Forms.Label()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.Deleteemployer = New System.Windows.Forms.Button()
    Me.cmdAddemployer = New System.Windows.Forms.Button()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtEmpGreet = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Panel7.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel7
    '
    Me.Panel7.AutoSize = True
    Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.Panel7.Controls.Add(Me.Label2)
    Me.Panel7.Controls.Add(Me.txtEmpGreet)
    Me.Panel7.Controls.Add(Me.Label1)
    Me.Panel7.Controls.Add(Me.Button1)
    Me.Panel7.Controls.Add(Me.Button4)
    Me.Panel7.Controls.Add(Me.grdEmployers)
    Me.Panel7.Controls.Add(Me.rtbEmpNotes)
    Me.Panel7.Controls.Add(Me.Label32)
    Me.Panel7.Controls.Add(Me.chkEmpCurrent)
    Me.Panel7.Controls.Add(Me.cmbEmpCategory)
    Me.Panel7.Controls.Add(Me.txtEmpCell)
    Me.Panel7.Controls.Add(Me.txtEmpEmail)
    Me.Panel7.Controls.Add(Me.txtEmpWeb)
    Me.Panel7.Controls.Add(Me.txtEmpPhone)
    Me.Panel7.Controls.Add(Me.txtEmpAddPhysical2)
    Me.Panel7.Controls.Add(Me.txtEmpAddPhysical3)
    Me.Panel7.Controls.Add(Me.txtEmpAddPhysical4)
    Me.Panel7.Controls.Add(Me.txtEmpAddPhysical1)
    Me.Panel7.Controls.Add(Me.txtEmpAddPostal2)
    Me.Panel7.Controls.Add(Me.txtEmpAddPostal3)
    Me.Panel7.Controls.Add(Me.txtEmpAddPostal4)
    Me.Panel7.Controls.Add(Me.txtEmpAddPostal1)
    Me.Panel7.Controls.Add(Me.txtEmpContact)
    Me.Panel7.Controls.Add(Me.txtEmployer)
    Me.Panel7.Controls.Add(Me.Label31)
    Me.Panel7.Controls.Add(Me.Label30)
    Me.Panel7.Controls.Add(Me.Label29)
    Me.Panel7.Controls.Add(Me.Label28)
    Me.Panel7.Controls.Add(Me.Label27)
    Me.Panel7.Controls.Add(Me.Label26)
    Me.Panel7.Controls.Add(Me.Label25)
    Me.Panel7.Controls.Add(Me.Label22)
    Me.Panel7.Controls.Add(Me.Label20)
    Me.Panel7.Controls.Add(Me.Label19)
    Me.Panel7.Controls.Add(Me.Deleteemployer)
    Me.Panel7.Controls.Add(Me.cmdAddemployer)
    Me.Panel7.Controls.Add(Me.Label18)
    Me.Panel7.Controls.Add(Me.Label3)
    Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel7.Location = New System.Drawing.Point(0, 0)
    Me.Panel7.Name = "Panel7"
    Me.Panel7.Size = New System.Drawing.Size(817, 517)
    Me.Panel7.TabIndex = 1
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(560, 379)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(127, 77)
    Me.Button1.TabIndex = 44
    Me.Button1.Text = "Return to Placements"
    Me.Button1.UseVisualStyleBackColor = True
    Me.Button1.Visible = False
    '
    'Button4
    '
    Me.Button4.Location = New System.Drawing.Point(517, 97)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(21, 23)
    Me.Button4.TabIndex = 43
    Me.Button4.Text = ".."
    Me.Button4.UseVisualStyleBackColor = True
    '
    'grdEmployers
    '
    Me.grdEmployers.CheckedImage = CType(resources.GetObject("grdEmployers.CheckedImage"), System.Drawing.Bitmap)
    Me.grdEmployers.Cols = 2
    Me.grdEmployers.ExtendLastCol = True
    Me.grdEmployers.Location = New System.Drawing.Point(22, 83)
    Me.grdEmployers.Name = "grdEmployers"
    Me.grdEmployers.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
    Me.grdEmployers.Size = New System.Drawing.Size(194, 294)
    Me.grdEmployers.TabIndex = 42
    Me.grdEmployers.UncheckedImage = CType(resources.GetObject("grdEmployers.UncheckedImage"), System.Drawing.Bitmap)
    '
    'rtbEmpNotes
    '
    Me.rtbEmpNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.rtbEmpNotes.Location = New System.Drawing.Point(556, 83)
    Me.rtbEmpNotes.Name = "rtbEmpNotes"
    Me.rtbEmpNotes.Size = New System.Drawing.Size(131, 202)
    Me.rtbEmpNotes.TabIndex = 41
    Me.rtbEmpNotes.Text = ""
    '
    'Label32
    '
    Me.Label32.AutoSize = True
    Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label32.Location = New System.Drawing.Point(554, 51)
    Me.Label32.Name = "Label32"
    Me.Label32.Size = New System.Drawing.Size(44, 16)
    Me.Label32.TabIndex = 40
    Me.Label32.Text = "Notes"
    '
    'chkEmpCurrent
    '
    Me.chkEmpCurrent.AutoSize = True
    Me.chkEmpCurrent.Location = New System.Drawing.Point(314, 77)
    Me.chkEmpCurrent.Name = "chkEmpCurrent"
    Me.chkEmpCurrent.Size = New System.Drawing.Size(15, 14)
    Me.chkEmpCurrent.TabIndex = 2
    Me.chkEmpCurrent.UseVisualStyleBackColor = True
    '
    'cmbEmpCategory
    '
    Me.cmbEmpCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
    Me.cmbEmpCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cmbEmpCategory.FormattingEnabled = True
    Me.cmbEmpCategory.Location = New System.Drawing.Point(312, 98)
    Me.cmbEmpCategory.Name = "cmbEmpCategory"
    Me.cmbEmpCategory.Size = New System.Drawing.Size(202, 21)
    Me.cmbEmpCategory.TabIndex = 3
    '
    'txtEmpCell
    '
    Me.txtEmpCell.Location = New System.Drawing.Point(312, 377)
    Me.txtEmpCell.MaxLength = 30
    Me.txtEmpCell.Name = "txtEmpCell"
    Me.txtEmpCell.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpCell.TabIndex = 15
    '
    'txtEmpEmail
    '
    Me.txtEmpEmail.Location = New System.Drawing.Point(312, 399)
    Me.txtEmpEmail.MaxLength = 50
    Me.txtEmpEmail.Name = "txtEmpEmail"
    Me.txtEmpEmail.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpEmail.TabIndex = 16
    '
    'txtEmpWeb
    '
    Me.txtEmpWeb.Location = New System.Drawing.Point(312, 421)
    Me.txtEmpWeb.MaxLength = 80
    Me.txtEmpWeb.Name = "txtEmpWeb"
    Me.txtEmpWeb.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpWeb.TabIndex = 17
    '
    'txtEmpPhone
    '
    Me.txtEmpPhone.Location = New System.Drawing.Point(312, 355)
    Me.txtEmpPhone.MaxLength = 30
    Me.txtEmpPhone.Name = "txtEmpPhone"
    Me.txtEmpPhone.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpPhone.TabIndex = 14
    '
    'txtEmpAddPhysical2
    '
    Me.txtEmpAddPhysical2.Location = New System.Drawing.Point(312, 285)
    Me.txtEmpAddPhysical2.MaxLength = 50
    Me.txtEmpAddPhysical2.Name = "txtEmpAddPhysical2"
    Me.txtEmpAddPhysical2.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpAddPhysical2.TabIndex = 11
    '
    'txtEmpAddPhysical3
    '
    Me.txtEmpAddPhysical3.Location = New System.Drawing.Point(312, 307)
    Me.txtEmpAddPhysical3.MaxLength = 50
    Me.txtEmpAddPhysical3.Name = "txtEmpAddPhysical3"
    Me.txtEmpAddPhysical3.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpAddPhysical3.TabIndex = 12
    '
    'txtEmpAddPhysical4
    '
    Me.txtEmpAddPhysical4.Location = New System.Drawing.Point(312, 329)
    Me.txtEmpAddPhysical4.MaxLength = 50
    Me.txtEmpAddPhysical4.Name = "txtEmpAddPhysical4"
    Me.txtEmpAddPhysical4.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpAddPhysical4.TabIndex = 13
    '
    'txtEmpAddPhysical1
    '
    Me.txtEmpAddPhysical1.Location = New System.Drawing.Point(312, 263)
    Me.txtEmpAddPhysical1.MaxLength = 50
    Me.txtEmpAddPhysical1.Name = "txtEmpAddPhysical1"
    Me.txtEmpAddPhysical1.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpAddPhysical1.TabIndex = 10
    '
    'txtEmpAddPostal2
    '
    Me.txtEmpAddPostal2.Location = New System.Drawing.Point(312, 193)
    Me.txtEmpAddPostal2.MaxLength = 50
    Me.txtEmpAddPostal2.Name = "txtEmpAddPostal2"
    Me.txtEmpAddPostal2.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpAddPostal2.TabIndex = 7
    '
    'txtEmpAddPostal3
    '
    Me.txtEmpAddPostal3.Location = New System.Drawing.Point(312, 215)
    Me.txtEmpAddPostal3.MaxLength = 50
    Me.txtEmpAddPostal3.Name = "txtEmpAddPostal3"
    Me.txtEmpAddPostal3.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpAddPostal3.TabIndex = 8
    '
    'txtEmpAddPostal4
    '
    Me.txtEmpAddPostal4.Location = New System.Drawing.Point(312, 237)
    Me.txtEmpAddPostal4.MaxLength = 50
    Me.txtEmpAddPostal4.Name = "txtEmpAddPostal4"
    Me.txtEmpAddPostal4.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpAddPostal4.TabIndex = 9
    '
    'txtEmpAddPostal1
    '
    Me.txtEmpAddPostal1.Location = New System.Drawing.Point(312, 171)
    Me.txtEmpAddPostal1.MaxLength = 50
    Me.txtEmpAddPostal1.Name = "txtEmpAddPostal1"
    Me.txtEmpAddPostal1.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpAddPostal1.TabIndex = 6
    '
    'txtEmpContact
    '
    Me.txtEmpContact.Location = New System.Drawing.Point(312, 126)
    Me.txtEmpContact.MaxLength = 50
    Me.txtEmpContact.Name = "txtEmpContact"
    Me.txtEmpContact.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpContact.TabIndex = 4
    '
    'txtEmployer
    '
    Me.txtEmployer.Location = New System.Drawing.Point(312, 50)
    Me.txtEmployer.MaxLength = 50
    Me.txtEmployer.Name = "txtEmployer"
    Me.txtEmployer.Size = New System.Drawing.Size(226, 20)
    Me.txtEmployer.TabIndex = 1
    '
    'Label31
    '
    Me.Label31.AutoSize = True
    Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label31.Location = New System.Drawing.Point(229, 77)
    Me.Label31.Name = "Label31"
    Me.Label31.Size = New System.Drawing.Size(50, 16)
    Me.Label31.TabIndex = 22
    Me.Label31.Text = "Current"
    '
    'Label30
    '
    Me.Label30.AutoSize = True
    Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label30.Location = New System.Drawing.Point(229, 99)
    Me.Label30.Name = "Label30"
    Me.Label30.Size = New System.Drawing.Size(63, 16)
    Me.Label30.TabIndex = 21
    Me.Label30.Text = "Category"
    '
    'Label29
    '
    Me.Label29.AutoSize = True
    Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label29.Location = New System.Drawing.Point(230, 127)
    Me.Label29.Name = "Label29"
    Me.Label29.Size = New System.Drawing.Size(53, 16)
    Me.Label29.TabIndex = 20
    Me.Label29.Text = "Contact"
    '
    'Label28
    '
    Me.Label28.AutoSize = True
    Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label28.Location = New System.Drawing.Point(229, 172)
    Me.Label28.Name = "Label28"
    Me.Label28.Size = New System.Drawing.Size(59, 32)
    Me.Label28.TabIndex = 19
    Me.Label28.Text = "Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Postal)"
    '
    'Label27
    '
    Me.Label27.AutoSize = True
    Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label27.Location = New System.Drawing.Point(229, 264)
    Me.Label27.Name = "Label27"
    Me.Label27.Size = New System.Drawing.Size(67, 32)
    Me.Label27.TabIndex = 18
    Me.Label27.Text = "Address" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Physical)"
    '
    'Label26
    '
    Me.Label26.AutoSize = True
    Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label26.Location = New System.Drawing.Point(232, 356)
    Me.Label26.Name = "Label26"
    Me.Label26.Size = New System.Drawing.Size(47, 16)
    Me.Label26.TabIndex = 17
    Me.Label26.Text = "Phone"
    '
    'Label25
    '
    Me.Label25.AutoSize = True
    Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label25.Location = New System.Drawing.Point(230, 378)
    Me.Label25.Name = "Label25"
    Me.Label25.Size = New System.Drawing.Size(72, 16)
    Me.Label25.TabIndex = 16
    Me.Label25.Text = "Cell phone"
    '
    'Label22
    '
    Me.Label22.AutoSize = True
    Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label22.Location = New System.Drawing.Point(230, 400)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(42, 16)
    Me.Label22.TabIndex = 15
    Me.Label22.Text = "Email"
    '
    'Label20
    '
    Me.Label20.AutoSize = True
    Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label20.Location = New System.Drawing.Point(230, 422)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(61, 16)
    Me.Label20.TabIndex = 14
    Me.Label20.Text = "Web site"
    '
    'Label19
    '
    Me.Label19.AutoSize = True
    Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label19.Location = New System.Drawing.Point(229, 51)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(66, 16)
    Me.Label19.TabIndex = 13
    Me.Label19.Text = "Employer"
    '
    'Deleteemployer
    '
    Me.Deleteemployer.Location = New System.Drawing.Point(22, 427)
    Me.Deleteemployer.Name = "Deleteemployer"
    Me.Deleteemployer.Size = New System.Drawing.Size(194, 35)
    Me.Deleteemployer.TabIndex = 12
    Me.Deleteemployer.Text = "Delete the displayed employer"
    Me.Deleteemployer.UseVisualStyleBackColor = True
    '
    'cmdAddemployer
    '
    Me.cmdAddemployer.Location = New System.Drawing.Point(22, 388)
    Me.cmdAddemployer.Name = "cmdAddemployer"
    Me.cmdAddemployer.Size = New System.Drawing.Size(194, 36)
    Me.cmdAddemployer.TabIndex = 11
    Me.cmdAddemployer.Text = "Add a new employer"
    Me.cmdAddemployer.UseVisualStyleBackColor = True
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.Location = New System.Drawing.Point(14, 46)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(162, 16)
    Me.Label18.TabIndex = 9
    Me.Label18.Text = "Currently listed employers"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(13, 10)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(92, 20)
    Me.Label3.TabIndex = 8
    Me.Label3.Text = "Employers"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(229, 152)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(67, 16)
    Me.Label1.TabIndex = 45
    Me.Label1.Text = "Greeting *"
    '
    'txtEmpGreet
    '
    Me.txtEmpGreet.Location = New System.Drawing.Point(313, 148)
    Me.txtEmpGreet.MaxLength = 50
    Me.txtEmpGreet.Name = "txtEmpGreet"
    Me.txtEmpGreet.Size = New System.Drawing.Size(226, 20)
    Me.txtEmpGreet.TabIndex = 5
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(309, 463)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(163, 16)
    Me.Label2.TabIndex = 47
    Me.Label2.Text = "* For letters, e.g. first name"
    '
    'ucEmployers
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.Panel7)
    Me.Name = "ucEmployers"
    Me.Size = New System.Drawing.Size(817, 517)
    Me.Panel7.ResumeLayout(False)
    Me.Panel7.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Panel7 As System.Windows.Forms.Panel
  Friend WithEvents Button4 As System.Windows.Forms.Button
  Friend WithEvents grdEmployers As FlexCell.Grid
  Friend WithEvents rtbEmpNotes As System.Windows.Forms.RichTextBox
  Friend WithEvents Label32 As System.Windows.Forms.Label
  Friend WithEvents chkEmpCurrent As System.Windows.Forms.CheckBox
  Friend WithEvents cmbEmpCategory As System.Windows.Forms.ComboBox
  Friend WithEvents txtEmpCell As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpEmail As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpWeb As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpPhone As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpAddPhysical2 As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpAddPhysical3 As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpAddPhysical4 As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpAddPhysical1 As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpAddPostal2 As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpAddPostal3 As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpAddPostal4 As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpAddPostal1 As System.Windows.Forms.TextBox
  Friend WithEvents txtEmpContact As System.Windows.Forms.TextBox
  Friend WithEvents txtEmployer As System.Windows.Forms.TextBox
  Friend WithEvents Label31 As System.Windows.Forms.Label
  Friend WithEvents Label30 As System.Windows.Forms.Label
  Friend WithEvents Label29 As System.Windows.Forms.Label
  Friend WithEvents Label28 As System.Windows.Forms.Label
  Friend WithEvents Label27 As System.Windows.Forms.Label
  Friend WithEvents Label26 As System.Windows.Forms.Label
  Friend WithEvents Label25 As System.Windows.Forms.Label
  Friend WithEvents Label22 As System.Windows.Forms.Label
  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents Deleteemployer As System.Windows.Forms.Button
  Friend WithEvents cmdAddemployer As System.Windows.Forms.Button
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtEmpGreet As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
End Namespace
