Namespace gw
''' <summary>
''' Picks KAMAR / The Edge classes for bringing students into Gateway. The classes are the codes in
''' field 3 of the M (class membership) lines of selbetor.csv, each following its student's S line.
''' </summary>
Public Class frmGWKamar
    Public sClasses As String

    Private Sub frmGWKamar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fd As Integer
        Dim sTemp As String
        Dim sPart() As String
        sClasses = ""
        clbClasses.Items.Clear()
        If Dir(sApppath & "\selbetor.csv", FileAttribute.Normal) = "" Then
            MsgBox("You have indicated that you are using KAMAR or The Edge as your Student Management System but the export file 'selbetor.csv' cannot be found.")
            Exit Sub
        End If
        fd = FreeFile()
        FileOpen(fd, sApppath & "\selbetor.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        Do While Not EOF(fd)
            sTemp = sTidy(LineInput(fd))
            If sLeft(sTemp & "  ", 2) = "M," Then
                sPart = Split(sTemp & ",,", ",")
                sTemp = Trim(sPart(2))
                If sTemp <> "" And Not clbClasses.Items.Contains(sTemp) Then clbClasses.Items.Add(sTemp)
            End If
        Loop
        FileClose(fd)
        If clbClasses.Items.Count = 0 Then MsgBox("No classes were found in 'selbetor.csv'.")
    End Sub

    ''' <summary>
    ''' Returns the ticked classes in frmGWCMCLasses' form: a two-character line number (" 0": KAMAR
    ''' has no option lines), the class code and "|" for each, e.g. " 012ENG| 012MAT|".
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim i As Integer
        sClasses = ""
        For i = 0 To clbClasses.CheckedItems.Count - 1
            sClasses = sClasses & " 0" & clbClasses.CheckedItems(i).ToString & "|"
        Next
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        sClasses = ""
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
End Namespace
