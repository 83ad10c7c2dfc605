' Modal text dialog: OK copies the box into sComment, Cancel stores the literal "Cancel", and each
' activation puts the caret after the existing text.
Namespace gw
Public Class frmGWComment
    Public sComment As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' DialogResult, not sComment, tells cancelling apart from a typed "Cancel".
        sComment = "Cancel"
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sComment = txtComment.Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmGWComment_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtComment.SelectionStart = Len(txtComment.Text)

    End Sub
End Class
End Namespace
