Imports System.Reflection

''' <summary>
''' The student form (frmGWStudents) as the main form opens it, on students, placements, courses
''' and standards each test adds.
''' </summary>
Public Class StudentsTests

    ''' <summary>Starts the program, makes the data of setup, then opens the student form.</summary>
    Private Function Students(Optional ByVal setup As Action = Nothing) As gw.frmGWStudents
        ' setup runs after Start and before the form opens, so its rows are there when the form
        ' first loads. Tests that insert rows after opening the form click cmdGateway before
        ' picking a student.
        Dim m = Start()
        If setup IsNot Nothing Then setup()
        m.cmdStudents.PerformClick()
        Application.DoEvents()
        Return My.MyProject.Forms.frmGWStudents
    End Function

    Private Function Student(ByVal sFamily As String, ByVal sFirst As String, ByVal sYear As String) As Long
        ' The preferred name is the first name, and every student gets NSN 123456789. The photo
        ' and missing-standards tests rely on that NSN.
        Return Run("Insert into [Students] ([Family name], [First names], [Preferred name], [Year], [NSN]) values (?, ?, ?, ?, '123456789')", sFamily, sFirst, sFirst, sYear)
    End Function

    Private Function Standard(ByVal sCode As String, ByVal sTitle As String) As Long
        ' Every standard gets version 2, level 2, 4 credits and domain Building. The placement
        ' test expects those 4 credits to be copied.
        Return Run("Insert into [Units] ([Code], [Version], [Level], [Credits], [Title], [Domain]) values (?, 2, 2, 4, ?, 'Building')", sCode, sTitle)
    End Function

    ''' <summary>Saved margins, so setup_printer asks nothing for these reports.</summary>
    Private Sub Happy(ByVal ParamArray iWhich() As Integer)
        For Each i In iWhich
            ' Happy(116, 127), for example, writes "Margins 116" and "Margins 127".
            gw.save_default("Margins " & i, "20|20|20|20|Happy")
        Next
    End Sub

    Private Sub Pick(ByVal f As gw.frmGWStudents, ByVal sFamily As String)
        Dim g = f.grdPickkids
        ' Clicks the first row from 1 whose column 1 equals the family name exactly. First throws
        ' if no row matches, so a student who is not listed fails the test here.
        ClickCell(g, Enumerable.Range(1, g.Rows - 1).First(Function(i) g.Cell(i, 1).Text = sFamily), 1)
    End Sub

    ''' <summary>Shows the student's first placement on the Placements tab.</summary>
    Private Sub Placement(ByVal f As gw.frmGWStudents, ByVal sFamily As String)
        Pick(f, sFamily)
        ' vsiStudent page 1 is the Placements tab, and row 1 of grdPlacements is the first
        ' placement.
        f.vsiStudent.SelectedIndex = 1
        ClickCell(f.grdPlacements, 1, 1)
    End Sub

    ' ---------------------------------------------------------------- the student

    <Fact>
    Public Sub A_student_added_through_the_fields_is_saved_and_comes_back()
        Dim f = Students()
        f.cmdAddnewstudent.PerformClick()
        Fill(f.txtFamilyname, "Walker")
        Fill(f.txtFirstnames, "Aroha")
        Fill(f.txtYear, "12")
        Fill(f.txtNSID, "123456789")
        Fill(f.txtEmail, "aroha@home.example")
        f.optFemale.Checked = True
        f.cmbIwi.SelectedIndex = 3
        f.chkPass.Checked = True
        ' Each field is saved as it is filled, and there is still one row only. The Iwi stored is
        ' the text of the item chosen, and chkPass is saved as [Vehicle pass].
        Dim dt = Table("Select * from [Students]")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal({"Walker", "Aroha", "12", "123456789", "aroha@home.example", "F", f.cmbIwi.Items(3)}, _
                     {"Family name", "First names", "Year", "NSN", "Email", "Gender", "Iwi"}.Select(Function(s) "" & dt.Rows(0)(s)).ToArray())
        Assert.True(CBool(dt.Rows(0)("Vehicle pass")))
        Assert.Equal("Walker", f.grdPickkids.Cell(1, 1).Text)
        ' A second add clears the fields. Picking Walker again loads every value back from the
        ' database, gender and vehicle pass included.
        f.cmdAddnewstudent.PerformClick()
        Assert.Equal("", f.txtFamilyname.Text)
        Pick(f, "Walker")
        Assert.Equal({"Walker", "Aroha", "12", "aroha@home.example"}, {f.txtFamilyname.Text, f.txtFirstnames.Text, f.txtYear.Text, f.txtEmail.Text})
        Assert.True(f.optFemale.Checked And f.chkPass.Checked)
    End Sub

    <Fact>
    Public Sub A_field_of_a_new_student_waits_for_the_family_name()
        Dim f = Students()
        f.cmdAddnewstudent.PerformClick()
        Fill(f.txtFirstnames, "Aroha")
        ' Filling a field before the family name shows the message, clears the field and saves no
        ' row.
        Assert.Contains("Please give the student a family name first!", Messages)
        Assert.Equal("", f.txtFirstnames.Text)
        Assert.Equal(0, Table("Select * from [Students]").Rows.Count)
    End Sub

    <Fact>
    Public Sub Showing_a_student_writes_nothing_to_the_one_shown_before()
        Dim f = Students()
        ' The two students differ in gender, iwi, vehicle pass and pathway. The iwi values contain
        ' macrons, so the text round trip is checked too.
        Dim l1 = Run("Insert into [Students] ([Family name], [Gender], [Iwi], [Vehicle pass], [VPathway]) values ('Brown', 'M', 'Ngāti Awa', -1, 'Y')")
        Run("Insert into [Students] ([Family name], [Gender], [Iwi], [Vehicle pass], [VPathway]) values ('Ngata', 'F', 'Tūhoe', 0, 'N')")
        f.cmdGateway.PerformClick()
        Pick(f, "Brown")
        Pick(f, "Ngata")
        Pick(f, "Brown")
        ' After going from Brown to Ngata and back, Brown's row still holds M, Ngāti Awa and Y.
        ' The boxes then show his values, not Ngata's.
        Assert.Equal({"M", "Ngāti Awa", "Y"}, {Value("Select [Gender] from [Students] where [ID] = ?", l1), _
                     Value("Select [Iwi] from [Students] where [ID] = ?", l1), Value("Select [VPathway] from [Students] where [ID] = ?", l1)})
        Assert.True(f.chkPass.Checked And f.chkVPS.Checked And f.optMale.Checked)
    End Sub

    <Fact>
    Public Sub The_photo_named_by_the_folder_and_format_is_shown()
        Dim sDir = TempDir()
        ' The photo file is named after the NSN Student gives every student, with the extension
        ' .png.
        Call New Drawing.Bitmap(4, 4).Save(Path.Combine(sDir, "123456789.png"), Drawing.Imaging.ImageFormat.Png)
        Dim f = Students(Sub()
                             Student("Brown", "Liam", "13")
                             gw.save_default("Picdir", sDir)
                             gw.save_default("Picformat", "NSID.jpg  eg  '135798642.png'")
                         End Sub)
        Pick(f, "Brown")
        Assert.NotNull(f.picPhoto.Image)
        Directory.Delete(sDir, True)
    End Sub

    <Fact>
    Public Sub Next_and_back_walk_the_list_and_a_deleted_student_takes_his_records()
        Dim f = Students()
        Dim lBrown = Student("Brown", "Liam", "13")
        Student("Ngata", "Mere", "11")
        Dim lPlace = Run("Insert into [Placements] ([Student ID], [Title]) values (?, 'Builder')", lBrown)
        Run("Insert into [Placement units] ([Student ID], [Placement ID], [Unit]) values (?, ?, '497')", lBrown, lPlace)
        f.cmdGateway.PerformClick()
        ' cmdNext with no student shown goes to Brown, the first in the list. It then moves to
        ' Ngata, and cmdBack returns to Brown.
        f.cmdNext.PerformClick()
        Assert.Equal("Brown", f.txtFamilyname.Text)
        f.cmdNext.PerformClick()
        Assert.Equal("Ngata", f.txtFamilyname.Text)
        f.cmdBack.PerformClick()
        Assert.Equal("Brown", f.txtFamilyname.Text)
        ' The queued No answers the delete question, so the first delete removes nothing. The
        ' second has no queued answer and removes Brown with his placement and its unit row. The
        ' list then starts with Ngata and the fields are cleared.
        Answers.Enqueue(DialogResult.No)
        f.cmdDeletestudent.PerformClick()
        Assert.Equal(2, Table("Select * from [Students]").Rows.Count)
        f.cmdDeletestudent.PerformClick()
        Assert.Equal({"Ngata"}, Table("Select [Family name] from [Students]").Rows.Cast(Of DataRow).Select(Function(r) "" & r(0)).ToArray())
        Assert.Equal(0, Table("Select * from [Placements]").Rows.Count + Table("Select * from [Placement units]").Rows.Count)
        Assert.Equal("Ngata", f.grdPickkids.Cell(1, 1).Text)
        Assert.Equal("", f.txtFamilyname.Text)
    End Sub

    <Fact>
    Public Sub The_list_shows_the_years_ticked_and_the_names_typed()
        Dim f = Students()
        Student("Brown", "Liam", "13")
        Student("Ngata", "Mere", "11")
        Student("Nash", "Tom", "13")
        f.cmdGateway.PerformClick()
        ' chk13 keeps the two year-13 students, Brown and Nash.
        f.chk13.Checked = True
        Assert.Equal("Students : 2", f.lbl1.Text)
        ' Typing "n" and ticking chk11 leaves Nash and Ngata, while the rows left out get height
        ' 0. Brown contains an "n" yet is left out, while "n" still finds the capital N of Nash
        ' and Ngata, so the search is not a plain case-sensitive substring test.
        f.txtSearch.Text = "n"
        f.chk11.Checked = True
        Assert.Equal("Students : 2", f.lbl1.Text)
        Assert.Equal({"Nash", "Ngata"}, Enumerable.Range(1, 3).Where(Function(i) f.grdPickkids.Row(i).Height > 0).Select(Function(i) f.grdPickkids.Cell(i, 1).Text).ToArray())
    End Sub

    <Fact>
    Public Sub Search_by_TEC_number_shows_the_student_found()
        Dim f = Students()
        Student("Brown", "Liam", "13")
        Run("Update [Students] set [TEC number] = 'T777' where [Family name] = 'Brown'")
        Student("Ngata", "Mere", "11")
        f.cmdGateway.PerformClick()
        ' The first action is run on the frmGWSearch dialog that the second action opens. Part of
        ' a TEC number, "T7", is enough to find Brown's "T777". After the search, cmdNext moves on
        ' from Brown to Ngata.
        WithDialog(Of gw.frmGWSearch)(Sub(d)
                                         d.txtTEC.Text = "T7"
                                         ClickCell(d.grdSearch, 1, 1)
                                     End Sub, Sub() f.cmdSearchforstudent.PerformClick())
        Assert.Equal("Brown", f.txtFamilyname.Text)
        f.cmdNext.PerformClick()
        Assert.Equal("Ngata", f.txtFamilyname.Text)
    End Sub

    <Fact>
    Public Sub View_only_rights_lock_the_fields_and_buttons()
        Start()
        ' The rights string is set after Start and before the students form opens. Editing fields,
        ' add, delete and both panels are then disabled, while browsing and search stay enabled.
        gw.sRights = "010000"
        Dim m = My.MyProject.Forms.frmGWMain
        m.cmdStudents.PerformClick()
        Dim f = My.MyProject.Forms.frmGWStudents
        Assert.False(f.txtFamilyname.Enabled Or f.cmdAddnewstudent.Enabled Or f.cmdDeletestudent.Enabled Or f.Panel3.Enabled Or f.Panel4.Enabled)
        Assert.True(f.cmdNext.Enabled And f.cmdSearchforstudent.Enabled)
    End Sub

    ' ---------------------------------------------------------------- placements

    <Fact>
    Public Sub A_placement_added_with_its_employer_and_standards_is_saved()
        Dim f = Students(Sub()
                             Student("Brown", "Liam", "13")
                             Run("Insert into [Employers] ([Employer], [Contact]) values ('Hill Builders', 'Jo Hill')")
                             Standard("497", "Carpentry basics")
                             Standard("29404", "Site safety")
                         End Sub)
        Pick(f, "Brown")
        f.vsiStudent.SelectedIndex = 1
        ' A new placement is saved as its title, start date, employer and day are filled in.
        f.cmdAddplacement.PerformClick()
        Fill(f.txtPlacement, "Builder")
        Fill(f.txtPStart, "01/03/2025")
        f.cmbEmployers.SelectedItem = "Hill Builders"
        f.cmbPDay.SelectedItem = "Friday"
        f.cmdSelplacementunits.PerformClick()
        ' The first click shows both standards below a heading row. The row holding 29404 is found
        ' by content because their order is not fixed. The second click keeps only the ticked
        ' standard, with the title and credits taken from [Units].
        Assert.Equal(3, f.grdStudentUnits.Rows)
        ClickCell(f.grdStudentUnits, If(f.grdStudentUnits.Cell(1, 1).Text = "29404", 1, 2), 1)
        f.cmdSelplacementunits.PerformClick()
        Dim dt = Table("Select p.[Title], p.[Start date], p.[Day], e.[Employer] from [Placements] p join [Employers] e on p.[Employer ID] = e.[ID]")
        Assert.Equal({"Builder", "01/03/2025", "Friday", "Hill Builders"}, dt.Rows(0).ItemArray.Select(Function(o) "" & o.ToString).ToArray())
        Assert.Equal({"29404|Site safety|4"}, Table("Select [Unit], [Title], [Credits] from [Placement units]").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
        Assert.Equal("Builder", f.grdPlacements.Cell(1, 1).Text)
        ' The employer's contact is shown once the placement is saved.
        Assert.Equal("Jo Hill", f.lblContact.Text)
        Assert.Equal({"29404", "Site safety"}, {f.grdStudentUnits.Cell(1, 1).Text, f.grdStudentUnits.Cell(1, 3).Text})
    End Sub

    <Fact>
    Public Sub A_placement_field_waits_for_a_placement()
        Dim f = Students()
        Student("Brown", "Liam", "13")
        f.cmdGateway.PerformClick()
        Pick(f, "Brown")
        f.vsiStudent.SelectedIndex = 1
        ' A start date filled before any title shows the message and saves no placement.
        Fill(f.txtPStart, "01/03/2025")
        Assert.Contains("Please give the placement a title first!", Messages)
        Assert.Equal(0, Table("Select * from [Placements]").Rows.Count)
    End Sub

    <Fact>
    Public Sub A_copied_placement_takes_its_standards_and_a_deleted_one_clears_them()
        Dim f = Students()
        Dim l = Student("Brown", "Liam", "13")
        Dim p = Run("Insert into [Placements] ([Student ID], [Title], [Area of Study]) values (?, 'Builder', 'Construction')", l)
        Run("Insert into [Placement units] ([Student ID], [Placement ID], [Unit], [Version], [Result]) values (?, ?, '497', 2, 'A')", l, p)
        f.cmdGateway.PerformClick()
        Placement(f, "Brown")
        ' The copy gets the same title, area of study and standards with their results.
        f.cmdCopyplacement.PerformClick()
        Assert.Equal(2, f.grdPlacements.Rows - 1)
        Assert.Equal({"Builder|Construction", "Builder|Construction"}, Table("Select [Title], [Area of Study] from [Placements]").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
        Dim pNew = Val(Value("Select Max([ID]) from [Placements]"))
        Assert.Equal("497|A", String.Join("|", Table("Select [Unit], [Result] from [Placement units] where [Placement ID] = ?", pNew).Rows(0).ItemArray))
        ' The copy, the newest ID, is the one deleted. Its unit rows go with it, while the
        ' original keeps its one unit and stays in the grid.
        f.cmdDeleteplacement.PerformClick()
        Assert.Equal(0, Table("Select * from [Placements] where [ID] = ?", pNew).Rows.Count)
        Assert.Equal(0, Table("Select * from [Placement units] where [Placement ID] = ?", pNew).Rows.Count)
        Assert.Equal(1, Table("Select * from [Placement units] where [Placement ID] = ?", p).Rows.Count)
        Assert.Equal(1, f.grdPlacements.Rows - 1)
    End Sub

    <Fact>
    Public Sub Plan_visits_arrangements_withdrawal_and_signed_forms_are_kept_with_the_placement()
        Dim f = Students()
        Dim l = Student("Brown", "Liam", "13")
        Dim p = Run("Insert into [Placements] ([Student ID], [Title]) values (?, 'Builder')", l)
        f.cmdGateway.PerformClick()
        Placement(f, "Brown")
        f.vsiPlacement.SelectedIndex = 2
        ' The plan grid is stored in [Tasks] as "task|date~". The withdrawn reason is stored as
        ' its index, "2". chkForms4 is stored in [Student Contract] and chkTPF as "Y".
        f.grdPlan.Cell(1, 1).Text = "Use a nail gun safely"
        f.grdPlan.Cell(1, 2).Text = "05/03/2025"
        Fill(f.txtDatewithdrawn, "10/04/2025")
        f.cmbWithdrawn.SelectedIndex = 2
        f.chkForms4.Checked = True
        f.chkTPF.Checked = True
        Assert.Equal({"Use a nail gun safely|05/03/2025~", "10/04/2025", "2", "Y"}, _
                     Table("Select [Tasks], [Withdrawn date], [Withdrawn], [TPF] from [Placements] where [ID] = ?", p).Rows(0).ItemArray.Select(Function(o) "" & o.ToString).ToArray())
        Assert.True(CBool(Value("Select [Student Contract] from [Placements] where [ID] = ?", p)))
        ' Picking the student and the placement again reloads the plan, the withdrawal date and
        ' the form boxes. chkForms5, never ticked, stays clear.
        Pick(f, "Brown")
        ClickCell(f.grdPlacements, 1, 1)
        Assert.Equal({"Use a nail gun safely", "10/04/2025"}, {f.grdPlan.Cell(1, 1).Text, f.txtDatewithdrawn.Text})
        Assert.True(f.chkForms4.Checked And f.chkTPF.Checked And Not f.chkForms5.Checked)
    End Sub

    <Fact>
    Public Sub A_TEC_form_of_the_checklist_prints_to_the_preview()
        Dim f = Students()
        Dim l = Student("Brown", "Liam", "13")
        Run("Insert into [Placements] ([Student ID], [Title]) values (?, 'Builder')", l)
        f.cmdGateway.PerformClick()
        Placement(f, "Brown")
        ' OnClick is protected, so it is called through reflection to raise PictureBox5's Click.
        ' That widens Panel20 past 400.
        f.PictureBox5.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.PictureBox5, {EventArgs.Empty})
        Assert.True(f.Panel20.Width > 400)
        ' Printing a form switches vsiStudent to page 9, where cpd1 holds the preview. Button19
        ' later shrinks Panel20 back to PictureBox5's right edge.
        f.cmdForms0.PerformClick()
        Assert.Equal(9, f.vsiStudent.SelectedIndex)
        Assert.Contains("Brown", f.cpd1.Text)
        f.vsiStudent.SelectedIndex = 1
        f.Button19.PerformClick()
        Assert.Equal(f.PictureBox5.Right, f.Panel20.Width)
    End Sub

    <Fact>
    Public Sub A_visit_typed_prints_whole_on_the_learning_plan()
        Dim f = Students()
        Dim l = Student("Brown", "Liam", "13")
        Run("Insert into [Placements] ([Student ID], [Title]) values (?, 'Builder')", l)
        Happy(124)
        f.cmdGateway.PerformClick()
        Placement(f, "Brown")
        ' Raising Leave is what saves the edited visits grid before the learning plan is printed.
        ' The visitor and date must come out on consecutive lines.
        f.grdVisits.Cell(1, 1).Text = "Ms Jones"
        f.grdVisits.Cell(1, 2).Text = "05/03/2025"
        Raise(f.grdVisits, "Leave")
        Raise(f.PictureBox5, "Click")
        f.cmdForms11.PerformClick()
        Assert.Contains("Ms Jones" & vbCrLf & "05/03/2025", f.cpd1.Text)
    End Sub

    <Fact>
    Public Sub The_enrolment_form_prints_the_weeks_and_the_hours_per_week()
        Dim f = Students()
        Dim l = Student("Brown", "Liam", "13")
        ' The duration is stored as "12 weeks". The form prints the stored text followed by
        ' "(weeks)", giving "12 weeks (weeks)", and the hours as "20 (hours)".
        Run("Insert into [Placements] ([Student ID], [Title], [Duration], [Hours], [Times]) values (?, 'Builder', '12 weeks', '20', '9am-2pm')", l)
        f.cmdGateway.PerformClick()
        Placement(f, "Brown")
        Raise(f.PictureBox5, "Click")
        f.cmdForms0.PerformClick()
        Assert.Contains("12 weeks (weeks)" & vbCrLf, f.cpd1.Text)
        Assert.Contains("20 (hours)" & vbCrLf, f.cpd1.Text)
    End Sub

    ' ---------------------------------------------------------------- courses and results

    <Fact>
    Public Sub A_course_chosen_brings_its_standards_and_its_details_are_saved()
        Dim f = Students(Sub()
                             Student("Brown", "Liam", "13")
                             Standard("497", "Carpentry basics")
                             Dim c = Run("Insert into [Courses] ([Course], [Start date], [Cost], [Provider]) values ('Carpentry', '01/02/2025', '150', 'Polytech')")
                             Run("Insert into [Course units] ([Course ID], [Unit], [Version], [Credits]) values (?, '497', 2, '4')", c)
                             Run("Insert into [Course others] ([Course ID], [Certificate], [Abbreviation]) values (?, 'First Aid', 'FA')", c)
                         End Sub)
        Pick(f, "Brown")
        f.vsiStudent.SelectedIndex = 2
        ' Choosing the course copies its start date and its cost, stored as [Course cost], into
        ' [Student courses]. It also copies its standard, with the title and credits from [Units],
        ' and its certificate.
        f.cmbCourses.SelectedItem = "Carpentry"
        Assert.Equal({"01/02/2025", "150"}, Table("Select [Start date], [Course cost] from [Student courses]").Rows(0).ItemArray.Select(Function(o) "" & o.ToString).ToArray())
        Assert.Equal("497|Carpentry basics|4", String.Join("|", Table("Select [Unit], [Title], [Credits] from [Student course units]").Rows(0).ItemArray))
        Assert.Equal("First Aid", Value("Select [Certificate] from [Student course others]"))
        Assert.Equal({"Carpentry", "01/02/2025", "Polytech"}, {f.lblCoursetitle.Text, f.txtCStartdate.Text, f.lblProvider1.Text})
        Fill(f.txtCEnddate, "30/06/2025")
        ' A lower-case "m" typed as a result is stored as "M". The end date is saved as it is
        ' filled.
        f.grdStudentCourseUnits.Cell(1, 5).Text = "m"
        Assert.Equal({"30/06/2025", "M"}, {Value("Select [End date] from [Student courses]"), Value("Select [Result] from [Student course units]")})
        ' Button5 removes the course together with its unit and certificate rows.
        f.Button5.PerformClick()
        Assert.Equal(0, Table("Select * from [Student courses]").Rows.Count + Table("Select * from [Student course units]").Rows.Count + Table("Select * from [Student course others]").Rows.Count)
    End Sub

    <Fact>
    Public Sub A_result_typed_on_the_Achievements_tab_is_saved()
        Dim f = Students()
        Dim l = Student("Brown", "Liam", "13")
        Dim p = Run("Insert into [Placements] ([Student ID], [Title]) values (?, 'Builder')", l)
        Run("Insert into [Placement units] ([Student ID], [Placement ID], [Unit], [Version], [Title], [Level], [Credits], [Result]) values (?, ?, '497', 2, 'Carpentry basics', '2', '4', '')", l, p)
        f.cmdGateway.PerformClick()
        Pick(f, "Brown")
        f.vsiStudent.SelectedIndex = 3
        Assert.Equal("497", f.grdSummary.Cell(1, 0).Text)
        ' A lower-case "a" is stored as "A", and the credits column then shows the 4 credits.
        f.grdSummary.Cell(1, 6).Text = "a"
        Assert.Equal("A", Value("Select [Result] from [Placement units]"))
        Assert.Equal("4", f.grdSummary.Cell(1, 7).Text)
        ' "Q" is rejected with a message starting "Invalid result", and the stored result goes
        ' back to "". "NA" also leaves it "".
        f.grdSummary.Cell(1, 6).Text = "Q"
        Assert.Contains(Messages, Function(s) s.StartsWith("Invalid result"))
        Assert.Equal("", Value("Select [Result] from [Placement units]"))
        f.grdSummary.Cell(1, 6).Text = "NA"
        Assert.Equal("", Value("Select [Result] from [Placement units]"))
    End Sub

    ' ---------------------------------------------------------------- costs, notes, documents

    <Fact>
    Public Sub Date_and_cost_columns_are_hidden_while_Default_Settings_say_so()
        Dim f = Students(Sub()
                             Student("Brown", "Liam", "13")
                             gw.save_default("Hide date columns", "1")
                             gw.save_default("Hide cost columns", "1")
                         End Sub)
        Pick(f, "Brown")
        ' Both defaults are saved before the form opens. In each grid only the first column of the
        ' range keeps its width (80 or 45) and the rest get width 0.
        Assert.Equal({80, 0, 0, 0}, Enumerable.Range(4, 4).Select(Function(c) f.grdPCosts.Column(c).Width))
        Assert.Equal({45, 0, 0, 0, 0, 0, 0}, Enumerable.Range(9, 7).Select(Function(c) f.grdStudentUnits.Column(c).Width))
        Assert.Equal({45, 0, 0, 0, 0, 0, 0}, Enumerable.Range(7, 7).Select(Function(c) f.grdStudentCourseUnits.Column(c).Width))
    End Sub

    <Fact>
    Public Sub The_costs_screen_prints_each_placement_and_course_cost()
        Dim f = Students()
        Dim l = Student("Brown", "Liam", "13")
        ' The placement carries one 85 Boots cost in centre Workwear with its other fields empty.
        ' The course adds a basic cost of 150.
        Run("Insert into [Placements] ([Student ID], [Title], [Costs]) values (?, 'Builder', '01/03/2025|Boots|85|Workwear||||~')", l)
        Dim c = Run("Insert into [Courses] ([Course]) values ('Carpentry')")
        Run("Insert into [Student courses] ([Student ID], [Course ID], [Course cost], [Costs]) values (?, ?, '150', '')", l, c)
        Happy(125)
        f.cmdGateway.PerformClick()
        Pick(f, "Brown")
        f.vsiStudent.SelectedIndex = 4
        Assert.Equal("Boots", f.grdCostSummary.Cell(1, 2).Text)
        ' Button12 prints the costs and switches to page 9.
        f.Button12.PerformClick()
        Assert.Equal(9, f.vsiStudent.SelectedIndex)
        Dim s = f.cpd1.Text
        Assert.Contains("Boots", s)
        Assert.Contains("Basic course cost", s)
        Assert.Contains("Course : Carpentry", s)
        ' The hide setting is changed while the form is open, and the reprint leaves out "Order
        ' No" but keeps the centre. So the setting is read at print time.
        gw.save_default("Hide cost columns", "1")
        f.vsiStudent.SelectedIndex = 4
        f.Button12.PerformClick()
        Assert.DoesNotContain("Order No", f.cpd1.Text)
        Assert.Contains("Workwear", f.cpd1.Text)
    End Sub

    <Fact>
    Public Sub Notes_and_loaned_items_are_kept_and_loaned_items_print()
        Dim f = Students()
        Student("Brown", "Liam", "13")
        Happy(126)
        f.cmdGateway.PerformClick()
        Pick(f, "Brown")
        f.vsiStudent.SelectedIndex = 6
        f.grdNotes.Cell(1, 1).Text = "03/03/2025"
        f.grdNotes.Cell(1, 3).Text = "Met the employer"
        ' Raising Leave saves each grid. Notes are stored as "date||note~", with the empty middle
        ' column, and the loaned item is stored with its empty fields.
        Raise(f.grdNotes, "Leave")
        f.grdLoaned.Cell(1, 1).Text = "Hard hat"
        Raise(f.grdLoaned, "Leave")
        Assert.Equal({"03/03/2025||Met the employer~", "Hard hat~~~~|"}, {Value("Select [Notes] from [Students]"), Value("Select [Loaned] from [Students]")})
        f.Button14.PerformClick()
        Assert.Contains("Hard hat", f.cpd1.Text)
    End Sub

    <Fact>
    Public Sub A_document_chosen_prints_to_the_preview_with_the_students_name()
        Dim f = Students()
        Student("Brown", "Liam", "13")
        Happy(101)
        f.cmdGateway.PerformClick()
        Pick(f, "Brown")
        ' The document is picked in the frmGWSeldoc dialog that the second action opens. The
        ' preview names the student first name first.
        WithDialog(Of gw.frmGWSeldoc)(Sub(d) d.lstSDocs.SelectedItem = "Personal summary", Sub() f.cmdPrintadocument.PerformClick())
        Assert.Equal(9, f.vsiStudent.SelectedIndex)
        Assert.Contains("Personal Summary for Liam Brown", f.cpd1.Text)
    End Sub

    <Fact>
    Public Sub Pathways_show_the_summary_and_the_explanation_of_each_standard()
        ' The name the pathways routine reads.
        File.WriteAllLines(Path.Combine(AppDir, "selbetor.csv"), {"H,1,x", "S,1001,123456789,,Brown,Liam,,Liam,Liam,,,,13,M", "R,1001,91015,2,A", "F,1"})
        Try
            Dim f = Students(Sub()
                                 Student("Brown", "Liam", "13")
                                 Happy(116, 127)
                                 gw.bKamar = True
                             End Sub)
            Pick(f, "Brown")
            ' Opening page 5 shows the summary at once. Button16 switches to the explanation of
            ' each standard, which includes 91015 from the R line, and its caption then offers the
            ' way back.
            f.vsiStudent.SelectedIndex = 5
            Assert.Contains("Summary of Vocational Pathways Progress", f.cpd2.Text)
            f.Button16.PerformClick()
            Assert.Contains("91015", f.cpd2.Text)
            Assert.Equal("Switch to Summary View", f.Button16.Text)
        Finally
            ' Removes the file and resets the KAMAR flag even if an assertion fails.
            File.Delete(Path.Combine(AppDir, "selbetor.csv"))
            gw.bKamar = False
        End Try
    End Sub

    <Fact>
    Public Sub Missing_standards_typed_are_saved_under_the_NSN()
        Dim f = Students()
        Student("Brown", "Liam", "13")
        f.cmdGateway.PerformClick()
        Pick(f, "Brown")
        f.vsiStudent.SelectedIndex = 8
        f.grdMissing.Cell(1, 2).Text = "91015"
        f.grdMissing.Cell(1, 3).Text = "2"
        ' A lower-case "e" is saved as "E". cmdKeep saves the row under the student's NSN, and the
        ' grid keeps the typed standard afterwards.
        f.grdMissing.Cell(1, 6).Text = "e"
        f.cmdKeep.PerformClick()
        Assert.Equal("123456789|91015|2|E", String.Join("|", Table("Select [StudentNSN], [Standard], [Version], [Result] from [Missing_Standards]").Rows(0).ItemArray))
        Assert.Equal("91015", f.grdMissing.Cell(1, 2).Text)
    End Sub

End Class
