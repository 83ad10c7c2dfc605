' Lookup dialog that finds a student by family name or TEC number. Typing queries the Students
' table and fills grdSearch, with the ID in hidden column 0 and a label in column 1. Choosing a
' row by digit key, Enter or click stores that ID in lFound and closes with OK. Button1 closes
' with Cancel and -999. bNameState and bTECState stop a search from starting while one of the same
' kind is still running.
Namespace gw
Public Class frmGWSearch
  Dim sSought As String
  Public lFound As Long
  Dim bNameState, bTECState As Boolean


  Private Sub frmGWSearch_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    Me.txtName.Focus()
  End Sub

  Private Sub frmGWSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    With grdSearch
      ' Column 0 and header row 0 are hidden. The 500 rows cap the results, because both fill
      ' loops stop at grdSearch.Rows.
      .Column(0).Width = 0
      .Column(1).Width = 50
      .Row(0).Height = 0
      .Rows = 500
    End With

  End Sub


  Private Sub txtName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
    Dim i, j, k, n As Integer

    If e.KeyCode = Keys.Enter Then
      ' Enter accepts only a single match: row 1 filled and row 2 empty.
      If Me.grdSearch.Cell(1, 1).Text <> "" And Me.grdSearch.Cell(2, 1).Text = "" Then
        Me.lFound = Val("" & Me.grdSearch.Cell(1, 0).Text)
        Me.DialogResult = DialogResult.OK
      End If
      Exit Sub
    End If
    ' Codes 49 to 57 are digit keys 1 to 9, so pressing 3 (code 51) gives k = 3 and picks row 3.
    ' This matches the number prefix written on the first nine rows.
    If e.KeyCode > 48 And e.KeyCode < 58 Then
      k = e.KeyCode - 48
      If Me.grdSearch.Cell(k, 1).Text <> "" Then
        Me.lFound = Val("" & Me.grdSearch.Cell(k, 0).Text)
        Me.DialogResult = DialogResult.OK
      End If
      Exit Sub
    End If

    If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
      grdSearch.Range(0, 0, grdSearch.Rows - 1, grdSearch.Cols - 1).ClearAll()
      Exit Sub
    End If
    ' Letter keys arrive as uppercase key codes, so only A to Z pass this check.
    If InStr("abcedefghijklmnopqrstuvwxyzABCEDFGHIJKLMNOPQRSTUVWXYZ", Chr(e.KeyCode)) <= 0 Then Exit Sub   'avoid unexpexted codes

    ' KeyDown fires before the letter reaches txtName.Text, so the letter is appended to build the
    ' prefix: "SM" plus S gives "SMS".
    sSought = UCase(txtName.Text & Chr(e.KeyCode))
    n = Len(sSought)

    grdSearch.Range(0, 0, grdSearch.Rows - 1, grdSearch.Cols - 1).ClearAll()

    j = 0
    ' The flag is cleared in Finally, so a failed query does not block later searches.
    If sSought <> "" And bNameState = False Then
      bNameState = True
      Dim dtStudents As DataTable
      Dim wda As New WDABase
      Try
      wda.OpenConnection("")
      ' Apostrophes are doubled so they stay inside the SQL literal, and the trailing % makes this
      ' a prefix match.
      wda.SQL = "Select [ID], [Family name], [First names] from [Students] where ucase([Family name]) like '" & Replace(UCase(sSought), "'", "''") & "%'"
      wda.InitialiseCommand()
      wda.InitialiseDataAdapter()
      dtStudents = New DataTable
      wda.FillDataTable(dtStudents)
      If dtStudents.Rows.Count > 0 Then

        For i = 0 To (dtStudents.Rows.Count - 1)
          j += 1
          ' j starts rows at 1 because row 0 is the header.
          If j >= grdSearch.Rows Then Exit For
          If j < 10 Then
            grdSearch.Cell(j, 0).Text = "" & (dtStudents.Rows(i).Item(0).ToString)
            grdSearch.Cell(j, 1).Text = j.ToString() & " " & dtStudents.Rows(i).Item(1) & ", " & dtStudents.Rows(i).Item(2)
          Else
            grdSearch.Cell(j, 0).Text = "" & (dtStudents.Rows(i).Item(0).ToString)
            grdSearch.Cell(j, 1).Text = "" & dtStudents.Rows(i).Item(1) & ", " & dtStudents.Rows(i).Item(2)
          End If
        Next

      End If

      dtStudents.Dispose()
      Finally
      wda.Dispose()

      bNameState = False
      End Try
    End If

  End Sub

  Private Sub txtTEC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTec.TextChanged
    Dim i, j, n As Integer

    ' Runs on every change, deletions included. Empty text only clears the grid.
    sSought = UCase(txtTEC.Text)
    n = Len(sSought)

    grdSearch.Range(0, 0, grdSearch.Rows - 1, grdSearch.Cols - 1).ClearAll()

    j = 0
    If sSought <> "" And bTECState = False Then
      bTECState = True
      Dim dtStudents As DataTable
      Dim wda As New WDABase
      Try
      wda.OpenConnection("")
      wda.SQL = "Select [ID], [Family name], [First names], [TEC number] from [Students] where ucase([TEC number]) like '" & Replace(UCase(sSought), "'", "''") & "%'"
      wda.InitialiseCommand()
      wda.InitialiseDataAdapter()
      dtStudents = New DataTable
      wda.FillDataTable(dtStudents)
      If dtStudents.Rows.Count > 0 Then

        For i = 0 To (dtStudents.Rows.Count - 1)
          If i + 1 >= grdSearch.Rows Then Exit For
          grdSearch.Cell(i + 1, 0).Text = "" & (dtStudents.Rows(i).Item(0).ToString)
          grdSearch.Cell(i + 1, 1).Text = " " & dtStudents.Rows(i).Item(3) & " " & dtStudents.Rows(i).Item(1) & ", " & dtStudents.Rows(i).Item(2)
        Next

      End If

      dtStudents.Dispose()
      Finally
      wda.Dispose()

      bTECState = False
      End Try

    End If

  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' -999 means nothing was chosen; ending the dialog hides the form and leaves lFound readable.
    Me.lFound = -999
    Me.DialogResult = DialogResult.Cancel
  End Sub

  Private Sub grdSearch_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles grdSearch.Click
    Dim k As Integer
    ' Row 0 is never filled, so a click on it does nothing.
    k = grdSearch.MouseRow
    If Me.grdSearch.Cell(k, 1).Text <> "" Then
      Me.lFound = Val("" & Me.grdSearch.Cell(k, 0).Text)
      Me.DialogResult = DialogResult.OK
    End If
  End Sub
End Class
End Namespace
