Namespace gw
Partial Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtStudets6 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets7 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets8 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets9 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets10 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets11 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets12 As System.Windows.Forms.TextBox
    Friend WithEvents txtStudets1 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds12 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds2 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds3 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds4 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds5 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds6 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds7 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds8 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds9 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds10 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds11 As System.Windows.Forms.TextBox
    Friend WithEvents txtStuds1 As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents txtOvers As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers12 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers4 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers5 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers6 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers7 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers8 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers9 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers10 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers11 As System.Windows.Forms.TextBox
    Friend WithEvents txtOvers1 As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents txtOthers As System.Windows.Forms.TextBox
    Friend WithEvents txtOthers12 As System.Windows.Forms.TextBox
    Friend WithEvents txtOthers2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOthers3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOthers4 As System.Windows.Forms.TextBox
    Friend WithEvents txtOthers5 As System.Windows.Forms.TextBox
    Friend WithEvents txtOthers6 As System.Windows.Forms.TextBox
End Class
End Namespace
