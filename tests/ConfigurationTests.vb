Imports System.Reflection

''' <summary>
''' The configuration form (frmGWConfiguration) as the main form opens it: the school-system link,
''' default and email settings, pick lists, financials and users.
''' </summary>
Public Class ConfigurationTests

    ''' <summary>
    ''' PerformClick runs the button's Click handlers at once. DoEvents then lets the window
    ''' messages posted while the form opened run. The form is taken from the default-instance
    ''' property, not from anything the handler returns.
    ''' </summary>
    Private Function Config() As gw.frmGWConfiguration
        Dim m = Start()
        m.cmdConfiguration.PerformClick()
        Application.DoEvents()
        Return My.MyProject.Forms.frmGWConfiguration
    End Function

    ''' <summary>
    ''' The Enter press is built with no modifier keys, so handlers that test only for Enter see a
    ''' plain Enter.
    ''' </summary>
    Private Sub Enter_key(ByVal c As Control)
        Raise(c, "KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Runs act once on the dialog of type T when it shows.</summary>
    Private Sub OnDialog(Of T As Form)(ByVal act As Action(Of T))
        ' A modal dialog holds the calling code until it closes, so this must be set up before the
        ' call that shows the dialog. The WinForms timer's Tick is handled by the dialog's own
        ' message loop, and the 50 ms poll finds the dialog once it is visible.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 ' Forms of type T that are not yet visible are skipped. The array
                                 ' snapshot keeps the loop valid if act closes the dialog, and the
                                 ' timer is disposed before act runs, so no later tick repeats it.
                                 For Each f In Application.OpenForms.OfType(Of T)().Where(Function(x) x.Visible).ToArray()
                                     tmr.Dispose()
                                     act(f)
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>Starts the program again on the same year database, logging in as sLogin.</summary>
    Private Function Relogin(ByVal sLogin As String, ByVal sPassword As String) As gw.frmGWMain
        ' The login, then the password, are handed out in that order to the text boxes of the
        ' prompts that appear while the main form loads.
        Dim q As New Queue(Of String)({sLogin, sPassword})
        Dim tmr As New Timer With {.Interval = 50}
        CloseAll()
        AddHandler tmr.Tick, Sub()
                                 ' Only forms whose type is exactly Form are filled, so forms of
                                 ' any derived type are left alone. The q.Count test is checked
                                 ' for each box, so a prompt with two boxes takes both values and
                                 ' a second one-box prompt gets what is left. Setting DialogResult
                                 ' to OK closes each prompt.
                                 For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType() Is GetType(Form) And x.Visible).ToArray()
                                     For Each t In f.Controls.OfType(Of TextBox)().Where(Function(x) q.Count > 0)
                                         t.Text = q.Dequeue()
                                         f.DialogResult = DialogResult.OK
                                     Next
                                 Next
                             End Sub
        tmr.Start()
        Dim m = My.MyProject.Forms.frmGWMain
        m.Show()
        Application.DoEvents()
        ' The timer is stopped only after Show and DoEvents return, so prompts shown while the
        ' main form loads are answered, and plain forms the test opens later are not.
        tmr.Dispose()
        Return m
    End Function

    Private Function Student(ByVal sFamily As String, ByVal sFirst As String, Optional ByVal sEmail As String = "") As Long
        With New gw.WDABase
            ' With this document's OleDb stub, the names given to AddWithValue are ignored and the
            ' values fill the ? marks in the order added, so the three calls must follow the
            ' column order.
            .SQL = "Insert into [Students] ([Family name], [First names], [Email], [Local ID]) values (?, ?, ?, '345')"
            .InitialiseCommand()
            .Command.Parameters.AddWithValue("@p0", sFamily)
            .Command.Parameters.AddWithValue("@p1", sFirst)
            .Command.Parameters.AddWithValue("@p2", sEmail)
            .Command.ExecuteNonQuery()
            .Dispose()
        End With
        ' The new ID is taken as the largest one, which is right only while IDs grow with each
        ' insert and nothing else inserts in between.
        Return Table("Select max([ID]) from [Students]").Rows(0)(0)
    End Function

    <Fact>
    Public Sub School_system_choice_is_saved_and_shown_again()
        Dim f = Config()
        f.cmdLinks.PerformClick()
        ' Index 1 of TabControl1 is expected to be the school-system tab.
        Assert.Equal(1, f.TabControl1.SelectedIndex)
        ' Choosing the first school system is expected to save its name as the CMPath default at
        ' once, leave sCMPath empty and show a filled ethnicity list.
        f.optKamar.Checked = True
        Assert.Equal("KAMAR", gw.get_default("CMPath"))
        Assert.True(gw.bKamar)
        Assert.Equal("", gw.sCMPath)
        Assert.True(f.grpEths.Visible)
        Assert.True(f.lstEths1.Items.Count > 0)
        f.optEths2.Checked = True
        Assert.Equal("2", gw.get_default("Which ethnicities"))
        ' Closing a modeless form disposes it, so the default-instance property builds a fresh
        ' form here. The checks below pass only if that form reads the saved choices back.
        f.Close()
        f = My.MyProject.Forms.frmGWConfiguration
        f.Show()
        f.cmdLinks.PerformClick()
        Assert.True(f.optKamar.Checked)
        Assert.True(f.optEths2.Checked)
        Assert.True(gw.bKamar)

        ' The second system stores its name both as the default and in sCMPath and hides the
        ' ethnicity group. Choosing neither saves "Neither" and clears the flag the first option
        ' set.
        f.optEdge.Checked = True
        Assert.Equal("The Edge", gw.get_default("CMPath"))
        Assert.Equal("The Edge", gw.sCMPath)
        Assert.False(f.grpEths.Visible)
        f.optNeither.Checked = True
        Assert.Equal("Neither", gw.get_default("CMPath"))
        Assert.False(gw.bKamar)
        f.cmdLinks.PerformClick()
        Assert.True(f.optNeither.Checked)
    End Sub

    <Fact>
    Public Sub Default_settings_are_saved_and_read_back()
        Dim f = Config()
        f.CmdDefaults.PerformClick()
        ' Each setting is expected to be saved as its control changes: option buttons and check
        ' boxes as "1", and the autocheck combo as its item's text, not its index.
        Fill(f.txtSchoolNo, "123")
        f.optSelector1.Checked = True
        f.cmbAutocheck.SelectedIndex = 2
        f.chkHide0.Checked = True
        f.optPostal.Checked = True
        Assert.Equal("1", gw.get_default("Employer address"))
        Assert.Equal("123", gw.get_default("Schoolnumber"))
        Assert.Equal("1", gw.get_default("Mouse over or click"))
        Assert.Equal("Check at the start of each month", gw.get_default("Autocheck"))
        Assert.Equal("1", gw.get_default("Hide cost columns"))
        ' Flipping the selector back to the first option checks that "0" is saved too, then "1" is
        ' restored for the reopened form to read.
        f.optSelector0.Checked = True
        Assert.Equal("0", gw.get_default("Mouse over or click"))
        f.optSelector1.Checked = True

        f.Close()
        f = My.MyProject.Forms.frmGWConfiguration
        f.Show()
        f.CmdDefaults.PerformClick()
        Assert.Equal("123", f.txtSchoolNo.Text)
        Assert.True(f.optSelector1.Checked)
        Assert.Equal("Check at the start of each month", f.cmbAutocheck.Text)
        Assert.True(f.chkHide0.Checked)
        Assert.True(f.optPostal.Checked)
    End Sub

    <Fact>
    Public Sub Margin_requests_are_opened_again()
        Dim f = Config()
        ' Both margin entries are seeded with a fifth field after their four numbers. Button3 on
        ' the defaults tab is expected to drop that field from each and keep the numbers.
        gw.save_default("Margins 5", "10|10|5|5|Happy")
        gw.save_default("Margins 117", "20|20|10|10|Happy")
        f.CmdDefaults.PerformClick()
        f.Button3.PerformClick()
        Assert.Equal("10|10|5|5", gw.get_default("Margins 5"))
        Assert.Equal("20|20|10|10", gw.get_default("Margins 117"))
    End Sub

    <Fact>
    Public Sub Student_email_addresses_are_given_in_the_chosen_format()
        Dim f = Config()
        Dim lAnna = Student("O'Neil", "Anna Maree")
        Dim lTom = Student("Brown", "Tom", "tom@home.nz")
        f.CmdDefaults.PerformClick()
        f.cmdEmails.PerformClick()
        ' With no format chosen yet, the button is expected only to ask for one.
        Assert.Contains("Please choose the format", Messages.Last())

        ' In this format, a family name with an apostrophe and two given names become the
        ' lower-cased family name without the apostrophe, a dot, the first given name only, then @
        ' and the extension. A student who already has an address keeps it, so the count is 1.
        f.cmbEmails.Text = "bloggs.sally"
        f.txtEmail.Text = "school.nz"
        f.cmdEmails.PerformClick()
        Assert.Equal("oneil.anna@school.nz", Table("Select [Email] from [Students] where [ID] = ?", lAnna).Rows(0)(0))
        Assert.Equal("tom@home.nz", Table("Select [Email] from [Students] where [ID] = ?", lTom).Rows(0)(0))
        Assert.Equal("Email addresses given to 1 students", Messages.Last())

        ' With chkEmail ticked, existing addresses are replaced too. This format gives the first
        ' initial, a dot and the family name, and both the format and the extension are kept as
        ' defaults.
        f.cmbEmails.Text = "s.bloggs"
        f.chkEmail.Checked = True
        f.cmdEmails.PerformClick()
        Assert.Equal("t.brown@school.nz", Table("Select [Email] from [Students] where [ID] = ?", lTom).Rows(0)(0))
        Assert.Equal("school.nz", gw.get_default("Email extension"))
        Assert.Equal("s.bloggs", gw.get_default("Email format"))
    End Sub

    <Fact>
    Public Sub Email_settings_are_saved_for_sending()
        Dim f = Config()
        f.cmdEmailsettings.PerformClick()
        ' Index 3 of TabControl1 is expected to be the email-settings tab.
        Assert.Equal(3, f.TabControl1.SelectedIndex)
        Fill(f.txtSchoolemail, "office@school.nz")
        Fill(f.txtSchoolprovider, "127.0.0.1")
        Fill(f.txtMessage, "Please find attached")
        Assert.Equal("office@school.nz", gw.get_default("School email address"))
        Assert.Equal("127.0.0.1", gw.get_default("Provider"))
        Assert.Equal("Please find attached", gw.get_default("Email message"))
        ' The box is cleared without saving. Reopening the tab must fill it again from the saved
        ' default.
        f.txtSchoolemail.Text = ""
        f.cmdEmailsettings.PerformClick()
        Assert.Equal("office@school.nz", f.txtSchoolemail.Text)
    End Sub

    <Fact>
    Public Sub Pick_list_entries_are_added_and_deleted()
        Dim f = Config()
        f.cmdPopups.PerformClick()
        ' Each case gives the lstPopups index of one pick list, its entry box, its list and the
        ' default key it is saved under. The matching TabControl2 page is expected one index
        ' higher.
        For Each p In {New With {.i = 2, .txt = f.txtEmpcat, .lst = f.lstEmpcats, .key = "Categories"},
                       New With {.i = 6, .txt = f.txtRelationship, .lst = f.lstRelats, .key = "Relationships"},
                       New With {.i = 7, .txt = f.txtTransport, .lst = f.lstTransport, .key = "Transport"}}
            f.lstPopups.SelectedIndex = p.i
            Assert.Equal(p.i + 1, f.TabControl2.SelectedIndex)
            ' The five entries test, in turn, two adds, a repeat differing only in case that is
            ' refused with a message, a blank entry that is dropped, and one more add. The saved
            ' default is expected sorted, with each entry followed by |.
            For Each s In {"Bus", "Aunt", "bus", "  ", "Retail"}
                p.txt.Text = s
                Enter_key(p.txt)
            Next
            Assert.Equal("Aunt|Bus|Retail|", gw.get_default(p.key))
            Assert.Equal("bus is already in the list.", Messages.Last())
            p.lst.SelectedIndex = p.lst.FindStringExact("Bus")
            ' The first Click on the selected entry is answered No and must keep it; the second,
            ' with no answer queued, is expected to delete it.
            Answers.Enqueue(DialogResult.No)
            Raise(p.lst, "Click")
            Assert.Equal("Aunt|Bus|Retail|", gw.get_default(p.key))
            Raise(p.lst, "Click")
            Assert.Equal("Aunt|Retail|", gw.get_default(p.key))
        Next
        ' Index 1 shows the employers control, whose category combo must already offer the
        ' category added above.
        f.lstPopups.SelectedIndex = 1
        Assert.Contains("Retail", f.UcEmployers1.cmbEmpCategory.Items.Cast(Of Object).Select(Function(o) o.ToString))
    End Sub

    <Fact>
    Public Sub Provider_is_added_edited_and_offered_for_courses()
        Dim f = Config()
        f.cmdPopups.PerformClick()
        f.lstPopups.SelectedIndex = 3
        f.cmdAddProvider.PerformClick()
        ' A provider number typed before any name is refused and the box emptied.
        Fill(f.txtProvNumber, "225")
        Assert.Equal("Please give the provider a name first!", Messages.Last())
        Assert.Equal("", f.txtProvNumber.Text)
        Fill(f.txtProvider, "Tech Institute")
        Fill(f.txtProvNumber, "225")
        Fill(f.txtProvAddPhysical2, "Main Road")
        ' Name, number and street are each saved as typed. Grid row 0 is the header, so the new
        ' provider is row 1.
        Dim r = Table("Select * from [Providers]").Rows(0)
        Assert.Equal("Tech Institute", r("Provider"))
        Assert.Equal("225", r("Provider code"))
        Assert.Equal("Main Road", r("Address22"))
        Assert.Equal("Tech Institute", f.grdProviders.Cell(1, 1).Text)

        ' A second provider may not reuse a name. Once it is renamed to one that sorts first, the
        ' grid is expected in name order, so the first provider moves to row 2 and clicking it
        ' loads its details back.
        f.cmdAddProvider.PerformClick()
        Fill(f.txtProvider, "Tech Institute")
        Assert.Equal("You already have a provider of this name.", Messages.Last())
        Assert.Equal(1, Table("Select * from [Providers]").Rows.Count)
        Fill(f.txtProvider, "Apex Training")
        ClickCell(f.grdProviders, 2, 1)
        Assert.Equal("Tech Institute", f.txtProvider.Text)
        Assert.Equal("Main Road", f.txtProvAddPhysical2.Text)

        ' The course control's provider combo is expected to list both names sorted.
        f.lstPopups.SelectedIndex = 0
        Assert.Equal({"Apex Training", "Tech Institute"}, f.UcCourses1.cmbProvider.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray())
    End Sub

    <Fact>
    Public Sub A_course_takes_every_version_of_a_standard_or_the_newest_only()
        Dim f = Config()
        ' Unit 497 is added in versions 1 and 2, and unit 498 in versions 1 and 3; each entry is
        ' split at | into code and version.
        For Each s In {"497|1", "497|2", "498|1", "498|3"}
            Run("Insert into [Units] ([Code], [Version], [Credits]) values (?, ?, '4')", Split(s, "|")(0), Val(Split(s, "|")(1)))
        Next
        f.cmdPopups.PerformClick()
        f.lstPopups.SelectedIndex = 0
        Fill(f.UcCourses1.txtCourse, "Carpentry")
        ' With the default setting, adding 497 takes both its versions. After "Load versions" is
        ' saved as "1", adding 498 takes only version 3, so the course ends with three rows.
        f.UcCourses1.txtUnit.Text = "497"
        f.UcCourses1.cmdAddunit.PerformClick()
        gw.save_default("Load versions", "1")
        f.UcCourses1.txtUnit.Text = "498"
        f.UcCourses1.cmdAddunit.PerformClick()
        Assert.Equal({"497 1", "497 2", "498 3"}, Table("Select [Unit], [Version] from [Course units] order by [Unit], [Version]").Rows.Cast(Of Data.DataRow).Select(Function(r) r(0) & " " & r(1)).ToArray())
    End Sub

    <Fact>
    Public Sub Assessors_and_doctors_are_edited_and_deleted()
        Dim f = Config()
        f.cmdPopups.PerformClick()
        f.lstPopups.SelectedIndex = 4
        f.cmdAddAssessor.PerformClick()
        Fill(f.txtAssessor, "Jo Smith")
        Fill(f.txtAssEmail, "jo@nz")
        f.lstPopups.SelectedIndex = 5
        f.cmdAddDoctor.PerformClick()
        Fill(f.txtDoctor, "Dr Who")
        Fill(f.txtDocAddress, "1 Main Road")
        Fill(f.txtDocPhone, "555")
        ' Each field is expected to be saved as it is filled, with no separate save step.
        Assert.Equal("jo@nz", Table("Select [Email] from [Assessors] where [Assessor] = 'Jo Smith'").Rows(0)(0))
        Assert.Equal({"Dr Who", "1 Main Road", "555"}, Table("Select [Doctor], [Address], [Phone] from [Doctors]").Rows(0).ItemArray.Select(Function(o) o.ToString).ToArray())

        ' Picking grid row 1 loads the saved doctor for editing, so the new phone updates that row
        ' rather than adding another.
        f.cmdAddDoctor.PerformClick()
        ClickCell(f.grdDoctors, 1, 1)
        Fill(f.txtDocPhone, "777")
        Assert.Equal("777", Table("Select [Phone] from [Doctors]").Rows(0)(0))
        ' After the delete, the grid is expected to hold only its header row and the name box to
        ' be empty.
        f.cmdDeleteDoctor.PerformClick()
        Assert.Equal(0, Table("Select * from [Doctors]").Rows.Count)
        Assert.Equal(1, f.grdDoctors.Rows)
        Assert.Equal("", f.txtDoctor.Text)
    End Sub

    <Fact>
    Public Sub Financials_add_up_and_print()
        Dim f = Config()
        Dim lAnna = Student("Smith", "Anna")
        With New gw.WDABase
            ' Costs holds entries each closed by ~, as date|item|amount|category: 25.00 for
            ' Equipment and 10 for Transport.
            .update("Insert into [Placements] ([Student ID], [Title], [Costs]) values (" & lAnna & ", 'Retail', '01/02/2025|Boots|25.00|Equipment|~01/03/2025|Bus|10|Transport|~')")
            .Dispose()
        End With
        f.cmdExpenditure.PerformClick()
        Assert.Equal(5, f.TabControl1.SelectedIndex)
        Fill(f.txtIncome, "5000")
        Fill(f.txtBForward, "250.5")
        ' This is set up before the Click that opens the comment dialog; the dialog's lines are
        ' item|amount pairs.
        OnDialog(Of gw.frmGWComment)(Sub(d)
                                         d.txtComment.Text = "Salary|1000" & vbCrLf & "Phone|20.50" & vbCrLf
                                         d.Button1.PerformClick()
                                     End Sub)
        Raise(f.txtDetails1, "Click")
        OnDialog(Of gw.frmGWComment)(Sub(d)
                                         d.txtComment.Text = "Boots for all|50"
                                         d.Button1.PerformClick()
                                     End Sub)
        Raise(f.txtOvers7, "Click")
        ' The two lines are saved joined by ~. The details box shows the item names joined by ";
        ' ", and the total is 1000 + 20.50 = 1020.50.
        Assert.Equal("Salary|1000~Phone|20.50~", Table("Select [Details] from [Costs] where [Type] = 'OCoordadmin'").Rows(0)(0))
        Assert.Equal("Salary; Phone", f.txtDetails1.Text)
        Assert.Equal("1020.50", f.txtTotal1.Text)
        Assert.Equal("Boots for all", f.txtStudets7.Text)
        Assert.Equal({"1020.50", "0.00", "0.00", "1020.50"}, {f.txtOH1.Text, f.txtStuds1.Text, f.txtOthers1.Text, f.txtGTotal1.Text})
        ' Row 7 adds the student's 25.00 equipment cost to the 50 from the dialog, giving 75.00;
        ' row 4 gets the 10 transport cost.
        Assert.Equal({"0.00", "25.00", "50.00", "75.00"}, {f.txtOH7.Text, f.txtStuds7.Text, f.txtOthers7.Text, f.txtGTotal7.Text})
        Assert.Equal("10.00", f.txtStuds4.Text)
        ' The grand total is 1020.50 + 75.00 + 10.00 = 1105.50, net income is 5000 + 250.5 =
        ' 5250.50, and the balance is 5250.50 - 1105.50 = 4145.00.
        Assert.Equal({"1105.50", "5250.50", "4145.00"}, {f.txtGTotal.Text, f.txtNetIncome.Text, f.txtBalance.Text})

        ' Button2 of the dialog is expected to leave the total as it was.
        OnDialog(Of gw.frmGWComment)(Sub(d) d.Button2.PerformClick())
        Raise(f.txtTotal1, "Click")
        Assert.Equal("1020.50", f.txtTotal1.Text)

        gw.save_default("Margins 117", "20|20|10|10|Happy")
        ' The print button sits on page 3 of TabControl3, which is selected and given a DoEvents
        ' before the click.
        f.TabControl3.SelectedIndex = 3
        Application.DoEvents()
        f.cmdPrintcosts.PerformClick()
        Dim s = f.cpd1.Text
        Assert.Contains("Income and Expenditure Summary", s)
        Assert.Contains("Purchase of equipment/clothing", s)
        Assert.Contains("4145.00", s)
        Assert.Equal("Income and expenditure summary printed", Messages.Last())
    End Sub

    <Fact>
    Public Sub Student_costs_of_a_category_open_from_the_summary()
        Dim f = Config()
        Dim lAnna = Student("Smith", "Anna")
        With New gw.WDABase
            ' The second entry has an item but no amount or category.
            .update("Insert into [Placements] ([Student ID], [Title], [Costs]) values (" & lAnna & ", 'Retail', '01/02/2025|Boots|25.00|Equipment|~02/02/2025|Gloves|~')")
            .Dispose()
        End With
        Dim sSeen As String = ""
        f.cmdExpenditure.PerformClick()
        ' The dialog's label and columns 1 to 5 of each grid row, header row included, are joined
        ' with | and read before Button1 is pressed.
        OnDialog(Of gw.frmGWStudentCosts)(Sub(d)
                                              sSeen = d.Label1.Text
                                              For r = 0 To d.grdCosts.Rows - 1
                                                  For c = 1 To 5
                                                      sSeen = sSeen & "|" & d.grdCosts.Cell(r, c).Text
                                                  Next
                                              Next
                                              d.Button1.PerformClick()
                                          End Sub)
        Raise(f.txtStuds7, "Click")
        Assert.StartsWith("Cost Category : Purchase of equipment/clothing", sSeen)
        Assert.Contains("|Smith, Anna|01/02/2025|Placement : Retail|Boots|25.00|", sSeen)
        ' The entry without an amount is expected to show 0.00 and leave the total at 25.00.
        Assert.Contains("|Gloves|0.00|", sSeen)
        Assert.EndsWith("|Total cost||||25.00", sSeen)
    End Sub

    <Fact>
    Public Sub Employer_added_after_another_is_shown_starts_without_its_email()
        Dim f = Config()
        Run("Insert into [Employers] ([Employer], [Email]) values ('Acme', 'jo@acme.nz')")
        f.cmdPopups.PerformClick()
        f.lstPopups.SelectedIndex = 1
        With f.UcEmployers1
            .load_employers()
            ' Showing the first employer fills the email box, and Add must clear it. Saving the
            ' box's own text for the new employer should therefore store an empty address.
            ClickCell(.grdEmployers, 1, 1)
            Assert.Equal("jo@acme.nz", .txtEmpEmail.Text)
            .cmdAddemployer.PerformClick()
            Fill(.txtEmployer, "Beta")
            Fill(.txtEmpEmail, .txtEmpEmail.Text)
        End With
        Assert.Equal("", Value("Select [Email] from [Employers] where [Employer] = 'Beta'"))
    End Sub

    <Fact>
    Public Sub User_added_with_view_only_rights_works_view_only()
        Dim f = Config()
        f.cmdUsers.PerformClick()
        Assert.Equal(6, f.TabControl1.SelectedIndex)
        f.cmdAdduser.PerformClick()
        Fill(f.txtLogin, "Kim")
        Fill(f.txtPassword, "pass 1")
        ' View-only plus print-lists is expected to give rights 011000. The password is stored in
        ' a form that decode_password turns back into the typed text.
        f.chkViewonly.Checked = True
        f.chkPrintlists.Checked = True
        Dim r = Table("Select * from [Users]").Rows(0)
        Assert.Equal("Kim", r("Login"))
        Assert.Equal("011000", r("Rights"))
        Assert.NotEqual("pass 1", r("Password"))
        Assert.Equal("pass 1", gw.decode_password(r("Password")))
        f.cmdViewPassword.PerformClick()
        Assert.True(f.lblPassword.Visible)
        Assert.Equal("pass 1", f.lblPassword.Text)

        ' The login is given in lower case, so the test also expects logins to match regardless of
        ' case.
        Dim m = Relogin("kim", "pass 1")
        Assert.Equal("011000", gw.sRights)
        Assert.True(m.cmdPrints.Enabled)
        Assert.False(m.cmdConfiguration.Enabled)
        ' The students form opened by a view-only user is expected to have Panel3 disabled.
        m.cmdStudents.PerformClick()
        Application.DoEvents()
        Assert.False(My.MyProject.Forms.frmGWStudents.Panel3.Enabled)
    End Sub

    <Fact>
    Public Sub User_rules_are_kept()
        Dim f = Config()
        f.cmdUsers.PerformClick()
        f.cmdAdduser.PerformClick()
        ' Ticking a right before a login exists is refused and the tick undone.
        f.chkConfig.Checked = True
        Assert.Equal("Please give the user a login first!", Messages.Last())
        Assert.False(f.chkConfig.Checked)
        Fill(f.txtLogin, "Kim")
        ' Students and view-only exclude each other: ticking either clears the other, leaving
        ' rights 100000.
        f.chkStudents.Checked = True
        f.chkViewonly.Checked = True
        Assert.False(f.chkStudents.Checked)
        f.chkStudents.Checked = True
        Assert.False(f.chkViewonly.Checked)
        Assert.Equal("100000", Table("Select [Rights] from [Users]").Rows(0)(0))
        ' An 11-character password is one over the limit, so it is refused and the stored password
        ' stays empty.
        Fill(f.txtPassword, "12345678901")
        Assert.Equal("Please choose another password of up to 10 characters", Messages.Last())
        Assert.Equal("", Table("Select [Password] from [Users]").Rows(0)(0))

        f.cmdAdduser.PerformClick()
        ' A login differing only in case is refused.
        Fill(f.txtLogin, "KIM")
        Assert.Equal("You already have a user with this login.", Messages.Last())
        Assert.Equal(1, Table("Select * from [Users]").Rows.Count)
        f.lstUsers.SelectedIndex = 0
        Assert.True(f.chkStudents.Checked)
        ' The first delete is answered No and keeps the user. The second, with no answer queued,
        ' is expected to delete the user and empty the list.
        Answers.Enqueue(DialogResult.No)
        f.cmdDeluser.PerformClick()
        Assert.Equal(1, Table("Select * from [Users]").Rows.Count)
        f.cmdDeluser.PerformClick()
        Assert.Equal(0, Table("Select * from [Users]").Rows.Count)
        Assert.Equal(0, f.lstUsers.Items.Count)

        ' With these rights set directly, the Users button is expected to refuse to open the tab.
        gw.sRights = "101110"
        f.cmdUsers.PerformClick()
        Assert.Equal("You do not have the right to edit users", Messages.Last())
    End Sub
End Class
