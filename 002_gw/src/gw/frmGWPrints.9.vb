Imports System.Drawing.Color
Imports C1.C1PrintDocument

Namespace gw
Partial Public Class frmGWPrints

    ''' <summary>
    ''' sTotals starts with slots 0 to 40; cmdGenerate_Click sizes it again for each list, to at
    ''' least 40 or the number of design columns.
    ''' </summary>
    Private Sub frmGWPrints_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReDim sTotals(40)
        TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The area buttons: each opens its tab (index = its place in the list) and loads what it shows.
    ''' </summary>
    Private Sub cmdTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndividuals.Click, cmdPredesigned.Click, cmdTEC.Click, cmdDocuments.Click, cmdDocPrint.Click, cmdUDLists.Click, cmdCosts.Click, cmdThreemonths.Click, cmdVocpaths.Click
        ' The clicked button is then given Moccasin on black, and the tab it opens is loaded.
        clear_buttons()
        sender.BackColor = Moccasin
        sender.ForeColor = Black
        TabControl1.Visible = True
        ' Slot 0 holds Nothing so that each button's place in the array is its tab index:
        ' cmdIndividuals gives 1 and cmdCosts gives 7. A sender not in the array would give -1.
        ' Tabs 7 and 10 load nothing here, and tab 10 is the one every print routine in this class
        ' switches to when it ends.
        TabControl1.SelectedIndex = Array.IndexOf(New Object() {Nothing, cmdIndividuals, cmdPredesigned, cmdTEC, cmdDocuments, cmdDocPrint, cmdUDLists, cmdCosts, cmdThreemonths, cmdVocpaths}, sender)
        Select Case TabControl1.SelectedIndex
            Case 1
                load_kids(grdKids0, "")
            Case 2
                ' List 5's transport: none (portrait), all, or only the placements using one kind.
                cmbTransport.Items.Clear()
                ' "None" and "All" always take places 0 and 1, so the transport kinds from the
                ' defaults start at index 2.
                cmbTransport.Items.AddRange(New Object() {"None", "All"})
                ' The "Transport" default is a "|"-separated list, and empty pieces are skipped.
                ' "Bus||Car|" adds Bus and Car after None and All.
                For Each sItem As String In Split(get_default("Transport"), "|")
                    If sItem <> "" Then cmbTransport.Items.Add(sItem)
                Next
                ' IndexOf returns -1 when the saved "Transoption" is not in the list, and Math.Max
                ' turns that into 0, which is "None".
                cmbTransport.SelectedIndex = Math.Max(0, cmbTransport.Items.IndexOf(get_default("Transoption")))
                txtDate1.Text = get_default("Date 1")
                txtDate2.Text = get_default("Date 2")
                ' "Various" is stored as the text "True", while the three other ticks below are
                ' stored as "1".
                chkVarious.Checked = get_default("Various") = "True"
                chkEmps1.Checked = get_default("Check employers 1") = "1"
                chkEmps2.Checked = get_default("Check employers 2") = "1"
                chkBycat.Checked = get_default("By category") = "1"
            Case 3
                txtEdumis.Text = get_default("Schoolnumber")
                txtAdvisor.Text = get_default("Investment advisor")
                txtSubmitter.Text = get_default("Submitted by")
            Case 4
                ' The font and size lists are filled on the first visit only. After that
                ' Items.Count is never 0, so later visits keep the user's choice.
                If cmbFontName.Items.Count = 0 Then
                    For Each ff As FontFamily In FontFamily.Families
                        cmbFontName.Items.Add(ff.Name)
                    Next
                    cmbFontsize.Items.AddRange(New Object() {8, 9, 10, 11, 12, 14, 16, 18, 20, 24, 28, 36})
                End If
                list_documents(0)
                ' Row 0 is the header, so Rows > 1 means at least one document exists, and the
                ' first one is opened in the editor.
                If grdDocs.Rows > 1 Then show_doc(1)
            Case 5
                ' grdYears lists the year databases, and load_docprinting then shows it only when
                ' there are at least two years.
                load_years(grdYears)
                load_docprinting()
            Case 6
                load_years(grdYears2)
                list_udlists()
                load_udfields()
            Case 8
                load_outcomes()
            Case 9
                load_vpkids(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Fills a pick grid with the students (0 ID, 1 name) meeting the SQL condition sWhere ("" = all).
    ''' </summary>
    Private Sub load_kids(ByVal grd As FlexCell.Grid, ByVal sWhere As String)
        ' With several schools in one database, a single chosen school narrows the condition. The
        ' name goes through twinapostrophes before it is put between quotes. "[Year] in ('12')"
        ' becomes "[Year] in ('12') and [School] = '…'".
        If bMulti And sSchool <> "All students" Then sWhere = sWhere & If(sWhere = "", "", " and ") & "[School] = '" & twinapostrophes(sSchool) & "'"
        pick_grid(grd)
        ' The query returns three columns, so add_picks writes each name as "Family name, First
        ' names".
        add_picks(grd, "Select [ID], [Family name], [First names] from [Students]" & If(sWhere = "", "", " where " & sWhere) & " order by [Family name], [First names]")
    End Sub

    ' An empty pick grid: 0 the ID (hidden), 1 the name.
    Private Sub pick_grid(ByVal grd As FlexCell.Grid)
        With grd
            ' ClearAll runs over the whole old range before the resize. This removes the Aqua
            ' marks left from earlier use, because picked reads the selection from those colours.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Rows = 1
            .ExtendLastCol = True
            ' The zero-width column 0 and zero-height row 0 hide the ID and the header, so the
            ' visible rows start at row 1.
            .Column(0).Width = 0
            .Row(0).Height = 0
        End With
    End Sub

    ''' <summary>
    ''' Adds the rows of sSQL (the ID, then the name as "a", "a, b" or "a - b, c") to a pick grid, each
    ''' name followed by sTag.
    ''' </summary>
    Private Sub add_picks(ByVal grd As FlexCell.Grid, ByVal sSQL As String, Optional ByVal sTag As String = "")
        Dim n As Integer
        For Each oRow As DataRow In get_rows(sSQL).Rows
            ' The number of columns sets the name's shape. With 2 columns it is column 1 alone,
            ' with 3 it is "a, b", and with 4 it is "a - b, c". The placements query (ID, Title,
            ' Family name, First names) gives "Title - Family name, First names".
            n = oRow.ItemArray.Length
            grd.Rows = grd.Rows + 1
            ' Prefixing "" turns a DBNull ID into an empty string instead of failing.
            grd.Cell(grd.Rows - 1, 0).Text = "" & oRow(0)
            grd.Cell(grd.Rows - 1, 1).Text = oRow(1) & If(n = 3, ", " & oRow(2), If(n = 4, " - " & oRow(2) & ", " & oRow(3), "")) & sTag
        Next
    End Sub

    ''' <summary>
    ''' Lists every year that has a database (gw????.mdb) in a pick grid.
    ''' </summary>
    Private Sub load_years(ByVal grd As FlexCell.Grid)
        Dim s As String
        pick_grid(grd)
        With grd
            ' Dir with the pattern returns the first match, and each later Dir() call returns the
            ' next one, until "" ends the loop.
            s = Dir(sApppath & "\gw????.mdb", FileAttribute.Normal)
            Do While s <> ""
                ' gwbase.mdb also fits the pattern, so it is excluded by name. The "." test makes
                ' sure exactly four characters follow "gw": "gw1234.mdb" gives "1234".
                If s <> "gwbase.mdb" And Mid(s, 7, 1) = "." Then
                    .Rows = .Rows + 1
                    .Cell(.Rows - 1, 1).Text = Mid(s, 3, 4)
                End If
                s = Dir()
            Loop
            ' Dir returns files in no set order, so the years are sorted ascending after they are
            ' collected.
            .Column(1).Sort(FlexCell.SortEnum.Ascending)
        End With
    End Sub

    ''' <summary>
    ''' Pick grids: a click toggles a row (Aqua = chosen), a drag sets the rows passed over.
    ''' </summary>
    Private Sub grdPick_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdKids0.MouseDown, grdKids1.MouseDown, grdDockids.MouseDown, grdPlacements.MouseDown, grdYears.MouseDown, grdYears2.MouseDown, grdYears3.MouseDown
        ' A single field, iRow1, serves every pick grid. This works because a press and its
        ' release always happen on the same grid.
        iRow1 = Sender.MouseRow
    End Sub

    Private Sub grdPick_MouseUp(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdKids0.MouseUp, grdKids1.MouseUp, grdDockids.MouseUp, grdPlacements.MouseUp, grdYears.MouseUp, grdYears2.MouseUp, grdYears3.MouseUp
        Dim grd As FlexCell.Grid = Sender
        Dim iRow As Integer
        Dim cNew As Color
        iRow2 = grd.MouseRow
        ' A press or release outside the data rows (the hidden header or below 1) selects nothing.
        If iRow1 < 1 Or iRow2 < 1 Then Exit Sub
        ' The first row pressed decides the colour for the whole range. Pressing white row 3 and
        ' releasing on row 6 makes rows 3 to 6 Aqua, even if row 5 was already Aqua. Starting on
        ' an Aqua row clears the range instead.
        cNew = If(grd.Cell(iRow1, 1).BackColor = Aqua, White, Aqua)
        For iRow = Math.Min(iRow1, iRow2) To Math.Max(iRow1, iRow2)
            grd.Cell(iRow, 1).BackColor = cNew
        Next
    End Sub

    Private Sub cmdSelall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllStudents0.Click, cmdSelall.Click, cmdSelallofthem.Click
        ' Each select-all button is tied to its grid: cmdAllStudents0 to grdKids0, cmdSelall to
        ' grdDockids, and any other to grdPlacements.
        Dim grd As FlexCell.Grid = If(sender Is cmdAllStudents0, grdKids0, If(sender Is cmdSelall, grdDockids, grdPlacements))
        Dim iRow As Integer
        For iRow = 1 To grd.Rows - 1
            grd.Cell(iRow, 1).BackColor = Aqua
        Next
    End Sub

    ''' <summary>
    ''' The chosen rows of a pick grid; every row when none is chosen and bAll is set.
    ''' </summary>
    Private Function picked(ByVal grd As FlexCell.Grid, ByVal bAll As Boolean) As List(Of Integer)
        ' The Aqua back colour of column 1 is the only record of a choice. The result holds grid
        ' row numbers, and callers read column 0 of those rows for the IDs.
        Dim l As New List(Of Integer)
        Dim iRow As Integer
        For iRow = 1 To grd.Rows - 1
            If grd.Cell(iRow, 1).BackColor = Aqua Then l.Add(iRow)
        Next
        ' A grid of 5 rows with none chosen returns 1 to 5 when bAll is set. Without bAll it
        ' returns an empty list, which callers test for before printing.
        If l.Count = 0 And bAll Then
            For iRow = 1 To grd.Rows - 1
                l.Add(iRow)
            Next
        End If
        Return l
    End Function

    ' The fields a user-defined list may show, by list type (0 students, 1 employers, 2 providers,
    ' 3 placements, 4 courses): "code name" separated by "|".
    Private sUDFields() As String = { _
        "101 Family name|102 First names|103 Full name|104 Preferred name|105 Year|106 NSN|107 Address 1|108 Address 2|109 Address 3|110 Address 4|111 Address 5|112 Postcode|113 Home phone|114 Cell phone|115 Email|116 Gender|117 Ethnicity|118 Date of birth|119 Notes|120 Caregiver 1|121 Caregiver 1 relationship|122 Caregiver 1 email|123 Caregiver 1 phones|124 Caregiver 2|125 Caregiver 2 relationship|126 Caregiver 2 email|127 Caregiver 2 phones|128 Doctor|129 Doctor's address|130 Doctor's phone|131 Medical|132 Medications|133 Tetanus|134 Tetanus date|135 Other medical|136 Loaned items|137 Items not returned|140 Driver's licence|141 Vehicle pass|142 Placement costs|143 Course costs|144 Total costs|145 Placements|146 Placements withdrawn|147 Placements not withdrawn|148 Courses|149 Standards taken|150 Standards achieved|151 % standards achieved|152 Credits taken|153 Credits achieved|154 % credits achieved|156 Salutation|157 TEC number", _
        "201 Employer|202 Contact|203 Postal address 1|204 Postal address 2|205 Postal address 3|206 Postal address 4|207 Address 1|208 Address 2|209 Address 3|210 Address 4|211 Phone|212 Cell phone|213 Email|214 Web site|215 Current|217 Note|218 Number of placements|220 Year", _
        "301 Provider|302 Provider code|303 Location|304 Standards taken|305 Standards achieved|306 % achieved|307 Students|309 Contact|310 Phone|311 Cell phone|312 Email|313 Address 1|314 Address 2|315 Address 3|316 Address 4|317 Postal address 1|318 Postal address 2|319 Postal address 3|320 Postal address 4", _
        "401 Student|402 Year|403 Home phone|404 Placement|405 Area of study|406 Employer|407 Contact|408 Employer address|409 Employer phone|410 Employer cell|412 Start date|413 End date|414 Duration|415 Day|416 Contact email|417 Times|418 Comment|423 Student cell phone|424 Pathway|431 Clothing|432 Outcome|433 Outcome details|435 Contact phone|436 Outcome - employment|437 Outcome - education|438 TPF|439 Family name|440 Preferred name|441 First names", _
        "501 Course|502 Start date|503 End date|504 Duration|505 Times|506 Cost|509 Provider contact|511 Provider cell phone|512 Provider email|513 Students|514 Standards taken|515 Standards achieved|516 % standards achieved|517 Credits taken|518 Credits achieved|519 % credits achieved|520 Other assessments|521 Others achieved|522 % others achieved"}

    ''' <summary>
    ''' Lists the saved user-defined lists in grdUDLists (0 ID, 1 title, 2 details) and empties the
    ''' design.
    ''' </summary>
    Private Sub list_udlists()
        ' Each saved list's design is carried in hidden column 2, so clicking a row loads the
        ' design without another query.
        Dim dt As DataTable = get_rows("Select [ID], [Title], [Details] from [User lists] order by [Title]")
        Dim i As Integer
        With grdUDLists
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 3
            ' One row is added for the hidden header row 0, so list i sits in row i + 1.
            .Rows = dt.Rows.Count + 1
            .ExtendLastCol = True
            .Column(0).Width = 0
            .Column(2).Width = 0
            .Row(0).Height = 0
            For i = 0 To dt.Rows.Count - 1
                .Cell(i + 1, 0).Text = "" & dt.Rows(i)(0)
                .Cell(i + 1, 1).Text = "" & dt.Rows(i)(1)
                .Cell(i + 1, 2).Text = "" & dt.Rows(i)(2)
            Next
        End With
        dt.Dispose()
        ' lUDListrec = 0 means no list is being edited. save_udlist, cmdDeletelist and
        ' grdFields_Click all check for this.
        lUDListrec = 0
        txtListtitle.Text = ""
        ' An empty design clears grdList down to its label column and leaves the option buttons as
        ' they are.
        load_udlist("")
    End Sub

    ''' <summary>
    ''' Puts a list design (type digit, Land or Port, then "heading~align~Sort or Total~field~width|"
    ''' a column) into grdList (rows 1 heading, 2 align, 3 sort/total, 4 field code) and the options.
    ''' </summary>
    Private Sub load_udlist(ByVal sDetails As String)
        Dim sCol() As String
        ' bSetting stays True while the option buttons are set below. Their CheckedChanged
        ' handlers reach save_udlist, which exits while bSetting is set, so a half-loaded design
        ' is never written back.
        bSetting = True
        With grdList
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 1
            .Rows = 5
            .Column(0).Width = 70
            .Row(0).Height = 0
            .Row(4).Height = 0
            .Cell(1, 0).Text = "Heading"
            .Cell(2, 0).Text = "Align"
            .Cell(3, 0).Text = "Sort/Total"
        End With
        If sDetails <> "" Then
            ' The first character is the list type. Case Else takes 0 and any other value, so an
            ' unknown type opens as a students list.
            Select Case Val(sLeft(sDetails, 1))
                Case 1 : optEmployers.Checked = True
                Case 2 : optProviders.Checked = True
                Case 3 : optPlacements.Checked = True
                Case 4 : optCourses.Checked = True
                Case Else : optStudents.Checked = True
            End Select
            ' Characters 2 to 5 hold "Land" or "Port", and the columns start at character 6.
            ' "3LandName~<~Sort~404~120|" opens a landscape placements list with one sorted column
            ' 120 wide.
            optLLandscape.Checked = Mid(sDetails, 2, 4) = "Land"
            optLPortrait.Checked = Not optLLandscape.Checked
            For Each sItem As String In Split(Mid(sDetails, 6), "|")
                ' Appending "~~~~" makes sure there are at least five parts, so sCol(4) exists
                ' even for a short item. The empty piece after the last "|" has no field code and
                ' is skipped.
                sCol = Split(sItem & "~~~~", "~")
                If sCol(3) <> "" Then add_udcolumn(sCol(0), sCol(1), sCol(2), sCol(3), Val(sCol(4)))
            Next
        End If
        bSetting = False
    End Sub

    Private Sub add_udcolumn(ByVal sHeading As String, ByVal sAlign As String, ByVal sSort As String, ByVal sField As String, ByVal iWidth As Integer)
        With grdList
            .Cols = .Cols + 1
            .Cell(1, .Cols - 1).Text = sHeading
            ' A missing alignment becomes "<" (left), and a width of 0 or less becomes 100.
            .Cell(2, .Cols - 1).Text = If(sAlign = "", "<", sAlign)
            .Cell(3, .Cols - 1).Text = sSort
            .Cell(4, .Cols - 1).Text = sField
            .Column(.Cols - 1).Width = If(iWidth > 0, iWidth, 100)
        End With
    End Sub

    ''' <summary>
    ''' Writes the title and the design of the list being edited back to [User lists].
    ''' </summary>
    Private Sub save_udlist()
        Dim sDetails As String
        Dim i As Integer
        ' Nothing is written while a design is loading or when no list is chosen.
        If bSetting Or lUDListrec = 0 Then Exit Sub
        ' The string is built in the layout load_udlist reads. A portrait placements list with one
        ' column "Student", left-aligned, sorted, field 401, width 100 becomes
        ' "3PortStudent~<~Sort~401~100|".
        sDetails = ud_type() & If(optLLandscape.Checked, "Land", "Port")
        For i = 1 To grdList.Cols - 1
            sDetails = sDetails & grdList.Cell(1, i).Text & "~" & grdList.Cell(2, i).Text & "~" & grdList.Cell(3, i).Text & "~" & grdList.Cell(4, i).Text & "~" & grdList.Column(i).Width & "|"
        Next
        run_sql("Update [User lists] set [Title] = ?, [Details] = ? where [ID] = ?", txtListtitle.Text, sDetails, lUDListrec)
        ' The hidden copy in grdUDLists is updated to match, so clicking the row again reloads
        ' what was just saved.
        For i = 1 To grdUDLists.Rows - 1
            If Val(grdUDLists.Cell(i, 0).Text) = lUDListrec Then
                grdUDLists.Cell(i, 1).Text = txtListtitle.Text
                grdUDLists.Cell(i, 2).Text = sDetails
            End If
        Next
    End Sub

    ' The list type: 0 students, 1 employers, 2 providers, 3 placements, 4 courses.
    Private Function ud_type() As Integer
        ' The array's order matches the type digit and the index into sUDFields. FindIndex gives
        ' -1 when no button is checked, and Math.Max turns that into 0, students.
        Return Math.Max(0, Array.FindIndex(New RadioButton() {optStudents, optEmployers, optProviders, optPlacements, optCourses}, Function(o) o.Checked))
    End Function

    Private Sub grdUDLists_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdUDLists.Click
        Dim iRow As Integer = grdUDLists.MouseRow
        If iRow < 1 Or iRow >= grdUDLists.Rows Then Exit Sub
        ' The record is set first, and bSetting is raised before the title is set. load_udlist
        ' lowers bSetting again when it finishes.
        lUDListrec = Val(grdUDLists.Cell(iRow, 0).Text)
        bSetting = True
        txtListtitle.Text = grdUDLists.Cell(iRow, 1).Text
        load_udlist(grdUDLists.Cell(iRow, 2).Text)
    End Sub

    Private Sub cmdNewlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewlist.Click
        Dim i As Integer
        With New WDABase
            ' A new list starts as type 0 (students), portrait, with no columns.
            .update("Insert into [User lists] ([Title], [Details]) Values ('New list', '0Port')")
            .Dispose()
        End With
        list_udlists()
        ' list_udlists has just reset lUDListrec to 0. The new record is taken to be the row
        ' titled "New list" with the largest ID.
        For i = 1 To grdUDLists.Rows - 1
            If Val(grdUDLists.Cell(i, 0).Text) > lUDListrec And grdUDLists.Cell(i, 1).Text = "New list" Then lUDListrec = Val(grdUDLists.Cell(i, 0).Text)
        Next
        ' Loading "0Port" sets the students and portrait options for the new list.
        load_udlist("0Port")
        txtListtitle.Text = "New list"
        txtListtitle.Focus()
        txtListtitle.SelectAll()
    End Sub

    Private Sub cmdDeletelist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletelist.Click
        If lUDListrec = 0 Then Exit Sub
        If MsgBox("Delete the list '" & txtListtitle.Text & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            With New WDABase
                ' After the delete, list_udlists resets lUDListrec to 0 and empties the design, so
                ' nothing further is saved to the deleted ID.
                .update("Delete * from [User lists] where [ID] = " & lUDListrec)
                .Dispose()
            End With
            list_udlists()
        End If
    End Sub

    Private Sub txtListtitle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtListtitle.KeyDown
        If e.KeyCode = Keys.Enter Then save_udlist()
    End Sub

    ''' <summary>
    ''' Leaving the title or the design grid saves the design, and so does changing the orientation.
    ''' Switching orientation fires both buttons' events, so the save runs once for each.
    ''' </summary>
    Private Sub udlist_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtListtitle.LostFocus, grdList.Leave, optLLandscape.CheckedChanged, optLPortrait.CheckedChanged
        save_udlist()
    End Sub

    ''' <summary>
    ''' A click on a field adds it to the list as a new column.
    ''' </summary>
    Private Sub grdFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFields.Click
        Dim iRow As Integer = grdFields.MouseRow
        If iRow < 1 Or iRow >= grdFields.Rows Then Exit Sub
        If lUDListrec = 0 Then
            MsgBox("Select a list, or create a new one, before choosing its columns")
            Exit Sub
        End If
        ' Column 0 of grdFields holds the field code and column 1 its name. The name becomes the
        ' heading of a left-aligned, unsorted column 100 wide.
        add_udcolumn(grdFields.Cell(iRow, 1).Text, "<", "", grdFields.Cell(iRow, 0).Text, 100)
        save_udlist()
    End Sub

    ''' <summary>
    ''' In the design, a click on the Align row steps through left, centre and right, one on the
    ''' Sort/Total row through none, Sort and Total; a right click removes the column.
    ''' </summary>
    Private Sub grdList_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdList.MouseDown
        Dim iCol As Integer = grdList.MouseCol
        Dim iRow, i As Integer
        ' Column 0 holds the row labels, so a click there or beyond the last column is ignored.
        If iCol < 1 Or iCol >= grdList.Cols Then Exit Sub
        With grdList
            If e.Button = MouseButtons.Right Then
                ' A right click moves each column after iCol one place left, with all four rows
                ' and the width, and then drops the last column. Removing column 2 of 4 leaves
                ' columns 1, 3 and 4 as 1, 2 and 3.
                For i = iCol To .Cols - 2
                    For iRow = 1 To 4
                        .Cell(iRow, i).Text = .Cell(iRow, i + 1).Text
                    Next
                    .Column(i).Width = .Column(i + 1).Width
                Next
                .Cols = .Cols - 1
            ElseIf .MouseRow = 2 Then
                ' InStr gives the current symbol's place in "<^>" (0 if it is not there), and the
                ' character after it in "<^><" is the next setting. So "<" becomes "^", "^"
                ' becomes ">", and ">" or anything else becomes "<".
                .Cell(2, iCol).Text = Mid("<^><", InStr("<^>", .Cell(2, iCol).Text) + 1, 1)
            ElseIf .MouseRow = 3 Then
                ' IndexOf gives -1 for blank, 0 for Sort and 1 for Total. Adding 2 gives 1, 2 or 3
                ' for Choose, so blank becomes Sort, Sort becomes Total, and Total becomes blank.
                .Cell(3, iCol).Text = Choose(Array.IndexOf(New String() {"Sort", "Total"}, .Cell(3, iCol).Text) + 2, "Sort", "Total", "")
            End If
        End With
        ' Every press on the grid saves the design, including presses that changed nothing.
        save_udlist()
    End Sub

    ''' <summary>
    ''' The list type: its fields in grdFields (0 code, 1 name), the student or employer choices, and
    ''' the things to print in grdPlacements (0 ID, 1 name; none chosen = all).
    ''' </summary>
    Private Sub optUDtype_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStudents.CheckedChanged, optEmployers.CheckedChanged, optProviders.CheckedChanged, optPlacements.CheckedChanged, optCourses.CheckedChanged, optSelcourse.CheckedChanged
        ' Each option button fires both when it is unchecked and when it is checked. Only the
        ' checked one reloads, except optSelcourse, which also reloads when unchecked because it
        ' decides whether the pick grid is shown.
        If sender.Checked Or sender Is optSelcourse Then load_udfields()
    End Sub

    Private Sub load_udfields()
        Dim iType As Integer = ud_type()
        pick_grid(grdFields)
        With grdFields
            ' Each entry is a three-digit code, a space, then the name: "404 Placement" gives code
            ' "404" and name "Placement".
            For Each sItem As String In Split(sUDFields(iType), "|")
                .Rows = .Rows + 1
                .Cell(.Rows - 1, 0).Text = sLeft(sItem, 3)
                .Cell(.Rows - 1, 1).Text = Mid(sItem, 5)
            Next
        End With
        grpKids.Visible = iType = 0
        gnCur.Visible = iType = 1
        ' The years box appears only for employer lists and only when grdYears2 holds at least two
        ' years (the header plus two rows).
        gbYears.Visible = iType = 1 And grdYears2.Rows > 2
        Select Case iType
            ' butall decides whether every employer is offered or only those marked [Current].
            Case 1 : load_picks("Select [ID], [Employer] from [Employers]" & If(butall.Checked, "", " where [Current] = True") & " order by [Employer]")
            Case 2 : load_picks("Select [ID], [Provider] from [Providers] order by [Provider]")
            ' Four columns make add_picks show each placement as "Title - Family name, First
            ' names".
            Case 3 : load_picks("Select [Placements].[ID], [Title], [Family name], [First names] from [Placements] inner join [Students] on [Placements].[Student ID] = [Students].[ID] order by [Title]")
            ' Case Else takes type 4 and also students, so a students list chooses from the
            ' courses when it is listed by course.
            Case Else : load_picks("Select [ID], [Course] from [Courses] order by [Course]")
        End Select
        For Each c As Control In New Control() {grdPlacements, Label47, cmdSelallofthem}
            ' The pick grid and its controls are hidden only for a students list that is not being
            ' chosen by course.
            c.Visible = iType > 0 Or optSelcourse.Checked
        Next
        ' The type is saved at once, because it is the first character of the stored design.
        save_udlist()
    End Sub

    Private Sub load_picks(ByVal sSQL As String)
        pick_grid(grdPlacements)
        add_picks(grdPlacements, sSQL)
    End Sub

    ''' <summary>
    ''' Prints the list (or exports it as well, to "(Desktop)\(title).csv"): students by year or by
    ''' the chosen courses, or the chosen employers (by year when asked), providers, placements or
    ''' courses, sorted on the Sort columns, with the Total columns added up.
    ''' </summary>
    Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click, cmd2csv.Click
        Dim i, iRow As Integer
        Dim sGroup As String
        ' Cols < 2 means the grid has only its label column 0, so there is no column to print.
        If lUDListrec = 0 Or grdList.Cols < 2 Then
            MsgBox("Select a list with at least one column first")
            Exit Sub
        End If
        ' The design is saved before the run, so the printout matches the stored list.
        save_udlist()
        sUDFormat = ""
        sUDHeadings = ""
        sUDListheadings = ""
        bSort = False
        bTotals = False
        bComma = False
        ' print_UDTotals adds into sTotals, which has at least 41 slots, or more when the list has
        ' more columns.
        ReDim sTotals(Math.Max(40, grdList.Cols))
        For i = 1 To grdList.Cols - 1
            ' Each column's format is its alignment followed by its width in inches, taken as grid
            ' pixels divided by 80. A left column 100 wide gives "<1.25|", the same "align width|"
            ' form that rendertable takes elsewhere.
            sUDFormat = sUDFormat & grdList.Cell(2, i).Text & Format(grdList.Column(i).Width / 80, "0.00") & "|"
            sUDHeadings = sUDHeadings & grdList.Cell(1, i).Text & "|"
            sUDListheadings = sUDListheadings & If(i > 1, ",", "") & grdList.Cell(1, i).Text
            bSort = bSort Or grdList.Cell(3, i).Text = "Sort"
            bTotals = bTotals Or grdList.Cell(3, i).Text = "Total"
        Next
        ' iFlag = 1 marks a CSV export. The file is opened here and closed only after EndDoc.
        iFlag = If(sender Is cmd2csv, 1, 0)
        If iFlag = 1 Then
            sExportfilename = txtListtitle.Text
            ' Characters not allowed in a file name are replaced with "-". A title such as "Year
            ' 12/13" gives "Year 12-13.csv" on the desktop.
            For Each cBad As Char In IO.Path.GetInvalidFileNameChars()
                sExportfilename = Replace(sExportfilename, cBad, "-")
            Next
            sExportfilename = sAppDesktop & "\" & sExportfilename & ".csv"
            iFexport = FreeFile()
            FileOpen(iFexport, sExportfilename, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
        End If
        setup_printer(cpd2, 40, txtListtitle.Text, optLLandscape.Checked, 300, True)
        cpd2.StartDoc()
        print_headings(txtListtitle.Text)
        If optStudents.Checked And optByyear.Checked Then
            sGroup = ""
            For Each chk As CheckBox In New CheckBox() {chk11, chk12, chk13, chk14}
                ' Each ticked box adds the part of its text from the fourth character on, so
                ' sGroup builds up as "|a|b", one piece per ticked box.
                If chk.Checked Then sGroup = sGroup & "|" & Mid(chk.Text, 4)
            Next
            ' With chkSeparate, each year is its own group titled "Year …". Otherwise one untitled
            ' group covers them all, with "|" turned into "','", so "12|13" gives "[Year] in
            ' ('12','13')". With no box ticked, the single group asks for [Year] in ('').
            For Each sYear As String In If(chkSeparate.Checked, Split(Mid(sGroup, 2), "|"), New String() {Mid(sGroup, 2)})
                print_udgroup(If(chkSeparate.Checked, "Year " & sYear, ""), "[Year] in ('" & Replace(sYear, "|", "','") & "')")
            Next
        ElseIf optStudents.Checked Then
            ' In course mode, each chosen course (every course when none is chosen) prints as a
            ' group of the students on that course, titled with the course name.
            For Each iRow In picked(grdPlacements, True)
                print_udgroup(grdPlacements.Cell(iRow, 1).Text, "[ID] in (Select [Student ID] from [Student courses] where [Course ID] = " & Val(grdPlacements.Cell(iRow, 0).Text) & ")")
            Next
        Else
            ' Employers retrieved from several years end in "(year)"; each year may go on its own.
            Dim sYears As New SortedSet(Of String)
            For Each iRow In picked(grdPlacements, True)
                ' Employers from other years end in " (1234)", so the last six characters give
                ' "(1234)". Unless years are kept apart for an employer list, only "" is added,
                ' which makes a single group.
                sYears.Add(If(chkYears.Checked And optEmployers.Checked, sRight(grdPlacements.Cell(iRow, 1).Text, 6), ""))
            Next
            ' The SortedSet holds each key only once and returns them in order. Group "" takes
            ' every chosen row.
            For Each sGroup In sYears
                start_udgroup()
                For Each iRow In picked(grdPlacements, True)
                    If sGroup = "" Or sRight(grdPlacements.Cell(iRow, 1).Text, 6) = sGroup Then
                        i = Val(grdPlacements.Cell(iRow, 0).Text)
                        Select Case ud_type()
                            Case 1 : print_employer(i, grdPlacements.Cell(iRow, 1).Text, iRowno > 0)
                            Case 2 : print_provider(i, grdPlacements.Cell(iRow, 1).Text, iRowno > 0)
                            Case 3 : print_placement(i, grdPlacements.Cell(iRow, 1).Text, iRowno > 0)
                            Case 4 : print_course_entry(i, grdPlacements.Cell(iRow, 1).Text, iRowno > 0)
                        End Select
                    End If
                Next
                ' The group title takes the four characters inside the parentheses: "(1234)"
                ' becomes "Year 1234".
                end_udgroup(If(sGroup = "", "", "Year " & Mid(sGroup, 2, 4)))
            Next
        End If
        ' The Total columns are printed once, after every group.
        If bTotals Then print_UDTotals()
        cpd2.EndDoc()
        If iFlag = 1 Then
            FileClose(iFexport)
            MsgBox("The list has been saved as " & sExportfilename)
        End If
        TabControl1.SelectedIndex = 10
    End Sub

    ' grdHold takes one row for each thing printed: the list's columns, then the sort key.
    Private Sub start_udgroup()
        With grdHold
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            ' The extra column past the list's columns holds the sort key. iRowno counts the rows
            ' held so far.
            .Cols = grdList.Cols + 1
            .Rows = 1
        End With
        iRowno = 0
    End Sub

    Private Sub end_udgroup(ByVal sTitle As String)
        ' The title is printed even for a group that holds no rows. The rows are then printed from
        ' grdHold, sorted when any column is set to Sort.
        If sTitle <> "" Then cpd2.RenderBlockText(vbCr & sTitle & vbCr, lDocstyleA14B)
        If iRowno > 0 Then print_shold(1, iRowno, bSort)
    End Sub

    ' One group of students (those meeting sWhere), under its own title.
    Private Sub print_udgroup(ByVal sTitle As String, ByVal sWhere As String)
        ' The school filter matches the one load_kids uses, so the printed students are the same
        ' ones the pick grids offer.
        If bMulti And sSchool <> "All students" Then sWhere = sWhere & " and [School] = '" & twinapostrophes(sSchool) & "'"
        start_udgroup()
        For Each oRow As DataRow In get_rows("Select [ID] from [Students] where " & sWhere & " order by [Family name], [First names]").Rows
            ' Each student is passed by ID, along with whether the list is being printed by
            ' course.
            print_kid(oRow(0), optSelcourse.Checked)
        Next
        end_udgroup(sTitle)
    End Sub

    ''' <summary>
    ''' Document printing: the student or the employer documents, and whom they are for in grdDockids
    ''' (0 ID, 1 name); employers from earlier years come with cmdGetemployers.
    ''' </summary>
    Private Sub optDocfor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStudocs.CheckedChanged, optEmpdocs.CheckedChanged, optCuremps.CheckedChanged, optAllemps.CheckedChanged
        ' The document-printing tab reloads only while it is the tab showing, and only for the
        ' button that has just become checked.
        If sender.Checked And TabControl1.SelectedIndex = 5 Then load_docprinting()
    End Sub

    Private Sub load_docprinting()
        list_documents(1)
        For Each c As Control In New Control() {Panel22, grdYears, Label29, Label30, cmdGetemployers}
            ' Panel22 shows for employer documents. The year controls show only when more than one
            ' year database exists (more than two grid rows).
            c.Visible = optEmpdocs.Checked And (c Is Panel22 Or grdYears.Rows > 2)
        Next
        Label34.Text = If(optEmpdocs.Checked, "Select Employers", "Select Students")
        If optEmpdocs.Checked Then
            ' The current year is the last four characters of frmGWMain.lblYear.
            load_employers(grdDockids, sRight(frmGWMain.lblYear.Text, 4))
        Else
            load_kids(grdDockids, "")
        End If
    End Sub

    ''' <summary>
    ''' Adds a year's employers (current ones unless All is chosen) to a pick grid, the name tagged
    ''' "(year)" when it is not this year's.
    ''' </summary>
    Private Sub load_employers(ByVal grd As FlexCell.Grid, ByVal sYears As String)
        ' dbname is shared state. Each year's database is swapped in for add_picks to read, and
        ' the original is put back at the end so later queries use the current year.
        Dim sHold As String = dbname
        pick_grid(grd)
        For Each sYear As String In Split(sYears, "|")
            dbname = sApppath & "\gw" & sYear & ".mdb"
            ' Employers from a year other than the current one are tagged " (year)".
            ' cmdPrintdocs_Click and the employer-by-year lists read that tag back.
            add_picks(grd, "Select [ID], [Employer] from [Employers]" & If(optAllemps.Checked, "", " where [Current] = True") & " order by [Employer]", If(sYear = sRight(frmGWMain.lblYear.Text, 4), "", " (" & sYear & ")"))
        Next
        dbname = sHold
    End Sub

    Private Sub cmdGetemployers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetemployers.Click
        Dim sYears As String = sRight(frmGWMain.lblYear.Text, 4)
        ' Only the ticked years are used (no fallback to all). The current year always comes first
        ' and is never added twice.
        For Each iRow As Integer In picked(grdYears, False)
            If grdYears.Cell(iRow, 1).Text <> sYears Then sYears = sYears & "|" & grdYears.Cell(iRow, 1).Text
        Next
        load_employers(grdDockids, sYears)
    End Sub

    ''' <summary>
    ''' Merges each chosen document with each chosen student or employer. One document goes to the
    ''' preview; several are each sent to the printer, the last also shown.
    ''' </summary>
    Private Sub cmdPrintdocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintdocs.Click
        Dim lDocs As New List(Of Integer)
        Dim lWho As List(Of Integer) = picked(grdDockids, False)
        Dim sHold As String = dbname
        Dim sName As String
        Dim iRow As Integer
        ' Documents are chosen by the Aqua colour of column 9 of grdPrintdocs, not column 1.
        ' Column 1 holds the contents, column 2 the logo, and columns 3 and 4 the logo's left and
        ' width.
        For iRow = 1 To grdPrintdocs.Rows - 1
            If grdPrintdocs.Cell(iRow, 9).BackColor = Aqua Then lDocs.Add(iRow)
        Next
        If lDocs.Count = 0 Or lWho.Count = 0 Then
            MsgBox("Select at least one document and one " & If(optEmpdocs.Checked, "employer", "student") & " first")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        For Each iDoc As Integer In lDocs
            ' Stored contents may be RTF or plain text. The "{\rtf" prefix decides which property
            ' of rtb2 receives them.
            If sLeft(grdPrintdocs.Cell(iDoc, 1).Text, 5) = "{\rtf" Then
                frmGWMain.rtb2.Rtf = grdPrintdocs.Cell(iDoc, 1).Text
            Else
                frmGWMain.rtb2.Text = grdPrintdocs.Cell(iDoc, 1).Text
            End If
            For Each iRow In lWho
                sName = grdDockids.Cell(iRow, 1).Text
                ' An employer name ending in ")" and holding " (20" came from another year. The
                ' four characters before ")" name the database that dbname is switched to for this
                ' one merge.
                If optEmpdocs.Checked And sRight(sName, 1) = ")" And InStr(sName, " (20") > 0 Then dbname = sApppath & "\gw" & Mid(sName, Len(sName) - 4, 4) & ".mdb"
                ' For an employer the student argument is -1, and for a student lEmployer is -1,
                ' so exactly one of the two IDs is real.
                lEmployer = If(optEmpdocs.Checked, Val(grdDockids.Cell(iRow, 0).Text), -1)
                Generate_doc(cpd2, If(optEmpdocs.Checked, -1, Val(grdDockids.Cell(iRow, 0).Text)), grdPrintdocs.Cell(iDoc, 2).Text, logo_pos(Val(grdPrintdocs.Cell(iDoc, 3).Text), Val(grdPrintdocs.Cell(iDoc, 4).Text)), -1, -1, lEmployer)
                ' dbname is restored after every merge, so the next name starts from the current
                ' year.
                dbname = sHold
                ' Two documents for three employers make 6 merges, each sent straight to the
                ' printer. A single merge is not printed here and is left for the preview.
                If lDocs.Count * lWho.Count > 1 Then cpd2.Print(False)
            Next
        Next
        ' sName still holds the last name merged, so the header names the last document and the
        ' last person.
        sHeadertext = grdPrintdocs.Cell(lDocs(lDocs.Count - 1), 9).Text & " " & sName
        bPdfmade = False
        Me.Cursor = Cursors.Arrow
        TabControl1.SelectedIndex = 10
    End Sub

    ''' <summary>
    ''' The email tab: the attachment (a PDF from "emailed documents"), the address typed into the list
    ''' with Enter, and the settings, each saved as a default when left.
    ''' </summary>
    Private Sub lblEmailDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEmailDoc.Click
        ofd1.InitialDirectory = sApppath & "\emailed documents"
        ofd1.Filter = "PDF documents|*.pdf"
        ofd1.FileName = ""
        If ofd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' sClicked keeps the full path of the chosen PDF, and cmdSendEmail_Click attaches it
            ' from there.
            sClicked = ofd1.FileName
            lblEmailDoc.Text = IO.Path.GetFileName(sClicked)
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter And Trim(TextBox5.Text) <> "" Then
            lstEmails.Items.Add(Trim(TextBox5.Text))
            ' IndexOf finds the first match, so typing an address that is already in the list
            ' selects its earlier entry.
            lstEmails.SelectedIndex = lstEmails.Items.IndexOf(Trim(TextBox5.Text))
            TextBox5.Text = ""
        End If
    End Sub

    Private Sub txtEmailsetting_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvider.LostFocus, txtSchoolemail.LostFocus, txtEmailMessage.LostFocus
        ' Both settings are refreshed from their boxes whichever box lost focus. Only the box that
        ' lost focus is saved as a default.
        sProvider = txtProvider.Text
        sSchoolemail = txtSchoolemail.Text
        save_default(If(sender Is txtProvider, "Provider", If(sender Is txtSchoolemail, "School email address", "Email message")), sender.Text)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        MsgBox("The provider address is the name of the mail server that sends your school's email, for example smtp.yourprovider.co.nz. Your network administrator or internet provider can tell you what it is.")
    End Sub

    ''' <summary>
    ''' Sends the attachment to each chosen address through the "Provider" mail server.
    ''' </summary>
    Private Sub cmdSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendEmail.Click
        Dim oMail As System.Net.Mail.MailMessage
        ' OrElse keeps Dir from running on an empty path, and Dir returns "" when the file no
        ' longer exists.
        If sClicked = "" OrElse Dir(sClicked) = "" Then
            MsgBox("Click above to select the document to attach to your email")
            Exit Sub
        End If
        If lstEmails.SelectedItems.Count = 0 Then
            MsgBox("Select the address(es) to send the document to")
            Exit Sub
        End If
        If sSchoolemail = "" Or sProvider = "" Then
            MsgBox("Before sending an email you must specify both your school email address and your school email provider code", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' A site name starting with the demonstration name is refused before any mail server is
        ' contacted.
        If sLeft(sSitename, 22) = "Selbetor Demonstration" Then
            MsgBox("You may not send emails from the demonstration version" & vbCr & "Contact Selbetor Software for further information", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            ' One client on port 25 sends a separate message to each selected address. If any send
            ' fails, control jumps to the Catch and the addresses after it are not sent, so the
            ' success message appears only when every send worked.
            With New System.Net.Mail.SmtpClient(sProvider, 25)
                For Each sTo As String In lstEmails.SelectedItems
                    oMail = New System.Net.Mail.MailMessage(sSchoolemail, sTo)
                    oMail.From = New System.Net.Mail.MailAddress(sSchoolemail, sSitename)
                    ' Without a subject, the attachment's file name without its extension is used.
                    ' Without a message, a fixed sentence is used.
                    oMail.Subject = If(txtSubject.Text = "", IO.Path.GetFileNameWithoutExtension(sClicked), txtSubject.Text)
                    oMail.Body = If(txtEmailMessage.Text = "", "Please find attached a document relating to your Gateway programme", txtEmailMessage.Text)
                    oMail.Attachments.Add(New System.Net.Mail.Attachment(sClicked))
                    Try
                        .Send(oMail)
                    Finally
                        ' Under Mono, disposing the message leaves the attachment's file open.
                        oMail.Attachments(0).Dispose()
                        oMail.Dispose()
                    End Try
                Next
            End With
            MsgBox("The email has been sent")
        Catch ex As Exception
            MsgBox("The email could not be sent : " & ex.Message)
        End Try
        ' The cursor is restored after both success and failure, because the Catch does not leave
        ' the method.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Individual student forms: either any of the three summaries, or the Gateway results form.
    ''' </summary>
    Private Sub chkIndividuals_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIndividuals0.CheckedChanged, chkIndividuals1.CheckedChanged, chkIndividuals2.CheckedChanged, chkIndividuals3.CheckedChanged
        ' Unchecking changes nothing. Checking the results form unchecks the three summaries, and
        ' checking any summary unchecks the results form, so the two kinds never print together.
        If Not sender.Checked Then Exit Sub
        If sender Is chkIndividuals3 Then
            chkIndividuals0.Checked = False
            chkIndividuals1.Checked = False
            chkIndividuals2.Checked = False
        Else
            chkIndividuals3.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Puts the chosen forms for each chosen student into one document: a new page for each form,
    ''' or for each student when they are to be combined.
    ''' </summary>
    Private Sub cmdGenerate_Individual_documents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate_Individual_documents.Click
        Dim lKids As List(Of Integer) = picked(grdKids0, False)
        Dim lID As Long
        Dim bStarted As Boolean
        Dim dt As DataTable
        ' At least one student and at least one form must be chosen before the document is
        ' started.
        If lKids.Count = 0 Or Not (chkIndividuals0.Checked Or chkIndividuals1.Checked Or chkIndividuals2.Checked Or chkIndividuals3.Checked) Then
            MsgBox("Select at least one form and one student first")
            Exit Sub
        End If
        ' The results form uses its own printer setup and the unit cast from 4. The summaries use
        ' inches and a dated header.
        If chkIndividuals3.Checked Then
            setup_printer(cpd2, -1, "", False, 105, False)
            cpd2.DefaultUnit = CType(4, UnitTypeEnum)
        Else
            setup_printer(cpd2, 20, "     Date " & Format(Today, "dd/MM/yyyy"), False, 101, False)
            cpd2.DefaultUnit = UnitTypeEnum.Inch
        End If
        cpd2.StartDoc()
        For Each iRow As Integer In lKids
            lID = Val(grdKids0.Cell(iRow, 0).Text)
            ' bStudentstarted is cleared for each student, and new_form reads it to decide where a
            ' combined student's pages begin.
            bStudentstarted = False
            If chkIndividuals3.Checked Then
                ' Each student's results form starts a new page, except for the very first one.
                If bStarted Then cpd2.NewPage()
                print_Unit_Results(lID, cpd2, -9999, "", optGateway1.Checked)
                bStarted = True
            End If
            If chkIndividuals0.Checked Then
                new_form(bStarted)
                cpd2.RenderBlockText("Placements and Courses Summary for " & grdKids0.Cell(iRow, 1).Text & vbCr & vbCr, lDocstyleA26B)
                render_all_placements(cpd2, lID, If(optTitles0.Checked, 1, 0))
                ' Each placement's title is printed above its goals and visits, in the order the
                ' query returns them.
                dt = get_rows("Select [ID], [Title] from [Placements] where [Student ID] = ?", lID)
                For Each oRow As DataRow In dt.Rows
                    cpd2.RenderBlockText(vbCr & "Placement : " & oRow(1) & vbCr, lDocstyleA14B)
                    render_goals(cpd2, lID, 2, oRow(0))
                    render_visits(cpd2, lID, oRow(0))
                Next
            End If
            If chkIndividuals1.Checked Then
                new_form(bStarted)
                cpd2.RenderBlockText("Costs Summary for " & grdKids0.Cell(iRow, 1).Text & vbCr & vbCr, lDocstyleA26B)
                dt = get_rows("Select [ID], [Title] from [Placements] where [Student ID] = ?", lID)
                For Each oRow As DataRow In dt.Rows
                    cpd2.RenderBlockText(vbCr & "Placement : " & oRow(1) & vbCr, lDocstyleA14B)
                    render_costs(cpd2, lID, oRow(0))
                Next
                ' Course costs follow the placement costs, with one heading for each course the
                ' student takes.
                dt = get_rows("Select [Courses].[ID], [Course] from [Student courses] inner join [Courses] on [Student courses].[Course ID] = [Courses].[ID] where [Student ID] = ?", lID)
                For Each oRow As DataRow In dt.Rows
                    cpd2.RenderBlockText(vbCr & "Course : " & oRow(1) & vbCr, lDocstyleA14B)
                    render_course_costs(cpd2, lID, oRow(0))
                Next
            End If
            If chkIndividuals2.Checked Then
                new_form(bStarted)
                ' The combine setting goes in as 1 or 0, along with whether this student's pages
                ' have already started.
                print_iAchievements(lID, cpd2, True, If(chkCombined.Checked, 1, 0), bStudentstarted, optTitles0.Checked)
            End If
        Next
        cpd2.EndDoc()
        sHeadertext = "Individual Student Forms"
        bPdfmade = False
        TabControl1.SelectedIndex = 10
    End Sub

    ' Each form starts a page, but with "combine" only each student does.
    Private Sub new_form(ByRef bStarted As Boolean)
        ' Not combined: every form after the first starts a page. Combined: for student A's two
        ' forms, the first starts nothing (bStarted is False) and the second joins it
        ' (bStudentstarted is True). Student B then gets a new page, because bStudentstarted was
        ' cleared.
        If bStarted And (Not chkCombined.Checked Or Not bStudentstarted) Then cpd2.NewPage()
        ' The unit is set back to inches, because the results form and tec_gap switch cpd2 to
        ' other units.
        cpd2.DefaultUnit = UnitTypeEnum.Inch
        bStarted = True
        bStudentstarted = True
    End Sub

    Private Sub txtTECsetting_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEdumis.LostFocus, txtAdvisor.LostFocus, txtSubmitter.LostFocus
        ' Each TEC setting is saved as a default when it loses focus, so the form loads it again
        ' on the next visit.
        save_default(If(sender Is txtEdumis, "Schoolnumber", If(sender Is txtAdvisor, "Investment advisor", "Submitted by")), sender.Text)
    End Sub

    ''' <summary>
    ''' The old TEC return: a form for each placement not yet sent to TEC (no [TEC date]).
    ''' </summary>
    Private Sub cmdTECGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTECGenerate.Click
        ' Students.* comes first, so the five placement columns are the last five. An empty or
        ' null [TEC date] means the placement has not yet been returned.
        Dim dt As DataTable = get_rows("Select [Students].*, [Placements].[ID], [Placements].[Title], [Placements].[Start date], [Placements].[End date], [Placements].[Employer ID] from [Placements] inner join [Students] on [Placements].[Student ID] = [Students].[ID] where [Placements].[TEC date] is null or [Placements].[TEC date] = '' order by [Family name], [First names]")
        Dim sFmt As String = "<1.3|<2.4|"
        Dim sEmp As String
        Dim iP As Integer
        If dt.Rows.Count = 0 Then
            MsgBox("There are no placements waiting for a TEC return")
            Exit Sub
        End If
        ' iP is the index of [Placements].[ID]. iP + 1 to iP + 4 are the title, start date, end
        ' date and employer ID. A Students table of 40 columns gives 45 in all and iP = 40.
        iP = dt.Columns.Count - 5
        setup_printer(cpd2, 40, "", False, 106, False)
        cpd2.StartDoc()
        For Each oRow As DataRow In dt.Rows
            ' A new page starts before each form except the first, when nothing has been rendered
            ' yet.
            If cpd2.LastRenderedInfo.RenderedArea.Height > 0 Then cpd2.NewPage()
            cpd2.RenderBlockText("Gateway Programme Return" & vbCr, lDocstyleA20B)
            rendertable(cpd2, "<1.7|<1.8|<1.7|<1.8|", "School|" & sSitename & "|School number (Edumis)|" & txtEdumis.Text & "|", 9, False, Color.White, 0)
            rendertable(cpd2, "<1.7|<1.8|<1.7|<1.8|", "Investment advisor|" & txtAdvisor.Text & "|Submitted by|" & txtSubmitter.Text & "|", 9, False, Color.White, 0)
            ' tec_gap(70) moves the flow on 70 pixels and passes a position 70 below the last
            ' rendered bottom.
            print_office_use(cpd2, tec_gap(70))
            print_Personal_Details_Heading(cpd2, tec_gap(0) - 30)
            ' These fields are read by their position in the Students table, so their numbers
            ' follow that table's column order.
            rendertable(cpd2, sFmt, "Name|" & oRow(2) & " " & oRow(1) & "|", 9, False, Color.White, 0)
            rendertable(cpd2, sFmt, "Date of birth|" & oRow(29) & "|", 9, False, Color.White, 0)
            rendertable(cpd2, sFmt, "Gender|" & oRow(15) & "|", 9, False, Color.White, 0)
            rendertable(cpd2, sFmt, "Ethnicity|" & oRow(16) & "|", 9, False, Color.White, 0)
            rendertable(cpd2, sFmt, "Address|" & oRow(6) & vbCr & oRow(7) & vbCr & oRow(8) & "|", 9, False, Color.White, 0)
            rendertable(cpd2, sFmt, "Phone|" & oRow(12) & "|", 9, False, Color.White, 0)
            print_nsid_array(oRow(0), cpd2, tec_gap(40))
            print_Placement_Heading(cpd2, tec_gap(50) - 30)
            sEmp = ""
            ' The loop runs at most once for an employer ID. sEmp stays empty when the placement
            ' has no matching employer.
            For Each r As DataRow In get_rows("Select [Employer], [Contact], [Phone] from [Employers] where [ID] = ?", Val("" & oRow(iP + 4))).Rows
                sEmp = r(0) & vbCr & "Contact : " & r(1) & "   Phone : " & r(2)
            Next
            rendertable(cpd2, "<1.3|<5.2|", "Placement|" & oRow(iP + 1) & "|", 9, False, Color.White, 0)
            rendertable(cpd2, "<1.3|<5.2|", "Employer|" & sEmp & "|", 9, False, Color.White, 0)
            rendertable(cpd2, "<1.3|<5.2|", "Dates|" & oRow(iP + 2) & " to " & oRow(iP + 3) & "|", 9, False, Color.White, 0)
            print_Plan_Heading(cpd2, tec_gap(50) - 30)
            print_learning_plan(oRow(0), cpd2, tec_gap(0), oRow(iP))
            render_goals(cpd2, oRow(0), 1, oRow(iP))
            print_additional_info(oRow(0), cpd2, tec_gap(0) + 20, oRow(iP))
            print_Declaration_Heading(cpd2, tec_gap(50) - 30)
            cpd2.RenderBlockText("I agree to the information above being given to the Tertiary Education Commission." & vbCr & vbCr)
            rendertable(cpd2, "<1.3|<2.6|<0.8|<1.8|", "Student signature||Date||", 10, False, Color.White, 0.4)
        Next
        cpd2.EndDoc()
        sHeadertext = "TEC Return"
        bPdfmade = False
        TabControl1.SelectedIndex = 10
    End Sub

    ' The GWPrints.3.vb sections draw in pixels at the place given: the foot of what was last
    ' rendered, after moving the flow on by iGap.
    Private Function tec_gap(ByVal iGap As Integer) As Long
        ' The unit is set to pixels before the flow moves, because the sections that follow draw
        ' in pixels.
        cpd2.DefaultUnit = UnitTypeEnum.Pixel
        ' Only a positive gap moves the flow. Callers pass 0 and subtract 30 to place a heading
        ' just above the last bottom.
        If iGap > 0 Then cpd2.AdvanceBlockFlow(iGap)
        ' With the last bottom at 400, tec_gap(70) returns 470 and tec_gap(50) - 30 gives 420.
        Return cpd2.LastRenderedInfo.RenderedArea.Bottom + iGap
    End Function

    ' The data fields of a designed document, by group: "code name" ("T" codes are tables).
    Private sDocFields As String = "Student:1 Family name|2 First names|3 Preferred name|36 Salutation|4 Year|5 NSN|20 Date of birth|15 Gender|16 Ethnicity|6 Address 1|7 Address 2|8 Address 3|9 Address 4|10 Address 5|11 Postcode|12 Home phone|13 Cell phone|14 Email|318 TEC number|18 Number of placements|19 Number of courses" & _
        "~Caregivers and medical:301 Caregiver 1|302 Caregiver 1 relationship|303 Caregiver 1 email|304 Caregiver 1 phones|313 Caregiver 2|314 Caregiver 2 relationship|315 Caregiver 2 email|316 Caregiver 2 phones|305 Doctor|306 Doctor's address|307 Doctor's phone|308 Medical|309 Medications|310 Tetanus|311 Tetanus date|312 Other medical" & _
        "~Placement:101 Placement|102 Pathway|103 Area of study|105 Start date|106 End date|107 Duration|108 Times" & _
        "~Employer:104 Employer|161 Greeting|114 Contact|115 Address 1|116 Address 2|117 Address 3|118 Address 4|128 Postal address 1|129 Postal address 2|130 Postal address 3|131 Postal address 4|119 Phone|120 Cell phone|121 Email|156 Web site|153 Category|157 Students placed|158 Placements" & _
        "~Course:201 Course|202 Start date|203 End date|204 Duration|205 Times|206 Cost|207 Provider" & _
        "~School:401 School|402 Programme number|403 School number|417 Today's date" & _
        "~Tables:99 Standards|98 Standards achieved|97 Other assessments|T154 Employer's students|T155 Employer's placements|T999 Page break"

    ''' <summary>
    ''' Document design: the document clicked in grdDocs goes into the editor.
    ''' </summary>
    Private Sub grdDocs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDocs.Click
        ' Only a data row opens a document. The hidden header and rows past the end are ignored.
        If grdDocs.MouseRow > 0 And grdDocs.MouseRow < grdDocs.Rows Then show_doc(grdDocs.MouseRow)
    End Sub

    Private Sub show_doc(ByVal iRow As Integer)
        ' bLoading stops save_doc from writing while the controls below are filled.
        bLoading = True
        iDocrow = iRow
        lDocrec = Val(grdDocs.Cell(iRow, 0).Text)
        load_docdetails()
        ' Taken from sDocDetails: 1 is the title, 2 the type (1 = employer), 3 the contents, 4 the
        ' logo file and 8 the format (1 = landscape).
        txtTitle.Text = sDocDetails(1)
        If sLeft(sDocDetails(3), 5) = "{\rtf" Then rtbDoc.Rtf = sDocDetails(3) Else rtbDoc.Text = sDocDetails(3)
        optEmployer.Checked = Val(sDocDetails(2)) = 1
        optStudent.Checked = Not optEmployer.Checked
        optDocLandscape.Checked = Val(sDocDetails(8)) = 1
        optDocPortrait.Checked = Not optDocLandscape.Checked
        txtLogo.Text = sDocDetails(4)
        ' itextstart is read after load_docdetails, and 1 ticks chkLogostart.
        chkLogostart.Checked = itextstart = 1
        picLogoFrame.Image = Nothing
        move_logo()
        TabControl5.SelectedIndex = 0
        bLoading = False
    End Sub

    ' Writes one value of the document being edited to its grdDocs column and to [Documents].
    Private Sub save_doc(ByVal iCol As Integer, ByVal sValue As String, ByVal sField As String)
        ' Nothing is saved while a document loads, or when no document is open: lDocrec is 0 after
        ' a delete and not positive for a new record.
        If bLoading Or lDocrec <= 0 Then Exit Sub
        ' The grid cell is written first, and load_docdetails runs before the save. The columns
        ' used are 1 contents, 2 logo, 4 width, 5 height, 6 format, 7 type and 9 title.
        grdDocs.Cell(iDocrow, iCol).Text = sValue
        load_docdetails()
        With New WDABase
            .save_document(lDocrec, sField)
            .Dispose()
        End With
    End Sub

    Private Sub cmdNewdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewdoc.Click
        Dim iRow As Integer
        ' A new document gets eleven detail slots: title "New document", the type from the current
        ' option, and zeros elsewhere.
        sDocDetails = New String() {"", "New document", If(optEmployer.Checked, "1", "0"), "", "", "0", "0", "0", "0", "0", "0"}
        lDocrec = -999
        With New WDABase
            .save_document(lDocrec, "")
            .Dispose()
        End With
        list_documents(0)
        ' After the list reloads, the row whose ID equals lDocrec is opened.
        For iRow = 1 To grdDocs.Rows - 1
            If Val(grdDocs.Cell(iRow, 0).Text) = lDocrec Then show_doc(iRow)
        Next
        txtTitle.Focus()
        txtTitle.SelectAll()
    End Sub

    Private Sub cmdDeldoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeldoc.Click
        If lDocrec <= 0 Then Exit Sub
        If MsgBox("Delete the document '" & txtTitle.Text & "'?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            With New WDABase
                .update("Delete * from [Documents] where [ID] = " & lDocrec)
                .Dispose()
            End With
            ' lDocrec = 0 stops later saves, and bLoading keeps the emptied title and text from
            ' being written back.
            lDocrec = 0
            bLoading = True
            txtTitle.Text = ""
            rtbDoc.Clear()
            bLoading = False
            list_documents(0)
        End If
    End Sub

    Private Sub txtTitle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.GotFocus
        ' The title is remembered on entry, so txtTitle_LostFocus can put it back if it is left
        ' blank.
        sDatain = txtTitle.Text
    End Sub

    ' A blank title puts back the one it had.
    Private Sub txtTitle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.LostFocus
        If Trim(txtTitle.Text) = "" Then txtTitle.Text = sDatain
        save_doc(9, txtTitle.Text, "[Title]")
    End Sub

    Private Sub rtbDoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDoc.Leave
        ' The editor's RTF passes through rtf_fields before it goes to grid column 1 and
        ' [Contents].
        save_doc(1, rtf_fields(rtbDoc.Rtf), "[Contents]")
    End Sub

    Private Sub optDoctype_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStudent.CheckedChanged, optEmployer.CheckedChanged
        If sender.Checked Then save_doc(7, If(optEmployer.Checked, "1", "0"), "[Type]")
    End Sub

    Private Sub optDocformat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDocPortrait.CheckedChanged, optDocLandscape.CheckedChanged
        If Not sender.Checked Then Exit Sub
        save_doc(6, If(optDocLandscape.Checked, "1", "0"), "[Format]")
        ' The logo is placed again only when a document is open, since the page shape has changed.
        If lDocrec > 0 Then move_logo()
    End Sub

    Private Sub cmbFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFontName.SelectedIndexChanged, cmbFontsize.SelectedIndexChanged
        ' SelectionFont is Nothing when the selection mixes fonts. If() then falls back to the
        ' editor's own font.
        Dim f As Font = If(rtbDoc.SelectionFont, rtbDoc.Font)
        If bLoading Or cmbFontName.Text = "" Then Exit Sub
        ' A size of 0 or a size that is not a number keeps the current size, so choosing only a
        ' font name leaves the size as it was.
        rtbDoc.SelectionFont = New Font(cmbFontName.Text, If(Val(cmbFontsize.Text) > 0, CSng(Val(cmbFontsize.Text)), f.Size), f.Style)
        rtbDoc.Focus()
    End Sub

    Private Sub cmdFontstyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBold.Click, cmdItalic.Click, cmdUnderline.Click
        Dim f As Font = If(rtbDoc.SelectionFont, rtbDoc.Font)
        ' Xor flips only the clicked style. Bold + Italic with Bold clicked gives Italic, and
        ' Italic alone gives Bold + Italic.
        rtbDoc.SelectionFont = New Font(f, f.Style Xor If(sender Is cmdBold, FontStyle.Bold, If(sender Is cmdItalic, FontStyle.Italic, FontStyle.Underline)))
        rtbDoc.Focus()
    End Sub

    Private Sub picColours_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picColours.Click
        If cdl1.ShowDialog() = Windows.Forms.DialogResult.OK Then rtbDoc.SelectionColor = cdl1.Color
    End Sub

    ' Button12 puts a page break into the text.
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' This is the same code the field menu inserts for "T999 Page break".
        rtbDoc.SelectedText = "{Spec.Table(999)}"
    End Sub

    ''' <summary>
    ''' Offers the data fields by group; the one chosen goes into the text at the cursor as its code.
    ''' </summary>
    Private Sub cmdSelfield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelfield.Click
        Dim mnuGroup As ToolStripMenuItem
        ' The menu is built once and then kept on the button, so later clicks only show it.
        If cmdSelfield.ContextMenuStrip Is Nothing Then
            cmdSelfield.ContextMenuStrip = New ContextMenuStrip
            For Each sGroup As String In Split(sDocFields, "~")
                ' The group name is the text before ":". Its items are the "|"-separated entries
                ' after it, each with its code before the first space.
                mnuGroup = New ToolStripMenuItem(sLeft(sGroup, InStr(sGroup, ":") - 1))
                For Each sItem As String In Split(Mid(sGroup, InStr(sGroup, ":") + 1), "|")
                    ' "T154 Employer's students" becomes an item reading "Employer's students"
                    ' with the tag "T154".
                    mnuGroup.DropDownItems.Add(Mid(sItem, InStr(sItem, " ") + 1), Nothing, AddressOf field_Click).Tag = sLeft(sItem, InStr(sItem, " ") - 1)
                Next
                cmdSelfield.ContextMenuStrip.Items.Add(mnuGroup)
            Next
        End If
        cmdSelfield.ContextMenuStrip.Show(cmdSelfield, 0, cmdSelfield.Height)
    End Sub

    Private Sub field_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sCode As String = sender.Tag
        ' Table codes drop their "T": T154 gives {Spec.Table(154)}. Every other code gives
        ' {gw.spec(code)}, for example {gw.spec(104)}.
        rtbDoc.SelectedText = If(sLeft(sCode, 1) = "T", "{Spec.Table(" & Mid(sCode, 2) & ")}", "{gw.spec(" & sCode & ")}")
        rtbDoc.Focus()
    End Sub

    ''' <summary>
    ''' Shows the document as it will print, with each data field's name in place of its code.
    ''' </summary>
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Dim s As String = rtf_fields(rtbDoc.Rtf)
        Dim p, q, i As Integer
        ' Inside RTF the braces are escaped, so fields are found by "\{". q is the next "}", and
        ' everything from p up to and including q is replaced.
        p = InStr(s, "\{")
        Do While p > 0
            q = InStr(p + 2, s, "}")
            If q = 0 Then Exit Do
            ' The number after "(" is looked up as the first entry of a group (":n ") or as a
            ' later one ("|n "). The space stops 10 from matching 104.
            i = InStr(sDocFields, ":" & Val(Mid(s, InStr(p, s, "(") + 1)) & " ")
            If i = 0 Then i = InStr(sDocFields, "|" & Val(Mid(s, InStr(p, s, "(") + 1)) & " ")
            ' Only gw.spec fields with a known code are replaced. "\{gw.spec(104)\}" becomes
            ' "[Employer]", while table fields stay as they are.
            If InStr(LCase(Mid(s, p, q - p)), "gw.spec(") > 0 And i > 0 Then
                i = InStr(i, sDocFields, " ") + 1
                s = sLeft(s, p - 1) & "[" & Mid(sDocFields, i, InStrAny(sDocFields, i) - i) & "]" & Mid(s, q + 1)
            End If
            ' The search goes on from just after p, so text put in by a replacement is not
            ' searched again from the start.
            p = InStr(p + 1, s, "\{")
        Loop
        frmGWMain.rtb2.Rtf = s
        ' The preview uses cpd3, so the document in cpd2 waiting for print is left alone.
        Generate_doc(cpd3, -1, txtLogo.Text, logo_pos(iLogoLeft, iLogowidth), -1, -1, -1)
        TabControl5.SelectedIndex = 2
    End Sub

    ' Where the next "|" or "~" (or the end) comes in sDocFields from i.
    Private Function InStrAny(ByVal s As String, ByVal i As Integer) As Integer
        ' IndexOfAny counts from 0, so i - 1 converts the position and + 1 converts it back. No
        ' match gives 0, which becomes the position after the end.
        InStrAny = s.IndexOfAny(New Char() {"|"c, "~"c}, i - 1) + 1
        If InStrAny = 0 Then InStrAny = Len(s) + 1
    End Function

    ' Generate_doc's logo place (0 left, 1 centre, 2 right) from the logo's left and width on the page.
    Private Function logo_pos(ByVal iLeft As Integer, ByVal iWidth As Integer) As Integer
        ' The logo's centre places it in one of three bands of an 827-wide page. Left 350 and
        ' width 120 give a centre of 410, and 3 × 410 / 827 = 1.49, so 1 (centre). Math.Min keeps
        ' a centre past the page edge at 2.
        Return Math.Min(2, Int(3 * (iLeft + iWidth / 2) / 827))
    End Function

    Private Sub cmdDocpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click, Button16.Click, Button21.Click
        ' Button11 opens the logo page (tab 1) only when a document is open. The other two buttons
        ' return to tab 0.
        If sender Is Button11 And lDocrec <= 0 Then Exit Sub
        TabControl5.SelectedIndex = If(sender Is Button11, 1, 0)
        If sender Is Button11 Then move_logo()
    End Sub

    ''' <summary>
    ''' A logo picture chosen for the document is copied beside the program and kept at its own size.
    ''' </summary>
    Private Sub txtLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogo.Click
        Dim sName As String
        If lDocrec <= 0 Then Exit Sub
        ofd1.Filter = "Pictures|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
        ofd1.FileName = ""
        If ofd1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        sName = IO.Path.GetFileName(ofd1.FileName)
        ' The file is copied only when no file of that name is already beside the program. An
        ' existing file of that name is used as it is.
        If Dir(sApppath & "\" & sName) = "" Then FileCopy(ofd1.FileName, sApppath & "\" & sName)
        ' Using disposes the image, so the file is not held open after its size has been read into
        ' columns 4 and 5.
        Using img As Image = Image.FromFile(IO.Path.Combine(sApppath, sName))
            grdDocs.Cell(iDocrow, 4).Text = img.Width
            grdDocs.Cell(iDocrow, 5).Text = img.Height
        End Using
        txtLogo.Text = sName
        picLogoFrame.Image = Nothing
        ' Column 2 gets the file name, and the field passed to save_document is empty.
        save_doc(2, sName, "")
        move_logo()
    End Sub

    ' The logo size: Button20 and Button19 narrow and widen it, Button18 and Button17 shorten and
    ' lengthen it, 10 at a time.
    Private Sub cmdLogosize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click, Button18.Click, Button19.Click, Button20.Click
        If bLoading Or lDocrec <= 0 Then Exit Sub
        If sender Is Button19 Or sender Is Button20 Then
            ' Each click changes the size by 10, never going below 10: a width of 15 narrowed
            ' becomes 10.
            save_doc(4, Math.Max(10, iLogowidth + If(sender Is Button19, 10, -10)), "[Width]")
        Else
            save_doc(5, Math.Max(10, iLogoheight + If(sender Is Button17, 10, -10)), "[Height]")
        End If
        move_logo()
    End Sub

    ''' <summary>
    ''' The full costs analysis: every cost of every placement and course, by date or by order number,
    ''' with the total and the total of each cost centre; or, in order number order, as a CSV file.
    ''' </summary>
    Private Sub cmdCostAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCostAnalysis.Click, cmdCostExport.Click
        ' The nine column formats match the nine cells taken from columns 1 to 9 of grdHold. The
        ' cost column is right-aligned.
        Dim sFmt As String = "<0.8|<1.6|<1.6|<1.8|<1.0|<0.8|^0.5|<0.8|>0.8|"
        Dim sItem() As String
        Dim sCentres As New SortedDictionary(Of String, Decimal)
        Dim dTotal As Decimal
        Dim iRow, iFile As Integer
        With grdHold
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 10
            .Rows = 1
        End With
        ' The empty fifth column gives placement rows the same shape as course rows, so oRow(4)
        ' exists for both. [Costs] holds "~"-separated items, each "date|item|cost|centre|order
        ' no|paid|invoice".
        For Each oRow As DataRow In get_rows("Select [Costs], [Title], [Family name], [First names], '' from [Placements] inner join [Students] on [Placements].[Student ID] = [Students].[ID]").Rows
            For Each sOne As String In Split("" & oRow(0), "~")
                ' Appending six "|" makes sure there are at least seven parts, so add_cost can
                ' read sItem(6) even from a short item.
                If sOne <> "" Then add_cost(oRow, Split(sOne & "||||||", "|"))
            Next
        Next
        For Each oRow As DataRow In get_rows("Select [Costs], [Course], [Family name], [First names], [Course cost] from ([Student courses] inner join [Students] on [Student courses].[Student ID] = [Students].[ID]) inner join [Courses] on [Student courses].[Course ID] = [Courses].[ID]").Rows
            ' A course's own fee is added as an extra line with item "Course cost" and centre
            ' "Course", but only when it is not zero.
            If Val("" & oRow(4)) <> 0 Then add_cost(oRow, New String() {"", "Course cost", "" & oRow(4), "Course", "", "", ""})
            For Each sOne As String In Split("" & oRow(0), "~")
                If sOne <> "" Then add_cost(oRow, Split(sOne & "||||||", "|"))
            Next
        Next
        ' Rows sort on column 0, the key. Rows with no key, such as an unreadable date, sort
        ' first.
        grdHold.Column(0).Sort(FlexCell.SortEnum.Ascending)
        If sender Is cmdCostExport Then
            iFile = FreeFile()
            FileOpen(iFile, sAppDesktop & "\Costs analysis.csv", OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
            Print(iFile, "Date,Student,Placement/Course,Item,Centre,Order No,Paid,Invoice,Cost" & vbCrLf)
            For iRow = 1 To grdHold.Rows - 1
                ' Each row becomes nine cells. Commas inside a value become spaces, so they do not
                ' split the CSV line.
                sItem = New String(8) {}
                For i As Integer = 1 To 9
                    sItem(i - 1) = Replace(grdHold.Cell(iRow, i).Text, ",", " ")
                Next
                Print(iFile, String.Join(",", sItem) & vbCrLf)
            Next
            FileClose(iFile)
            MsgBox("The costs have been saved as " & sAppDesktop & "\Costs analysis.csv")
            Exit Sub
        End If
        setup_printer(cpd2, 40, "Full Costs Analysis", True, 107, True)
        cpd2.StartDoc()
        rendertable(cpd2, sFmt, "Date|Student|Placement/Course|Item|Centre|Order No|Paid|Invoice|Cost|", 9, True, Color.PaleGoldenrod, 0)
        For iRow = 1 To grdHold.Rows - 1
            sItem = New String(8) {}
            For i As Integer = 1 To 9
                sItem(i - 1) = grdHold.Cell(iRow, i).Text
            Next
            rendertable(cpd2, sFmt, String.Join("|", sItem) & "|", 9, False, Color.White, 0)
            dTotal = dTotal + Val(sItem(8))
            ' Each centre's total builds up under its name. The blank centre is printed as
            ' "(none)", and SortedDictionary lists the centres in name order.
            sCentres(sItem(4)) = If(sCentres.ContainsKey(sItem(4)), sCentres(sItem(4)), 0) + Val(sItem(8))
        Next
        rendertable(cpd2, sFmt, "|Total||||||" & "|" & Format(dTotal, sCash) & "|", 9, True, Color.White, 0)
        cpd2.RenderBlockText(vbCr & "Totals by cost centre" & vbCr & vbCr, lDocstyleA14B)
        For Each kv As KeyValuePair(Of String, Decimal) In sCentres
            rendertable(cpd2, "<2.0|>1.0|", If(kv.Key = "", "(none)", kv.Key) & "|" & Format(kv.Value, sCash) & "|", 9, False, Color.White, 0)
        Next
        cpd2.EndDoc()
        ' The export button is shown only after a run in order-number order.
        cmdCostExport.Visible = optFormat1.Checked
        Label13.Visible = optFormat1.Checked
        sHeadertext = "Full Costs Analysis"
        bPdfmade = False
        TabControl1.SelectedIndex = 10
    End Sub

    ' One cost line (date|item|cost|centre|order no|paid|invoice) into grdHold, keyed by date (as
    ' yyyyMMdd) or by order number.
    Private Sub add_cost(ByVal oRow As DataRow, ByVal sItem() As String)
        Dim dDate As Date
        With grdHold
            .Rows = .Rows + 1
            .Cell(.Rows - 1, 1).Text = sItem(0)
            .Cell(.Rows - 1, 2).Text = oRow(2) & ", " & oRow(3)
            .Cell(.Rows - 1, 3).Text = "" & oRow(1)
            .Cell(.Rows - 1, 4).Text = sItem(1)
            .Cell(.Rows - 1, 5).Text = sItem(3)
            .Cell(.Rows - 1, 6).Text = sItem(4)
            .Cell(.Rows - 1, 7).Text = sItem(5)
            .Cell(.Rows - 1, 8).Text = sItem(6)
            .Cell(.Rows - 1, 9).Text = Format(Val(sItem(2)), sCash)
            If optFormat1.Checked Then
                ' The order key is the number padded to ten digits, followed by the raw text:
                ' "42A" gives "0000000042" & "42A". Numbers then sort by value, and the raw text
                ' settles equal values.
                .Cell(.Rows - 1, 0).Text = Format(Val(sItem(4)), "0000000000") & sItem(4)
            ElseIf Date.TryParseExact(sItem(0), "d/M/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dDate) Then
                .Cell(.Rows - 1, 0).Text = Format(dDate, "yyyyMMdd")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Three-month outcomes: the placements that ended three months ago or more, in grdOutcomes
    ''' (0 ID, 1 student, 2 placement, 3 end date, 4-5 the outcomes, typed in and saved, 6 printed).
    ''' </summary>
    Private Sub load_outcomes()
        Dim dDate As Date
        ' bSetting stops grdOutcomes_CellChange from writing back the values as they are filled
        ' in.
        bSetting = True
        With grdOutcomes
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 7
            .Rows = 1
            .Column(0).Width = 0
            .Column(1).Width = 160
            .Column(2).Width = 160
            .Column(3).Width = 80
            .Column(4).Width = 170
            .Column(5).Width = 170
            .Column(6).Width = 60
            For i As Integer = 1 To 6
                .Cell(0, i).Text = Choose(i, "Student", "Placement", "End date", "Outcome - employment", "Outcome - education", "Printed")
            Next
            For Each oRow As DataRow In get_rows("Select [Placements].[ID], [Family name], [First names], [Title], [End date], [Outcome-Employment], [Outcome-Education], [Print 13] from [Placements] inner join [Students] on [Placements].[Student ID] = [Students].[ID] order by [Family name], [First names]").Rows
                ' AndAlso compares dDate only when it was parsed. Placements with an unreadable
                ' end date, or one later than three months ago, are left out.
                If Date.TryParseExact("" & oRow(4), "d/M/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dDate) AndAlso dDate <= Today.AddMonths(-3) Then
                    .Rows = .Rows + 1
                    .Cell(.Rows - 1, 0).Text = "" & oRow(0)
                    .Cell(.Rows - 1, 1).Text = oRow(1) & ", " & oRow(2)
                    .Cell(.Rows - 1, 2).Text = "" & oRow(3)
                    .Cell(.Rows - 1, 3).Text = "" & oRow(4)
                    .Cell(.Rows - 1, 4).Text = "" & oRow(5)
                    .Cell(.Rows - 1, 5).Text = "" & oRow(6)
                    ' [Print 13] may come back as a number or as "True", and either one shows as
                    ' "Yes".
                    .Cell(.Rows - 1, 6).Text = If(Val("" & oRow(7)) <> 0 Or "" & oRow(7) = "True", "Yes", "")
                End If
            Next
        End With
        bSetting = False
    End Sub

    Private Sub grdOutcomes_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles grdOutcomes.CellChange
        ' Only the two outcome columns are written back, and only after the grid has loaded.
        If bSetting Or e.Row < 1 Or (e.Col <> 4 And e.Col <> 5) Then Exit Sub
        ' Column 4 writes [Outcome-Employment] and column 5 writes [Outcome-Education] for the
        ' placement ID in column 0.
        run_sql("Update [Placements] set [" & If(e.Col = 4, "Outcome-Employment", "Outcome-Education") & "] = ? where [ID] = ?", grdOutcomes.Cell(e.Row, e.Col).Text, Val(grdOutcomes.Cell(e.Row, 0).Text))
    End Sub

    ' Moving onto a student's name chooses the row for printing, or unchooses it.
    Private Sub grdOutcomes_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles grdOutcomes.RowColChange
        ' Only column 1 toggles, and the header row is excluded. The colour is the choice that
        ' picked reads.
        If e.Row > 0 And e.Col = 1 Then grdOutcomes.Cell(e.Row, 1).BackColor = If(grdOutcomes.Cell(e.Row, 1).BackColor = Aqua, White, Aqua)
    End Sub

    Private Sub cmdHidedone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHidedone.Click
        For iRow As Integer = 1 To grdOutcomes.Rows - 1
            ' Printed rows are hidden by a height of 0 and are not removed, so their row numbers
            ' stay the same.
            If grdOutcomes.Cell(iRow, 6).Text = "Yes" Then grdOutcomes.Row(iRow).Height = 0
        Next
    End Sub

    ''' <summary>
    ''' Prints the outcome form for the chosen rows (or every row shown) and records them as printed.
    ''' </summary>
    Private Sub cmdPrint3Month_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint3Month.Click
        Dim sFmt As String = "<2.2|<4.6|"
        Dim lRows As List(Of Integer) = picked(grdOutcomes, False)
        Dim dt As DataTable
        ' With nothing chosen, only visible rows are taken, so rows hidden by cmdHidedone are not
        ' printed again.
        If lRows.Count = 0 Then lRows = picked(grdOutcomes, True).FindAll(Function(i) grdOutcomes.Row(i).Height > 0)
        If lRows.Count = 0 Then
            MsgBox("There are no outcome forms to print")
            Exit Sub
        End If
        setup_printer(cpd2, 40, "", False, 108, False)
        cpd2.StartDoc()
        For Each iRow As Integer In lRows
            ' Each form after the first starts a new page.
            If iRow <> lRows(0) Then cpd2.NewPage()
            ' The left join keeps a placement that has no employer, and its Employer field then
            ' comes back empty.
            dt = get_rows("Select [Students].*, [Employers].[Employer], [Placements].[Start date], [Placements].[Outcome details] from ([Placements] inner join [Students] on [Placements].[Student ID] = [Students].[ID]) left join [Employers] on [Placements].[Employer ID] = [Employers].[ID] where [Placements].[ID] = ?", Val(grdOutcomes.Cell(iRow, 0).Text))
            If dt.Rows.Count > 0 Then
                cpd2.RenderBlockText("Three-month Student Outcome" & vbCr & vbCr, lDocstyleA26B)
                rendertable(cpd2, sFmt, "School|" & sSitename & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "Programme number|" & get_default("Programme Number") & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "Student|" & grdOutcomes.Cell(iRow, 1).Text & "|", 10, False, Color.White, 0)
                ' NSN and the TEC number are read by their position in the Students table.
                rendertable(cpd2, sFmt, "NSN|" & dt.Rows(0)(5) & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "TEC training number|" & dt.Rows(0)(35) & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "Placement|" & grdOutcomes.Cell(iRow, 2).Text & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "Employer|" & dt.Rows(0)("Employer") & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "Dates|" & dt.Rows(0)("Start date") & " to " & grdOutcomes.Cell(iRow, 3).Text & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "Outcome - employment|" & grdOutcomes.Cell(iRow, 4).Text & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "Outcome - education|" & grdOutcomes.Cell(iRow, 5).Text & "|", 10, False, Color.White, 0)
                rendertable(cpd2, sFmt, "Details|" & dt.Rows(0)("Outcome details") & "|", 10, False, Color.White, 0.8)
                cpd2.RenderBlockText(vbCr & vbCr)
                rendertable(cpd2, "<2.2|<2.4|<0.8|<1.4|", "Signed||Date||", 10, False, Color.White, 0.4)
            End If
            ' The placement is marked printed, and the grid shows "Yes", even when its record was
            ' not found and no form was rendered.
            With New WDABase
                .update("Update [Placements] set [Print 13] = True where [ID] = " & Val(grdOutcomes.Cell(iRow, 0).Text))
                .Dispose()
            End With
            grdOutcomes.Cell(iRow, 6).Text = "Yes"
        Next
        cpd2.EndDoc()
        sHeadertext = "Three-month Student Outcome"
        bPdfmade = False
        TabControl1.SelectedIndex = 10
    End Sub

    ''' <summary>
    ''' Vocational pathways: the students of the ticked years (every year when none is ticked), or
    ''' only those on the pathways programme.
    ''' </summary>
    Private Sub load_vpkids(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKids0.CheckedChanged, optKids1.CheckedChanged, chkYear10.CheckedChanged, chkYear11.CheckedChanged, chkYear12.CheckedChanged, chkYear13.CheckedChanged, chkYear14.CheckedChanged
        Dim sYears As String = ""
        For Each chk As CheckBox In New CheckBox() {chkYear10, chkYear11, chkYear12, chkYear13, chkYear14}
            If chk.Checked Then sYears = sYears & ",'" & chk.Text & "'"
        Next
        ' Ticking 12 and 13 with the pathways option gives "[Year] in ('12','13') and [VPathway] =
        ' 'Y'". With no year ticked, only the pathways condition is used, or none at all.
        load_kids(grdKids1, If(sYears = "", "", "[Year] in (" & Mid(sYears, 2) & ")") & If(sYears <> "" And optKids1.Checked, " and ", "") & If(optKids1.Checked, "[VPathway] = 'Y'", ""))
    End Sub

    ''' <summary>
    ''' A pathways summary for each chosen student; with more than one, each is printed as it is made.
    ''' </summary>
    Private Sub cmfGenerateSummaries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmfGenerateSummaries.Click
        Dim lKids As List(Of Integer) = picked(grdKids1, False)
        Dim dt As DataTable
        If lKids.Count = 0 Then
            MsgBox("Select the students first")
            Exit Sub
        End If
        ' load_vps runs once, before the first student is prepared.
        load_vps()
        For Each iRow As Integer In lKids
            dt = get_rows("Select [ID], [Family name], [First names], [NSN] from [Students] where [ID] = ?", Val(grdKids1.Cell(iRow, 0).Text))
            lblPrinting.Text = "Preparing " & grdKids1.Cell(iRow, 1).Text
            ' Refresh repaints the label at once, so it shows each name while the loop runs.
            lblPrinting.Refresh()
            frmGWStudents.setup_grdSds(grdSDS)
            ' The student's latest placement is the one with the largest ID. A student with no
            ' placement gives 0, through Val of an empty value.
            display_pathways(grdSDS, "" & dt.Rows(0)(1), "" & dt.Rows(0)(2), "" & dt.Rows(0)(3), dt.Rows(0)(0), Val("" & get_rows("Select Max([ID]) from [Placements] where [Student ID] = ?", dt.Rows(0)(0)).Rows(0)(0)))
            calculate_literacy_and_numeracy(grdSDS)
            generate_pathways(cpd2, "" & dt.Rows(0)(1), "" & dt.Rows(0)(2))
            ' With more than one student, each summary is printed as soon as it is made. A single
            ' summary is left for the preview.
            If lKids.Count > 1 Then cpd2.Print(False)
        Next
        lblPrinting.Text = ""
        ' The header names the last student chosen, which is the last summary made.
        sHeadertext = "Vocational Pathways " & grdKids1.Cell(lKids(lKids.Count - 1), 1).Text
        bPdfmade = False
        TabControl1.SelectedIndex = 10
    End Sub

End Class
End Namespace
