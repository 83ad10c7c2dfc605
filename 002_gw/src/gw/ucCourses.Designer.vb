Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCourses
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstCourses = New System.Windows.Forms.ListBox
        Me.cmdAddcourse = New System.Windows.Forms.Button
        Me.cmdDeletecourse = New System.Windows.Forms.Button
        Me.txtCourse = New System.Windows.Forms.TextBox
        Me.txtStart = New System.Windows.Forms.TextBox
        Me.txtEnd = New System.Windows.Forms.TextBox
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.txtTimes = New System.Windows.Forms.TextBox
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.cmbProvider = New System.Windows.Forms.ComboBox
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtCell = New System.Windows.Forms.TextBox
        Me.lstUnits = New System.Windows.Forms.ListBox
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.cmdAddunit = New System.Windows.Forms.Button
        Me.cmdRemoveunit = New System.Windows.Forms.Button
        Me.lstOthers = New System.Windows.Forms.ListBox
        Me.txtCertificate = New System.Windows.Forms.TextBox
        Me.cmdAddcert = New System.Windows.Forms.Button
        Me.cmdRemovecert = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.lstCourses.Location = New System.Drawing.Point(12, 30)
        Me.lstCourses.Size = New System.Drawing.Size(250, 446)
        Me.lstCourses.Name = "lstCourses"
        Me.lstCourses.TabIndex = 0
        Me.cmdAddcourse.Location = New System.Drawing.Point(12, 488)
        Me.cmdAddcourse.Size = New System.Drawing.Size(120, 28)
        Me.cmdAddcourse.Text = "Add course"
        Me.cmdAddcourse.Name = "cmdAddcourse"
        Me.cmdAddcourse.TabIndex = 1
        Me.cmdDeletecourse.Location = New System.Drawing.Point(142, 488)
        Me.cmdDeletecourse.Size = New System.Drawing.Size(120, 28)
        Me.cmdDeletecourse.Text = "Delete course"
        Me.cmdDeletecourse.Name = "cmdDeletecourse"
        Me.cmdDeletecourse.TabIndex = 2
        Me.txtCourse.Location = New System.Drawing.Point(380, 30)
        Me.txtCourse.Size = New System.Drawing.Size(300, 20)
        Me.txtCourse.Tag = "1"
        Me.txtCourse.Name = "txtCourse"
        Me.txtCourse.TabIndex = 3
        Me.txtStart.Location = New System.Drawing.Point(380, 56)
        Me.txtStart.Size = New System.Drawing.Size(300, 20)
        Me.txtStart.Tag = "2"
        Me.txtStart.Name = "txtStart"
        Me.txtStart.TabIndex = 4
        Me.txtEnd.Location = New System.Drawing.Point(380, 82)
        Me.txtEnd.Size = New System.Drawing.Size(300, 20)
        Me.txtEnd.Tag = "3"
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.TabIndex = 5
        Me.txtDuration.Location = New System.Drawing.Point(380, 108)
        Me.txtDuration.Size = New System.Drawing.Size(300, 20)
        Me.txtDuration.Tag = "4"
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.TabIndex = 6
        Me.txtTimes.Location = New System.Drawing.Point(380, 134)
        Me.txtTimes.Size = New System.Drawing.Size(300, 20)
        Me.txtTimes.Tag = "5"
        Me.txtTimes.Name = "txtTimes"
        Me.txtTimes.TabIndex = 7
        Me.txtCost.Location = New System.Drawing.Point(380, 160)
        Me.txtCost.Size = New System.Drawing.Size(300, 20)
        Me.txtCost.Tag = "6"
        Me.txtCost.Name = "txtCost"
        Me.txtCost.TabIndex = 8
        Me.cmbProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProvider.Location = New System.Drawing.Point(380, 186)
        Me.cmbProvider.Size = New System.Drawing.Size(300, 21)
        Me.cmbProvider.Name = "cmbProvider"
        Me.cmbProvider.TabIndex = 9
        Me.txtContact.Location = New System.Drawing.Point(380, 212)
        Me.txtContact.Size = New System.Drawing.Size(300, 20)
        Me.txtContact.Tag = "10"
        Me.txtContact.Name = "txtContact"
        Me.txtContact.TabIndex = 10
        Me.txtPhone.Location = New System.Drawing.Point(380, 238)
        Me.txtPhone.Size = New System.Drawing.Size(300, 20)
        Me.txtPhone.Tag = "11"
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.TabIndex = 11
        Me.txtCell.Location = New System.Drawing.Point(380, 264)
        Me.txtCell.Size = New System.Drawing.Size(300, 20)
        Me.txtCell.Tag = "12"
        Me.txtCell.Name = "txtCell"
        Me.txtCell.TabIndex = 12
        Me.lstUnits.Location = New System.Drawing.Point(285, 320)
        Me.lstUnits.Size = New System.Drawing.Size(260, 160)
        Me.lstUnits.Name = "lstUnits"
        Me.lstUnits.TabIndex = 13
        Me.txtUnit.Location = New System.Drawing.Point(285, 492)
        Me.txtUnit.Size = New System.Drawing.Size(110, 20)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.TabIndex = 14
        Me.cmdAddunit.Location = New System.Drawing.Point(405, 488)
        Me.cmdAddunit.Size = New System.Drawing.Size(65, 28)
        Me.cmdAddunit.Text = "Add"
        Me.cmdAddunit.Name = "cmdAddunit"
        Me.cmdAddunit.TabIndex = 15
        Me.cmdRemoveunit.Location = New System.Drawing.Point(480, 488)
        Me.cmdRemoveunit.Size = New System.Drawing.Size(65, 28)
        Me.cmdRemoveunit.Text = "Remove"
        Me.cmdRemoveunit.Name = "cmdRemoveunit"
        Me.cmdRemoveunit.TabIndex = 16
        Me.lstOthers.Location = New System.Drawing.Point(565, 320)
        Me.lstOthers.Size = New System.Drawing.Size(270, 160)
        Me.lstOthers.Name = "lstOthers"
        Me.lstOthers.TabIndex = 17
        Me.txtCertificate.Location = New System.Drawing.Point(565, 492)
        Me.txtCertificate.Size = New System.Drawing.Size(120, 20)
        Me.txtCertificate.Name = "txtCertificate"
        Me.txtCertificate.TabIndex = 18
        Me.cmdAddcert.Location = New System.Drawing.Point(695, 488)
        Me.cmdAddcert.Size = New System.Drawing.Size(65, 28)
        Me.cmdAddcert.Text = "Add"
        Me.cmdAddcert.Name = "cmdAddcert"
        Me.cmdAddcert.TabIndex = 19
        Me.cmdRemovecert.Location = New System.Drawing.Point(770, 488)
        Me.cmdRemovecert.Size = New System.Drawing.Size(65, 28)
        Me.cmdRemovecert.Text = "Remove"
        Me.cmdRemovecert.Name = "cmdRemovecert"
        Me.cmdRemovecert.TabIndex = 20
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Text = "Courses"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 21
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(285, 33)
        Me.Label2.Text = "Course"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 22
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(285, 59)
        Me.Label3.Text = "Start date"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 23
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(285, 85)
        Me.Label4.Text = "End date"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 24
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(285, 111)
        Me.Label5.Text = "Duration"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 25
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(285, 137)
        Me.Label6.Text = "Times"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 26
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(285, 163)
        Me.Label7.Text = "Cost"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 27
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(285, 189)
        Me.Label8.Text = "Provider"
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 28
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(285, 215)
        Me.Label9.Text = "Contact"
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 29
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(285, 241)
        Me.Label10.Text = "Phone"
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 30
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(285, 267)
        Me.Label11.Text = "Cell"
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 31
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(285, 300)
        Me.Label12.Text = "Standards (add by code)"
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 32
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(565, 300)
        Me.Label13.Text = "Certificates"
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 33
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdRemovecert)
        Me.Controls.Add(Me.cmdAddcert)
        Me.Controls.Add(Me.txtCertificate)
        Me.Controls.Add(Me.lstOthers)
        Me.Controls.Add(Me.cmdRemoveunit)
        Me.Controls.Add(Me.cmdAddunit)
        Me.Controls.Add(Me.txtUnit)
        Me.Controls.Add(Me.lstUnits)
        Me.Controls.Add(Me.txtCell)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.cmbProvider)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.txtTimes)
        Me.Controls.Add(Me.txtDuration)
        Me.Controls.Add(Me.txtEnd)
        Me.Controls.Add(Me.txtStart)
        Me.Controls.Add(Me.txtCourse)
        Me.Controls.Add(Me.cmdDeletecourse)
        Me.Controls.Add(Me.cmdAddcourse)
        Me.Controls.Add(Me.lstCourses)
        Me.Name = "ucCourses"
        Me.Size = New System.Drawing.Size(854, 549)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstCourses As System.Windows.Forms.ListBox
    Friend WithEvents cmdAddcourse As System.Windows.Forms.Button
    Friend WithEvents cmdDeletecourse As System.Windows.Forms.Button
    Friend WithEvents txtCourse As System.Windows.Forms.TextBox
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents txtEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents txtTimes As System.Windows.Forms.TextBox
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents cmbProvider As System.Windows.Forms.ComboBox
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCell As System.Windows.Forms.TextBox
    Friend WithEvents lstUnits As System.Windows.Forms.ListBox
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddunit As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveunit As System.Windows.Forms.Button
    Friend WithEvents lstOthers As System.Windows.Forms.ListBox
    Friend WithEvents txtCertificate As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddcert As System.Windows.Forms.Button
    Friend WithEvents cmdRemovecert As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
End Namespace
