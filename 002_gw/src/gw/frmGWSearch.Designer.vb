Namespace gw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGWSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGWSearch))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTEC = New System.Windows.Forms.TextBox
        Me.grdSearch = New FlexCell.Grid
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Family Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(102, 6)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(115, 20)
        Me.txtName.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(131, 333)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 31)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "TEC Number"
        '
        'txtTEC
        '
        Me.txtTEC.Location = New System.Drawing.Point(102, 30)
        Me.txtTEC.Name = "txtTEC"
        Me.txtTEC.Size = New System.Drawing.Size(115, 20)
        Me.txtTEC.TabIndex = 5
        '
        'grdSearch
        '
        Me.grdSearch.CheckedImage = CType(resources.GetObject("grdSearch.CheckedImage"), System.Drawing.Bitmap)
        Me.grdSearch.Cols = 2
        Me.grdSearch.ExtendLastCol = True
        Me.grdSearch.Location = New System.Drawing.Point(15, 61)
        Me.grdSearch.Name = "grdSearch"
        Me.grdSearch.ScrollBars = FlexCell.ScrollBarsEnum.Vertical
        Me.grdSearch.Size = New System.Drawing.Size(202, 266)
        Me.grdSearch.TabIndex = 6
        Me.grdSearch.UncheckedImage = CType(resources.GetObject("grdSearch.UncheckedImage"), System.Drawing.Bitmap)
        '
        'frmGWSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 376)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdSearch)
        Me.Controls.Add(Me.txtTEC)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmGWSearch"
        Me.Text = "Student Search"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTEC As System.Windows.Forms.TextBox
    Friend WithEvents grdSearch As FlexCell.Grid
End Class
End Namespace
