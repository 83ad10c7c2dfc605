Namespace gw
Partial Class frmGWConfiguration
    ''' <summary>
    ''' Shows the ethnicity list of the program in both KAMAR ethnicity lists.
    ''' </summary>
    Private Sub load_ethnicities()
        Dim cmbeth As New ComboBox
        basGW.load_ethnicities(cmbeth)
        For Each lst As ListBox In New ListBox() {lstEths1, lstEths2}
            lst.Items.Clear()
            For Each o As Object In cmbeth.Items
                lst.Items.Add(o)
            Next
        Next
        cmbeth.Dispose()
    End Sub
End Class
End Namespace
