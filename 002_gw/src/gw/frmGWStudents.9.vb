Imports C1.C1PrintDocument

Namespace gw
Partial Class frmGWStudents

    ''' <summary>
    ''' Runs the student screen: a filterable pick list, the student record, placements with their
    ''' standards, plans and signed forms, courses with their standards, costs, notes, vocational
    ''' pathways and missing standards. Edits are saved one field at a time. A GotFocus or
    ''' RowColChange handler stores the entry text in sDatain, then the LostFocus or CellChange
    ''' handler compares against it and writes one column with run_sql, keyed by lCurrid,
    ''' lPlacementID or the course row's ID. Parallel arrays map a control or grid column to its
    ''' database column by position, so each pair must keep the same order and length. bSetting,
    ''' bPsetting and bCSetting are raised while code fills controls, so the change handlers do not
    ''' write back what was just read. An ID of -999 marks a new student or placement, which is
    ''' inserted only once its family name or title is typed.
    ''' </summary>
    Dim bChecklistopen As Boolean
    ''' <summary>
    ''' Whether the learning-plan drawer (Panel12) is open; set by drawer_Click and read by
    ''' place_drawers, as bChecklistopen is for the checklist drawer Panel20.
    ''' </summary>
    Dim bPlanopen As Boolean
    ''' <summary>
    ''' Chooses the pathways report that show_pathways draws: True for the per-standard explanation,
    ''' False for the summary. Button16 toggles it and Button18 switches it for a while.
    ''' </summary>
    Dim bExplain As Boolean

    ' The fields of each record in their Enter/Down order, with the column each is saved in.
    Private sStudentcols() As String = {"Family name", "First names", "Preferred name", "Year", "NSN", "Address1", "Address2", _
        "Address3", "Address4", "Address5", "Postcode", "Home phone", "Cell phone", "Email", "Date of birth", "Ethnicity", "Iwi", _
        "Iwi2", "TEC number", "Licence", "School", "CG1 name", "CG1 relationship", "CG1 phone", "CG1 cell", "CG1Email", "Salutation", _
        "CG2 name", "CG2 relationship", "CG2 phone", "CG2 cell", "CG2Email", "Medical", "Medications", "Tetanus date", "Medical other", _
        "Home phone", "Cell phone"}
    ''' <summary>
    ''' Placement columns in the order of place_fields; display_placement and place_LostFocus pair
    ''' control n with entry n, so both lists must keep the same 25 entries in the same order.
    ''' </summary>
    Private sPlacecols() As String = {"Title", "Area of Study", "Pathway", "Start date", "End date", "Duration", "Day", "Hours", "Times", _
        "Clothing", "Comment", "Transport to", "Transport back", "Transport details", "Outcome", "Outcome details", "Withdrawn date", _
        "Date reported", "Contact", "Contact phone", "Notes", "Report_comment", "Employer_comment", "Outcome-Employment", "Outcome-Education"}
    ''' <summary>
    ''' Student courses columns paired by position with course_fields; display_course reads and
    ''' course_LostFocus writes through this pairing.
    ''' </summary>
    Private sCoursecols() As String = {"Start date", "End date", "Duration", "Times", "Course cost"}
    ' The signed-forms checklist chkForms0 to chkForms12.
    Private sFormcols() As String = {"Enrolment", "Amendment", "Withdrawal", "Unit results", "Student Contract", "Placement Agreement", _
        "Agreement", "Medical Declaration", "Workplace Consent", "Parent Permission", "Student Detail Form", "Learning Plan", "Print 13"}
    ' grdStudentUnits column n shows [Placement units] column sUnitcols(n).
    Private sUnitcols() As String = {"ID", "Unit", "Version", "Title", "Level", "Credits", "Provider", "Code", "Result", "Cost", "Date given", _
        "Due date", "Sent for marking", "Completed", "Resubmission date", "Resent"}
    ' grdStudentCourseUnits column n shows [Student course units] column sCUnitcols(n).
    Private sCUnitcols() As String = {"Unit", "Version", "Title", "Level", "Credits", "Result", "Assessor", "Cost", "Date given", "Due date", _
        "Sent for marking", "Completed", "Resubmission date", "Resent"}

    ''' <summary>
    ''' Must list the 38 controls in the order of sStudentcols, because student_LostFocus saves
    ''' control n into column sStudentcols(n) and field_KeyDown moves focus along this order.
    ''' txtHomePhone2 and txtCellPhone2 pair with the second Home phone and Cell phone entries, so
    ''' they write the same columns as txtHomephone and txtCellphone.
    ''' </summary>
    Private Function student_fields() As Control()
        Return New Control() {txtFamilyname, txtFirstnames, txtPreferred, txtYear, txtNSID, txtAddress1, txtAddress2, txtAddress3, _
            txtAddress4, txtAddress5, txtPostcode, txtHomephone, txtCellphone, txtEmail, txtDateofbirth, cmbEthnicity, cmbIwi, cmbIwi2, _
            txtTechtrainingno, cmbLicense, cmbSchool, txtCG1Name, cmbCG1Relat, txtCG1Phone, txtCG1Cell, txtCG1Email, txtSalutation, _
            txtCG2Name, cmbCG2Relat, txtCG2Phone, txtCG2Cell, txtCG2Email, txtMedical, txtMedications, txtTetanus, txtMedother, _
            txtHomePhone2, txtCellPhone2}
    End Function

    ''' <summary>
    ''' Same order as sPlacecols, and also the Enter/Down order of the placement fields; cmbTEC0 and
    ''' cmbTEC1 pair with Outcome-Employment and Outcome-Education.
    ''' </summary>
    Private Function place_fields() As Control()
        Return New Control() {txtPlacement, cmbArea, cmbPathway, txtPStart, txtPEnd, txtPDuration, cmbPDay, txtPHours, txtPTimes, _
            txtPClothing, txtPComment, cmbTransTo, cmbTransFrom, txtTransDetail, cmbOutcome, txtOutcome, txtDatewithdrawn, _
            txtDateReported, txtCon2, txtPhn2, txtPlacementNotes, txtReportComment, txtEmployerComment, cmbTEC0, cmbTEC1}
    End Function

    ''' <summary>
    ''' Course boxes in the order of sCoursecols, which is also their Enter/Down order.
    ''' </summary>
    Private Function course_fields() As Control()
        Return New Control() {txtCStartdate, txtCEnddate, txtCDuration, txtCTimesnote, txtCCoursecost}
    End Function

    ''' <summary>
    ''' Takes the highest ID in the table as the ID of the row just inserted. The empty-string join
    ''' turns a Null maximum from an empty table into 0 through Val.
    ''' </summary>
    Private Function last_id(ByVal sTable As String) As Long
        Return Val("" & get_rows("Select Max([ID]) from [" & sTable & "]").Rows(0)(0))
    End Function

    ' Yes/no columns hold -1/0 (True/False) or Y/N.
    Private Function is_set(ByVal o As Object) As Boolean
        ' Examples: -1, "True" or "Y" give True, while 0, "False", "N" or a DBNull (whose text is
        ' empty) give False. Any other text, such as "yes", also counts as set.
        Dim s As String = LCase("" & o.ToString)
        Return s <> "" And s <> "0" And s <> "false" And s <> "n"
    End Function

    ''' <summary>
    ''' Raises the student and placement flags around the three clears, so the change handlers of
    ''' the emptied controls do not save blanks into the records that were shown.
    ''' </summary>
    Private Sub clear_all()
        bSetting = True
        bPsetting = True
        clear_student()
        clear_placement()
        clear_course()
        bSetting = False
        bPsetting = False
    End Sub

    ' ---------------------------------------------------------------- the pick list

    ''' <summary>
    ''' Shows the student clicked in the Gateway list; in the school system's list it brings the
    ''' student into Gateway.
    ''' </summary>
    Private Sub grdPickkids_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPickkids.Click
        Dim iRow As Integer = grdPickkids.MouseRow
        ' Row 0 is the header; clicks beyond the last row or on a row with an empty family name
        ' are ignored.
        If iRow < 1 Or iRow >= grdPickkids.Rows Then Exit Sub
        If grdPickkids.Cell(iRow, 1).Text = "" Then Exit Sub
        ' bWhichkids means the school system's list is showing, and a click there goes to
        ' load_external_student. Otherwise the ID in column 0 is shown and its row is kept in
        ' iCurrow for Next/Back and for list updates.
        If bWhichkids Then
            load_external_student(iRow)
        Else
            iCurrow = iRow
            display_student(Val(grdPickkids.Cell(iRow, 0).Text))
        End If
    End Sub

    ' Shows student lID and marks its row in the Gateway list.
    Private Sub show_kid(ByVal lID As Long)
        ' show_row runs first so iCurrow is right before display_student runs; with the school
        ' system's list iCurrow stays 0 and no row is selected.
        show_row(lID)
        If iCurrow > 0 Then grdPickkids.Range(iCurrow, 0, iCurrow, grdPickkids.Cols - 1).SelectCells()
        display_student(lID)
    End Sub

    Private Sub show_row(ByVal lID As Long)
        ' Scans every data row and keeps the last one whose column 0 ID matches. A result of 0
        ' means not found or the external list is showing, and save_student and cmdNext then treat
        ' it as no row.
        iCurrow = 0
        If bWhichkids Then Exit Sub
        For i As Integer = 1 To grdPickkids.Rows - 1
            If Val(grdPickkids.Cell(i, 0).Text) = lID Then iCurrow = i
        Next
    End Sub

    ''' <summary>
    ''' Hides the rows whose year is not ticked (no year ticked, or All, shows every year) or whose
    ''' family name does not start with the search text.
    ''' </summary>
    Private Sub filter_kids()
        Dim i As Integer
        ' Collects the ticked year captions between bars: ticking 10 and 12 gives "|10|12|". A
        ' lone "|" means no year is ticked.
        Dim sYears As String = "|"
        Dim bShow As Boolean
        For Each c As CheckBox In New CheckBox() {chk9, chk10, chk11, chk12, chk13}
            If c.Checked Then sYears = sYears & c.Text & "|"
        Next
        For i = 1 To grdPickkids.Rows - 1
            ' A row shows if All is ticked, if no year is ticked, or if its year in column 3 sits
            ' between bars in sYears. Year 12 looks for "|12|", so 1 does not match 11. A blank
            ' year becomes 0 and matches no year box.
            bShow = chkAll.Checked Or sYears = "|" Or InStr(sYears, "|" & Val(grdPickkids.Cell(i, 3).Text) & "|") > 0
            ' The search text must start the family name in column 1, compared in lower case; an
            ' empty search keeps every row that passed the year test.
            bShow = bShow And LCase(grdPickkids.Cell(i, 1).Text).StartsWith(LCase(Trim(txtSearch.Text)))
            ' Hidden rows get height 0 instead of being removed, so row numbers and iCurrow stay
            ' valid; cmdNext_Click passes over rows of height 0.
            grdPickkids.Row(i).Height = If(bShow, grdPickkids.Row(0).Height, 0)
        Next
        count_kids()
    End Sub

    Private Sub chkYear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk9.CheckedChanged, chk10.CheckedChanged, _
            chk11.CheckedChanged, chk12.CheckedChanged, chk13.CheckedChanged, chkAll.CheckedChanged
        filter_kids()
    End Sub

    ' KeyDown comes before the key reaches the box, so the list is filtered once it has.
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter is swallowed so the box itself does not act on it; the refilter is still queued
        ' for every key.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
        Me.BeginInvoke(New MethodInvoker(AddressOf filter_kids))
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click, cmdBack.Click
        Dim i As Integer = iCurrow
        If bWhichkids Then Exit Sub
        ' Steps toward the end for Next and toward the start for Back, passing hidden rows and
        ' rows without an ID. At either edge it leaves without changing anything. With no current
        ' row (0), Next reaches row 1 and Back exits at once.
        Do
            i = i + If(sender Is cmdNext, 1, -1)
            If i < 1 Or i >= grdPickkids.Rows Then Exit Sub
        Loop Until grdPickkids.Row(i).Height > 0 And Val(grdPickkids.Cell(i, 0).Text) > 0
        show_kid(Val(grdPickkids.Cell(i, 0).Text))
    End Sub

    Private Sub cmdSearchforstudent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearchforstudent.Click
        ' lFound is preset to -999, so a student is shown only when the search dialog leaves a
        ' positive ID in it.
        frmGWSearch.lFound = -999
        frmGWSearch.ShowDialog()
        If frmGWSearch.lFound > 0 Then show_kid(frmGWSearch.lFound)
    End Sub

    ' ---------------------------------------------------------------- the student

    ''' <summary>
    ''' Empties the form for a new student. The first family name typed adds the student.
    ''' </summary>
    Private Sub cmdAddnewstudent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddnewstudent.Click
        clear_all()
        ' -999 marks a record that is not yet inserted: save_student then inserts only when a
        ' non-blank family name is typed and refuses any other field. Clearing under the flags
        ' first keeps the previous student's values from being saved over.
        lCurrid = -999
        iCurrow = 0
        vsiStudent.SelectedIndex = 0
        txtFamilyname.Focus()
    End Sub

    Private Sub cmdDeletestudent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeletestudent.Click
        If lCurrid <= 0 Then Exit Sub
        If MsgBox("Are you SURE that you wish to delete " & txtFirstnames.Text & " " & txtFamilyname.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The placement and course child rows are deleted before the Students row, so no rows are
        ' left pointing at the removed student.
        For Each sTable As String In New String() {"Placement units", "Placements", "Student course units", "Student course others", "Student courses"}
            run_sql("Delete from [" & sTable & "] where [Student ID] = ?", lCurrid)
        Next
        run_sql("Delete from [Students] where [ID] = ?", lCurrid)
        clear_all()
        lCurrid = 0
        iCurrow = 0
        ' Only the Gateway list is reloaded; the school system's list is left as it is.
        If Not bWhichkids Then load_existing_students()
    End Sub

    Private Sub field_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyname.GotFocus, txtFirstnames.GotFocus, _
            txtPreferred.GotFocus, txtYear.GotFocus, txtNSID.GotFocus, txtAddress1.GotFocus, txtAddress2.GotFocus, txtAddress3.GotFocus, _
            txtAddress4.GotFocus, txtAddress5.GotFocus, txtPostcode.GotFocus, txtHomephone.GotFocus, txtCellphone.GotFocus, txtEmail.GotFocus, _
            txtDateofbirth.GotFocus, cmbEthnicity.GotFocus, cmbIwi.GotFocus, cmbIwi2.GotFocus, txtTechtrainingno.GotFocus, txtMedical.Click, _
            txtPlacement.GotFocus, txtPStart.GotFocus, txtPEnd.GotFocus, txtPDuration.GotFocus, txtPHours.GotFocus, txtPTimes.GotFocus, _
            txtPClothing.GotFocus, txtOutcome.GotFocus, txtDatewithdrawn.GotFocus, txtDateReported.GotFocus, txtCStartdate.GotFocus, _
            txtCEnddate.GotFocus, txtCCoursecost.GotFocus, txtCDuration.GotFocus, txtCTimesnote.GotFocus, txtPComment.GotFocus, _
            txtTransDetail.GotFocus, txtCon2.GotFocus, txtPhn2.GotFocus, txtPlacementNotes.GotFocus, txtReportComment.GotFocus, _
            txtEmployerComment.GotFocus, txtCG1Name.GotFocus, txtCG1Phone.GotFocus, txtCG1Cell.GotFocus, txtCG1Email.GotFocus, _
            txtSalutation.GotFocus, txtCG2Name.GotFocus, txtCG2Phone.GotFocus, txtCG2Cell.GotFocus, txtCG2Email.GotFocus, txtMedical.GotFocus, _
            txtMedications.GotFocus, txtTetanus.GotFocus, txtMedother.GotFocus, txtHomePhone2.GotFocus, txtCellPhone2.GotFocus
        ' Remembers the text on entry. The LostFocus handlers compare with it so that a field left
        ' unchanged is not written again, and place_LostFocus puts it back when a title is
        ' blanked. txtMedical.Click is also routed here.
        sDatain = sender.Text
    End Sub

    ''' <summary>
    ''' Enter and Down move to the next field of the record, Up to the one before; leaving a field
    ''' saves it.
    ''' </summary>
    Private Sub field_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFamilyname.KeyDown, _
            txtFirstnames.KeyDown, txtPreferred.KeyDown, txtYear.KeyDown, txtNSID.KeyDown, txtAddress1.KeyDown, txtAddress2.KeyDown, _
            txtAddress3.KeyDown, txtAddress4.KeyDown, txtAddress5.KeyDown, txtPostcode.KeyDown, txtHomephone.KeyDown, txtCellphone.KeyDown, _
            txtEmail.KeyDown, txtDateofbirth.KeyDown, txtTechtrainingno.KeyDown, txtPlacement.KeyDown, txtPStart.KeyDown, txtPEnd.KeyDown, _
            txtPDuration.KeyDown, txtPHours.KeyDown, txtPTimes.KeyDown, txtPClothing.KeyDown, txtOutcome.KeyDown, txtDatewithdrawn.KeyDown, _
            txtDateReported.KeyDown, txtCStartdate.KeyDown, txtCEnddate.KeyDown, txtCDuration.KeyDown, txtCTimesnote.KeyDown, txtCCoursecost.KeyDown
        ' Looks up the sender in the student list, then the placement list, then the course list;
        ' the first array that holds it supplies the neighbours. Example: Enter in txtPostcode
        ' (index 10) moves to txtHomephone. Up in txtFamilyname (index 0), and Down in the last
        ' field of a list, leave the focus where it is.
        Dim a() As Control = student_fields()
        Dim i As Integer
        If Array.IndexOf(a, sender) < 0 Then a = place_fields()
        If Array.IndexOf(a, sender) < 0 Then a = course_fields()
        i = Array.IndexOf(a, sender)
        ' Combo boxes in the arrays can receive the focus, but their own keys are not handled
        ' here.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If i < a.Length - 1 Then a(i + 1).Focus()
            ' The key is not passed on to the box, so Enter adds nothing and Up/Down do not act
            ' inside the field.
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Up Then
            If i > 0 Then a(i - 1).Focus()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub student_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyname.LostFocus, txtFirstnames.LostFocus, _
            txtPreferred.LostFocus, txtYear.LostFocus, txtNSID.LostFocus, txtAddress1.LostFocus, txtAddress2.LostFocus, txtAddress3.LostFocus, _
            txtAddress4.LostFocus, txtAddress5.LostFocus, txtPostcode.LostFocus, txtHomephone.LostFocus, txtCellphone.LostFocus, _
            txtEmail.LostFocus, txtDateofbirth.LostFocus, cmbEthnicity.LostFocus, cmbIwi.LostFocus, cmbIwi2.LostFocus, _
            txtTechtrainingno.LostFocus, cmbLicense.LostFocus, cmbSchool.LostFocus, txtCG1Name.LostFocus, cmbCG1Relat.LostFocus, _
            txtCG1Phone.LostFocus, txtCG1Cell.LostFocus, txtCG1Email.LostFocus, txtSalutation.LostFocus, txtCG2Name.LostFocus, _
            cmbCG2Relat.LostFocus, txtCG2Phone.LostFocus, txtCG2Cell.LostFocus, txtCG2Email.LostFocus, txtMedical.LostFocus, _
            txtMedications.LostFocus, txtTetanus.LostFocus, txtMedother.LostFocus, txtHomePhone2.LostFocus, txtCellPhone2.LostFocus, _
            cmbIwi.SelectedIndexChanged, cmbIwi2.SelectedIndexChanged
        ' The test reads as bSetting Or (TextBox AndAlso unchanged text). An unchanged text box is
        ' skipped, while combo boxes save on every LostFocus and on each cmbIwi/cmbIwi2 selection.
        If bSetting Or TypeOf sender Is TextBox AndAlso sender.Text = sDatain Then Exit Sub
        ' The sender's position in student_fields picks its column from sStudentcols. On success
        ' the saved text becomes the new entry value. On failure, which only happens before the
        ' student exists, the box is emptied with bSetting raised so the combo handlers do not
        ' save the blank.
        If save_student(sStudentcols(Array.IndexOf(student_fields(), sender)), sender.Text) Then
            sDatain = sender.Text
        Else
            bSetting = True
            sender.Text = ""
            bSetting = False
        End If
    End Sub

    ''' <summary>
    ''' Saves one [Students] column of the student shown. With no student shown the family name
    ''' adds one; any other field waits for it (False).
    ''' </summary>
    Private Function save_student(ByVal sCol As String, ByVal oValue As Object) As Boolean
        Dim iCol As Integer
        ' With no saved student, only a non-blank family name goes on. A blank value returns False
        ' quietly, and any other field warns first. Example: typing a phone number on a new record
        ' shows the message, and the caller then clears the box.
        If lCurrid <= 0 Then
            If sCol <> "Family name" Or Trim("" & oValue) = "" Then
                If Trim("" & oValue) <> "" Then MsgBox("Please give the student a family name first!")
                Return False
            End If
            ' Only the family name is inserted. The new ID is read as the table's highest, and the
            ' Gateway list is reloaded with the new row found, so later edits update that row.
            run_sql("Insert into [Students] ([Family name]) values (?)", oValue)
            lCurrid = last_id("Students")
            If Not bWhichkids Then
                load_existing_students()
                show_row(lCurrid)
            End If
            ' Returns True without running the update below, because the insert already stored the
            ' family name.
            Return True
        End If
        run_sql("Update [Students] set [" & sCol & "] = ? where [ID] = ?", oValue, lCurrid)
        ' Maps the saved column to its pick-list column: Family name 1, First names 2, Year 3.
        ' Every other column gives -1, so no cell is updated.
        iCol = Array.IndexOf(New String() {"", "Family name", "First names", "Year"}, sCol)
        If iCol > 0 And iCurrow > 0 And Not bWhichkids Then grdPickkids.Cell(iCurrow, iCol).Text = "" & oValue
        Return True
    End Function

    Private Sub student_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMale.CheckedChanged, _
            optFemale.CheckedChanged, chkPass.CheckedChanged, chkVPS.CheckedChanged, optTetYes.CheckedChanged
        ' Nothing is saved while fields are being filled or before the student exists; these boxes
        ' never create a student.
        If bSetting Or lCurrid <= 0 Then Exit Sub
        ' Each column keeps its own form: Vehicle pass and Tetanus as -1/0, VPathway as Y/N,
        ' Gender as M/F.
        If sender Is chkPass Then
            save_student("Vehicle pass", If(chkPass.Checked, -1, 0))
        ElseIf sender Is chkVPS Then
            save_student("VPathway", If(chkVPS.Checked, "Y", "N"))
        ElseIf sender Is optTetYes Then
            save_student("Tetanus", If(optTetYes.Checked, -1, 0))
        ElseIf sender.Checked Then
            save_student("Gender", If(sender Is optMale, "M", "F"))
        End If
    End Sub

    Private Sub cmbDoctors_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDoctors.SelectedIndexChanged
        If bSetting Or lCurrid <= 0 Then Exit Sub
        ' Each Doctors row with that name saves its first column as Doctor ID and shows columns 2
        ' and 3 in the labels; with duplicate names the last row read is the one that stays.
        For Each r As DataRow In get_rows("Select * from [Doctors] where [Doctor] = ?", cmbDoctors.Text).Rows
            save_student("Doctor ID", r(0))
            Label106.Text = "Address :          " & r(2)
            Label107.Text = "Phone : " & r(3)
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the tab chosen: Achievements, Costs, Pathways or Missing Standards.
    ''' </summary>
    Private Sub vsiStudent_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsiStudent.SelectedIndexChanged
        If bSetting Then Exit Sub
        ' The tab is remembered in iTabheld unless it is 9, the tab the print handlers switch to
        ' after rendering. Tabs 3, 4, 5 and 8 are rebuilt from the database each time they are
        ' chosen, and only while a saved student is shown.
        If vsiStudent.SelectedIndex <> 9 Then iTabheld = vsiStudent.SelectedIndex
        If lCurrid <= 0 Then Exit Sub
        Select Case vsiStudent.SelectedIndex
            Case 3 : display_units_and_certs()
            Case 4 : display_costs()
            Case 5 : show_pathways()
            Case 8 : display_missing()
        End Select
    End Sub

    Private Sub picPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPhoto.Click
        If lCurrid <= 0 Then Exit Sub
        Using ofd As New OpenFileDialog
            ofd.Filter = "Pictures|*.jpg;*.bmp;*.png"
            If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The file's path is stored, not the picture itself; the picture is then loaded into
            ' the box.
            save_student("Photo", ofd.FileName)
            picPhoto.Image = System.Drawing.Image.FromFile(ofd.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' "Resize" shows the arrows that change the photo's size; pressed again it hides them and
    ''' keeps the size for every student (Picwidth, Picheight).
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Each press flips the four arrows. When they have just been hidden, the current size is
        ' stored as the default.
        For Each c As Control In New Control() {cmdLeft, cmdRight, cmdUp, cmdDown}
            c.Visible = Not c.Visible
        Next
        If Not cmdUp.Visible Then
            save_default("Picwidth", picPhoto.Width.ToString)
            save_default("Picheight", picPhoto.Height.ToString)
        End If
    End Sub

    Private Sub cmdArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLeft.Click, cmdRight.Click, cmdUp.Click, cmdDown.Click
        ' Steps are 5 pixels, and shrinking stops once a side is 20 or less: a width of 22 goes to
        ' 17 and then stays.
        If sender Is cmdLeft And picPhoto.Width > 20 Then picPhoto.Width -= 5
        If sender Is cmdRight Then picPhoto.Width += 5
        If sender Is cmdUp And picPhoto.Height > 20 Then picPhoto.Height -= 5
        If sender Is cmdDown Then picPhoto.Height += 5
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Trim(txtEmail.Text) = "" Then Exit Sub
        Try
            ' A mailto: address is opened by the shell's mail handler; any failure to start one is
            ' reported instead of raised.
            Process.Start("mailto:" & Trim(txtEmail.Text))
        Catch ex As Exception
            MsgBox("No email program could be started for " & txtEmail.Text, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        MsgBox("You may choose which set of ethnicities is used" & vbCr & "by going to Configuration", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        MsgBox("Choose up to two iwi from the lists." & vbCr & "A name not on the list may be typed in", MsgBoxStyle.OkOnly)
    End Sub

    ' ---------------------------------------------------------------- placements

    Private Sub grdPlacements_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPlacements.Click, grdPlacements1.Click
        ' display_placement reads the ID from grdPlacements by row number, so a click in
        ' grdPlacements1 relies on both grids holding the placements in the same row order. Header
        ' clicks and rows with an empty column 0 are ignored.
        Dim g As FlexCell.Grid = sender
        If g.MouseRow < 1 Or g.MouseRow >= g.Rows Then Exit Sub
        If g.Cell(g.MouseRow, 0).Text = "" Then Exit Sub
        display_placement(g.MouseRow)
        ' A click in grdPlacements1 also switches to tab 1.
        If g Is grdPlacements1 Then vsiStudent.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Shows placement row iRow of the placement grids: its fields, employer, costs, standards,
    ''' learning plan, visits and signed forms.
    ''' </summary>
    Private Sub display_placement(ByVal iRow As Integer)
        Dim a() As Control = place_fields()
        Dim s() As String
        Dim i As Integer
        Dim dt As DataTable
        ' Both flags stay raised while the controls are filled, so none of their handlers write
        ' back. The standards pick mode is also cancelled, and the button gets its first caption
        ' back.
        bSetting = True
        bPsetting = True
        clear_placement()
        bSelstandardsloaded = False
        cmdSelplacementunits.Text = "Select Standards"
        iPlacementrow = iRow
        ' The ID comes from column 0 of grdPlacements, whichever grid was clicked.
        lPlacementID = Val(grdPlacements.Cell(iRow, 0).Text)
        grdPlacements.Range(iRow, 0, iRow, grdPlacements.Cols - 1).SelectCells()
        dt = get_rows("Select * from [Placements] where [ID] = ?", lPlacementID)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                For i = 0 To a.Length - 1
                    ' Control n gets column sPlacecols(n); a Null becomes an empty string.
                    a(i).Text = "" & .Item(sPlacecols(i))
                Next
                ' Column 2 of the row, read by position, is the employer's ID; Val turns a Null
                ' into 0.
                lEmployerID = Val("" & .Item(2))
                show_employer()
                i = Val("" & .Item("Withdrawn"))
                ' A stored index beyond the end of cmbWithdrawn's list is not applied.
                If i < cmbWithdrawn.Items.Count Then cmbWithdrawn.SelectedIndex = i
                chkTPF.Checked = is_set(.Item("TPF"))
                For i = 0 To 12
                    ' Checkbox chkForms i in Panel20 shows column sFormcols(i); -1, True or Y all
                    ' count as ticked.
                    CType(Panel20.Controls("chkForms" & i), CheckBox).Checked = is_set(.Item(sFormcols(i)))
                Next
                ' Column 12 holds the costs as rows ending in "~", with cells split by "|". The
                ' trailing "~" leaves an empty last piece, hence UBound - 1, and the leading "|"
                ' starts the cells at grid column 1. Example: "Boots|1|45~Bus|2|10~" fills rows 1
                ' and 2, with 45 and 10 in column 3. The grid gains rows when the entries
                ' outnumber them.
                s = Split("" & .Item(12), "~")
                For i = 0 To UBound(s) - 1
                    If i + 1 >= grdPCosts.Rows Then grdPCosts.Rows = i + 2
                    fill_row(grdPCosts, i + 1, Split("|" & s(i), "|"))
                Next
                s = Split("" & .Item("Tasks"), "~")
                ' At most 19 goals are shown, and each row gets its number in column 0 ahead of
                ' the goal and date. Example: "Goal A|~Goal B|~" fills rows 1 and 2, numbered 1
                ' and 2, with empty dates.
                For i = 0 To Math.Min(UBound(s), 19) - 1
                    fill_row(grdPlan, i + 1, Split(i + 1 & "|" & s(i), "|"))
                Next
                rtbPlan.Text = "" & .Item("Arrangements")
                ' Visits use the same "~"-ended, "|"-split form as the costs, starting at column
                ' 1.
                s = Split("" & .Item("Visits"), "~")
                For i = 0 To UBound(s) - 1
                    If i + 1 >= grdVisits.Rows Then grdVisits.Rows = i + 2
                    fill_row(grdVisits, i + 1, Split("|" & s(i), "|"))
                Next
            End With
        End If
        ' The standards and the total are rebuilt after the costs grid is filled, because
        ' show_placement_cost adds the two together.
        display_placement_units()
        Label63.Text = txtFirstnames.Text & " " & txtFamilyname.Text & " : " & txtPlacement.Text
        bSetting = False
        bPsetting = False
    End Sub

    Private Sub fill_row(ByVal g As FlexCell.Grid, ByVal iRow As Integer, ByVal s() As String)
        For i As Integer = 0 To Math.Min(UBound(s), g.Cols - 1)
            g.Cell(iRow, i).Text = s(i)
        Next
    End Sub

    Private Sub display_placement_units()
        ' One 16-cell buffer serves every row, and all its cells are overwritten before each
        ' add_row.
        Dim s(15) As String
        setup_grdStudentunits()
        For Each r As DataRow In get_rows("Select * from [Placement units] where [Placement ID] = ? order by [Unit]", lPlacementID).Rows
            ' Cell n takes column sUnitcols(n), so grid column 0 holds the unit row's ID, which
            ' the edit handlers use to find the row they update.
            For i As Integer = 0 To 15
                s(i) = "" & r(sUnitcols(i))
            Next
            ' Completed is shown as Y or blank whatever form it is stored in;
            ' grdStudentUnits_CellChange writes it back as -1/0.
            s(13) = If(is_set(r("Completed")), "Y", "")
            add_row(grdStudentUnits, s)
        Next
        show_placement_cost()
    End Sub

    ' The placement's costs and the costs of its standards.
    Private Sub show_placement_cost()
        ' Sums column 3 of the cost rows and column 9 (Cost) of the placement's standards; Val
        ' turns blanks and text into 0. Example: costs of 45 and 10 with one standard costing 30
        ' show 85.
        Dim d As Decimal
        For i As Integer = 1 To grdPCosts.Rows - 1
            d += Val(grdPCosts.Cell(i, 3).Text)
        Next
        ' While standards are being picked, grdStudentUnits holds the Units list, whose columns
        ' are not costs, so its rows are skipped.
        If Not bSelstandardsloaded Then
            For i As Integer = 1 To grdStudentUnits.Rows - 1
                d += Val(grdStudentUnits.Cell(i, 9).Text)
            Next
        End If
        Label45.Text = Format(d, basGW.sCash)
    End Sub

    Private Sub show_employer()
        ' Nothing changes when the ID matches no employer, as with 0 for a placement without one.
        ' Otherwise the columns are read by position.
        Dim dt As DataTable = get_rows("Select * from [Employers] where [ID] = ?", lEmployerID)
        If dt.Rows.Count = 0 Then Exit Sub
        With dt.Rows(0)
            cmbEmployers.Text = "" & .Item(1)
            lblEmpID.Text = "" & .Item(0)
            lblContact.Text = "" & .Item(2)
            ' Columns 3 to 6 go to lblPostal and 11 to 14 to lblPhysical, each joined by line
            ' breaks.
            lblPostal.Text = Trim(.Item(3) & vbCrLf & .Item(4) & vbCrLf & .Item(5) & vbCrLf & .Item(6))
            lblPhysical.Text = Trim(.Item(11) & vbCrLf & .Item(12) & vbCrLf & .Item(13) & vbCrLf & .Item(14))
            lblPhone.Text = "" & .Item(7)
            lblCell.Text = "" & .Item(8)
            lblEmail.Text = "" & .Item(9)
            lblWebsite.Text = "" & .Item(15)
        End With
    End Sub

    Private Sub place_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlacement.LostFocus, txtPStart.LostFocus, _
            txtPEnd.LostFocus, txtPDuration.LostFocus, txtPHours.LostFocus, txtPTimes.LostFocus, txtPClothing.LostFocus, txtPComment.LostFocus, _
            txtTransDetail.LostFocus, txtOutcome.LostFocus, txtDatewithdrawn.LostFocus, txtDateReported.LostFocus, txtCon2.LostFocus, _
            txtPhn2.LostFocus, txtPlacementNotes.LostFocus, txtReportComment.LostFocus, txtEmployerComment.LostFocus, _
            cmbArea.SelectedIndexChanged, cmbPathway.SelectedIndexChanged, cmbPDay.SelectedIndexChanged, cmbTEC0.SelectedIndexChanged, _
            cmbTEC1.SelectedIndexChanged, cmbTransTo.SelectedIndexChanged, cmbTransFrom.SelectedIndexChanged, cmbOutcome.SelectedIndexChanged
        ' The column is found from the sender's position in place_fields before any test, so every
        ' control this handler serves must be in that list.
        Dim sCol As String = sPlacecols(Array.IndexOf(place_fields(), sender))
        Dim iCol As Integer
        ' Same precedence as in student_LostFocus: an unchanged text box is skipped, while combo
        ' selections always go on.
        If bSetting Or bPsetting Or TypeOf sender Is TextBox AndAlso sender.Text = sDatain Then Exit Sub
        ' A negative ID means the placement is not stored yet. Only a non-blank title, with a
        ' saved student, inserts it; the list is then reloaded and its last row, taken as the new
        ' placement, is shown. Text typed into another box first is cleared after a warning, and a
        ' combo choice is dropped without one.
        If lPlacementID < 0 Then
            If sender Is txtPlacement And Trim(sender.Text) <> "" And lCurrid > 0 Then
                run_sql("Insert into [Placements] ([Student ID], [Title]) values (?, ?)", lCurrid, txtPlacement.Text)
                display_placements()
                display_placement(grdPlacements.Rows - 1)
            ElseIf TypeOf sender Is TextBox And sender.Text <> "" Then
                MsgBox("Please give the placement a title first!")
                bPsetting = True
                sender.Text = ""
                bPsetting = False
            End If
            Exit Sub
        End If
        ' A stored placement cannot lose its title; the value from entry is put back.
        If sender Is txtPlacement And Trim(sender.Text) = "" Then
            MsgBox("A placement must have a title")
            sender.Text = sDatain
            Exit Sub
        End If
        run_sql("Update [Placements] set [" & sCol & "] = ? where [ID] = ?", sender.Text, lPlacementID)
        sDatain = sender.Text
        ' Maps the column to the placement grids: Title 1, Area of Study 3, Start date 4, End date
        ' 5. The empty entries never match a column name. Column 2 shows the employer and is set
        ' by cmbEmployers.
        iCol = Array.IndexOf(New String() {"", "Title", "", "Area of Study", "Start date", "End date"}, sCol)
        If iCol > 0 Then
            grdPlacements.Cell(iPlacementrow, iCol).Text = sender.Text
            grdPlacements1.Cell(iPlacementrow, iCol).Text = sender.Text
        End If
    End Sub

    Private Sub place_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTPF.CheckedChanged, _
            chkForms0.CheckedChanged, chkForms1.CheckedChanged, chkForms2.CheckedChanged, chkForms3.CheckedChanged, chkForms4.CheckedChanged, _
            chkForms5.CheckedChanged, chkForms6.CheckedChanged, chkForms7.CheckedChanged, chkForms8.CheckedChanged, chkForms9.CheckedChanged, _
            chkForms10.CheckedChanged, chkForms11.CheckedChanged, chkForms12.CheckedChanged
        ' Ignored while filling or before the placement is stored.
        If bSetting Or bPsetting Or lPlacementID < 0 Then Exit Sub
        If sender Is chkTPF Then
            ' TPF is kept as Y/N, while the form columns are kept as -1/0.
            run_sql("Update [Placements] set [TPF] = ? where [ID] = ?", If(chkTPF.Checked, "Y", "N"), lPlacementID)
        Else
            ' "chkForms" has 8 characters, so Mid from character 9 gives the number: chkForms12
            ' saves column sFormcols(12).
            run_sql("Update [Placements] set [" & sFormcols(Val(Mid(sender.Name, 9))) & "] = ? where [ID] = ?", If(sender.Checked, -1, 0), lPlacementID)
        End If
    End Sub

    Private Sub cmbEmployers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmployers.SelectedIndexChanged
        If bSetting Or bPsetting Or lPlacementID < 0 Then Exit Sub
        ' Employers are matched by name. A name with no match saves nothing; with duplicate names
        ' each match is saved in turn and the last one stays.
        For Each r As DataRow In get_rows("Select [ID] from [Employers] where [Employer] = ?", cmbEmployers.Text).Rows
            lEmployerID = r(0)
            run_sql("Update [Placements] set [Employer ID] = ? where [ID] = ?", lEmployerID, lPlacementID)
            grdPlacements.Cell(iPlacementrow, 2).Text = cmbEmployers.Text
            grdPlacements1.Cell(iPlacementrow, 2).Text = cmbEmployers.Text
            ' show_employer sets cmbEmployers.Text, so bPsetting is raised to keep this handler
            ' from running again.
            bPsetting = True
            show_employer()
            bPsetting = False
        Next
    End Sub

    Private Sub cmbEmpcat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmpcat.SelectedIndexChanged
        ' The list is reloaded under bPsetting, so the change of list is not saved as the
        ' placement's employer.
        bPsetting = True
        load_employers(cmbEmpcat.Text)
        bPsetting = False
    End Sub

    Private Sub cmdAddplacement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddplacement.Click
        If lCurrid <= 0 Then
            MsgBox("Please select a student first")
            Exit Sub
        End If
        bPsetting = True
        ' The fields are emptied with bPsetting raised so their handlers do not blank the
        ' placement that was shown. -999 then marks the new placement as not stored until its
        ' title is typed.
        clear_placement()
        bPsetting = False
        lPlacementID = -999
        txtPlacement.Focus()
    End Sub

    ' The copy takes every column of the placement and its standards.
    Private Sub cmdCopyplacement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopyplacement.Click
        Dim sCols As String = ""
        Dim lNew As Long
        If lPlacementID < 0 Then
            MsgBox("Please select a placement first")
            Exit Sub
        End If
        ' The query for ID -1 is run only to get the column list. Column 0 is left out of the
        ' copy, and Mid drops the leading ", ". Example: columns ID, Student ID, Title give
        ' "[Student ID], [Title]".
        For Each c As DataColumn In get_rows("Select * from [Placements] where [ID] = -1").Columns
            If c.Ordinal > 0 Then sCols = sCols & ", [" & c.ColumnName & "]"
        Next
        sCols = Mid(sCols, 3)
        run_sql("Insert into [Placements] (" & sCols & ") Select " & sCols & " from [Placements] where [ID] = ?", lPlacementID)
        ' The copy's ID is read as the table's highest.
        lNew = last_id("Placements")
        sCols = ""
        ' For the standards, the first three columns are left out of the copied list. Student ID
        ' is copied, Placement ID is set to the copy's ID, and the remaining columns are carried
        ' across.
        For Each c As DataColumn In get_rows("Select * from [Placement units] where [ID] = -1").Columns
            If c.Ordinal > 2 Then sCols = sCols & ", [" & c.ColumnName & "]"
        Next
        run_sql("Insert into [Placement units] ([Student ID], [Placement ID]" & sCols & ") Select [Student ID], ?" & sCols & _
                " from [Placement units] where [Placement ID] = ?", lNew, lPlacementID)
        ' The list is reloaded and its last row, taken as the copy, is shown.
        display_placements()
        display_placement(grdPlacements.Rows - 1)
    End Sub

    Private Sub cmdDeleteplacement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteplacement.Click
        If lPlacementID < 0 Then Exit Sub
        If MsgBox("Are you SURE that you wish to delete the placement " & txtPlacement.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The placement's standards are deleted before the placement itself.
        run_sql("Delete from [Placement units] where [Placement ID] = ?", lPlacementID)
        run_sql("Delete from [Placements] where [ID] = ?", lPlacementID)
        bPsetting = True
        clear_placement()
        display_placements()
        bPsetting = False
    End Sub

    ''' <summary>
    ''' First press lists the standards (ticked: those the placement has); a click ticks or
    ''' unticks one. Second press keeps the ticked ones as the placement's standards.
    ''' </summary>
    Private Sub cmdSelplacementunits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelplacementunits.Click
        ' Lists the placement's standards as "|code~version|" keys, such as "|US100~3|", so a
        ' standard is matched on code and version together and version 3 never matches 13.
        Dim sHave As String = "|"
        Dim i As Integer
        If lPlacementID < 0 Then
            MsgBox("Please select a placement first")
            Exit Sub
        End If
        For Each r As DataRow In get_rows("Select [Unit], [Version] from [Placement units] where [Placement ID] = ?", lPlacementID).Rows
            sHave = sHave & r(0) & "~" & r(1) & "|"
        Next
        bPsetting = True
        ' First press: the grid becomes the Units list with a Pick column that shows Y on the
        ' standards the placement has. bSelstandardsloaded puts grdStudentUnits_Click into tick
        ' mode and stops the result and cost handlers.
        If Not bSelstandardsloaded Then
            bSelstandardsloaded = True
            cmdSelplacementunits.Text = "Keep these Standards"
            set_grid(grdStudentUnits, "Pick|Standard|Ver|Title|Level|Credits|Domain", "35|55|30|300|40|45|150")
            For Each r As DataRow In get_rows("Select [Code], [Version], [Title], [Level], [Credits], [Domain] from [Units] order by [Code], [Version]").Rows
                add_row(grdStudentUnits, New String() {If(InStr(sHave, "|" & r(0) & "~" & r(1) & "|") > 0, "Y", ""), "" & r(0), "" & r(1), _
                        "" & r(2), "" & r(3), "" & r(4), "" & r(5)})
            Next
        Else
            ' Second press compares the ticks with sHave. A newly ticked standard is inserted with
            ' its title, level and credits and an empty result and cost. An unticked one that was
            ' stored is deleted. Unchanged rows are left alone, so their results and costs stay.
            With grdStudentUnits
                For i = 1 To .Rows - 1
                    If .Cell(i, 0).Text = "Y" And InStr(sHave, "|" & .Cell(i, 1).Text & "~" & .Cell(i, 2).Text & "|") = 0 Then
                        run_sql("Insert into [Placement units] ([Student ID], [Placement ID], [Unit], [Version], [Title], [Level], [Credits], [Result], [Cost]) " & _
                                "values (?, ?, ?, ?, ?, ?, ?, '', '')", lCurrid, lPlacementID, .Cell(i, 1).Text, Val(.Cell(i, 2).Text), _
                                .Cell(i, 3).Text, .Cell(i, 4).Text, .Cell(i, 5).Text)
                    ElseIf .Cell(i, 0).Text = "" And InStr(sHave, "|" & .Cell(i, 1).Text & "~" & .Cell(i, 2).Text & "|") > 0 Then
                        run_sql("Delete from [Placement units] where [Placement ID] = ? and [Unit] = ? and [Version] = ?", lPlacementID, _
                                .Cell(i, 1).Text, Val(.Cell(i, 2).Text))
                    End If
                Next
            End With
            bSelstandardsloaded = False
            cmdSelplacementunits.Text = "Select Standards"
            ' The flag is cleared before the redraw, so the stored standards and their cost come
            ' back.
            display_placement_units()
        End If
        bPsetting = False
    End Sub

    ' Choosing standards: a click ticks or unticks the row. Otherwise a click in Completed sets or clears it.
    Private Sub grdStudentUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStudentUnits.Click
        Dim iRow As Integer = grdStudentUnits.MouseRow
        If iRow < 1 Or iRow >= grdStudentUnits.Rows Then Exit Sub
        If bSelstandardsloaded Then
            ' In pick mode a click anywhere on a row flips its Pick cell.
            grdStudentUnits.Cell(iRow, 0).Text = If(grdStudentUnits.Cell(iRow, 0).Text = "Y", "", "Y")
        ElseIf grdStudentUnits.MouseCol = 13 And grdStudentUnits.Cell(iRow, 0).Text <> "" Then
            grdStudentUnits.Cell(iRow, 13).Text = If(grdStudentUnits.Cell(iRow, 13).Text = "Y", "", "Y")
        End If
    End Sub

    ' The cell's text when it is entered, to compare with or to put back.
    Private Sub grd_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles grdStudentUnits.RowColChange, _
            grdStudentCourseUnits.RowColChange, grdStudentCourseOthers.RowColChange, grdCCosts.RowColChange
        ' The header row, 0, is not recorded.
        If e.Row > 0 Then sDatain = Sender.Cell(e.Row, e.Col).Text
    End Sub

    ' A result must be N, A, M, E, X or Y.
    Private Sub grdStudentUnits_CellChanging(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangingEventArgs) Handles grdStudentUnits.CellChanging
        Dim s As String
        ' Only the Result column (8) of a standards row is checked, and not while filling or
        ' picking.
        If bSetting Or bPsetting Or bSelstandardsloaded Or e.Row < 1 Or e.Col <> 8 Then Exit Sub
        s = UCase(Trim(grdStudentUnits.Cell(e.Row, 8).Text))
        ' The entry is trimmed and upper-cased, then must be blank or a single one of N, A, M, E,
        ' X, Y. Example: "m" is kept as "M", while "ME" or "Q" brings up the message and the cell
        ' gets back its value from entry.
        If s <> "" And (Len(s) > 1 Or InStr("NAMEXY", s) = 0) Then
            MsgBox("Invalid result. Select from :" & vbCr & "  N = Not achieved" & vbCr & " A = Achieved" & vbCr & " M = Merit" & vbCr & " E = Excellence" & vbCr & " X = Not taken" & vbCr & " Y = Failed to sit")
            s = sDatain
        End If
        grdStudentUnits.Cell(e.Row, 8).Text = s
    End Sub

    Private Sub grdStudentUnits_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles grdStudentUnits.CellChange
        Dim s As String
        ' Column 0 is the row's ID and is never saved, and rows without an ID are empty. The grid
        ' column picks the column name through sUnitcols.
        If bSetting Or bPsetting Or bSelstandardsloaded Or e.Row < 1 Or e.Col < 1 Then Exit Sub
        If grdStudentUnits.Cell(e.Row, 0).Text = "" Then Exit Sub
        s = grdStudentUnits.Cell(e.Row, e.Col).Text
        ' Completed (13) is stored as -1/0 from its Y/blank text; every other column is stored as
        ' its text.
        run_sql("Update [Placement units] set [" & sUnitcols(e.Col) & "] = ? where [ID] = ?", If(e.Col = 13, If(s = "Y", -1, 0), s), _
                Val(grdStudentUnits.Cell(e.Row, 0).Text))
        ' Only a change to Cost (column 9) alters the placement's total.
        If e.Col = 9 Then show_placement_cost()
    End Sub

    Private Sub grdPCosts_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPCosts.Leave
        If lPlacementID < 0 Then Exit Sub
        ' Columns 1 to 7 of the non-empty cost rows are stored in the "|"-split, "~"-ended form
        ' that display_placement reads back.
        run_sql("Update [Placements] set [Costs] = ? where [ID] = ?", grid_memo(grdPCosts, 1, 7, "|", "~"), lPlacementID)
        show_placement_cost()
    End Sub

    ' The rows of columns iFrom to iTo that hold anything, each cell ended by sSep and each row by sEnd.
    Private Function grid_memo(ByVal g As FlexCell.Grid, ByVal iFrom As Integer, ByVal iTo As Integer, ByVal sSep As String, ByVal sEnd As String) As String
        ' Each row joins its cells with sSep and ends with sEnd, and a row whose cells are all
        ' empty is left out. Example: Boots, 1, 45 in columns 1 to 3 with "|" and "~" give
        ' "Boots|1|45~", and a blank row adds nothing. Row 0, the header, is never read.
        Dim s As String = "", sRow As String
        For i As Integer = 1 To g.Rows - 1
            sRow = ""
            For j As Integer = iFrom To iTo
                sRow = sRow & g.Cell(i, j).Text & If(j < iTo, sSep, "")
            Next
            If Replace(sRow, sSep, "") <> "" Then s = s & sRow & sEnd
        Next
        Return s
    End Function

    ' ---------------------------------------------------------------- learning plan and checklist

    Private Sub grdPlan_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles grdPlan.RowColChange
        iGridrow = e.Row
    End Sub

    ' Goals "goal|date~".
    Private Sub grdPlan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPlan.Leave, grdPlan.CellChange
        ' Saves column 1 (goal) and column 2 (date) on leaving the grid and on each cell change,
        ' but not while filling or without a stored placement.
        If bSetting Or bPsetting Or lPlacementID < 0 Then Exit Sub
        run_sql("Update [Placements] set [Tasks] = ? where [ID] = ?", grid_memo(grdPlan, 1, 2, "|", "~"), lPlacementID)
    End Sub

    ''' <summary>
    ''' A right click offers to remove the goal; a click in the date column of a goal dates it
    ''' today.
    ''' </summary>
    Private Sub grdPlan_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdPlan.MouseDown
        Dim iRow As Integer = grdPlan.MouseRow
        If iRow < 1 Or iRow >= grdPlan.Rows Then Exit Sub
        If e.Button = MouseButtons.Right Then
            ' Only a row that holds a goal or a date can be removed.
            If grdPlan.Cell(iRow, 1).Text & grdPlan.Cell(iRow, 2).Text <> "" Then
                If MsgBox("Do you wish to remove this entry?", vbYesNoCancel) = vbYes Then
                    ' RemoveItem shortens the grid, so it is set back to 20 rows (19 goals),
                    ' renumbered 1 to 19 in column 0, and saved at once.
                    grdPlan.RemoveItem(iRow)
                    grdPlan.Rows = 20
                    For i As Integer = 1 To 19
                        grdPlan.Cell(i, 0).Text = i
                    Next
                    grdPlan_Leave(grdPlan, EventArgs.Empty)
                End If
            End If
        ElseIf grdPlan.MouseCol = 2 And grdPlan.Cell(iRow, 1).Text <> "" And grdPlan.Cell(iRow, 2).Text = "" Then
            grdPlan.Cell(iRow, 2).Text = Format(Today, "dd/MM/yyyy")
        End If
    End Sub

    ''' <summary>
    ''' The signed-forms checklist (Panel20) and the learning plan (Panel12) sit at the right edge
    ''' of the Placements tab; closed, only their side strip shows.
    ''' </summary>
    Private Sub place_drawers(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.Resize
        ' The checklist drawer opens to 570 by 490 at top 6. The plan drawer's top is 10 below the
        ' checklist's picture strip, so the two strips stack.
        set_drawer(Panel20, PictureBox5, bChecklistopen, 570, 490, 6)
        set_drawer(Panel12, PictureBox6, bPlanopen, 725, 477, PictureBox5.Bottom + 10)
    End Sub

    Private Sub set_drawer(ByVal p As Panel, ByVal pic As PictureBox, ByVal bOpen As Boolean, ByVal iWide As Integer, ByVal iHigh As Integer, ByVal iTop As Integer)
        ' Open, the panel takes the given size; closed, it shrinks to the right and bottom edges
        ' of its picture strip. Either way its right edge meets Panel3's client width, which keeps
        ' it pinned right when Panel3 resizes.
        p.Width = If(bOpen, iWide, pic.Right)
        p.Height = If(bOpen, iHigh, pic.Bottom)
        p.Left = Panel3.ClientSize.Width - p.Width
        p.Top = iTop
        ' An open drawer is brought to the front so it covers the other controls of the tab.
        If bOpen Then p.BringToFront()
    End Sub

    Private Sub drawer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click, picGoBack.Click, Button19.Click, _
            PictureBox6.Click, picGoBack2.Click, Button20.Click
        ' PictureBox5 opens the checklist, and picGoBack or Button19 close it; PictureBox6,
        ' picGoBack2 and Button20 do the same for the plan. Each go-back picture shows only while
        ' its drawer is open.
        If sender Is PictureBox5 Or sender Is picGoBack Or sender Is Button19 Then
            bChecklistopen = sender Is PictureBox5
            picGoBack.Visible = bChecklistopen
        Else
            bPlanopen = sender Is PictureBox6
            picGoBack2.Visible = bPlanopen
        End If
        place_drawers(sender, e)
    End Sub

    ''' <summary>
    ''' Prints the form of checklist row n: the TEC forms, the student detail form, the learning
    ''' plan, or the user-defined document of the form's name.
    ''' </summary>
    Private Sub cmdForms_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdForms0.Click, cmdForms1.Click, cmdForms2.Click, _
            cmdForms3.Click, cmdForms4.Click, cmdForms5.Click, cmdForms6.Click, cmdForms7.Click, cmdForms8.Click, cmdForms9.Click, _
            cmdForms10.Click, cmdForms11.Click, cmdForms12.Click
        ' "cmdForms" has 8 characters, so the number starts at character 9: cmdForms11 gives 11.
        Dim i As Integer = Val(Mid(sender.Name, 9))
        Dim sTitle As String
        Dim dt As DataTable
        ' Every form needs a saved student and a stored placement.
        If lCurrid <= 0 Or lPlacementID < 0 Then
            MsgBox("Please select a student and a placement first")
            Exit Sub
        End If
        Select Case i
            ' Rows 0 to 3 print predesigned documents chosen by name.
            Case 0 To 3
                Generate_predesigned_doc(New String() {"Gateway Enrolment", "Gateway Amend", "Gateway Withdrawal", "Gateway Unit Results"}(i), 0, 0)
            ' Row 10 builds the student detail form from all placements; row 11 builds this
            ' placement's learning plan from its goals, the Arrangements text and its visits.
            Case 10, 11
                setup_printer(cpd1, 20, "     Date " & Format(Today, "dd/MM/yyyy"), False, 123 + i - 10, False)
                cpd1.DefaultUnit = UnitTypeEnum.Inch
                cpd1.StartDoc()
                If i = 10 Then
                    cpd1.RenderBlockText("Student Detail Form : " & txtFirstnames.Text & " " & txtFamilyname.Text & vbCr, lDocstyleA16B)
                    render_all_placements(cpd1, lCurrid, 1)
                Else
                    cpd1.RenderBlockText("Gateway Learning Plan : " & txtFirstnames.Text & " " & txtFamilyname.Text & " - " & txtPlacement.Text & vbCr, lDocstyleA16B)
                    render_goals(cpd1, lCurrid, 1, lPlacementID)
                    cpd1.RenderBlockText(vbCr & "Arrangements" & vbCr, lDocstyleA14B)
                    cpd1.RenderBlockText(rtbPlan.Text & vbCr)
                    render_visits(cpd1, lCurrid, lPlacementID)
                End If
                cpd1.EndDoc()
            Case Else
                ' The other rows look up a user-designed document by the checkbox caption, with
                ' line breaks, " signed" and "(*TEC)" removed, compared in lower case. A caption
                ' such as "Workplace Consent signed" finds a document titled "workplace consent".
                sTitle = Trim(Replace(Replace(Replace(CType(Panel20.Controls("chkForms" & i), CheckBox).Text, vbCrLf, ""), " signed", ""), "(*TEC)", ""))
                dt = get_rows("Select [Title] from [Documents] where lcase([Title]) = ?", LCase(sTitle))
                If dt.Rows.Count = 0 Then
                    MsgBox("There is no document called '" & sTitle & "'." & vbCr & "Documents are designed via Printing / Documents")
                    Exit Sub
                End If
                print_form("" & dt.Rows(0)(0))
        End Select
        vsiStudent.SelectedIndex = 9
    End Sub

    ' ---------------------------------------------------------------- courses

    Private Sub grdCourses_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCourses.Click, grdCourses1.Click
        ' As with the placement grids, display_course reads grdCourses by row number, so both
        ' course grids must hold the courses in the same order.
        Dim g As FlexCell.Grid = sender
        If g.MouseRow < 1 Or g.MouseRow >= g.Rows Then Exit Sub
        If g.Cell(g.MouseRow, 0).Text = "" Then Exit Sub
        display_course(g.MouseRow)
        If g Is grdCourses1 Then vsiStudent.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Shows course row iRow of the course grids: dates, costs, placement, standards and other
    ''' assessments.
    ''' </summary>
    Private Sub display_course(ByVal iRow As Integer)
        Dim a() As Control = course_fields()
        Dim s() As String
        Dim i As Integer
        Dim dt As DataTable
        bCSetting = True
        clear_course()
        ' bCSetting is raised again after clear_course, so the filling below runs with it set.
        bCSetting = True
        iCourserow = iRow
        ' Column 5 holds the course's ID in Courses. Column 0, read below, holds the student's
        ' Student courses row ID, which the edits use.
        lCourseID = Val(grdCourses.Cell(iRow, 5).Text)
        grdCourses.Range(iRow, 0, iRow, grdCourses.Cols - 1).SelectCells()
        dt = get_rows("Select * from [Student courses] where [ID] = ?", Val(grdCourses.Cell(iRow, 0).Text))
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                For i = 0 To a.Length - 1
                    a(i).Text = "" & .Item(sCoursecols(i))
                Next
                ' The attached placement's ID is shown as the box's text.
                cmbAttachment.Text = "" & .Item("Placement ID")
                chkPaid.Checked = is_set(.Item("Paid"))
                ' Column 3 holds the student's own costs in the same "~"-ended, "|"-split form as
                ' the placement costs.
                s = Split("" & .Item(3), "~")
                For i = 0 To UBound(s) - 1
                    If i + 1 >= grdCCosts.Rows Then grdCCosts.Rows = i + 2
                    fill_row(grdCCosts, i + 1, Split("|" & s(i), "|"))
                Next
            End With
        End If
        ' Columns 1, 7 and 8 of Courses, read by position, fill the title and the two provider
        ' labels.
        For Each r As DataRow In get_rows("Select * from [Courses] where [ID] = ?", lCourseID).Rows
            lblCoursetitle.Text = "" & r(1)
            lblProvider1.Text = "" & r(7)
            lblProvider2.Text = "" & r(8)
        Next
        display_course_units()
        For Each r As DataRow In get_rows("Select * from [Student course others] where [Student ID] = ? and [Course ID] = ? order by [ID]", lCurrid, lCourseID).Rows
            ' Each row shows its ID and then columns 3 to 6, so grid column 3 is saved as Result
            ' and column 4 as Cost by grdStudentCourseOthers_CellChange.
            add_row(grdStudentCourseOthers, New String() {"" & r(0), "" & r(3), "" & r(4), "" & r(5), "" & r(6)})
        Next
        show_course_cost()
        bCSetting = False
    End Sub

    ' The course fee, the student's own costs and the costs of the standards and other assessments.
    Private Sub show_course_cost()
        ' Starts from the course fee, then adds column 3 of the cost rows, Cost (7) of each
        ' standard and Cost (4) of each other assessment; Val turns blanks into 0. Example: a fee
        ' of 200, a cost of 15 and two standards at 30 give 275.
        Dim d As Decimal = Val(txtCCoursecost.Text)
        Dim i As Integer
        For i = 1 To grdCCosts.Rows - 1
            d += Val(grdCCosts.Cell(i, 3).Text)
        Next
        For i = 1 To grdStudentCourseUnits.Rows - 1
            d += Val(grdStudentCourseUnits.Cell(i, 7).Text)
        Next
        For i = 1 To grdStudentCourseOthers.Rows - 1
            d += Val(grdStudentCourseOthers.Cell(i, 4).Text)
        Next
        Label124.Text = Format(d, basGW.sCash)
    End Sub

    ''' <summary>
    ''' Gives the course chosen to the student, with the dates and fee of the course and its
    ''' standards and other assessments.
    ''' </summary>
    Private Sub cmbCourses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCourses.SelectedIndexChanged
        Dim dt As DataTable
        ' Does nothing while filling, with nothing chosen, or when the name matches no Courses
        ' row.
        If bSetting Or bCSetting Or cmbCourses.SelectedIndex < 0 Then Exit Sub
        If lCurrid <= 0 Then
            MsgBox("Please select a student first")
            Exit Sub
        End If
        dt = get_rows("Select * from [Courses] where [Course] = ?", cmbCourses.Text)
        If dt.Rows.Count = 0 Then Exit Sub
        With dt.Rows(0)
            ' A student can hold each course only once.
            If get_rows("Select [ID] from [Student courses] where [Student ID] = ? and [Course ID] = ?", lCurrid, .Item(0)).Rows.Count > 0 Then
                MsgBox("The student already has this course")
                Exit Sub
            End If
            ' The student's copy takes columns 2 to 6 of the course, by position, as start, end,
            ' duration, times and fee, with empty costs and placement. The standards and other
            ' assessments are added next.
            run_sql("Insert into [Student courses] ([Student ID], [Course ID], [Costs], [Start date], [End date], [Duration], [Times], [Course cost], [Placement ID]) " & _
                    "values (?, ?, '', ?, ?, ?, ?, ?, '')", lCurrid, .Item(0), "" & .Item(2), "" & .Item(3), "" & .Item(4), "" & .Item(5), "" & .Item(6))
            attach_course_standards(.Item(0))
        End With
        ' The list is reloaded and its last row, taken as the new course, is shown.
        display_courses()
        display_course(grdCourses.Rows - 1)
    End Sub

    ' Adds the standards and other assessments of the course that the student does not have yet.
    Private Sub attach_course_standards(ByVal lCourse As Long)
        Dim dt As DataTable
        ' A standard is added only when the student lacks that code and version for this course,
        ' so running this again adds only the new ones.
        For Each r As DataRow In get_rows("Select [Unit], [Version], [Credits] from [Course units] where [Course ID] = ?", lCourse).Rows
            If get_rows("Select [ID] from [Student course units] where [Student ID] = ? and [Course ID] = ? and [Unit] = ? and [Version] = ?", _
                        lCurrid, lCourse, r(0), r(1)).Rows.Count = 0 Then
                dt = get_rows("Select [Title], [Level], [Credits] from [Units] where [Code] = ? and [Version] = ?", "" & r(0), Val("" & r(1)))
                ' Title and level come from Units. Credits come from the course's own entry when
                ' it is not blank, otherwise from Units. A standard missing from Units gets blank
                ' values.
                run_sql("Insert into [Student course units] ([Student ID], [Course ID], [Unit], [Version], [Title], [Level], [Credits], [Result], [Cost], [Assessor]) " & _
                        "values (?, ?, ?, ?, ?, ?, ?, '', '', '')", lCurrid, lCourse, "" & r(0), r(1), If(dt.Rows.Count > 0, "" & dt.Rows(0)(0), ""), _
                        If(dt.Rows.Count > 0, "" & dt.Rows(0)(1), ""), If("" & r(2) <> "", "" & r(2), If(dt.Rows.Count > 0, "" & dt.Rows(0)(2), "")))
            End If
        Next
        ' Other assessments are matched on certificate name alone.
        For Each r As DataRow In get_rows("Select [Certificate], [Abbreviation] from [Course others] where [Course ID] = ?", lCourse).Rows
            If get_rows("Select [ID] from [Student course others] where [Student ID] = ? and [Course ID] = ? and [Certificate] = ?", _
                        lCurrid, lCourse, r(0)).Rows.Count = 0 Then
                run_sql("Insert into [Student course others] ([Student ID], [Course ID], [Certificate], [Abbreviation], [Result], [Cost]) values (?, ?, ?, ?, '', '')", _
                        lCurrid, lCourse, r(0), r(1))
            End If
        Next
    End Sub

    Private Sub course_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCStartdate.LostFocus, txtCEnddate.LostFocus, _
            txtCDuration.LostFocus, txtCTimesnote.LostFocus, txtCCoursecost.LostFocus, chkPaid.CheckedChanged
        ' Same precedence as the other LostFocus handlers: chkPaid always goes on, while a text
        ' box goes on only when its text changed.
        If bSetting Or bCSetting Or sender IsNot chkPaid AndAlso sender.Text = sDatain Then Exit Sub
        ' Without a chosen course the change is undone under bCSetting, with a warning only for a
        ' non-empty text box.
        If iCourserow < 1 Or lCourseID <= 0 Then
            If TypeOf sender Is TextBox And sender.Text <> "" Then MsgBox("Please select a course first")
            bCSetting = True
            sender.Text = ""
            bCSetting = False
            Exit Sub
        End If
        If sender Is chkPaid Then
            ' Paid is stored as -1/0 in the row whose Student courses ID sits in column 0 of the
            ' course row.
            run_sql("Update [Student courses] set [Paid] = ? where [ID] = ?", If(chkPaid.Checked, -1, 0), Val(grdCourses.Cell(iCourserow, 0).Text))
        Else
            ' The column comes from the box's position in course_fields. The total is refreshed
            ' afterwards because the fee may have changed.
            run_sql("Update [Student courses] set [" & sCoursecols(Array.IndexOf(course_fields(), sender)) & "] = ? where [ID] = ?", sender.Text, _
                    Val(grdCourses.Cell(iCourserow, 0).Text))
            sDatain = sender.Text
            show_course_cost()
        End If
    End Sub

    ' Button5 "Remove this course".
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        If iCourserow < 1 Or lCourseID <= 0 Then Exit Sub
        If MsgBox("Are you SURE that you wish to remove " & lblCoursetitle.Text & " from this student?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' This student's standards and other assessments for the course are deleted first, then
        ' the course row.
        run_sql("Delete from [Student course units] where [Student ID] = ? and [Course ID] = ?", lCurrid, lCourseID)
        run_sql("Delete from [Student course others] where [Student ID] = ? and [Course ID] = ?", lCurrid, lCourseID)
        run_sql("Delete from [Student courses] where [ID] = ?", Val(grdCourses.Cell(iCourserow, 0).Text))
        bCSetting = True
        clear_course()
        display_courses()
        bCSetting = False
    End Sub

    ' Button6 "Reattach all course standards": those added to the course since.
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        If iCourserow < 1 Or lCourseID <= 0 Then Exit Sub
        ' Adds only the standards and assessments the student lacks and removes nothing; the same
        ' row is then shown again.
        attach_course_standards(lCourseID)
        display_course(iCourserow)
    End Sub

    ' Button7 "View Provider Details".
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim s As String = ""
        If lCourseID <= 0 Then Exit Sub
        For Each r As DataRow In get_rows("Select * from [Courses] where [ID] = ?", lCourseID).Rows
            ' Columns 7 to 12 of Courses, by position, build the message. A provider with the same
            ' code adds its columns 7 to 11, and a blank code matches no provider.
            s = r(7) & "  (" & r(8) & ")" & vbCr & r(9) & vbCr & "Contact : " & r(10) & vbCr & "Phone : " & r(11) & vbCr & "Cell : " & r(12)
            For Each p As DataRow In get_rows("Select * from [Providers] where [Provider code] = ? and [Provider code] <> ''", "" & r(8)).Rows
                s = s & vbCr & "Email : " & p(7) & vbCr & p(8) & " " & p(9) & " " & p(10) & " " & p(11)
            Next
        Next
        MsgBox(s, MsgBoxStyle.OkOnly)
    End Sub

    ' Button10 "Specify Courses": the course list on Configuration / Popups.
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The fourth character of sRights must be "1"; otherwise the user is told and nothing
        ' opens.
        If Mid(sRights, 4, 1) <> "1" Then
            MsgBox("You do not have the rights to change the courses")
            Exit Sub
        End If
        ' Opens Configuration, presses its Popups button and selects the first popup list.
        frmGWConfiguration.Show()
        frmGWConfiguration.cmdPopups.PerformClick()
        frmGWConfiguration.lstPopups.SelectedIndex = 0
    End Sub

    ' Course units: column 14 holds the ID; the assessor (6) is saved as it changes.
    Private Sub grdStudentCourseUnits_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles grdStudentCourseUnits.CellChange
        Dim s As String
        ' Column 14 holds the row ID, so columns 14 and above are never saved, and rows without an
        ' ID are empty. The Assessor column (6) is skipped here.
        If bSetting Or bCSetting Or e.Row < 1 Or e.Col = 6 Or e.Col > 13 Then Exit Sub
        If grdStudentCourseUnits.Cell(e.Row, 14).Text = "" Then Exit Sub
        s = grdStudentCourseUnits.Cell(e.Row, e.Col).Text
        ' A Result (5) not in capitals is written back in capitals and the handler leaves, so the
        ' value is saved only when the change arrives already in capitals. Example: "a" becomes
        ' "A".
        If e.Col = 5 And UCase(s) <> s Then
            grdStudentCourseUnits.Cell(e.Row, 5).Text = UCase(s)
            Exit Sub
        End If
        ' Completed (11) is stored as -1/0 from its Y/blank text, and a Cost change (7) refreshes
        ' the course total.
        run_sql("Update [Student course units] set [" & sCUnitcols(e.Col) & "] = ? where [ID] = ?", If(e.Col = 11, If(s = "Y", -1, 0), s), _
                Val(grdStudentCourseUnits.Cell(e.Row, 14).Text))
        If e.Col = 7 Then show_course_cost()
    End Sub

    Private Sub grdStudentCourseUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdStudentCourseUnits.Click
        Dim iRow As Integer = grdStudentCourseUnits.MouseRow
        If iRow < 1 Or iRow >= grdStudentCourseUnits.Rows Or grdStudentCourseUnits.MouseCol <> 11 Then Exit Sub
        If grdStudentCourseUnits.Cell(iRow, 14).Text = "" Then Exit Sub
        ' A click in Completed flips a stored row between Y and blank.
        grdStudentCourseUnits.Cell(iRow, 11).Text = If(grdStudentCourseUnits.Cell(iRow, 11).Text = "Y", "", "Y")
    End Sub

    Private Sub grdStudentCourseOthers_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles grdStudentCourseOthers.CellChange
        ' Column 0 is the row ID. Column 3 is saved as Result, any later column as Cost, and
        ' earlier columns are not saved.
        If bSetting Or bCSetting Or e.Row < 1 Or e.Col < 3 Then Exit Sub
        If grdStudentCourseOthers.Cell(e.Row, 0).Text = "" Then Exit Sub
        run_sql("Update [Student course others] set [" & If(e.Col = 3, "Result", "Cost") & "] = ? where [ID] = ?", _
                grdStudentCourseOthers.Cell(e.Row, e.Col).Text, Val(grdStudentCourseOthers.Cell(e.Row, 0).Text))
        show_course_cost()
    End Sub

    Private Sub grdCCosts_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles grdCCosts.CellChange
        ' Each change saves the costs grid through save_Ccosts and then refreshes the total.
        If bSetting Or bCSetting Or e.Row < 1 Then Exit Sub
        save_Ccosts()
        show_course_cost()
    End Sub

    ' ---------------------------------------------------------------- costs, notes and loaned items

    ' Button12: the costs of each placement and each course.
    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Prints a heading and the costs for each placement, then for each course. The left join
        ' keeps a course whose Courses row is missing, printed with a blank name.
        If lCurrid <= 0 Then Exit Sub
        setup_printer(cpd1, 40, "   Date : " & Format(Today, "dd/MM/yyyy"), False, 125, False)
        cpd1.StartDoc()
        cpd1.RenderBlockText(txtPreferred.Text & " " & txtFamilyname.Text & " : Costs" & vbCr, lDocstyleA16B)
        For Each r As DataRow In get_rows("Select [ID], [Title] from [Placements] where [Student ID] = ? order by [ID]", lCurrid).Rows
            cpd1.RenderBlockText(vbCr & "Placement : " & r(1) & vbCr, lDocstyleA14B)
            render_costs(cpd1, lCurrid, r(0))
        Next
        For Each r As DataRow In get_rows("Select s.[Course ID], c.[Course] from [Student courses] s left join [Courses] c on s.[Course ID] = c.[ID] where s.[Student ID] = ? order by s.[ID]", lCurrid).Rows
            cpd1.RenderBlockText(vbCr & "Course : " & r(1) & vbCr, lDocstyleA14B)
            render_course_costs(cpd1, lCurrid, r(0))
        Next
        cpd1.EndDoc()
        ' Like the form printing, this ends on tab 9.
        vsiStudent.SelectedIndex = 9
    End Sub

    ' Button14 "Print Loaned Items".
    Private Sub Button14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Four columns: item, date loaned, details and date returned. A header row is followed by
        ' one row for each item with a non-blank name.
        Dim sFmt As String = "<2.0|<1.0|<2.6|<1.0|"
        setup_printer(cpd1, 40, "   Date : " & Format(Today, "dd/MM/yyyy"), False, 126, False)
        cpd1.DefaultUnit = UnitTypeEnum.Inch
        cpd1.StartDoc()
        cpd1.RenderBlockText(txtPreferred.Text & " " & txtFamilyname.Text & " : Loaned Items" & vbCr, lDocstyleA16B)
        rendertable(cpd1, sFmt, "Item|Date loaned|Details|Date returned|", 10, True, Color.Goldenrod, 0)
        For i As Integer = 1 To grdLoaned.Rows - 1
            If grdLoaned.Cell(i, 1).Text <> "" Then
                rendertable(cpd1, sFmt, grdLoaned.Cell(i, 1).Text & "|" & grdLoaned.Cell(i, 2).Text & "|" & grdLoaned.Cell(i, 3).Text & "|" & grdLoaned.Cell(i, 4).Text & "|", 10, False, Color.White, 0)
            End If
        Next
        cpd1.EndDoc()
        vsiStudent.SelectedIndex = 9
    End Sub

    ' Notes "date|who|note~"; loaned items "item~date~details~returned~|".
    Private Sub grdNotes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdNotes.Leave, grdLoaned.Leave
        ' Nothing is saved while filling or without a saved student. Notes store columns 1 to 3
        ' and loaned items columns 1 to 4, both through save_student.
        If bSetting Or lCurrid <= 0 Then Exit Sub
        If sender Is grdNotes Then
            save_student("Notes", grid_memo(grdNotes, 1, 3, "|", "~"))
        Else
            save_student("Loaned", grid_memo(grdLoaned, 1, 4, "~", "~|"))
        End If
    End Sub

    ' ---------------------------------------------------------------- pathways

    ' The pathways of the student's standards: the summary, or the explanation of each standard.
    Private Sub show_pathways()
        ' Nothing is drawn for a record without a family name.
        If txtFamilyname.Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        setup_grdSds()
        ' grdSds is filled with the student's standards, with lPlacementID passed along. Literacy
        ' and numeracy are worked out from it, and the chosen report is rendered into cpd2.
        display_pathways(grdSds, txtFamilyname.Text, txtFirstnames.Text, txtNSID.Text, lCurrid, lPlacementID)
        calculate_literacy_and_numeracy(grdSds)
        If bExplain Then explain_pathways(cpd2) Else generate_pathways(cpd2, txtFamilyname.Text, txtPreferred.Text)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub explain_pathways(ByVal cpd As C1PrintDocument)
        Dim sFmt As String = "<0.8|<0.4|<0.5|^0.4|^0.4|^0.4|^0.4|^0.4|^0.4|^0.6|^0.6|"
        Dim s As String
        setup_printer(cpd, 40, "   Date : " & Format(Today, "dd/MM/yyyy"), False, 127, False)
        cpd.DefaultUnit = UnitTypeEnum.Inch
        cpd.StartDoc()
        cpd.RenderBlockText(txtPreferred.Text & " " & txtFamilyname.Text & " : Standards and their Vocational Pathways" & vbCr, lDocstyleA16B)
        rendertable(cpd, sFmt, "Standard|Ver|Level|CI|CR|MT|PI|SI|SC|Result|Credits|", 9, True, Color.PaleGoldenrod, 0)
        ' One row for each standard with a code in column 1. Columns 1 to 3 and 10 to 11 are
        ' copied as text, and columns 4 to 9 give "x" when coloured, so a standard on CI and SC
        ' gives "x|||||x|" for those six.
        For i As Integer = 1 To grdSds.Rows - 1
            s = ""
            For j As Integer = 1 To 11
                ' The pathways a standard is on are coloured cells (columns 4 to 9).
                If j >= 4 And j <= 9 Then
                    s = s & If(grdSds.Cell(i, j).BackColor.IsEmpty Or grdSds.Cell(i, j).BackColor = Color.White, "", "x") & "|"
                Else
                    s = s & grdSds.Cell(i, j).Text & "|"
                End If
            Next
            If grdSds.Cell(i, 1).Text <> "" Then rendertable(cpd, sFmt, s, 9, False, Color.White, 0)
        Next
        cpd.RenderBlockText(vbCr & "CI Construction and Infrastructure, CR Creative Industries, MT Manufacturing and Technology, PI Primary Industries, SI Service Industries, SC Social and Community Services")
        cpd.EndDoc()
    End Sub

    ' Button15 "Some missing?".
    Private Sub Button15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Click
        MsgBox("Standards the student gained outside Gateway can be added" & vbCr & "on the Missing Standards tab", MsgBoxStyle.OkOnly)
        vsiStudent.SelectedIndex = 8
    End Sub

    ' Button16 switches between the summary and the explanation.
    Private Sub Button16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Click
        bExplain = Not bExplain
        Button16.Text = If(bExplain, "Switch to Summary View", "Switch to Explanation View")
        ' The report is redrawn at once when a student is shown.
        If lCurrid > 0 Then show_pathways()
    End Sub

    ' Button17 "Print to PDF".
    Private Sub Button17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Click
        sfd1.Filter = "PDF file|*.pdf"
        sfd1.FileName = txtFamilyname.Text & " " & txtFirstnames.Text & " Vocational Pathways.pdf"
        ' Exports whichever report cpd2 holds at the moment, summary or explanation.
        If sfd1.ShowDialog() = DialogResult.OK Then cpd2.ExportToPDF(sfd1.FileName, False)
    End Sub

    ' Button18 "Print Both": the summary and the explanation, to the printer.
    Private Sub Button18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Click
        If lCurrid <= 0 Then Exit Sub
        ' Prints the summary and then the explanation, then restores and redraws the view that was
        ' showing.
        Dim b As Boolean = bExplain
        For i As Integer = 0 To 1
            bExplain = (i = 1)
            show_pathways()
            cpd2.Print()
        Next
        bExplain = b
        show_pathways()
    End Sub

    ' ---------------------------------------------------------------- missing standards

    ' cmdKeep "Save these standards": the grid's rows become the student's missing standards.
    Private Sub cmdKeep_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdKeep.Click
        ' Missing standards are keyed by NSN, not student ID. Val turns a blank or non-numeric NSN
        ' into "0", which is refused; " 123" is stored as "123".
        Dim sNSN As String = "" & Val(txtNSID.Text)
        If lCurrid <= 0 Then Exit Sub
        If sNSN = "0" Then
            MsgBox("The student needs an NSN before standards can be kept")
            Exit Sub
        End If
        ' Every stored row for the NSN is deleted, then the grid's rows with a standard in column
        ' 2 are written again with results in capitals. After saving, the grid is the whole list.
        run_sql("Delete from [Missing_Standards] where [StudentNSN] = ?", sNSN)
        With grdMissing
            For i As Integer = 1 To .Rows - 1
                If Trim(.Cell(i, 2).Text) <> "" Then
                    run_sql("Insert into [Missing_Standards] ([StudentNSN], [Standard], [Version], [Level], [Credits], [Result]) values (?, ?, ?, ?, ?, ?)", _
                            sNSN, Trim(.Cell(i, 2).Text), .Cell(i, 3).Text, .Cell(i, 4).Text, .Cell(i, 5).Text, UCase(.Cell(i, 6).Text))
                End If
            Next
        End With
        display_missing()
    End Sub

    ''' <summary>
    ''' cmdImport: the results (R lines: 2 standard, 3 version, 4 result) under the student's S line
    ''' (2 NSN) of an earlier selbetor.csv that the student has neither as a standard nor in the
    ''' grid are added to the grid, to be kept with "Save these standards".
    ''' </summary>
    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim a() As String
        Dim sHave As String = "|"
        Dim bMine As Boolean
        Dim dt As DataTable
        ' Needs a saved student with a numeric NSN.
        If lCurrid <= 0 Or Val(txtNSID.Text) = 0 Then Exit Sub
        Using ofd As New OpenFileDialog
            ofd.Filter = "CSV file|*.csv"
            If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' sHave holds the student's standards from summary_rows (first element) and those
            ' already in the grid, between bars, so a standard is added at most once.
            For Each s As String() In summary_rows(lCurrid)
                sHave = sHave & s(0) & "|"
            Next
            For i As Integer = 1 To grdMissing.Rows - 1
                sHave = sHave & grdMissing.Cell(i, 2).Text & "|"
            Next
            lstRetrieved.Items.Clear()
            For Each sLine As String In IO.File.ReadAllLines(ofd.FileName)
                ' Five commas are appended so that a short line still yields a(0) to a(4).
                a = Split(sTidy(sLine) & ",,,,,", ",")
                ' Each S line decides whether the R lines after it belong to this student,
                ' comparing NSNs as numbers.
                If a(0) = "S" Then bMine = Val(a(2)) = Val(txtNSID.Text)
                If a(0) = "R" And bMine And Trim(a(2)) <> "" And InStr(sHave, "|" & Trim(a(2)) & "|") = 0 Then
                    ' The code goes into sHave at once, so a later R line for the same code is not
                    ' added again.
                    sHave = sHave & Trim(a(2)) & "|"
                    ' Level and credits come from Units for that code and version, blank when not
                    ' found. The row gets the standard in column 2, version in 3, level in 4,
                    ' credits in 5 and the file's result in 6, the columns cmdKeep saves.
                    dt = get_rows("Select [Level], [Credits] from [Units] where [Code] = ? and [Version] = ?", Trim(a(2)), Val(a(3)))
                    add_row(grdMissing, New String() {"", "", Trim(a(2)), "" & Val(a(3)), If(dt.Rows.Count > 0, "" & dt.Rows(0)(0), ""), _
                            If(dt.Rows.Count > 0, "" & dt.Rows(0)(1), ""), a(4)})
                    ' Each added standard is also listed in lstRetrieved, e.g. "US100 v3  A".
                    lstRetrieved.Items.Add(Trim(a(2)) & " v" & Val(a(3)) & "  " & a(4))
                End If
            Next
        End Using
    End Sub

End Class
End Namespace
