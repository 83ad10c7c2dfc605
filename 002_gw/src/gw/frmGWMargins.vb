Namespace gw
Public Class frmGWMargins
    Public iWhich As Integer
    Public sdefaults As String
    Public imarginleft, imarginright, imargintop, imarginBottom As Integer

    ''' <summary>
    ''' Seeds the boxes with sdefaults ("l|r|t|b") each time the dialog is shown.
    ''' </summary>
    Private Sub frmGWMargins_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Dim sPart() As String
        If Not Me.Visible Then Exit Sub
        sPart = Split(sdefaults & "|||", "|")
        txtLeft.Text = sPart(0)
        txtRight.Text = sPart(1)
        txtTop.Text = sPart(2)
        txtBottom.Text = sPart(3)
        chkHappy.Checked = False
    End Sub

    ''' <summary>
    ''' Sets the four margins for the caller and saves them; ticked, the "|Happy" tail makes
    ''' setup_printer use them from now on without asking.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim s As String
        imarginleft = CInt(Val(txtLeft.Text))
        imarginright = CInt(Val(txtRight.Text))
        imargintop = CInt(Val(txtTop.Text))
        imarginBottom = CInt(Val(txtBottom.Text))
        s = imarginleft & "|" & imarginright & "|" & imargintop & "|" & imarginBottom
        If chkHappy.Checked Then s = s & "|Happy"
        save_default("Margins " & iWhich.ToString, s)
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
End Namespace
