Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGWCMCLasses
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWCMCLasses))
        Me.grdOptions = New FlexCell.Grid()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'grdOptions
        '
        Me.grdOptions.CheckedImage = CType(resources.GetObject("grdOptions.CheckedImage"), System.Drawing.Bitmap)
        Me.grdOptions.Cols = 27
        Me.grdOptions.Location = New System.Drawing.Point(12, 55)
        Me.grdOptions.Name = "grdOptions"
        Me.grdOptions.Size = New System.Drawing.Size(613, 271)
        Me.grdOptions.TabIndex = 0
        Me.grdOptions.UncheckedImage = CType(resources.GetObject("grdOptions.UncheckedImage"), System.Drawing.Bitmap)
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(547, 332)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(78, 25)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(437, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Selection of option classes for addition of students to Gateway"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(524, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Students who are members of any classes selected below will be added to the Gatewa" & _
            "y database of students."
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(166, 177)
        Me.pb1.Maximum = 16
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(283, 22)
        Me.pb1.Step = 1
        Me.pb1.TabIndex = 4
        Me.pb1.Visible = False
        '
        'frmGWCMCLasses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 358)
        Me.ControlBox = False
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.grdOptions)
        Me.Name = "frmGWCMCLasses"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdOptions As FlexCell.Grid
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
End Class
End Namespace
