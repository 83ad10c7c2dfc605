Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGWMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuYears = New System.Windows.Forms.ToolStripMenuItem
        Me.lblYear = New System.Windows.Forms.Label
        Me.cmdStudents = New System.Windows.Forms.Button
        Me.cmdPrints = New System.Windows.Forms.Button
        Me.cmdConfiguration = New System.Windows.Forms.Button
        Me.cmdUtilities = New System.Windows.Forms.Button
        Me.cmdProgress = New System.Windows.Forms.Button
        Me.rtb1 = New System.Windows.Forms.RichTextBox
        Me.rtb2 = New System.Windows.Forms.RichTextBox
        Me.rtb3 = New System.Windows.Forms.RichTextBox
        Me.picTEC = New System.Windows.Forms.PictureBox
        Me.picGW = New System.Windows.Forms.PictureBox
        Me.pic6paths = New System.Windows.Forms.PictureBox
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuYears})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.mnuYears.Name = "mnuYears"
        Me.mnuYears.Text = "Change to another year"
        '
        'lblYear
        '
        Me.lblYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblYear.Location = New System.Drawing.Point(20, 36)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(200, 24)
        Me.lblYear.Text = "Year : "
        '
        'area buttons
        '
        Me.cmdStudents.Location = New System.Drawing.Point(20, 72)
        Me.cmdStudents.Name = "cmdStudents"
        Me.cmdStudents.Size = New System.Drawing.Size(200, 36)
        Me.cmdStudents.Text = "Students"
        Me.cmdPrints.Location = New System.Drawing.Point(20, 114)
        Me.cmdPrints.Name = "cmdPrints"
        Me.cmdPrints.Size = New System.Drawing.Size(200, 36)
        Me.cmdPrints.Text = "Prints and Lists"
        Me.cmdConfiguration.Location = New System.Drawing.Point(20, 156)
        Me.cmdConfiguration.Name = "cmdConfiguration"
        Me.cmdConfiguration.Size = New System.Drawing.Size(200, 36)
        Me.cmdConfiguration.Text = "Configuration"
        Me.cmdUtilities.Location = New System.Drawing.Point(20, 198)
        Me.cmdUtilities.Name = "cmdUtilities"
        Me.cmdUtilities.Size = New System.Drawing.Size(200, 36)
        Me.cmdUtilities.Text = "Utilities"
        Me.cmdProgress.Location = New System.Drawing.Point(20, 240)
        Me.cmdProgress.Name = "cmdProgress"
        Me.cmdProgress.Size = New System.Drawing.Size(200, 36)
        Me.cmdProgress.Text = "Instant Progress Report"
        '
        'hidden helpers
        '
        Me.rtb1.Name = "rtb1"
        Me.rtb1.Visible = False
        Me.rtb2.Name = "rtb2"
        Me.rtb2.Visible = False
        Me.rtb3.Name = "rtb3"
        Me.rtb3.Visible = False
        Me.picTEC.Name = "picTEC"
        Me.picTEC.Image = New System.Drawing.Bitmap(61, 18)
        Me.picTEC.Visible = False
        Me.picGW.Name = "picGW"
        Me.picGW.Image = New System.Drawing.Bitmap(61, 18)
        Me.picGW.Visible = False
        Me.pic6paths.Name = "pic6paths"
        Me.pic6paths.Image = New System.Drawing.Bitmap(60, 60)
        Me.pic6paths.Visible = False
        '
        'frmGWMain
        '
        Me.ClientSize = New System.Drawing.Size(240, 292)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.cmdStudents)
        Me.Controls.Add(Me.cmdPrints)
        Me.Controls.Add(Me.cmdConfiguration)
        Me.Controls.Add(Me.cmdUtilities)
        Me.Controls.Add(Me.cmdProgress)
        Me.Controls.Add(Me.rtb1)
        Me.Controls.Add(Me.rtb2)
        Me.Controls.Add(Me.rtb3)
        Me.Controls.Add(Me.picTEC)
        Me.Controls.Add(Me.picGW)
        Me.Controls.Add(Me.pic6paths)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmGWMain"
        Me.Text = "Gateway"
        Me.MenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuYears As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents cmdStudents As System.Windows.Forms.Button
    Friend WithEvents cmdPrints As System.Windows.Forms.Button
    Friend WithEvents cmdConfiguration As System.Windows.Forms.Button
    Friend WithEvents cmdUtilities As System.Windows.Forms.Button
    Friend WithEvents cmdProgress As System.Windows.Forms.Button
    Friend WithEvents rtb1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtb3 As System.Windows.Forms.RichTextBox
    Friend WithEvents picTEC As System.Windows.Forms.PictureBox
    Friend WithEvents picGW As System.Windows.Forms.PictureBox
    Friend WithEvents pic6paths As System.Windows.Forms.PictureBox
End Class
End Namespace
