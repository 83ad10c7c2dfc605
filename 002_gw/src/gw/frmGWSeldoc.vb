' Lets the user pick one document, either a title from the Documents table or one of a fixed list
' of standard summaries and forms. Load fills both lists and shows the email the caller set.
' Picking an item in either list stores its text and a type code ("UD" or "ST") in public fields
' and closes the dialog with OK. The caller sets sEmail before showing the form and reads
' sDocSelected and sDoctype after it closes.
Namespace gw
Public Class frmGWSeldoc

    Public sDocSelected As String
    Public sDoctype As String
    Public sEmail As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sDocSelected = ""
        ' Ending the dialog hides it, so the caller can still read the public fields; an empty
        ' sDocSelected means cancelled, and sDoctype may keep an earlier value.
        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub lstUDDocs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUDDocs.SelectedIndexChanged
        sDocSelected = lstUDDocs.SelectedItem
        sDoctype = "UD"
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub lstSDocs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSDocs.SelectedIndexChanged
        sDocSelected = lstSDocs.SelectedItem
        sDoctype = "ST"
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmGWSeldoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wdb As WDABase

        lstUDDocs.Items.Clear()
        Dim dt As DataTable
        Dim i As Integer
        wdb = New WDABase
        wdb.OpenConnection("")

        wdb.SQL = "Select [Title]  from [Documents] order by [Title]"
        wdb.InitialiseCommand()
        wdb.InitialiseDataAdapter()
        dt = New DataTable()
        wdb.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Concatenating with "" turns a DBNull title into an empty entry instead of
                ' failing the load.
                lstUDDocs.Items.Add("" & dt.Rows(i).Item(0))
            Next
        End If
        ' The connection is released once the table is filled, so none stays open while the dialog
        ' waits.
        dt.Dispose()
        wdb.Dispose()

        lstSDocs.Items.Clear()
        lstSDocs.Items.Add("Personal summary")
        lstSDocs.Items.Add("Costs summary")
        lstSDocs.Items.Add("Achievements summary (with headings)")
        lstSDocs.Items.Add("Achievements summary (no headings)")
        lstSDocs.Items.Add("Gateway Student Enrolment Form (TEC)")
        lstSDocs.Items.Add("Gateway Student Amendment Form (TEC)")
        lstSDocs.Items.Add("Gateway Student Withdrawal Form (TEC)")
        lstSDocs.Items.Add("Gateway Standards Form (TEC) with results")
        lstSDocs.Items.Add("Gateway Standards Form (TEC) without results")

        ' Load reads this only once, and VB treats Nothing as equal to "", so an unset field shows
        ' the fallback text.
        If sEmail <> "" Then
            lblEmail.Text = sEmail
        Else
            lblEmail.Text = "Student has no email address"
        End If
    End Sub
End Class
End Namespace
