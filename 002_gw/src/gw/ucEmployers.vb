' A user control for keeping employer records: a grid lists employers by name, and a set of fields
' edits the one selected. Picking a grid row loads the full record into the fields. Leaving a
' field writes that one column straight back to the Employers table through WDABase, so there is
' no separate save step. The shared lEmployerID names the record being edited, with -1 meaning
' none, and bSetting stops write-back while code fills the fields. A new employer exists only once
' a name is typed, because the name field's lost-focus inserts the row and fetches its ID; only
' then will the other fields save. Enter, Down and Up step focus through the fields in a fixed
' order.
Namespace gw
Public Class ucEmployers

  ''' <summary>
  ''' ID of the employer shown in the fields. -1 means no saved record is selected, and every field
  ''' handler then refuses to save.
  ''' </summary>
  Dim lEmployerID As Long
  ''' <summary>
  ''' Set while code fills or clears controls, so the change and lost-focus handlers that test it
  ''' skip their database writes.
  ''' </summary>
  Dim bSetting As Boolean
  Dim Style1 As String = "####0.00"
  Dim style2 As String = "0.00"
  Dim Style3 As String = "#####0.00"
  ''' <summary>
  ''' Employer name as it stood when the name box took focus, so its lost-focus handler can tell
  ''' whether the user changed anything.
  ''' </summary>
  Dim sDatain As String

  ''' <summary>
  ''' Empties every field and returns to the no-employer state. bSetting is raised first because
  ''' setting chkEmpCurrent.Checked and cmbEmpCategory.Text can fire their change handlers, and
  ''' those would otherwise write blanks to the database.
  ''' </summary>
  Public Sub clear_employer()
    bSetting = True
    txtEmpAddPhysical1.Text = ""
    txtEmpAddPhysical2.Text = ""
    txtEmpAddPhysical3.Text = ""
    txtEmpAddPhysical4.Text = ""
    txtEmpAddPostal1.Text = ""
    txtEmpAddPostal2.Text = ""
    txtEmpAddPostal3.Text = ""
    txtEmpAddPostal4.Text = ""
    txtEmployer.Text = ""
    txtEmpCell.Text = ""
    txtEmpPhone.Text = ""
    txtEmpEmail.Text = ""
    txtEmpWeb.Text = ""
    txtEmpContact.Text = ""
    txtEmpGreet.Text = ""
    chkEmpCurrent.Checked = False
    cmbEmpCategory.Text = ""
    ' The -1 sentinel makes the next name typed go through the insert path in
    ' txtEmployer_LostFocus.
    lEmployerID = -1
    rtbEmpNotes.Text = ""
    bSetting = False
  End Sub

  ''' <summary>
  ''' Rebuilds the grid from the Employers table. Column 0 holds the ID and column 1 the name, and
  ''' row 0 is the header.
  ''' </summary>
  Public Sub load_employers()
    Dim dt As DataTable
    Dim l1, l2 As Integer
    Dim wda As WDABase
    With grdEmployers
      ' Column 0 is given zero width so the ID travels with each row but stays hidden. Setting
      ' Rows to 1 drops every data row and keeps only the header.
      .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
      .Column(0).Width = 0
      .Rows = 1
      .Cell(0, 1).Text = "Employer"
    End With
    wda = New WDABase
    wda.OpenConnection("")
    ' The ORDER BY makes the grid alphabetical, which is also the order the duplicate-name scan
    ' walks.
    wda.SQL = "Select [ID], [Employer] from [Employers] order by [Employer]"
    wda.InitialiseCommand()
    wda.InitialiseDataAdapter()
    dt = New DataTable
    wda.FillDataTable(dt)
    If dt.Rows.Count > 0 Then
      For l1 = 0 To dt.Rows.Count - 1
        grdEmployers.Rows += 1
        ' Concatenating with "" turns a DBNull field into an empty string instead of raising an
        ' error.
        grdEmployers.Cell(grdEmployers.Rows - 1, 0).Text = "" & dt.Rows(l1).Item(0).ToString
        grdEmployers.Cell(grdEmployers.Rows - 1, 1).Text = "" & dt.Rows(l1).Item(1)
      Next
    End If
    dt.Dispose()
    wda.Dispose()
  End Sub

  ''' <summary>
  ''' Row 0 is the header, so only data rows load a record. Val turns non-numeric text into 0, which
  ''' matches no employer, so the fields stay as they were.
  ''' </summary>
  Private Sub grdEmployers_EnterRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.EnterRowEventArgs) Handles grdEmployers.EnterRow
    If e.Row <= 0 Then Exit Sub
    lEmployerID = CLng(Val(grdEmployers.Cell(e.Row, 0).Text))
    display_employer()
  End Sub

  Private Sub grdEmployers_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdEmployers.MouseDown
  End Sub

  ''' <summary>
  ''' Loads the single row for lEmployerID into the fields. If no row comes back, the fields keep
  ''' their previous contents.
  ''' </summary>
  Private Sub display_employer()
    Dim wda As WDABase
    Dim dt As DataTable
    wda = New WDABase
    wda.OpenConnection("")
    ' SELECT * means the fields below are read by column position, not by name. Reordering the
    ' table's columns would put values into the wrong boxes.
    wda.SQL = "Select * from [Employers] where [ID] = " & lEmployerID
    wda.InitialiseCommand()
    wda.InitialiseDataAdapter()
    dt = New DataTable
    wda.FillDataTable(dt)
    If dt.Rows.Count > 0 Then
      bSetting = True
      ' Positions used: 1 name, 2 contact, 3 to 6 postal lines, 7 phone, 8 cell, 9 email, 10 note,
      ' 11 to 14 physical lines, 15 web, 16 current flag, 17 category, 18 greeting.
      txtEmployer.Text = "" & dt.Rows(0).Item(1)
      txtEmpCell.Text = "" & dt.Rows(0).Item(8)
      txtEmpPhone.Text = "" & dt.Rows(0).Item(7)
      txtEmpEmail.Text = "" & dt.Rows(0).Item(9)
      txtEmpWeb.Text = "" & dt.Rows(0).Item(15)
      txtEmpContact.Text = "" & dt.Rows(0).Item(2)
      txtEmpGreet.Text = "" & dt.Rows(0).Item(18)
      ' The Current column uses -1 for true and 0 for false, the same values
      ' chkEmpCurrent_CheckedChanged writes.
      If dt.Rows(0).Item(16) = -1 Then
        chkEmpCurrent.Checked = True
      Else
        chkEmpCurrent.Checked = False
      End If
      cmbEmpCategory.Text = "" & dt.Rows(0).Item(17)
      ' Notes that start with the RTF header "{\rtf" go in through the Rtf property so their
      ' formatting survives. Anything else is shown as plain text. The five appended spaces give
      ' sLeft at least five characters even when the note is empty.
      If sLeft("" & dt.Rows(0).Item(10) & "     ", 5) = "{\rtf" Then
        rtbEmpNotes.Rtf = "" & dt.Rows(0).Item(10)
      Else
        rtbEmpNotes.Text = "" & dt.Rows(0).Item(10)
      End If
      txtEmpAddPhysical1.Text = "" & dt.Rows(0).Item(11)
      txtEmpAddPhysical2.Text = "" & dt.Rows(0).Item(12)
      txtEmpAddPhysical3.Text = "" & dt.Rows(0).Item(13)
      txtEmpAddPhysical4.Text = "" & dt.Rows(0).Item(14)
      txtEmpAddPostal1.Text = "" & dt.Rows(0).Item(3)
      txtEmpAddPostal2.Text = "" & dt.Rows(0).Item(4)
      txtEmpAddPostal3.Text = "" & dt.Rows(0).Item(5)
      txtEmpAddPostal4.Text = "" & dt.Rows(0).Item(6)
      bSetting = False
    End If
    dt.Dispose()
    wda.Dispose()
  End Sub

  ''' <summary>
  ''' Records the starting name so that merely tabbing through the box does not trigger a save.
  ''' </summary>
  Private Sub txtEmployer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployer.GotFocus
    sDatain = txtEmployer.Text
  End Sub

  ''' <summary>
  ''' On the name field, Up has no earlier field to go to, so only Enter and Down move focus (on to
  ''' the category).
  ''' </summary>
  Private Sub txtEmployer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmployer.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      cmbEmpCategory.Focus()
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
    End If
  End Sub

  ''' <summary>
  ''' Saves the employer name. For a new employer (ID -1) it inserts a row and looks up the new ID;
  ''' for an existing one it renames the row. Either way the grid is then reloaded.
  ''' </summary>
  Private Sub txtEmployer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployer.LostFocus
    Dim l1 As Integer
    Dim bAlready As Boolean
    Dim sSQL As String
    ' Nothing is saved during programmatic filling, for an empty name, or when the text is
    ' unchanged since focus arrived.
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Then Exit Sub
    If txtEmployer.Text = sDatain Then Exit Sub
    ' Duplicate names are checked only when creating an employer. The scan compares exact text
    ' against grid column 1 from row 1 down. A rename skips this check.
    If lEmployerID = CLng(-1) Then
      bAlready = False
      For l1 = 1 To grdEmployers.Rows - 1
        If grdEmployers.Cell(l1, 1).Text = txtEmployer.Text Then
          bAlready = True
          Exit For
        End If
      Next
    Else
      bAlready = False
    End If
    If bAlready = True Then
      MsgBox("You already have an employer of this name.")
      ' The name box is cleared, so lEmployerID stays -1 and the other fields still will not save.
      txtEmployer.Text = ""
      Exit Sub
    End If
    If lEmployerID = CLng(-1) Then
      Dim wda As WDABase
      Dim dt As DataTable

      wda = New WDABase
      ' The insert sets only the name. Every other column is filled later, one lost-focus at a
      ' time.
      wda.SQL = "INSERT INTO [Employers] ([Employer]) " & _
                  "VALUES ('" & twinapostrophes(txtEmployer.Text) & "')"
      wda.InitialiseCommand()
      wda.OpenConnection("")
      l1 = wda.Command.ExecuteNonQuery
      wda.CloseConnection()
      wda.Dispose()

      wda = New WDABase
      wda.OpenConnection("")
      ' The new ID is found by matching the name just inserted. If several rows share that name,
      ' the first row returned supplies the ID.
      wda.SQL = "Select [ID] from [Employers] where [Employer] = '" & twinapostrophes(txtEmployer.Text) & "'"
      wda.InitialiseCommand()
      wda.InitialiseDataAdapter()
      dt = New DataTable
      wda.FillDataTable(dt)

      If dt.Rows.Count > 0 Then
        ' From here on lEmployerID is a real ID, which unlocks saving in all the other field
        ' handlers.
        lEmployerID = CLng(Val(dt.Rows(0).Item(0)))
      End If
      wda.CloseConnection()
      wda.Dispose()
      ' Reloading puts the new name in its sorted place in the grid.
      load_employers()
    Else
      ' Renames in place by ID. The grid is reloaded so the list shows the new name.
      sSQL = "Update [Employers] set [Employer] = '" & twinapostrophes(txtEmployer.Text) & "' where [ID] = " & lEmployerID
      Dim wda As WDABase = New WDABase
      wda.update(sSQL)
      wda.Dispose()
      load_employers()
    End If
  End Sub

  ''' <summary>
  ''' Enters new-employer mode: clears the fields and puts the cursor in the name box, so the next
  ''' name typed is inserted.
  ''' </summary>
  Private Sub cmdAddemployer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddemployer.Click
    lEmployerID = -1
    clear_employer()
    lEmployerID = -1
    txtEmployer.Focus()
  End Sub

  ''' <summary>
  ''' Writes the current flag as -1 or 0 as soon as the box is toggled. With no named, saved
  ''' employer it shows a message and leaves the check state as the user set it.
  ''' </summary>
  Private Sub chkEmpCurrent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmpCurrent.CheckedChanged
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      Exit Sub
    End If
    If chkEmpCurrent.Checked = True Then
      sSQL = "Update [Employers] set [Current] = -1 where [ID] = " & lEmployerID
    Else
      sSQL = "Update [Employers] set [Current] = 0 where [ID] = " & lEmployerID
    End If
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  ''' <summary>
  ''' Suppressing Up and Down here also keeps the combo from stepping through its list items while
  ''' the user moves between fields.
  ''' </summary>
  Private Sub cmbEmpCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbEmpCategory.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpContact.Focus()
      txtEmpContact.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmployer.Focus()
      txtEmployer.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  ''' <summary>
  ''' Saves the category when a list item is chosen. Without a saved employer the choice is cleared
  ''' after the message.
  ''' </summary>
  Private Sub cmbEmpCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmpCategory.SelectedIndexChanged
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      cmbEmpCategory.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Category] = '" & twinapostrophes(cmbEmpCategory.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  ''' <summary>
  ''' Each KeyDown handler links to its neighbours: Enter or Down goes forward and Up goes back. The
  ''' order runs name, category, contact, greeting, postal 1 to 4, physical 1 to 4, phone, cell,
  ''' email, web, notes. Setting SelectionLength to 0 leaves no text selected on arrival, so typing
  ''' does not replace the old value.
  ''' </summary>
  Private Sub txtEmpContact_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpContact.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpGreet.Focus()
      txtEmpGreet.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      cmbEmpCategory.Focus()
      cmbEmpCategory.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpGreet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpGreet.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpAddPostal1.Focus()
      txtEmpAddPostal1.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpContact.Focus()
      txtEmpContact.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpAddPostal1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpAddPostal1.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpAddPostal2.Focus()
      txtEmpAddPostal2.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpGreet.Focus()
      txtEmpGreet.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpAddPostal2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpAddPostal2.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpAddPostal3.Focus()
      txtEmpAddPostal3.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpAddPostal1.Focus()
      txtEmpAddPostal1.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpAddPostal3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpAddPostal3.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpAddPostal4.Focus()
      txtEmpAddPostal4.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpAddPostal2.Focus()
      txtEmpAddPostal2.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpAddPostal4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpAddPostal4.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpAddPhysical1.Focus()
      txtEmpAddPhysical1.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpAddPostal3.Focus()
      txtEmpAddPostal3.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpAddPhysical1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpAddPhysical1.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpAddPhysical2.Focus()
      txtEmpAddPhysical2.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpAddPostal4.Focus()
      txtEmpAddPostal4.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpAddPhysical2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpAddPhysical2.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpAddPhysical3.Focus()
      txtEmpAddPhysical3.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpAddPhysical1.Focus()
      txtEmpAddPhysical1.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpAddPhysical3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpAddPhysical3.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpAddPhysical4.Focus()
      txtEmpAddPhysical4.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpAddPhysical2.Focus()
      txtEmpAddPhysical2.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  ''' <summary>
  ''' The last physical address line hands on to the phone field, not to another address line.
  ''' </summary>
  Private Sub txtEmpAddPhysical4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpAddPhysical4.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpPhone.Focus()
      txtEmpPhone.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpAddPhysical3.Focus()
      txtEmpAddPhysical3.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpPhone.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpCell.Focus()
      txtEmpCell.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpAddPhysical4.Focus()
      txtEmpAddPhysical4.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpCell_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpCell.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpEmail.Focus()
      txtEmpEmail.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpPhone.Focus()
      txtEmpPhone.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  Private Sub txtEmpEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpEmail.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      txtEmpWeb.Focus()
      txtEmpWeb.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpCell.Focus()
      txtEmpCell.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  ''' <summary>
  ''' Notes is the last stop in the chain. Keys pressed inside it are not handled here, so Enter
  ''' adds a new line in the notes.
  ''' </summary>
  Private Sub txtEmpWeb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpWeb.KeyDown
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
      rtbEmpNotes.Focus()
      rtbEmpNotes.SelectionLength = 0
      e.SuppressKeyPress = True
    ElseIf e.KeyCode = Keys.Up Then
      txtEmpEmail.Focus()
      txtEmpEmail.SelectionLength = 0
      e.SuppressKeyPress = True
    End If
  End Sub

  ''' <summary>
  ''' Each field's lost-focus handler follows the same pattern: skip while bSetting is raised;
  ''' refuse, clear the box and warn if there is no saved employer; otherwise update that single
  ''' column for lEmployerID.
  ''' </summary>
  Private Sub txtEmpContact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpContact.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpContact.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Contact] = '" & twinapostrophes(txtEmpContact.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpGreet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpGreet.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpGreet.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Greet] = '" & twinapostrophes(txtEmpGreet.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpAddPostal1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpAddPostal1.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpAddPostal1.Text = ""
      Exit Sub
    End If
    ' The postal lines write to Address1 to Address4, while the physical lines further down write
    ' to Address21 to Address24.
    sSQL = "Update [Employers] set [Address1] = '" & twinapostrophes(txtEmpAddPostal1.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpAddPostal2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpAddPostal2.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpAddPostal2.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Address2] = '" & twinapostrophes(txtEmpAddPostal2.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpAddPostal3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpAddPostal3.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpAddPostal3.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Address3] = '" & twinapostrophes(txtEmpAddPostal3.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpAddPostal4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpAddPostal4.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpAddPostal4.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Address4] = '" & twinapostrophes(txtEmpAddPostal4.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpAddPhysical1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpAddPhysical1.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpAddPhysical1.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Address21] = '" & twinapostrophes(txtEmpAddPhysical1.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpAddPhysical2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpAddPhysical2.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpAddPhysical2.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Address22] = '" & twinapostrophes(txtEmpAddPhysical2.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpAddPhysical3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpAddPhysical3.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpAddPhysical3.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Address23] = '" & twinapostrophes(txtEmpAddPhysical3.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpAddPhysical4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpAddPhysical4.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpAddPhysical4.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Address24] = '" & twinapostrophes(txtEmpAddPhysical4.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpPhone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpPhone.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpPhone.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Phone] = '" & twinapostrophes(txtEmpPhone.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub


  Private Sub txtEmpCell_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpCell.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpCell.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Cell] = '" & twinapostrophes(txtEmpCell.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpEmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpEmail.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpEmail.Text = ""
      Exit Sub
    End If
    sSQL = "Update [Employers] set [Email] = '" & twinapostrophes(txtEmpEmail.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub txtEmpWeb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmpWeb.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      txtEmpWeb.Text = ""
      Exit Sub
    End If
    ' The column name contains a space, so the square brackets are what keep it one identifier in
    ' the SQL.
    sSQL = "Update [Employers] set [Web site] = '" & twinapostrophes(txtEmpWeb.Text) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  Private Sub rtbEmpNotes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbEmpNotes.LostFocus
    Dim sSQL As String
    If bSetting = True Then Exit Sub
    If txtEmployer.Text = "" Or lEmployerID = CLng(-1) Then
      MsgBox("Please give the employer a name first!")
      rtbEmpNotes.Text = ""
      Exit Sub
    End If
    ' The Rtf markup is stored, not the plain text, so display_employer finds the "{\rtf" header
    ' and restores the formatting.
    sSQL = "Update [Employers] set [Note] = '" & twinapostrophes(rtbEmpNotes.Rtf) & "' where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub

  ''' <summary>
  ''' Deletes the selected employer after a Yes/No confirmation, refreshes the grid and clears the
  ''' form, then updates the Placements rows that pointed at the deleted ID.
  ''' </summary>
  Private Sub Deleteemployer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Deleteemployer.Click
    Dim l1 As Integer
    Dim sSQL As String
    Dim lDeletedID As Long
    If lEmployerID = CLng(-1) Then Exit Sub
    If txtEmployer.Text = "" Then Exit Sub
    ' MsgBox returns a MsgBoxResult. Converted to an integer, it is compared against the No value.
    l1 = CInt(MsgBox("Are you SURE that you wish to delete " & txtEmployer.Text & "?", MsgBoxStyle.YesNo))
    If l1 = MsgBoxResult.No Then Exit Sub
    ' The ID is copied first because clear_employer below resets lEmployerID to -1. The Placements
    ' update after it must still target the deleted employer.
    lDeletedID = lEmployerID
    sSQL = "Delete * from [Employers] where [ID] = " & lEmployerID
    Dim wda As WDABase = New WDABase
    wda.update(sSQL)
    wda.Dispose()
    load_employers()
    clear_employer()
    ' Placements rows carrying the removed ID have their Employer ID set to an empty string.
    sSQL = "Update [Placements] set [Employer ID] = '' where [Employer ID] = " & lDeletedID
    wda = New WDABase
    wda.update(sSQL)
    wda.Dispose()
  End Sub


  ''' <summary>
  ''' Fills the category list from the Categories default, which is a string of entries each ended
  ''' by "|". Each entry is fitted into a 30-character space-padded field by sLeft, then trimmed, so
  ''' entries longer than 30 characters are cut. For example, "Retail|Farming|" yields "Retail" and
  ''' "Farming". Text after the last "|" is not added.
  ''' </summary>
  Public Sub load_empcats()
    Dim i As Integer
    Dim s As String
    cmbEmpCategory.Items.Clear()
    s = get_default("Categories")
    i = InStr(s, "|")
    Do While i > 0
      cmbEmpCategory.Items.Add(Trim(sLeft(sLeft(s, i - 1) & Space(30), 30)))
      ' Drops the entry just read along with its pipe, leaving the rest of the string for the next
      ' InStr.
      s = sRight(s, Len(s) - i)
      i = InStr(s, "|")
    Loop
  End Sub

  ''' <summary>
  ''' Only gives guidance. The categories it refers to reach this control's list through
  ''' load_empcats.
  ''' </summary>
  Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    MsgBox("You may maintain the list of employer categories" & Chr(13) & _
        "by selecting that option from the list on the left")
  End Sub
End Class
End Namespace
