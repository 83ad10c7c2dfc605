Imports System.Reflection

''' <summary>
''' The prints form (frmGWPrints) as the main form opens it: lists, documents and returns, on
''' students, placements and employers each test adds.
''' </summary>
Public Class PrintsTests

    ''' <summary>
    ''' Clicks the main form's prints button and pumps queued messages so the prints form is open
    ''' before anything else runs. sAppDesktop and the margins defaults are set only after it has
    ''' opened, so they reach just the buttons that tests click later. The CSV assertions below read
    ''' their files from this same temp folder.
    ''' </summary>
    Private Function Prints() As gw.frmGWPrints
        Dim m = Start()
        m.cmdPrints.PerformClick()
        Application.DoEvents()
        gw.sAppDesktop = Path.GetTempPath()
        ' Saves the same margins value as the student tests' Happy helper under every key from
        ' "Margins 100" to "Margins 330" inclusive, so whichever of those keys a list or document
        ' asks for already has a value.
        For i = 100 To 330
            gw.save_default("Margins " & i, "20|20|20|20|Happy")
        Next
        ' Returns the My.Forms default instance of frmGWPrints, which the tests treat as the form
        ' the click above opened.
        Return My.MyProject.Forms.frmGWPrints
    End Function

    Private Function Student(ByVal sFamily As String, ByVal sFirst As String, ByVal sYear As String) As Long
        Return Run("Insert into [Students] ([Family name], [First names], [Year], [Gender], [Ethnicity], [NSN], [Email]) values (?, ?, ?, 'F', 'Maori', '123456789', ?)", sFamily, sFirst, sYear, LCase(sFirst) & "@school.example")
    End Function

    ''' <summary>
    ''' Every employer gets contact "Joe", Current = -1 (VB's True) and category Retail. The
    ''' employer document test expects "Joe" to be merged in as the contact.
    ''' </summary>
    Private Function Employer(ByVal sName As String) As Long
        Return Run("Insert into [Employers] ([Employer], [Contact], [Current], [Category]) values (?, 'Joe', -1, 'Retail')", sName)
    End Function

    ''' <summary>
    ''' Dates are day-first strings, and callers pass "" as the end date for a placement with no
    ''' end. The returned value is used as the Placement ID in later inserts.
    ''' </summary>
    Private Function Placement(ByVal lStudent As Long, ByVal lEmployer As Long, ByVal sTitle As String, ByVal sStart As String, ByVal sEnd As String) As Long
        Return Run("Insert into [Placements] ([Student ID], [Employer ID], [Title], [Start date], [End date]) values (?, ?, ?, ?, ?)", lStudent, lEmployer, sTitle, sStart, sEnd)
    End Function

    ''' <summary>The document text with runs of spaces and of line ends made single.</summary>
    Private Function Flat(ByVal s As String) As String
        ' Collapses runs of spaces first, then runs of CRLF, so "Dear  Anna\r\n\r\nSmith" becomes
        ' "Dear Anna\r\nSmith". Lone CR or LF characters are left as they are, and CRLFs separated
        ' by a space still count as two line ends.
        Return Text.RegularExpressions.Regex.Replace(Text.RegularExpressions.Regex.Replace(s, " +", " "), "(\r\n)+", vbCrLf)
    End Function

    ''' <summary>
    ''' Writes the day first, then the month, then a four-digit year, e.g. 5 January 2026 gives
    ''' "05/01/2026". This is the shape the Visits field and the end dates take in these tests.
    ''' </summary>
    Private Function Dmy(ByVal dDate As Date) As String
        Return Format(dDate, "dd/MM/yyyy")
    End Function

    ''' <summary>
    ''' Reads column iCol from row 1 to Rows - 1, leaving out row 0, the heading. A grid with only
    ''' its heading row gives an empty array, while a grid with Rows = 0 makes Enumerable.Range
    ''' throw. Callers that look a title up in this array add 1 to its index to get back to the grid
    ''' row.
    ''' </summary>
    Private Function Column(ByVal grd As FlexCell.Grid, ByVal iCol As Integer) As String()
        Return Enumerable.Range(1, grd.Rows - 1).Select(Function(i) grd.Cell(i, iCol).Text).ToArray()
    End Function

    ' ---- pre-designed lists

    <Fact>
    Public Sub Basic_student_list_previews_each_student()
        Dim f = Prints()
        Student("Smith", "Anna", "12")
        Student("Brown", "Tom", "13")
        f.cmdPredesigned.PerformClick()
        f.optList1.Checked = True
        f.cmdGeneratelist.PerformClick()
        ' Generating switches the form to TabControl1 page 10, and cpd2 holds the preview text.
        ' "Number of entries : 2" counts both students added.
        Assert.Equal(10, f.TabControl1.SelectedIndex)
        Dim s = f.cpd2.Text
        Assert.Contains("Smith, Anna", s)
        Assert.Contains("Brown, Tom", s)
        Assert.Contains("Number of entries : 2", s)
    End Sub

    <Fact>
    Public Sub Standards_list_goes_to_a_CSV_file_though_its_sample_picture_is_missing()
        Dim f = Prints()
        ' The one placement-unit row (unit 497, version 5, result A) gives the list its single
        ' data line.
        Dim lKid = Student("Smith", "Anna", "12")
        Dim lPlace = Placement(lKid, Employer("Acme"), "Shop work", "01/02/2024", "30/11/2024")
        Run("Insert into [Placement units] ([Student ID], [Placement ID], [Unit], [Version], [Title], [Level], [Credits], [Code], [Result]) values (?, ?, '497', 5, 'Serve customers', '2', '4', 'RET', 'A')", lKid, lPlace)
        f.cmdPredesigned.PerformClick()
        Application.DoEvents()
        f.optList6.Checked = True
        ' Choosing optList6 leaves picSample with no image, yet Panel27 is still expected to be
        ' visible. The list is then generated anyway.
        Assert.Null(f.picSample.Image)
        Assert.True(f.Panel27.Visible)
        f.chkCSV.Checked = True
        f.cmdGeneratelist.PerformClick()
        ' With chkCSV ticked, generating writes "Student Standards.csv". The heading line is
        ' pinned exactly, column order included.
        Dim sLines = File.ReadAllLines(Path.Combine(Path.GetTempPath(), "Student Standards.csv"))
        Assert.Equal("Student,Unit,Version,Title,Level,Credits,Result,Credits gained,Provider,Code", sLines(0))
        ' The data line is found by its contents, not by position, so the row order in the file is
        ' not tested.
        Assert.Contains(sLines, Function(s) s.Contains("497") And s.Contains("Serve customers"))
    End Sub

    <Fact>
    Public Sub Students_out_are_listed_on_their_weekday_between_the_dates()
        Dim f = Prints()
        Dim lEmp = Employer("Acme")
        ' Smith runs from 05/01/2026 to 30/01/2026, and Brown from 06/01/2026 with no end date.
        Placement(Student("Smith", "Anna", "12"), lEmp, "Shop work", "05/01/2026", "30/01/2026")
        Placement(Student("Brown", "Tom", "13"), lEmp, "Garage", "06/01/2026", "")
        f.cmdPredesigned.PerformClick()
        f.optList5.Checked = True
        ' 05/01 and 12/01/2026 are both Mondays, and 06/01 and 13/01/2026 are both Tuesdays. So
        ' Smith is expected under "Out on 12/01/2026" and Brown under "Out on 13/01/2026", each
        ' name on the line after its heading.
        f.txtDate1.Text = "12/01/2026"
        f.txtDate2.Text = "13/01/2026"
        f.cmdGeneratelist.PerformClick()
        Dim s = f.cpd2.Text
        Assert.Contains("Out on 12/01/2026" & vbCrLf & "Smith, Anna", s)
        Assert.Contains("Out on 13/01/2026" & vbCrLf & "Brown, Tom", s)
        ' Generating keeps txtDate1 as the "Date 1" default.
        Assert.Equal("12/01/2026", gw.get_default("Date 1"))
        f.cmdPredesigned.PerformClick()
        ' 14 to 18 January 2026 runs Wednesday to Sunday and holds no Monday or Tuesday, so no
        ' "Out on" heading may appear at all.
        f.txtDate1.Text = "14/01/2026"
        f.txtDate2.Text = "18/01/2026"
        f.cmdGeneratelist.PerformClick()
        Assert.DoesNotContain("Out on", f.cpd2.Text)
        f.cmdPredesigned.PerformClick()
        ' A blank start date with the end date 12/01/2026 still lists Smith on 12 January, so an
        ' empty txtDate1 does not stop the run.
        f.txtDate1.Text = ""
        f.txtDate2.Text = "12/01/2026"
        f.cmdGeneratelist.PerformClick()
        Assert.Contains("Out on 12/01/2026" & vbCrLf & "Smith, Anna", f.cpd2.Text)
    End Sub

    <Fact>
    Public Sub Gender_analysis_leaves_out_a_student_without_a_year()
        Dim f = Prints()
        Student("Smith", "Anna", "12")
        ' Brown's year is the empty string, which is what makes her the one omitted student in the
        ' count checked below.
        Student("Brown", "Tom", "")
        f.cmdPredesigned.PerformClick()
        f.optList26.Checked = True
        f.cmdGeneratelist.PerformClick()
        Assert.Contains("A total of 1 student(s) were omitted", f.cpd2.Text)
    End Sub

    <Fact>
    Public Sub Visits_of_the_last_days_leave_out_older_and_future_ones()
        Dim f = Prints()
        Dim lPlace = Placement(Student("Smith", "Anna", "12"), Employer("Acme"), "Shop work", "05/01/2026", "")
        ' The Visits field holds three entries, each ending in "~" and each made of name, date, Y
        ' or N and a note joined by "|". The dates are 3 days ago, 30 days ago and 2 days ahead of
        ' Today, so the test never goes stale.
        Run("Update [Placements] set [Visits] = ? where [ID] = ?", "Joe|" & Dmy(Today.AddDays(-3)) & "|Y|Recent~Joe|" & Dmy(Today.AddDays(-30)) & "|Y|Old~Joe|" & Dmy(Today.AddDays(2)) & "|N|Soon~", lPlace)
        f.cmdPredesigned.PerformClick()
        f.optList18.Checked = True
        ' With a 7-day window only the visit from 3 days ago falls inside it. The notes "Old" and
        ' "Soon" are searched as plain substrings of the whole preview, so no other text in it may
        ' contain them.
        f.txtDays1.Text = "7"
        f.cmdGeneratelist.PerformClick()
        Dim s = f.cpd2.Text
        Assert.Contains("Recent", s)
        Assert.DoesNotContain("Old", s)
        Assert.DoesNotContain("Soon", s)
        f.cmdPredesigned.PerformClick()
        ' optList19 is expected to show the visit 2 days ahead and leave out the one 3 days ago.
        f.optList19.Checked = True
        f.cmdGeneratelist.PerformClick()
        Assert.Contains("Soon", f.cpd2.Text)
        Assert.DoesNotContain("Recent", f.cpd2.Text)
    End Sub

    <Fact>
    Public Sub Employer_list_counts_its_employers()
        Dim f = Prints()
        Employer("Acme")
        Employer("Hill Builders")
        f.cmdPredesigned.PerformClick()
        f.optList22.Checked = True
        f.cmdGeneratelist.PerformClick()
        ' The count covers both employers added, with no placements needed.
        Assert.Contains("Number of entries : 2", f.cpd2.Text)
    End Sub

    ' ---- user-defined lists

    ''' <summary>Makes a new list "Names" of family name and year, sorted by year.</summary>
    Private Sub NameYearList(ByVal f As gw.frmGWPrints)
        ' Opens the user-defined lists page and starts a new list. Clicking grdFields rows 1 and 5
        ' adds the family name and year columns, and the click at row 3, column 2 of grdList gives
        ' Year its "Sort" setting, as the stored Details in the next test shows.
        f.cmdUDLists.PerformClick()
        Application.DoEvents()
        f.cmdNewlist.PerformClick()
        f.txtListtitle.Text = "Names"
        ClickCell(f.grdFields, 1, 1)
        ClickCell(f.grdFields, 5, 1)
        ClickCell(f.grdList, 3, 2)
    End Sub

    <Fact>
    Public Sub User_list_exports_its_heading_and_a_row_per_student()
        Dim f = Prints()
        Student("Smith", "Anna", "12")
        Student("Brown", "Tom", "13")
        NameYearList(f)
        ' cmd2csv writes "Names.csv" to the temp folder and also fills the preview, since cpd2 is
        ' checked afterwards.
        f.cmd2csv.PerformClick()
        Dim s = File.ReadAllText(Path.Combine(Path.GetTempPath(), "Names.csv"))
        ' The file holds a title line, a heading and one row per student, and ends with a CRLF.
        ' Smith (year 12) comes before Brown (year 13), which is both the insert order and the
        ' year order, so this assertion cannot tell the two apart.
        Assert.Equal("List title : Names" & vbCrLf & "Family name,Year" & vbCrLf & "Smith,12" & vbCrLf & "Brown,13" & vbCrLf, s)
        Assert.Contains("Brown", f.cpd2.Text)
        ' The list design is stored in [User lists].[Details] without any save button being
        ' clicked. This exact string is the starting point the design test compares against after
        ' its edits.
        Assert.Equal("0PortFamily name~<~~101~100|Year~<~Sort~105~100|", Value("Select [Details] from [User lists] where [Title] = 'Names'"))
    End Sub

    <Fact>
    Public Sub User_list_takes_the_ticked_years_each_apart_and_totals_its_columns()
        Dim f = Prints()
        Student("Smith", "Anna", "12")
        Student("Brown", "Tom", "13")
        Student("Green", "Ria", "11")
        NameYearList(f)
        ' A second click on grdList row 3, column 2 turns Year's "Sort" into "Total", as the
        ' design test shows for the same cell.
        ClickCell(f.grdList, 3, 2)
        ' Unticking chk11 drops Green, the only year-11 student. chkSeparate gives each year its
        ' own heading, so "Year 12", Smith, "Year 13", Brown must appear in that order.
        f.chk11.Checked = False
        f.chkSeparate.Checked = True
        f.cmdGenerate.PerformClick()
        Dim s = f.cpd2.Text
        Assert.DoesNotContain("Green", s)
        Assert.True(s.IndexOf("Year 12") < s.IndexOf("Smith") And s.IndexOf("Smith") < s.IndexOf("Year 13") And s.IndexOf("Year 13") < s.IndexOf("Brown"))
        ' The Year column is totalled over the students kept: 12 + 13 = 25, with Green's 11 left
        ' out. Flat removes the extra line ends between "Totals" and the number.
        Assert.Contains("Totals" & vbCrLf & "25", Flat(s))
    End Sub

    <Fact>
    Public Sub List_design_clicks_align_sort_and_remove_columns_and_a_list_is_deleted()
        Dim f = Prints()
        NameYearList(f)
        ' Two clicks on row 2 of column 1 change Family name's "<" to ">". One click on row 3 of
        ' column 2 changes Year's "Sort" to "Total".
        ClickCell(f.grdList, 2, 1)
        ClickCell(f.grdList, 2, 1)
        ClickCell(f.grdList, 3, 2)
        Assert.Equal(">", f.grdList.Cell(2, 1).Text)
        Assert.Equal("Total", f.grdList.Cell(3, 2).Text)
        ' A right click on the heading cell of column 1 removes the Family name column. The stored
        ' Details then hold only the Year entry, still with "<" and now with "Total", again
        ' without a save.
        ClickCell(f.grdList, 1, 1, MouseButtons.Right)
        Assert.Equal("0PortYear~<~Total~105~100|", Value("Select [Details] from [User lists] where [Title] = 'Names'"))
        Dim iLists = f.grdUDLists.Rows
        ' Deleting asks the question recorded in Messages. The [User lists] row is then gone and
        ' grdUDLists is one row shorter than before.
        f.cmdDeletelist.PerformClick()
        Assert.Contains("Delete the list 'Names'?", Messages)
        Assert.Equal(0, Table("Select * from [User lists] where [Title] = 'Names'").Rows.Count)
        Assert.Equal(iLists - 1, f.grdUDLists.Rows)
    End Sub

    <Fact>
    Public Sub Employer_list_takes_the_employers_of_the_chosen_years()
        ' Start is given the years 2024 and 2025, with 2025 as the current one. dbname is pointed
        ' at gw2024.mdb just for the Oldco insert and then set back, so Newco goes into the
        ' current database. It must be set back before cmdPrints is clicked.
        Dim m = Start({"2024", "2025"}, "2025")
        Dim sThis = gw.dbname
        gw.dbname = Path.Combine(AppDir, "gw2024.mdb")
        Employer("Oldco")
        gw.dbname = sThis
        Employer("Newco")
        m.cmdPrints.PerformClick()
        Dim f = My.MyProject.Forms.frmGWPrints
        ' This test opens the prints form itself instead of using Prints(), so it saves the one
        ' margins key it needs.
        gw.save_default("Margins 300", "20|20|20|20|Happy")
        f.cmdUDLists.PerformClick()
        Application.DoEvents()
        f.cmdNewlist.PerformClick()
        f.optEmployers.Checked = True
        ' Before any years are chosen, only the current year's employer is listed.
        Assert.Equal({"Newco"}, Column(f.grdPlacements, 1))
        ClickCell(f.grdFields, 1, 1)
        ' Adding grdFields row 18 makes gbYears visible. Ticking both year rows and clicking
        ' cmdRetrieve then lists the employers of both databases, each followed by its year in
        ' brackets.
        ClickCell(f.grdFields, 18, 1)
        Assert.True(f.gbYears.Visible)
        ClickCell(f.grdYears2, 1, 1)
        ClickCell(f.grdYears2, 2, 1)
        f.cmdRetrieve.PerformClick()
        Assert.Equal({"Newco (2025)", "Oldco (2024)"}, Column(f.grdPlacements, 1))
        ' chkYears groups the list under a "Year" heading per year. Each employer is followed by
        ' its year value on the next line.
        f.chkYears.Checked = True
        f.cmdGenerate.PerformClick()
        Dim s = f.cpd2.Text
        Assert.Contains("Year 2024" & vbCrLf & "Oldco (2024)" & vbCrLf & "2024", s)
        Assert.Contains("Year 2025" & vbCrLf & "Newco (2025)" & vbCrLf & "2025", s)
    End Sub

    ' ---- individual student forms

    <Fact>
    Public Sub Costs_summaries_are_made_for_the_chosen_students_only()
        Dim f = Prints()
        Dim lKid = Student("Smith", "Anna", "12")
        Student("Brown", "Tom", "13")
        Dim lPlace = Placement(lKid, Employer("Acme"), "Shop work", "01/02/2024", "")
        ' The placement carries one cost of 50 for "Boots", and the course adds a course cost of
        ' 100 for Smith only.
        Run("Update [Placements] set [Costs] = '01/02/2024|Boots|50|Equip|17|Y|2~' where [ID] = ?", lPlace)
        Dim lCourse = Run("Insert into [Courses] ([Course]) values ('First aid')")
        Run("Insert into [Student courses] ([Student ID], [Course ID], [Course cost]) values (?, ?, '100')", lKid, lCourse)
        f.cmdIndividuals.PerformClick()
        Application.DoEvents()
        ' The test relies on row 2 of grdKids0 being Smith, since the summary must name her and
        ' must not contain Brown.
        ClickCell(f.grdKids0, 2, 1)
        f.chkIndividuals1.Checked = True
        f.cmdGenerate_Individual_documents.PerformClick()
        Dim s = f.cpd2.Text
        Assert.Contains("Costs Summary for Smith, Anna", s)
        Assert.Contains("Boots", s)
        ' The layout is pinned exactly: "Total Cost" has 50.00 on the next line, and "Grand Total"
        ' is followed by three empty lines before 100.00.
        Assert.Contains("Total Cost" & vbCrLf & "50.00", s)
        Assert.Contains("Grand Total" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "100.00", s)
        Assert.DoesNotContain("Brown", s)
    End Sub

    <Fact>
    Public Sub Gateway_results_form_is_either_or_with_the_summaries_and_shows_results_when_asked()
        Dim f = Prints()
        Dim lKid = Student("Smith", "Anna", "12")
        Dim lPlace = Placement(lKid, Employer("Acme"), "Shop work", "01/02/2024", "")
        Run("Insert into [Placement units] ([Student ID], [Placement ID], [Unit], [Version], [Level], [Credits], [Result]) values (?, ?, '497', 5, '2', '4', 'A')", lKid, lPlace)
        f.cmdIndividuals.PerformClick()
        Application.DoEvents()
        f.chkIndividuals0.Checked = True
        ' Ticking chkIndividuals3 unticks chkIndividuals0, and later ticking chkIndividuals2
        ' unticks chkIndividuals3, so these forms cannot be chosen together.
        f.chkIndividuals3.Checked = True
        Assert.False(f.chkIndividuals0.Checked)
        ' optGateway1 asks for the results, and cmdAllStudents0 selects every student before the
        ' forms are generated.
        f.optGateway1.Checked = True
        f.cmdAllStudents0.PerformClick()
        f.cmdGenerate_Individual_documents.PerformClick()
        ' The unit row has no title here. The result line is matched exactly, including the two
        ' spaces before "Res:".
        Assert.Contains("497 Lv:2  Res:A Crds:4", f.cpd2.Text)
        f.cmdIndividuals.PerformClick()
        f.chkIndividuals2.Checked = True
        Assert.False(f.chkIndividuals3.Checked)
    End Sub

    ' ---- document design and designed documents

    <Fact>
    Public Sub Document_is_made_named_written_with_a_data_field_copied_and_deleted()
        Dim f = Prints()
        f.cmdDocuments.PerformClick()
        Application.DoEvents()
        f.cmdNewdoc.PerformClick()
        ' The new row is first saved with the title "New document". Its ID is read before the
        ' rename, so the later queries follow the same row after the title changes.
        Dim lDoc = Val(Value("Select [ID] from [Documents] where [Title] = 'New document'"))
        Fill(f.txtTitle, "Welcome")
        f.rtbDoc.Text = "Dear "
        ' The caret is placed after "Dear " so the field picked from the first sub-item of the
        ' first menu item goes in at position 5.
        f.rtbDoc.SelectionStart = 5
        f.cmdSelfield.PerformClick()
        CType(f.cmdSelfield.ContextMenuStrip.Items(0), ToolStripMenuItem).DropDownItems(1).PerformClick()
        f.rtbDoc.SelectAll()
        f.cmdBold.PerformClick()
        Assert.True(f.rtbDoc.SelectionFont.Bold)
        ' Raising Leave is what writes the title and the RTF contents to [Documents]. The stored
        ' RTF is turned back into plain text through a RichTextBox, where the field shows as
        ' "{gw.spec(2)}".
        Raise(f.rtbDoc, "Leave")
        Assert.Equal("Welcome", Value("Select [Title] from [Documents] where [ID] = " & lDoc))
        Assert.Contains("Dear {gw.spec(2)}", New RichTextBox With {.Rtf = Value("Select [Contents] from [Documents] where [ID] = " & lDoc)}.Text)
        f.cmdPreview.PerformClick()
        ' The preview shows the field as "[First names]", not as a student's value.
        Assert.Contains("Dear [First names]", f.cpd3.Text)
        ' Duplicating adds a row titled "Welcome Copy". The delete that follows removes that copy,
        ' which shows the copy is the document selected after duplicating.
        f.cmdDuplicateDoc.PerformClick()
        Assert.Equal(1, Table("Select * from [Documents] where [Title] = 'Welcome Copy'").Rows.Count)
        f.cmdDeldoc.PerformClick()
        Assert.Equal(0, Table("Select * from [Documents] where [Title] = 'Welcome Copy'").Rows.Count)
    End Sub

    <Fact>
    Public Sub Logo_moves_and_sizes_are_kept_within_the_page()
        Dim f = Prints()
        ' The logo starts at Align1 0, Align2 0, width 200, height 100.
        Run("Insert into [Documents] ([Title], [Contents], [Type], [Logo1], [Align1], [Align2], [Width], [Height], [Format]) values ('Letter', '', 0, 'logo.png', 0, 0, 200, 100, 0)")
        f.cmdDocuments.PerformClick()
        Application.DoEvents()
        ' Finds the row whose column 9 reads "Letter"; the +1 turns the array index back into a
        ' grid row, since Column leaves out row 0.
        ClickCell(f.grdDocs, Array.IndexOf(Column(f.grdDocs, 9), "Letter") + 1, 9)
        f.Button11.PerformClick()
        f.cmdLogoLeft.PerformClick()
        f.cmdLogoRight.PerformClick()
        f.cmdLogoDown.PerformClick()
        f.Button19.PerformClick()
        f.Button18.PerformClick()
        ' After one left, one right and one down move and the two size buttons, the stored values
        ' go from 0, 0, 200, 100 to 10, 2, 210, 90.
        Dim r = Table("Select [Align1], [Align2], [Width], [Height] from [Documents] where [Title] = 'Letter'").Rows(0)
        Assert.Equal({"10", "2", "210", "90"}, r.ItemArray.Select(Function(o) "" & o).ToArray())
        ' Seventy further right moves stop at 617 instead of growing without limit, so Align1 is
        ' held within the page.
        For i = 1 To 70
            f.cmdLogoRight.PerformClick()
        Next
        Assert.Equal("617", Value("Select [Align1] from [Documents] where [Title] = 'Letter'"))
    End Sub

    <Fact>
    Public Sub Logo_chosen_is_saved_shown_on_the_page_and_drawn_on_the_document()
        Dim f = Prints()
        Dim sPng = Path.Combine(TempDir(), "crest.png")
        ' A blank 40 × 20 PNG is enough, because only its width is checked on the preview page.
        Call New Drawing.Bitmap(40, 20).Save(sPng, Drawing.Imaging.ImageFormat.Png)
        Run("Insert into [Documents] ([Title], [Contents], [Type]) values ('Letter', '', 0)")
        f.cmdDocuments.PerformClick()
        Application.DoEvents()
        ClickCell(f.grdDocs, Array.IndexOf(Column(f.grdDocs, 9), "Letter") + 1, 9)
        ' Raising Click on txtLogo shows a modal file dialog that blocks this thread. The timer
        ' ticks inside that dialog's message loop, finds the form named "DialogForm", types the
        ' path into its empty ComboBox and clicks Open. It stops on the first dialog found, so it
        ' answers only once.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "DialogForm").ToArray()
                                     tmr.Stop()
                                     d.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = sPng
                                     d.Controls.OfType(Of Button)().First(Function(c) c.Text = "Open").PerformClick()
                                 Next
                             End Sub
        ' The dialog opens in an empty folder, where Mono makes no thumbnails while the path is typed.
        f.ofd1.InitialDirectory = TempDir()
        tmr.Start()
        Try
            Raise(f.txtLogo, "Click")
            ' Only the file name is stored in [Logo1], not the full temp path.
            Assert.Equal("crest.png", Value("Select [Logo1] from [Documents] where [Title] = 'Letter'"))
            Assert.NotNull(f.picLogoFrame.Image)
            f.cmdPreview.PerformClick()
            ' Page 0 of the preview must hold an item of kind "I" whose image is 40 pixels wide,
            ' the bitmap made above.
            Assert.Contains(f.cpd3.Pages(0), Function(it) it.Kind = "I"c AndAlso it.Image.Width = 40)
        Finally
            ' Runs even if an assertion fails: it disposes the timer and removes crest.png from
            ' AppDir so later tests do not find it there.
            tmr.Dispose()
            File.Delete(Path.Combine(AppDir, "crest.png"))
        End Try
    End Sub

    <Fact>
    Public Sub Designed_document_merged_for_a_student_holds_her_fields()
        Dim f = Prints()
        Student("Smith", "Anna", "12")
        ' The braces are escaped as \{ and \} so they reach the document as literal text and form
        ' "{gw.spec(n)}" fields. The merged text shows spec(2) as the first names, spec(1) as the
        ' family name and spec(4) as the year.
        Run("Insert into [Documents] ([Title], [Contents], [Type]) values ('Letter', ?, 0)", "{\rtf1\ansi Dear \{gw.spec(2)\} \{gw.spec(1)\}, of year \{gw.spec(4)\}\par}")
        f.cmdDocPrint.PerformClick()
        Application.DoEvents()
        ClickCell(f.grdPrintdocs, Array.IndexOf(Column(f.grdPrintdocs, 9), "Letter") + 1, 9)
        ' Anna is the only student, so row 1 of grdDockids is hers.
        ClickCell(f.grdDockids, 1, 1)
        f.cmdPrintdocs.PerformClick()
        ' Printing switches to TabControl1 page 10. Flat is needed because the RTF paragraph and
        ' spacing add extra line ends.
        Assert.Equal(10, f.TabControl1.SelectedIndex)
        Assert.Contains("Dear Anna Smith, of year 12", Flat(f.cpd2.Text))
    End Sub

    <Fact>
    Public Sub Employer_document_lists_the_employers_students()
        Dim f = Prints()
        Dim lEmp = Employer("Acme")
        Placement(Student("Smith", "Anna", "12"), lEmp, "Shop work", "01/02/2024", "")
        Run("Insert into [Documents] ([Title], [Contents], [Type]) values ('Letter', '', 0)")
        ' Type 1 marks the employer document, and the Type 0 "Letter" must not appear once
        ' optEmpdocs is chosen. spec(114) merges as "Joe" and spec(104) as "Acme". Spec.Table(154)
        ' gives the placement title and "Number of Students" with 1 on the next line.
        Run("Insert into [Documents] ([Title], [Contents], [Type]) values ('Thanks', ?, 1)", "{\rtf1\ansi Dear \{gw.spec(114)\} of \{gw.spec(104)\},\par \{Spec.Table(154)\}\par}")
        f.cmdDocPrint.PerformClick()
        Application.DoEvents()
        f.optEmpdocs.Checked = True
        Assert.Contains("Thanks", Column(f.grdPrintdocs, 9))
        Assert.DoesNotContain("Letter", Column(f.grdPrintdocs, 9))
        ClickCell(f.grdPrintdocs, Array.IndexOf(Column(f.grdPrintdocs, 9), "Thanks") + 1, 9)
        ClickCell(f.grdDockids, 1, 1)
        f.cmdPrintdocs.PerformClick()
        Dim s = Flat(f.cpd2.Text)
        Assert.Contains("Dear Joe of Acme,", s)
        Assert.Contains("Shop work", s)
        Assert.Contains("Number of Students" & vbCrLf & "1", s)
    End Sub

    <Fact>
    Public Sub Preview_is_saved_as_PDF_and_emailing_needs_the_mail_settings()
        Dim f = Prints()
        Student("Smith", "Anna", "12")
        f.cmdPredesigned.PerformClick()
        f.optList1.Checked = True
        f.cmdGeneratelist.PerformClick()
        ' The PDF goes to "emailed documents" under AppDir and is named after the list title and
        ' today's date as ddMMyyyy. It is read as text, and the student's name must appear in it.
        f.cmdPDF.PerformClick()
        Dim sPdf = Path.Combine(AppDir, "emailed documents", "Basic Student Information " & Format(Today, "ddMMyyyy") & ".pdf")
        Assert.True(File.Exists(sPdf))
        Assert.Contains("Smith, Anna", File.ReadAllText(sPdf))
        f.cmdEmail.PerformClick()
        ' The email page is TabControl1 page 11, and Anna's address is offered in lstEmails.
        Assert.Equal(11, f.TabControl1.SelectedIndex)
        Assert.Contains("anna@school.example", f.lstEmails.Items.Cast(Of String))
        f.lstEmails.SelectedIndex = 0
        ' Messages is cleared first so the assertion can require that this one message is the only
        ' one shown.
        Messages.Clear()
        f.cmdSendEmail.PerformClick()
        Assert.Equal({"Before sending an email you must specify both your school email address and your school email provider code"}, Messages)
        ' Filling txtProvider saves the "Provider" default at once, without a separate save.
        Fill(f.txtProvider, "mail.school.example")
        Assert.Equal("mail.school.example", gw.get_default("Provider"))
    End Sub

    <Fact>
    Public Sub Address_typed_on_the_email_tab_is_the_one_selected()
        Dim f = Prints()
        Student("Smith", "Anna", "12")
        f.cmdPredesigned.PerformClick()
        f.optList1.Checked = True
        f.cmdGeneratelist.PerformClick()
        f.cmdEmail.PerformClick()
        f.TextBox5.Text = "admin@work.example"
        ' Pressing Enter in TextBox5 selects the typed address, and only that address, in
        ' lstEmails.
        Raise(f.TextBox5, "KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal({"admin@work.example"}, f.lstEmails.SelectedItems.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Public Sub Emailed_PDF_reaches_the_provider_mail_server()
        Dim d As New DirectoryInfo(AppDir)
        ' Walks up from AppDir until a folder holding stubs/mail/mailsink.py is found. If none
        ' exists, d becomes Nothing and the loop throws.
        Do Until File.Exists(Path.Combine(d.FullName, "stubs", "mail", "mailsink.py"))
            d = d.Parent
        Loop
        ' A GUID in the folder name keeps each run's .eml files apart.
        Dim sDir = Path.Combine(Path.GetTempPath(), "gwprintsmail" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        ' The timeout command ends the mail sink after 60 seconds even if the Finally kill is
        ' never reached. The sink writes each message it receives to sDir.
        Dim oSink = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("timeout", "60 python3 """ & Path.Combine(d.FullName, "stubs", "mail", "mailsink.py") & """ """ & sDir & """") With {.UseShellExecute = False})
        Try
            Dim f = Prints()
            Student("Smith", "Anna", "12")
            ' Both the school address and the provider must be set, or sending stops with the
            ' message checked in the PDF test. The provider is the local machine, where the sink
            ' listens.
            gw.save_default("School email address", "gateway@school.example")
            gw.save_default("Provider", "127.0.0.1")
            f.cmdPredesigned.PerformClick()
            f.optList1.Checked = True
            f.cmdGeneratelist.PerformClick()
            f.cmdEmail.PerformClick()
            f.lstEmails.SelectedItem = "anna@school.example"
            ' The sink starts asynchronously, so the test probes port 25 up to 50 times, 100 ms
            ' apart (about 5 seconds), before sending. Each probe connection is closed as soon as
            ' it opens.
            For i = 1 To 50
                Try
                    Using c As New Net.Sockets.TcpClient("127.0.0.1", 25)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            f.cmdSendEmail.PerformClick()
            Assert.Contains("The email has been sent", Messages)
            Dim sw = Diagnostics.Stopwatch.StartNew()
            ' Waits up to 5 seconds for the sink to write a message. Single() then requires
            ' exactly one .eml file and throws on none or several.
            Do While Directory.GetFiles(sDir, "*.eml").Length = 0 And sw.ElapsedMilliseconds < 5000
                Threading.Thread.Sleep(50)
            Loop
            Dim sMail = File.ReadAllText(Directory.GetFiles(sDir, "*.eml").Single())
            ' Multiline mode lets ^ match the start of the To header line inside the whole
            ' message.
            Assert.Matches("(?m)^To: .*anna@school\.example", sMail)
            Assert.Contains("Basic Student Information " & Format(Today, "ddMMyyyy") & ".pdf", sMail)
            ' The sent document is let go, so it can be saved again.
            f.cmdPredesigned.PerformClick()
            f.cmdGeneratelist.PerformClick()
            f.cmdPDF.PerformClick()
        Finally
            ' Kills the sink by its process ID and waits for kill to finish, whether the test
            ' passed or not.
            Diagnostics.Process.Start("kill", CStr(oSink.Id)).WaitForExit()
        End Try
    End Sub

    ' ---- returns and analyses

    <Fact>
    Public Sub TEC_return_covers_the_placements_not_yet_sent()
        Dim f = Prints()
        Dim lEmp = Employer("Acme")
        Placement(Student("Smith", "Anna", "12"), lEmp, "Shop work", "01/02/2024", "")
        Dim lSent = Placement(Student("Brown", "Tom", "13"), lEmp, "Garage", "01/02/2024", "")
        ' Brown's placement already has a TEC date, so only Smith's placement waits for a return.
        Run("Update [Placements] set [TEC date] = '01/03/2024' where [ID] = ?", lSent)
        f.cmdTEC.PerformClick()
        Application.DoEvents()
        ' The Edumis number typed is printed on the return and kept as the "Schoolnumber" default.
        ' Names appear first name first here, unlike the lists.
        Fill(f.txtEdumis, "512")
        f.cmdTECGenerate.PerformClick()
        Dim s = f.cpd2.Text
        Assert.Contains("School number (Edumis)" & vbCrLf & "512", s)
        Assert.Contains("Anna Smith", s)
        Assert.Contains("Shop work", s)
        Assert.DoesNotContain("Garage", s)
        Assert.Equal("512", gw.get_default("Schoolnumber"))
        ' Gives every placement without a TEC date one, so the next run finds nothing to send and
        ' reports it.
        Run("Update [Placements] set [TEC date] = '01/03/2024' where [TEC date] is null or [TEC date] = ''")
        f.cmdTEC.PerformClick()
        f.cmdTECGenerate.PerformClick()
        Assert.Contains("There are no placements waiting for a TEC return", Messages)
    End Sub

    <Fact>
    Public Sub TEC_return_learning_plan_gives_each_standards_credits()
        Dim f = Prints()
        Dim lKid = Student("Smith", "Anna", "12")
        Dim lPlace = Placement(lKid, Employer("Acme"), "Shop work", "01/02/2024", "")
        Run("Insert into [Placement units] ([Student ID], [Placement ID], [Unit], [Version], [Title], [Level], [Credits]) values (?, ?, '497', 5, 'Serve customers', '2', '4')", lKid, lPlace)
        f.cmdTEC.PerformClick()
        Application.DoEvents()
        f.cmdTECGenerate.PerformClick()
        ' The learning plan prints the unit, title, level and credits of each standard, each on
        ' its own line.
        Assert.Contains("497" & vbCrLf & "Serve customers" & vbCrLf & "2" & vbCrLf & "4" & vbCrLf, f.cpd2.Text)
    End Sub

    <Fact>
    Public Sub Costs_analysis_totals_each_centre_and_exports_by_order_number()
        Dim f = Prints()
        Dim lKid = Student("Smith", "Anna", "12")
        Dim lPlace = Placement(lKid, Employer("Acme"), "Shop work", "01/02/2024", "")
        ' The placement has two costs: Boots 50 on 03/02 and Gloves 10.5 on 01/02, both in centre
        ' Equip. The course adds Book 20 on 02/02 in centre Books.
        Run("Update [Placements] set [Costs] = '03/02/2024|Boots|50|Equip|17|Y|2~01/02/2024|Gloves|10.5|Equip|9|N|3~' where [ID] = ?", lPlace)
        Dim lCourse = Run("Insert into [Courses] ([Course]) values ('First aid')")
        Run("Insert into [Student courses] ([Student ID], [Course ID], [Costs]) values (?, ?, '02/02/2024|Book|20|Books|~')", lKid, lCourse)
        f.cmdCosts.PerformClick()
        Application.DoEvents()
        f.cmdCostAnalysis.PerformClick()
        Dim s = Flat(f.cpd2.Text)
        ' The analysis lists the items by date: Gloves (01/02), Book (02/02), Boots (03/02). The
        ' total is 50 + 10.5 + 20 = 80.50, and Equip totals 50 + 10.5 = 60.50.
        Assert.True(s.IndexOf("Gloves") < s.IndexOf("Book") And s.IndexOf("Book") < s.IndexOf("Boots"))
        Assert.Contains("Total" & vbCrLf & "80.50", s)
        Assert.Contains("Equip" & vbCrLf & "60.50", s)
        ' The export button stays hidden after the default format. It is used only after an
        ' analysis made with optFormat1.
        Assert.False(f.cmdCostExport.Visible)
        f.cmdCosts.PerformClick()
        f.optFormat1.Checked = True
        f.cmdCostAnalysis.PerformClick()
        f.cmdCosts.PerformClick()
        f.cmdCostExport.PerformClick()
        Dim sLines = File.ReadAllLines(Path.Combine(Path.GetTempPath(), "Costs analysis.csv"))
        Assert.Equal("Date,Student,Placement/Course,Item,Centre,Order No,Paid,Invoice,Cost", sLines(0))
        ' The export rows come out as Book (no order number), Gloves (9), Boots (17). That is
        ' numeric order, since as text "17" would sort before "9". Column 3 of each line is the
        ' item.
        Assert.Equal({"Book", "Gloves", "Boots"}, sLines.Skip(1).Select(Function(l) l.Split(","c)(3)).ToArray())
    End Sub

    <Fact>
    Public Sub Three_month_outcomes_list_placements_ended_three_months_ago_and_hide_those_printed()
        Dim f = Prints()
        Dim lEmp = Employer("Acme")
        ' Smith's placement ended four months before Today and Brown's ten days before, so only
        ' Smith's is due for an outcome.
        Dim lOld = Placement(Student("Smith", "Anna", "12"), lEmp, "Shop work", "01/02/2024", Dmy(Today.AddMonths(-4)))
        Placement(Student("Brown", "Tom", "13"), lEmp, "Garage", "01/02/2024", Dmy(Today.AddDays(-10)))
        f.cmdThreemonths.PerformClick()
        Application.DoEvents()
        Assert.Equal({"Smith, Anna"}, Column(f.grdOutcomes, 1))
        ' Editing the grid cell writes [Outcome-Employment] straight away.
        f.grdOutcomes.Cell(1, 4).Text = "Employed full time"
        Assert.Equal("Employed full time", Value("Select [Outcome-Employment] from [Placements] where [ID] = " & lOld))
        ' Printing sets [Print 13] on the placement. Hiding the done ones afterwards gives its row
        ' a height of 0 instead of removing it.
        f.cmdPrint3Month.PerformClick()
        Assert.Contains("Three-month Student Outcome" & vbCrLf, f.cpd2.Text)
        Assert.Contains("Outcome - employment" & vbCrLf & "Employed full time", f.cpd2.Text)
        Assert.Equal("True", Value("Select [Print 13] from [Placements] where [ID] = " & lOld))
        f.cmdThreemonths.PerformClick()
        f.cmdHidedone.PerformClick()
        Assert.Equal(0, f.grdOutcomes.Row(1).Height)
    End Sub

    <Fact>
    Public Sub Pathways_summary_is_made_for_a_chosen_pathways_student()
        Dim f = Prints()
        Student("Smith", "Anna", "12")
        Dim lTom = Student("Brown", "Tom", "13")
        Run("Update [Students] set [VPathway] = 'Y' where [ID] = ?", lTom)
        f.cmdVocpaths.PerformClick()
        Application.DoEvents()
        ' Both students are listed at first, Brown before Smith.
        Assert.Equal({"Brown, Tom", "Smith, Anna"}, Column(f.grdKids1, 1))
        ' optKids1 keeps only Tom, whose [VPathway] is 'Y'. optKids0 with chkYear12 keeps only the
        ' year-12 student.
        f.optKids1.Checked = True
        Assert.Equal({"Brown, Tom"}, Column(f.grdKids1, 1))
        f.optKids0.Checked = True
        f.chkYear12.Checked = True
        Assert.Equal({"Smith, Anna"}, Column(f.grdKids1, 1))
        ClickCell(f.grdKids1, 1, 1)
        f.cmfGenerateSummaries.PerformClick()
        ' The heading puts the first name first and has two spaces on each side of the colon.
        Assert.Contains("Anna Smith  :  Summary of Vocational Pathways Progress", f.cpd2.Text)
    End Sub

    <Fact>
    Public Sub Pathways_summary_counts_the_students_standards_with_and_without_KAMAR()
        ' The contents of vps.txt are kept so the Finally can restore them. The file is replaced
        ' with one line whose trailing spaces are part of it.
        Dim sVps = Path.Combine(AppDir, "vps.txt"), sLinks = File.ReadAllText(sVps)
        File.WriteAllLines(sVps, {"497*2     "})
        ' The S line carries NSN 123456789, the same NSN Student gives every student.
        File.WriteAllLines(Path.Combine(AppDir, "selbetor.csv"), {"H,1,x", "S,1001,123456789,,Smith,Anna"})
        Try
            Dim f = Prints()
            Dim lKid = Student("Smith", "Anna", "12")
            Dim lPlace = Placement(lKid, Employer("Acme"), "Shop work", "01/02/2024", "")
            Run("Insert into [Placement units] ([Student ID], [Placement ID], [Unit], [Version], [Level], [Credits], [Result]) values (?, ?, '497', 5, '2', '4', 'A'), (?, ?, '498', 1, '2', '3', 'A')", lKid, lPlace, lKid, lPlace)
            ' A course standard marked X is not counted.
            Run("Insert into [Student courses] ([Student ID], [Course ID], [Placement ID]) values (?, 1, 'Shop work')", lKid)
            Run("Insert into [Student course units] ([Student ID], [Course ID], [Unit], [Version], [Level], [Credits], [Result]) values (?, 1, '499', 1, '2', '5', 'X')", lKid)
            f.cmdVocpaths.PerformClick()
            Application.DoEvents()
            ClickCell(f.grdKids1, 1, 1)
            ' With KAMAR off and then on, the summary must show the same counts. 7 is the 4 + 3
            ' credits of standards 497 and 498, and 4 is the credits of 497, the standard named in
            ' vps.txt.
            For Each bKamar In {False, True}
                gw.bKamar = bKamar
                f.cmfGenerateSummaries.PerformClick()
                Assert.Contains("7/7", f.cpd2.Text)
                Assert.Contains("4/4", f.cpd2.Text)
            Next
        Finally
            ' Puts back the shared file and the KAMAR flag so later tests start from the same
            ' state.
            File.WriteAllText(sVps, sLinks)
            File.Delete(Path.Combine(AppDir, "selbetor.csv"))
            gw.bKamar = False
        End Try
    End Sub

End Class
