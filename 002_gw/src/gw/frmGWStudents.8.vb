Imports C1.C1PrintDocument

Namespace gw
Partial Class frmGWStudents

    ''' <summary>
    ''' Empties the grid and lays it out: one column per "|"-separated heading, widths the same way
    ''' (0 hides an ID column), then iRows rows counting the heading row.
    ''' </summary>
    Private Shared Sub set_grid(ByVal g As FlexCell.Grid, ByVal sHeads As String, ByVal sWidths As String, Optional ByVal iRows As Integer = 1)
        ' The widths string must split into at least as many entries as the headings string, or
        ' sW(i) fails. For example, "|Placement|Employer|Area of Study|Start date|End date|"
        ' splits into 7 items with blank first and last items, so columns 0 and 6 have no title,
        ' and the widths "0|170|150|170|80|80|0" give those two columns width 0.
        Dim sH() As String = Split(sHeads, "|"), sW() As String = Split(sWidths, "|")
        Dim i As Integer
        With g
            ' Clears text and formatting over the whole old range before resizing, so nothing from
            ' the previous layout is left in cells that stay.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = sH.Length
            ' Going down to the heading row first drops every old data row, so the grid regrows
            ' from the heading alone to iRows blank rows.
            .Rows = 1
            .Rows = iRows
            For i = 0 To sH.Length - 1
                .Cell(0, i).Text = sH(i)
                ' Val turns a non-numeric width entry into 0, which hides that column.
                .Column(i).Width = Val(sW(i))
            Next
        End With
    End Sub

    ' Appends a row holding s(0), s(1) ... in columns 0, 1 ...
    Private Sub add_row(ByVal g As FlexCell.Grid, ByVal s() As String)
        Dim i As Integer
        ' Each call grows the grid by one row at the bottom, so rows appear in the order the
        ' callers loop over their data.
        g.Rows = g.Rows + 1
        ' Math.Min drops values beyond the last column, and a short array leaves the trailing
        ' cells of the new row blank.
        For i = 0 To Math.Min(UBound(s), g.Cols - 1)
            g.Cell(g.Rows - 1, i).Text = s(i)
        Next
    End Sub

    ' Fills the list with the non-blank items (strings, or column iCol of data rows).
    Private Sub fill_combo(ByVal cmb As ComboBox, ByVal oItems As IEnumerable, Optional ByVal iCol As Integer = 0)
        Dim s As String
        cmb.Items.Clear()
        For Each o As Object In oItems
            ' Values taken from a DataRow are used as they stand. Other items are trimmed first.
            If TypeOf o Is DataRow Then s = "" & o(iCol) Else s = Trim("" & o)
            ' Blank entries are skipped, so the empty item after the final "|" of a Defaults list
            ' never becomes a blank choice: "Mother|Father|" gives two items, not three.
            If s <> "" Then cmb.Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' Brackets are needed because Default is a reserved word in Visual Basic. The function only
    ''' forwards to get_default.
    ''' </summary>
    Private Function [default](ByVal sWhich As String) As String
        Return get_default(sWhich)
    End Function

    Private Sub clear_student()
        Dim c As Control
        ' Every listed control has its Text emptied, including labels such as lblID and
        ' lblLocalschoolid that display record data.
        For Each c In New Control() {txtFamilyname, txtFirstnames, txtPreferred, txtYear, txtNSID, txtAddress1, txtAddress2, _
                txtAddress3, txtAddress4, txtAddress5, txtPostcode, txtHomephone, txtCellphone, txtHomePhone2, txtCellPhone2, _
                txtEmail, txtTechtrainingno, txtDateofbirth, txtSalutation, cmbEthnicity, cmbIwi, cmbIwi2, cmbLicense, cmbSchool, _
                lblLocalschoolid, lblID, txtCG1Name, cmbCG1Relat, txtCG1Phone, txtCG1Cell, txtCG1Email, txtCG2Name, cmbCG2Relat, _
                txtCG2Phone, txtCG2Cell, txtCG2Email, cmbDoctors, txtMedical, txtMedications, txtTetanus, txtMedother, rtb1}
            c.Text = ""
        Next
        ' These two labels go back to their bare captions, with no value after the colon.
        Label106.Text = "Address : "
        Label107.Text = "Phone : "
        optMale.Checked = False
        optFemale.Checked = False
        optDiverse.Checked = False
        optTetYes.Checked = False
        optTetNo.Checked = False
        chkPass.Checked = False
        chkVPS.Checked = False
        picPhoto.Image = Nothing
        ' Cutting each grid back to its heading row removes the data but keeps the column layout
        ' set by the setup routines.
        For Each g As FlexCell.Grid In New FlexCell.Grid() {grdPlacements, grdPlacements1, grdCourses, grdCourses1, grdNotes, _
                grdLoaned, grdSummary, grdOthers, grdCostSummary, grdMissing, grdSds}
            g.Rows = 1
        Next
        ' Going down to 1 and back up to 2 discards the old credit figures and leaves the single
        ' blank data row that setup_vsfsummary lays out.
        grdCreds.Rows = 1
        grdCreds.Rows = 2
        cmbAttachment.Items.Clear()
        lstRetrieved.Items.Clear()
    End Sub

    Private Sub clear_placement()
        ' A placement ID of -1 and row 0 mark that no placement is selected. The employer ID goes
        ' back to 0.
        lPlacementID = -1
        lEmployerID = 0
        iPlacementrow = 0
        For Each c As Control In New Control() {txtPlacement, cmbArea, cmbPathway, txtPStart, txtPEnd, txtPDuration, cmbPDay, _
                txtPHours, txtPTimes, txtPClothing, txtPComment, cmbEmployers, lblEmpID, lblContact, lblPostal, lblPhysical, _
                lblPhone, lblCell, lblEmail, lblWebsite, Label45, cmbTransTo, cmbTransFrom, txtTransDetail, cmbOutcome, txtOutcome, _
                cmbWithdrawn, txtDatewithdrawn, txtDateReported, txtEmp2, txtCon2, txtPhn2, txtPlacementNotes, txtReportComment, _
                txtEmployerComment, cmbTEC0, cmbTEC1, rtbPlan}
            c.Text = ""
        Next
        chkTPF.Checked = False
        ' Only CheckBoxes placed directly in Panel20 are cleared. Other control types in the panel
        ' keep their state.
        For Each c As Control In Panel20.Controls
            If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = False
        Next
        ' The six pathway labels are hidden until a placement that uses them is shown.
        For Each c As Control In New Control() {lblPath1, lblPath2, lblPath3, lblPath4, lblPath5, lblPath6}
            c.Visible = False
        Next
        ' Placement costs: "date|item|cost|centre|order no|paid|invoice~".
        ' Order No, Paid? and Invoice are hidden (width 0) while "Hide cost columns" is 1.
        set_grid(grdPCosts, "|Date|Item|Cost|Centre|Order No|Paid?|Invoice", "0|70|150|60|80|" & If(Val([default]("Hide cost columns")) = 1, "0|0|0", "70|45|70"), 11)
        ' The units grid and the learning plan belong to a placement, so their layouts are rebuilt
        ' empty here as well.
        setup_grdStudentunits()
        setup_learning_plan()
    End Sub

    Private Sub clear_course()
        ' With lCourseID at -1, save_Ccosts exits at once until a course is chosen, so clearing
        ' the form cannot overwrite stored costs.
        lCourseID = -1
        iCourserow = 0
        For Each c As Control In New Control() {cmbCourses, lblCoursetitle, txtCStartdate, txtCEnddate, txtCDuration, _
                txtCTimesnote, txtCCoursecost, lblProvider1, lblProvider2, Label124, cmbAttachment}
            c.Text = ""
        Next
        chkPaid.Checked = False
        For Each c As Control In New Control() {lblCPath1, lblCPath2, lblCPath3, lblCPath4, lblCPath5, lblCPath6}
            c.Visible = False
        Next
        ' Course costs: "date|item|cost|type|~", written back by save_Ccosts.
        set_grid(grdCCosts, "|Date|Item|Cost|Type", "0|80|250|70|150", 11)
        ' No row count is passed, so this grid is left with only its heading row.
        set_grid(grdStudentCourseOthers, "|Assessment|Abbreviation|Result|Cost", "0|250|100|60|60")
        setup_grdStudentCourseUnits()
    End Sub

    ' Column 0 holds the placement ID and column 6 the employer ID, both hidden.
    Private Sub setup_grdPlacements()
        set_grid(grdPlacements, "|Placement|Employer|Area of Study|Start date|End date|", "0|170|150|170|80|80|0")
        set_grid(grdPlacements1, "|Placement|Employer|Area of Study|Start date|End date|", "0|170|150|170|80|80|0")
    End Sub

    Private Sub display_placements()
        Dim dt As DataTable
        Dim s() As String
        setup_grdPlacements()
        cmbAttachment.Items.Clear()
        ' Placements are read in ID order, so the grid rows and the cmbAttachment items line up:
        ' grid row n holds the nth item.
        For Each r As DataRow In get_rows("Select * from [Placements] where [Student ID] = ? order by [ID]", lCurrid).Rows
            ' One Employers lookup runs per placement. A blank employer ID gives Val 0, which
            ' matches no row, so the Employer cell stays empty.
            dt = get_rows("Select [Employer] from [Employers] where [ID] = ?", Val("" & r(2)))
            ' Fields 0 (ID), 3, 4, 5 and 6 fill the visible columns in order. Field 2, the
            ' employer ID, goes into hidden column 6.
            s = New String() {"" & r(0), "" & r(3), "", "" & r(4), "" & r(5), "" & r(6), "" & r(2)}
            If dt.Rows.Count > 0 Then s(2) = "" & dt.Rows(0)(0)
            add_row(grdPlacements, s)
            add_row(grdPlacements1, s)
            ' The placement name from column 1 is the text that cmbAttachment offers.
            cmbAttachment.Items.Add(s(1))
        Next
    End Sub

    ' Placement units: hidden ID, then the [Placement units] columns from Unit on; Date given to
    ' Resent are hidden (width 0) while "Hide date columns" is 1.
    Private Sub setup_grdStudentunits()
        set_grid(grdStudentUnits, "|Standard|Ver|Title|Level|Credits|Provider|Code|Result|Cost|Date given|Due date|Sent for marking|Completed|Resubmitted|Resent", _
                 "0|55|30|200|40|45|90|50|45|45|" & If(Val([default]("Hide date columns")) = 1, "0|0|0|0|0|0", "70|70|70|60|70|60"))
    End Sub

    ' Goals "goal|date~" in columns 1-2 of rows 1-19 (column 0 numbers them); visits
    ' "who|date|visited|comment~" in columns 1-4.
    Private Sub setup_learning_plan()
        Dim i As Integer
        set_grid(grdPlan, "|Learning Goals and Key Tasks|Date Achieved", "25|460|100", 20)
        For i = 1 To 19
            grdPlan.Cell(i, 0).Text = i
        Next
        set_grid(grdVisits, "|Who|Date|Visited|Comment", "0|120|75|110|280", 11)
    End Sub

    ' Column 0 holds the [Student courses] ID and column 5 the course ID, both hidden.
    Private Sub setup_grdCourses()
        set_grid(grdCourses, "|Course|Start date|End date|Provider|", "0|250|80|80|170|0")
        set_grid(grdCourses1, "|Course|Start date|End date|Provider|", "0|250|80|80|170|0")
    End Sub

    Private Sub display_courses()
        Dim dt As DataTable
        Dim s() As String
        setup_grdCourses()
        For Each r As DataRow In get_rows("Select * from [Student courses] where [Student ID] = ? order by [ID]", lCurrid).Rows
            ' Field 2 of the [Student courses] row is the course ID. The Courses row supplies
            ' column 1 as the course title and column 7 as the provider.
            dt = get_rows("Select * from [Courses] where [ID] = ?", Val("" & r(2)))
            ' Fields 4 and 5 fill the start and end date columns, and the course ID ends up in
            ' hidden column 5.
            s = New String() {"" & r(0), "", "" & r(4), "" & r(5), "", "" & r(2)}
            If dt.Rows.Count > 0 Then
                s(1) = "" & dt.Rows(0)(1)
                s(4) = "" & dt.Rows(0)(7)
            End If
            add_row(grdCourses, s)
            add_row(grdCourses1, s)
        Next
    End Sub

    ' Column 0 the unit, 1 a filled cell on every unit row, 6 the assessor, 14 the hidden ID;
    ' Date given to Resent are hidden (width 0) while "Hide date columns" is 1.
    Private Sub setup_grdStudentCourseUnits()
        ' The flag is saved and restored rather than set back to False, so a caller that had
        ' already set it keeps it set. While it is set, save_Ccosts does nothing.
        Dim b As Boolean = bCSetting
        bCSetting = True
        ' There are 15 headings, counting the trailing blank one, and 8 + 6 + 1 = 15 widths, so
        ' the final "|0" hides the ID column 14.
        set_grid(grdStudentCourseUnits, "Standard|Ver|Title|Level|Credits|Result|Assessor|Cost|Date given|Due date|Sent for marking|Completed|Resubmitted|Resent|", _
                 "55|30|220|40|45|45|110|45|" & If(Val([default]("Hide date columns")) = 1, "0|0|0|0|0|0", "70|70|70|60|70|60") & "|0")
        bCSetting = b
    End Sub

    Private Sub display_course_units()
        Dim b As Boolean = bCSetting
        bCSetting = True
        grdStudentCourseUnits.Rows = 1
        ' Units are listed for the current student and course only, sorted by unit.
        For Each r As DataRow In get_rows("Select * from [Student course units] where [Student ID] = ? and [Course ID] = ? order by [Unit]", lCurrid, lCourseID).Rows
            ' Fields 3 to 8 fill columns 0 to 5, Assessor is read by name into column 6, fields 9
            ' to 15 fill columns 7 to 13, and field 0, the row ID, goes into hidden column 14.
            add_row(grdStudentCourseUnits, New String() {"" & r(3), "" & r(4), "" & r(5), "" & r(6), "" & r(7), "" & r(8), _
                    "" & r("Assessor"), "" & r(9), "" & r(10), "" & r(11), "" & r(12), "" & r(13), "" & r(14), "" & r(15), "" & r(0)})
        Next
        bCSetting = b
    End Sub

    Private Sub save_Ccosts()
        Dim i As Integer
        Dim s As String = ""
        ' Nothing is saved while a grid is being filled (bCSetting) or when no course is selected.
        If bCSetting Or lCourseID <= -1 Then Exit Sub
        With grdCCosts
            For i = 1 To .Rows - 1
                ' Rows whose four cells are all blank are skipped, so clearing a row's cells
                ' removes it from the stored list.
                If .Cell(i, 1).Text & .Cell(i, 2).Text & .Cell(i, 3).Text & .Cell(i, 4).Text <> "" Then
                    ' Hidden column 0 is not stored. A row with Date 1/2, Item Boots, Cost 45 and
                    ' no Type becomes "1/2|Boots|45||~".
                    s = s & .Cell(i, 1).Text & "|" & .Cell(i, 2).Text & "|" & .Cell(i, 3).Text & "|" & .Cell(i, 4).Text & "|~"
                End If
            Next
        End With
        ' The whole string replaces [Costs] for this student and course. An empty grid writes an
        ' empty string.
        run_sql("Update [Student courses] set [Costs] = ? where [Student ID] = ? and [Course ID] = ?", s, lCurrid, lCourseID)
    End Sub

    ' Achievements tab: grdSummary columns 0-7 as printed by Button11, 8 the hidden unit key;
    ' grdCreds one row of credits; grdOthers the other assessments.
    Private Sub setup_vsfsummary()
        set_grid(grdSummary, "Standard|Ver|Title|Level|Creds|Placement/Course|Result|Gained|", "60|30|300|40|45|200|50|50|0")
        set_grid(grdCreds, "L1 Taken|L1 Achved|L2 Taken|L2 Achved|L3 Taken|L3 Achved|L4 Taken|L4 Achved|L5 Taken|L5 Achved", _
                 "80|80|80|80|80|80|80|80|80|80", 2)
        set_grid(grdOthers, "Outcome|Abbrev|Course|Result", "250|80|300|60")
    End Sub

    Private Sub display_units_and_certs()
        Dim b As Boolean = bCSetting
        ' The summary rows and the per-level credit counts come from the same list, so the grid
        ' and the totals agree.
        Dim l As List(Of String()) = summary_rows(lCurrid)
        Dim iCr() As Integer = level_credits(l)
        Dim i As Integer
        bCSetting = True
        setup_vsfsummary()
        For Each s As String() In l
            add_row(grdSummary, s)
            ' A row whose Result column holds "X" has that cell shaded red.
            If s(6) = "X" Then grdSummary.Cell(grdSummary.Rows - 1, 6).BackColor = Color.FromArgb(250, 160, 160)
        Next
        For i = 0 To 9
            ' Index i of the credits array fills column i, so the array must follow the heading
            ' order L1 Taken, L1 Achved, then on to L5 Achved.
            grdCreds.Cell(1, i).Text = iCr(i)
        Next
        For Each s As String() In others_rows(lCurrid)
            add_row(grdOthers, s)
        Next
        bCSetting = b
    End Sub

    Private Sub setup_vsfcostsummary()
        set_grid(grdCostSummary, "Date|Placement/Course|Details|Type|Cost", "75|200|200|80|60")
    End Sub

    Private Sub display_costs()
        Dim dTotal As Decimal
        setup_vsfcostsummary()
        For Each s As String() In cost_rows(lCurrid)
            add_row(grdCostSummary, s)
            ' Each row's column 4 is added through Val as a Decimal. For example, costs "45" and
            ' "12.5" give 57.5.
            dTotal += Val(s(4))
        Next
        ' The total row is added after the data rows and formatted with basGW.sCash. Its date,
        ' details and type cells are left blank.
        add_row(grdCostSummary, New String() {"", "Total cost", "", "", Format(dTotal, basGW.sCash)})
    End Sub

    ' Notes "date|who|note~" (plain text becomes one note); loaned items "item~date~details~returned~|".
    Private Sub display_notes(ByVal sNotes As String)
        Dim a() As String
        set_grid(grdNotes, "|Date|Who|Notes", "0|80|120|500")
        ' Text with no "~" in it is wrapped as "||text~", so an old plain note shows as one note
        ' with blank date and who.
        If sNotes <> "" And InStr(sNotes, "~") = 0 Then sNotes = "||" & sNotes & "~"
        a = Split(sNotes, "~")
        ' Stopping at UBound - 1 skips the piece after the last "~", which is empty when the
        ' string ends in "~".
        For i As Integer = 0 To UBound(a) - 1
            ' The leading "|" puts a blank in hidden column 0. "3/4|Jo|Called" becomes {"", "3/4",
            ' "Jo", "Called"}.
            add_row(grdNotes, Split("|" & a(i), "|"))
        Next
        ' Five blank rows are left for typing new notes.
        grdNotes.Rows = grdNotes.Rows + 5
    End Sub

    Private Sub display_loaned_items(ByVal sLoaned As String)
        ' The separators are the other way round from notes: records end in "|" and fields are
        ' split on "~".
        Dim a() As String = Split(sLoaned, "|")
        set_grid(grdLoaned, "|Item|Date loaned|Details|Date returned", "0|200|90|250|90")
        For i As Integer = 0 To UBound(a) - 1
            ' The leading "~" fills hidden column 0, so the item name lands in column 1.
            add_row(grdLoaned, Split("~" & a(i), "~"))
        Next
        grdLoaned.Rows = grdLoaned.Rows + 5
    End Sub

    ' [Missing_Standards] rows of this student's NSN, all seven columns (ID and NSN hidden).
    Private Sub display_missing()
        set_grid(grdMissing, "||Standard|Ver|Level|Credits|Result", "0|0|60|35|40|50|50")
        lstRetrieved.Items.Clear()
        ' The NSN goes through Val before the query, so spaces and leading zeros in the text box
        ' drop out: " 0123" is looked up as "123".
        For Each r As DataRow In get_rows("Select * from [Missing_Standards] where [StudentNSN] = ? order by [Standard]", "" & Val(txtNSID.Text)).Rows
            ' Every field of the row is shown as text. The grid has seven columns, so any extra
            ' fields are dropped by add_row.
            add_row(grdMissing, Array.ConvertAll(r.ItemArray, Function(o) "" & o.ToString))
        Next
        grdMissing.Rows = grdMissing.Rows + 5
    End Sub

    ' Layout read by GWPrints.display_pathways: 1 code, 2 version, 3 level, 4-9 the six pathways,
    ' 10 result, 11 credits. The Prints form lays out its own grdSDS with it too.
    Friend Shared Sub setup_grdSds(ByVal grdSds As FlexCell.Grid)
        ' Shared and taking the grid as a parameter, so another form can apply the same layout.
        ' Columns 0, 2 and 3 have width 0.
        set_grid(grdSds, "|Standard|Ver|Level|CI|CR|MT|PI|SI|SC|Res|Cr", "0|45|0|0|15|15|15|15|15|15|20|20")
    End Sub

    Private Sub setup_grdSds()
        setup_grdSds(grdSds)
    End Sub

    Private Sub load_employers(ByVal sCategory As String)
        ' An empty category lists every employer. Otherwise only employers whose [Category]
        ' matches are listed.
        If sCategory = "" Then
            fill_combo(cmbEmployers, get_rows("Select [Employer] from [Employers] order by [Employer]").Rows)
        Else
            fill_combo(cmbEmployers, get_rows("Select [Employer] from [Employers] where [Category] = ? order by [Employer]", sCategory).Rows)
        End If
    End Sub

    ' The pick lists kept in Defaults are "|"-ended lists, e.g. "Mother|Father|".
    Private Sub load_areas()
        fill_combo(cmbArea, Split(get_default("Areas of Study"), "|"))
    End Sub

    Private Sub load_Transport()
        fill_combo(cmbTransTo, Split(get_default("Transport"), "|"))
        fill_combo(cmbTransFrom, Split(get_default("Transport"), "|"))
    End Sub

    Private Sub load_relationships()
        fill_combo(cmbCG1Relat, Split(get_default("Relationships"), "|"))
        fill_combo(cmbCG2Relat, Split(get_default("Relationships"), "|"))
    End Sub

    Private Sub load_categories()
        fill_combo(cmbEmpcat, Split(get_default("Categories"), "|"))
    End Sub

    Private Sub load_days()
        fill_combo(cmbPDay, Split("Monday|Tuesday|Wednesday|Thursday|Friday|Saturday|Sunday|Various", "|"))
    End Sub

    Private Sub load_outcomes()
        fill_combo(cmbOutcome, Split("Completed|Employed|Apprenticeship|Further training|Returned to school|Withdrawn|Other", "|"))
    End Sub

    Private Sub load_current_courses()
        fill_combo(cmbCourses, get_rows("Select [Course] from [Courses] order by [Course]").Rows)
    End Sub

    Private Sub load_Doctors()
        ' iCol 1 takes the second column of each Doctors row as the displayed name.
        fill_combo(cmbDoctors, get_rows("Select * from [Doctors] order by [ID]").Rows, 1)
    End Sub

    ''' <summary>
    ''' Adds the school-system student in cm.mdb row lRow (Cells1 col 1 family and col 2 first
    ''' names, Cells0 col 16 year, Cells5 col 120001 NSN) and returns the new student's ID in lID.
    ''' </summary>
    Private Sub add_this_student_from_cm(ByVal lRow As Long, ByRef lID As Long)
        ' The shared sSDetails array is recreated with indexes 0 to 42, so any values from a
        ' previous student are gone.
        ReDim sSDetails(42)
        sSDetails(1) = retrievexMUSAC(1, 1, lRow, "cm.mdb")
        sSDetails(2) = retrievexMUSAC(2, 1, lRow, "cm.mdb")
        ' The preferred name starts as a copy of the first names.
        sSDetails(3) = sSDetails(2)
        sSDetails(4) = retrievexMUSAC(16, 0, lRow, "cm.mdb")
        sSDetails(5) = retrievexMUSAC(120001, 5, lRow, "cm.mdb")
        ' Index 17 records the source row number in cm.mdb.
        sSDetails(17) = lRow
        lID = -999
        ' A WDABase is created only for this save and disposed straight after.
        With New WDABase
            .save_student(lID)
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Brings in every student of the chosen classes (" 310A|" entries: option line, class) who is
    ''' not yet in Gateway. KAMAR / The Edge: the M lines of selbetor.csv (field 3 the class) under
    ''' each S line (field 2 the student ID); MUSAC: cm.mdb Cells2 rows whose Col is the option line
    ''' and Data the class.
    ''' </summary>
    Private Sub Attach(ByVal sClasses As String)
        ' sIDs starts with "|" and each ID is added with a trailing "|", so the test at the end
        ' can look for "|id|" and never match a shorter ID inside a longer one.
        Dim sIDs As String = "|", sID As String = ""
        Dim a() As String
        Dim i, fd As Integer
        Dim dt As DataTable
        Me.Cursor = Cursors.WaitCursor
        If bKamar Or sCMPath = "The Edge" Then
            fd = FreeFile()
            FileOpen(fd, sApppath & "\selbetor.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            Do While Not EOF(fd)
                ' Appending ",,," makes sure a(2) exists even on short lines.
                a = Split(sTidy(LineInput(fd)) & ",,,", ",")
                ' An S line sets the current student, and the M lines that follow it are credited
                ' to that student.
                If a(0) = "S" Then sID = Trim(a(1))
                ' Only option line " 0" entries are matched on this path. For example, class 10A
                ' matches the entry " 010A|".
                If a(0) = "M" And sID <> "" And InStr(sClasses, " 0" & Trim(a(2)) & "|") > 0 Then sIDs = sIDs & sID & "|"
            Loop
            FileClose(fd)
        Else
            With New WDABase
                .OpenConnection(sCMPath & "\cm.mdb")
                ' Each entry is a two-character option line followed by the class. Len > 2 skips
                ' the empty piece after the final "|".
                For Each sItem As String In Split(sClasses, "|")
                    If Len(sItem) > 2 Then
                        .SQL = "Select [Row] from [Cells2] where [Col] = ? and [Data] = ?"
                        .InitialiseCommand()
                        .Command.Parameters.AddWithValue("@p0", Val(sLeft(sItem, 2)))
                        .Command.Parameters.AddWithValue("@p1", Mid(sItem, 3))
                        .InitialiseDataAdapter()
                        dt = New DataTable
                        .FillDataTable(dt)
                        For Each r As DataRow In dt.Rows
                            sIDs = sIDs & r(0) & "|"
                        Next
                    End If
                Next
                .Dispose()
            End With
        End If
        ' load_possible_kids runs with bStudentsloaded cleared, and grdPickkids is then read with
        ' column 0 as the external ID and columns 1 and 2 as the family and first names.
        bStudentsloaded = False
        load_possible_kids()
        For i = 1 To grdPickkids.Rows - 1
            ' AndAlso runs the database lookup only for chosen students. A student whose family
            ' and first names already exist in Students is not imported again.
            If InStr(sIDs, "|" & grdPickkids.Cell(i, 0).Text & "|") > 0 AndAlso _
               get_rows("Select [ID] from [Students] where [Family name] = ? and [First names] = ?", grdPickkids.Cell(i, 1).Text, grdPickkids.Cell(i, 2).Text).Rows.Count = 0 Then
                load_external_student(i)
            End If
        Next
        bWhichkids = False
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Puts the user-defined document sTitle, merged for this student, placement, course and
    ''' employer, into cpd1.
    ''' </summary>
    Private Sub print_form(ByVal sTitle As String)
        Dim dt As DataTable = get_rows("Select * from [Documents] where [Title] = ?", sTitle)
        ' An unknown title produces nothing.
        If dt.Rows.Count = 0 Then Exit Sub
        ' Padding with spaces lets the first five characters always be compared. A body starting
        ' with "{\rtf" is loaded as RTF, and anything else as plain text.
        If sLeft("" & dt.Rows(0)(2) & "     ", 5) = "{\rtf" Then
            frmGWMain.rtb2.Rtf = "" & dt.Rows(0)(2)
        Else
            frmGWMain.rtb2.Text = "" & dt.Rows(0)(2)
        End If
        ' Column 3 (the logo) and column 5 (the alignment) are kept in the shared fields before
        ' the merge.
        sLogo1 = "" & dt.Rows(0)(3)
        iAlign1 = Val("" & dt.Rows(0)(5))
        ' The merge gets the current student, course, placement and employer IDs.
        Generate_doc(cpd1, lCurrid, sLogo1, iAlign1, lCourseID, lPlacementID, lEmployerID)
    End Sub

    ''' <summary>
    ''' Draws one of the TEC forms for this student and placement into cpd1, in millimetres on a
    ''' page without margins. iStarted 0 starts and ends the document here; iResults non-zero
    ''' prints the results on the standards form.
    ''' </summary>
    Private Sub Generate_predesigned_doc(ByVal sDoc As String, ByVal iStarted As Integer, ByVal iResults As Integer)
        Dim dS, dP As DataTable
        Dim s As String = ""
        Dim i As Integer
        ' Four cells per row, used with "label|value|label|value|" strings.
        Dim sFmt As String = "<1.8|<1.9|<1.8|<1.9|"
        ' A non-zero iStarted means the caller has already started cpd1 and will end it, so
        ' several forms can go into one document.
        If iStarted = 0 Then
            setup_printer(cpd1, -1, "", False, 105, False)
            cpd1.DefaultUnit = CType(4, UnitTypeEnum)
            cpd1.StartDoc()
        End If
        Select Case sDoc
            Case "Gateway Enrolment"
                print_Gateway_Enrolment(lCurrid, cpd1, lPlacementID, txtPlacement.Text)
            Case "Gateway Amend"
                print_Gateway_Amend(lCurrid, cpd1, lPlacementID)
            Case "Gateway Unit Results"
                print_Unit_Results(lCurrid, cpd1, lPlacementID, txtPlacement.Text, iResults <> 0)
            Case "Gateway Withdrawal"
                ' The Students fields are printed by position: 2 and 1 as the name, 5 as the NSN,
                ' 29 as the date of birth, and 35 as the TEC training number.
                dS = get_rows("Select * from [Students] where [ID] = ?", lCurrid)
                dP = get_rows("Select * from [Placements] where [ID] = ?", lPlacementID)
                cpd1.RenderBlockText("Gateway Student Withdrawal" & vbCr & vbCr, lDocstyleA26B)
                rendertable(cpd1, sFmt, "School|" & sSitename & "|Programme Number|" & get_default("Programme Number") & "|", 10, False, Color.White, 0)
                If dS.Rows.Count > 0 Then
                    With dS.Rows(0)
                        rendertable(cpd1, sFmt, "Student|" & .Item(2) & " " & .Item(1) & "|NSN|" & .Item(5) & "|", 10, False, Color.White, 0)
                        rendertable(cpd1, sFmt, "Date of birth|" & .Item(29) & "|TEC Training No|" & .Item(35) & "|", 10, False, Color.White, 0)
                    End With
                End If
                If dP.Rows.Count > 0 Then
                    With dP.Rows(0)
                        ' s keeps the last matching employer name. If the placement has no
                        ' employer row, s stays blank.
                        For Each r As DataRow In get_rows("Select [Employer] from [Employers] where [ID] = ?", Val("" & .Item(2))).Rows
                            s = "" & r(0)
                        Next
                        rendertable(cpd1, sFmt, "Placement|" & .Item(3) & "|Employer|" & s & "|", 10, False, Color.White, 0)
                        rendertable(cpd1, sFmt, "Start date|" & .Item(5) & "|End date|" & .Item(6) & "|", 10, False, Color.White, 0)
                        i = Val("" & .Item("Withdrawn"))
                        ' The stored Withdrawn number indexes cmbWithdrawn. A value of 0, or one
                        ' past the end of the list, prints a blank reason.
                        s = If(i > 0 And i < cmbWithdrawn.Items.Count, "" & cmbWithdrawn.Items(i), "")
                        rendertable(cpd1, sFmt, "Date withdrawn|" & .Item("Withdrawn date") & "|Reason|" & s & "|", 10, False, Color.White, 0)
                        rendertable(cpd1, sFmt, "Outcome - Employment|" & .Item("Outcome-Employment") & "|Outcome - Education|" & .Item("Outcome-Education") & "|", 10, False, Color.White, 0)
                    End With
                End If
                cpd1.RenderBlockText(vbCr & vbCr)
                ' The value cells are left empty to leave space for a signature and a date.
                rendertable(cpd1, sFmt, "Student signature||Date||", 10, False, Color.White, 0.4)
                rendertable(cpd1, sFmt, "School signature||Date||", 10, False, Color.White, 0.4)
        End Select
        ' The document is ended only when it was started in this call.
        If iStarted = 0 Then cpd1.EndDoc()
    End Sub

End Class
End Namespace
