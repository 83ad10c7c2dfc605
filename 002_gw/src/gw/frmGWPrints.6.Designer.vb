Namespace gw
Partial Class frmGWPrints
    Inherits System.Windows.Forms.Form

    Friend WithEvents optList23 As System.Windows.Forms.RadioButton
    Friend WithEvents optList22 As System.Windows.Forms.RadioButton
    Friend WithEvents optList21 As System.Windows.Forms.RadioButton
    Friend WithEvents optList26 As System.Windows.Forms.RadioButton
    Friend WithEvents optList20 As System.Windows.Forms.RadioButton
    Friend WithEvents optList19 As System.Windows.Forms.RadioButton
    Friend WithEvents optList18 As System.Windows.Forms.RadioButton
    Friend WithEvents optList17 As System.Windows.Forms.RadioButton
    Friend WithEvents optList16 As System.Windows.Forms.RadioButton
    Friend WithEvents optList15 As System.Windows.Forms.RadioButton
    Friend WithEvents optList9 As System.Windows.Forms.RadioButton
    Friend WithEvents optList8 As System.Windows.Forms.RadioButton
    Friend WithEvents optList7 As System.Windows.Forms.RadioButton
    Friend WithEvents optList6 As System.Windows.Forms.RadioButton
    Friend WithEvents optList5 As System.Windows.Forms.RadioButton
    Friend WithEvents optList4 As System.Windows.Forms.RadioButton
    Friend WithEvents optList10 As System.Windows.Forms.RadioButton
    Friend WithEvents optList2 As System.Windows.Forms.RadioButton
    Friend WithEvents optList1 As System.Windows.Forms.RadioButton
    Friend WithEvents optList27 As System.Windows.Forms.RadioButton
    Friend WithEvents picSample As System.Windows.Forms.PictureBox
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmbTransport As System.Windows.Forms.ComboBox
    Friend WithEvents txtDate1 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents chkVarious As System.Windows.Forms.CheckBox
    Friend WithEvents cmdGeneratelist As System.Windows.Forms.Button
    Friend WithEvents txtDays2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDays1 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents grdYears3 As FlexCell.Grid
    Friend WithEvents chkEmps2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmps1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents txtProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtSchoolemail As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtEmailMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents cmdSendEmail As System.Windows.Forms.Button
    Friend WithEvents lblEmailDoc As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label

End Class
End Namespace
