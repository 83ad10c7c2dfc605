Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGWProgress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtResults5 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtResults4 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtResults6 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtResults7 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtResults0 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtResults1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtResults8 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtResults2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cpd1 = New C1.C1PrintDocument.C1PrintDocument
        Me.txtResults3 = New System.Windows.Forms.TextBox
        Me.txtResults9 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtResults10 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtResults11 = New System.Windows.Forms.TextBox
        Me.cmbSchool = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Number of standards passed"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(132, 404)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 32)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Print"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(225, 404)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 32)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtResults5
        '
        Me.txtResults5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults5.Location = New System.Drawing.Point(256, 228)
        Me.txtResults5.Name = "txtResults5"
        Me.txtResults5.Size = New System.Drawing.Size(56, 22)
        Me.txtResults5.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 231)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Number of credits taken"
        '
        'txtResults4
        '
        Me.txtResults4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults4.Location = New System.Drawing.Point(256, 200)
        Me.txtResults4.Name = "txtResults4"
        Me.txtResults4.Size = New System.Drawing.Size(56, 22)
        Me.txtResults4.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 203)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Average number of standards passed"
        '
        'txtResults6
        '
        Me.txtResults6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults6.Location = New System.Drawing.Point(256, 256)
        Me.txtResults6.Name = "txtResults6"
        Me.txtResults6.Size = New System.Drawing.Size(56, 22)
        Me.txtResults6.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 259)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(204, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Average Number of credits taken"
        '
        'txtResults7
        '
        Me.txtResults7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults7.Location = New System.Drawing.Point(256, 284)
        Me.txtResults7.Name = "txtResults7"
        Me.txtResults7.Size = New System.Drawing.Size(56, 22)
        Me.txtResults7.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 287)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(162, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Number of credits passed"
        '
        'txtResults0
        '
        Me.txtResults0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults0.Location = New System.Drawing.Point(256, 29)
        Me.txtResults0.Name = "txtResults0"
        Me.txtResults0.Size = New System.Drawing.Size(56, 22)
        Me.txtResults0.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(225, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Number of students taking standards"
        '
        'txtResults1
        '
        Me.txtResults1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults1.Location = New System.Drawing.Point(256, 111)
        Me.txtResults1.Name = "txtResults1"
        Me.txtResults1.Size = New System.Drawing.Size(56, 22)
        Me.txtResults1.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(169, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Number of standards taken"
        '
        'txtResults8
        '
        Me.txtResults8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults8.Location = New System.Drawing.Point(256, 312)
        Me.txtResults8.Name = "txtResults8"
        Me.txtResults8.Size = New System.Drawing.Size(56, 22)
        Me.txtResults8.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(25, 315)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(214, 32)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Average number of credits passed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                  " & _
            "  (per student)"
        '
        'txtResults2
        '
        Me.txtResults2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults2.Location = New System.Drawing.Point(256, 139)
        Me.txtResults2.Name = "txtResults2"
        Me.txtResults2.Size = New System.Drawing.Size(56, 22)
        Me.txtResults2.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(221, 16)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Average number of standards taken"
        '
        'cpd1
        '
        Me.cpd1.C1DPageSettings = "color:True;landscape:False;margins:100,100,100,100;papersize:827,1169,QQA0ACAAMgAx" & _
            "ADAAIAB4ACAAMgA5ADcAIABtAG0A"
        Me.cpd1.ColumnSpacingStr = "0.5in"
        DirectCast(Me.cpd1.ColumnSpacingUnit, C1.C1PrintDocument.UnitBase).DefaultType = True
        Me.cpd1.ColumnSpacingUnit.UnitValue = "0.5in"
        Me.cpd1.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Point
        Me.cpd1.DocumentName = ""
        '
        'txtResults3
        '
        Me.txtResults3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults3.Location = New System.Drawing.Point(256, 170)
        Me.txtResults3.Name = "txtResults3"
        Me.txtResults3.Size = New System.Drawing.Size(56, 22)
        Me.txtResults3.TabIndex = 20
        '
        'txtResults9
        '
        Me.txtResults9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults9.Location = New System.Drawing.Point(256, 83)
        Me.txtResults9.Name = "txtResults9"
        Me.txtResults9.Size = New System.Drawing.Size(56, 22)
        Me.txtResults9.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 16)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Total number of students"
        '
        'txtResults10
        '
        Me.txtResults10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults10.Location = New System.Drawing.Point(256, 351)
        Me.txtResults10.Name = "txtResults10"
        Me.txtResults10.Size = New System.Drawing.Size(56, 22)
        Me.txtResults10.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(25, 354)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(214, 32)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Average number of credits passed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                " & _
            "  (per placement)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(174, 16)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Total number of placements"
        '
        'txtResults11
        '
        Me.txtResults11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults11.Location = New System.Drawing.Point(256, 55)
        Me.txtResults11.Name = "txtResults11"
        Me.txtResults11.Size = New System.Drawing.Size(56, 22)
        Me.txtResults11.TabIndex = 25
        '
        'cmbSchool
        '
        Me.cmbSchool.FormattingEnabled = True
        Me.cmbSchool.Items.AddRange(New Object() {"All students", "Northfield Academy", "Riverside", "Lakeside", ""})
        Me.cmbSchool.Location = New System.Drawing.Point(91, 8)
        Me.cmbSchool.Name = "cmbSchool"
        Me.cmbSchool.Size = New System.Drawing.Size(138, 21)
        Me.cmbSchool.TabIndex = 27
        Me.cmbSchool.Visible = False
        '
        'frmGWProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 457)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbSchool)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtResults11)
        Me.Controls.Add(Me.txtResults10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtResults9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtResults3)
        Me.Controls.Add(Me.txtResults2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtResults8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtResults1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtResults0)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtResults7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtResults6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtResults4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtResults5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmGWProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Instant Progress Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtResults5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtResults4 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtResults6 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtResults7 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtResults0 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtResults1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtResults8 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtResults2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cpd1 As C1.C1PrintDocument.C1PrintDocument
    Friend WithEvents txtResults3 As System.Windows.Forms.TextBox
    Friend WithEvents txtResults9 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtResults10 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtResults11 As System.Windows.Forms.TextBox
    Friend WithEvents cmbSchool As System.Windows.Forms.ComboBox
End Class
End Namespace
