Imports System.Data

Public Class UtilitiesTests

    ' ---- helpers ----

    Private Function Utilities(ByVal m As gw.frmGWMain) As gw.frmGWUtilities
        ' Opening the utilities form through the main form's button, then letting queued messages
        ' run, means its load code has finished before the test reads or changes anything on it.
        m.cmdUtilities.PerformClick()
        Application.DoEvents()
        ' The default instance is the form the click just showed, so every later click and field
        ' change in a test acts on that open window.
        Dim u = My.MyProject.Forms.frmGWUtilities
        ' The compact's three stages wait two seconds each; the tests need not.
        u.Timer2.Interval = 20
        u.Timer3.Interval = 20
        u.Timer4.Interval = 20
        Return u
    End Function

    ''' <summary>
    ''' Maps a year to its database file in the application folder: "2025" gives AppDir\gw2025.mdb,
    ''' which is the name the EndsWith checks on gw.dbname expect.
    ''' </summary>
    Private Function YearFile(ByVal sYear As String) As String
        Return Path.Combine(AppDir, "gw" & sYear & ".mdb")
    End Function

    ''' <summary>The rows of sSQL on the open year, or on year sYear.</summary>
    Private Function Rows(ByVal sSQL As String, Optional ByVal sYear As String = "") As DataTable
        ' Each query opens its own connection and disposes it afterwards, so the helpers hold
        ' nothing open between the steps of a test.
        Dim dt As New DataTable
        Dim w As New gw.WDABase
        ' An empty sYear passes an empty path, which the tests use for the year the program
        ' currently has open; any other year is opened by its file name.
        w.OpenConnection(If(sYear = "", "", YearFile(sYear)))
        w.SQL = sSQL
        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        w.FillDataTable(dt)
        w.Dispose()
        Return dt
    End Function

    Private Function Value(ByVal sSQL As String, Optional ByVal sYear As String = "") As String
        Dim dt = Rows(sSQL, sYear)
        ' Gives Nothing when there is no row, else the first cell of the first row as text;
        ' joining it to "" turns a NULL cell into an empty string, a count into "0" and a boolean
        ' into "True" or "False".
        Return If(dt.Rows.Count = 0, Nothing, "" & dt.Rows(0)(0))
    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows, with the same open-or-name-the-year rule as Rows.
    ''' </summary>
    Private Sub Exec(ByVal sSQL As String, Optional ByVal sYear As String = "")
        Dim w As New gw.WDABase
        w.OpenConnection(If(sYear = "", "", YearFile(sYear)))
        w.SQL = sSQL
        w.InitialiseCommand()
        ' No adapter is built here; the command is executed directly and its row count is ignored.
        w.Command.ExecuteNonQuery()
        w.Dispose()
    End Sub

    ''' <summary>
    ''' Waits for work that the form finishes on its timers: message processing lets those ticks run
    ''' on this thread, and the 20-second limit keeps a stuck run from hanging the suite.
    ''' </summary>
    Private Sub Pump(ByVal bDone As Func(Of Boolean))
        Dim tEnd = Now.AddSeconds(20)
        Do Until bDone() OrElse Now > tEnd
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' The condition is checked once more after the loop, so a run that timed out fails here
        ' instead of passing unnoticed.
        Assert.True(bDone())
    End Sub

    ''' <summary>Runs act while a timer types sText into the comment dialog and presses Proceed.</summary>
    Private Sub WithComment(ByVal sText As String, ByVal act As Action)
        ' The comment dialog is modal, so act does not return until the dialog closes; this timer
        ' runs inside the dialog's message loop and fills it in every 50 ms until it finds the
        ' dialog.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of gw.frmGWComment)().FirstOrDefault()
                               ' The form can be in OpenForms before it is shown, so text is typed
                               ' only once it is visible.
                               If f IsNot Nothing AndAlso f.Visible Then
                                   ' The timer is stopped before Proceed is pressed, so one tick
                                   ' answers the dialog and no second tick types into a later one.
                                   t.Stop()
                                   f.txtComment.Text = sText
                                   f.Button1.PerformClick()
                               End If
                           End Sub
        t.Start()
        act()
        ' Disposed once act returns; if no dialog ever appeared, nothing was typed and the test's
        ' own checks find that out.
        t.Dispose()
    End Sub

    Private Sub Sqlite(ByVal sFile As String, ByVal sSQL As String)
        ' Runs the sqlite3 command-line tool on the quoted file path and feeds it the SQL through
        ' standard input, so sqlite3 must be on the PATH.
        Dim p As New Diagnostics.ProcessStartInfo("sqlite3", """" & sFile & """") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Dim pr = Diagnostics.Process.Start(p)
        pr.StandardInput.Write(sSQL)
        ' Closing standard input ends the sqlite3 session, which is what lets WaitForExit return.
        pr.StandardInput.Close()
        pr.WaitForExit()
    End Sub

    ' ---- end of year ----

    <Fact>
    Public Sub Rollover_makes_next_year_with_reference_tables_kept_and_year_tables_empty()
        ' One row goes into each kind of table: students, placements and notes are yearly data,
        ' while employers are kept across years.
        Dim m = Start({"2024"}, "2024")
        Exec("Insert into [Students] ([Family name]) Values ('Smith')")
        Exec("Insert into [Placements] ([Student ID], [Title]) Values (1, 'Chef')")
        Exec("Insert into [Employers] ([Employer], [Current]) Values ('Acme', 0)")
        Exec("Insert into [Notes] ([Details]) Values ('Ring')")
        Dim u = Utilities(m)
        u.cmdEOY.PerformClick()
        ' Label6 stays hidden because no 2025 file exists yet; the existing-year tests below
        ' expect it to be shown.
        Assert.False(u.Label6.Visible)
        ' With optEmp2 chosen, Acme is stored with Current 0 but comes out True in 2025.
        u.optEmp2.Checked = True
        u.cmdRollover.PerformClick()
        ' The rollover finishes on the form's timers, so the test waits until the main form
        ' reports the new year.
        Pump(Function() m.lblYear.Text = "Year : 2025")
        Assert.Contains(Messages, Function(s) s.StartsWith("All done!") And s.Contains("2025 has been created"))
        Assert.Equal("0", Value("Select count(*) from [Students]", "2025"))
        Assert.Equal("0", Value("Select count(*) from [Placements]", "2025"))
        Assert.Equal("0", Value("Select count(*) from [Notes]", "2025"))
        Assert.Equal("True", Value("Select [Current] from [Employers] where [Employer] = 'Acme'", "2025"))
        ' The year rolled from keeps its data; the switch opens the new year and makes it the default.
        Assert.Equal("1", Value("Select count(*) from [Students]", "2024"))
        Assert.EndsWith("gw2025.mdb", gw.dbname)
        ' The default year is read back from {prefyear}.cfg in the application folder, trimmed of
        ' line endings.
        Assert.Equal("2025", Trim(File.ReadAllText(Path.Combine(AppDir, "{prefyear}.cfg"))))
    End Sub

    <Fact>
    Public Sub Rollover_into_an_existing_year_refreshes_settings_and_lists_but_keeps_its_students()
        ' Both year files exist here, so the rollover writes into a 2025 that already holds data.
        Dim m = Start({"2024", "2025"}, "2024")
        Exec("Insert into [Employers] ([Employer]) Values ('Acme')")
        Exec("Insert into [Doctors] ([Doctor]) Values ('Dr Who')")
        ' The setting is saved while 2024 is open, so finding 555 in 2025 shows that defaults are
        ' carried forward.
        gw.save_default("Schoolnumber", "555")
        Exec("Insert into [Students] ([Family name]) Values ('Kept')", "2025")
        ' 2025's own employer 'Old' is gone afterwards and only Acme remains, so the reference
        ' lists are replaced, not merged.
        Exec("Insert into [Employers] ([Employer]) Values ('Old')", "2025")
        Dim u = Utilities(m)
        u.cmdEOY.PerformClick()
        Assert.True(u.Label6.Visible)
        ' DialogResult.No is queued before the click; the run then ends with 2024 still open and
        ' 2025's student untouched.
        Answers.Enqueue(DialogResult.No)
        u.cmdRollover.PerformClick()
        ' The run is treated as over once Label104's text ends in "Meg".
        Pump(Function() u.Label104.Text.EndsWith("Meg"))
        ' Exactly one "All done!" message proves the completion step ran once and did not repeat.
        Assert.Equal(1, Messages.Where(Function(s) s.StartsWith("All done!")).Count())
        Assert.Equal("Kept", Value("Select [Family name] from [Students]", "2025"))
        Assert.Equal("Acme", Value("Select group_concat([Employer]) from [Employers]", "2025"))
        Assert.Equal("Dr Who", Value("Select group_concat([Doctor]) from [Doctors]", "2025"))
        Assert.Equal("555", Value("Select [Value] from [Defaults] where [Description] = 'Schoolnumber'", "2025"))
        Assert.Equal("Year : 2024", m.lblYear.Text)
        Assert.EndsWith("gw2024.mdb", gw.dbname)
    End Sub

    <Fact>
    Public Sub Rollover_into_an_existing_year_makes_all_employers_non_current_when_chosen()
        Dim m = Start({"2024", "2025"}, "2024")
        Exec("Insert into [Employers] ([Employer], [Current]) Values ('Acme', 1)")
        Dim u = Utilities(m)
        u.cmdEOY.PerformClick()
        ' With optEmp3 chosen, Acme is stored as current in 2024 but arrives in 2025 as not
        ' current.
        u.optEmp3.Checked = True
        Answers.Enqueue(DialogResult.No)
        u.cmdRollover.PerformClick()
        Pump(Function() u.Label104.Text.EndsWith("Meg"))
        Assert.Equal(1, Messages.Where(Function(s) s.StartsWith("All done!")).Count())
        Assert.Equal("False", Value("Select [Current] from [Employers] where [Employer] = 'Acme'", "2025"))
    End Sub

    ' ---- emails, backup ----

    <Fact>
    Public Sub Student_emails_are_collected_to_the_clipboard()
        Dim m = Start()
        ' Three students: B holds two addresses in one field, separated by a comma, and C has
        ' none.
        Exec("Insert into [Students] ([Family name], [Email]) Values ('A', 'a@x.nz'), ('B', 'b@x.nz,c@x.nz'), ('C', '')")
        Dim u = Utilities(m)
        u.cmdEmails.PerformClick()
        u.cmdStudentemails.PerformClick()
        ' Each address is followed by a semicolon, B's two addresses are split apart, and C's
        ' empty field adds nothing; the count line still says 3 students.
        Assert.Equal("a@x.nz;b@x.nz;c@x.nz;", u.txtEmails.Text)
        Assert.Equal("3 student emails found (from 3 students)", u.Label12.Text)
        Assert.Equal("a@x.nz;b@x.nz;c@x.nz;", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub Backup_copies_to_the_folder_and_restore_copies_it_back()
        Dim m = Start({"2024"}, "2024")
        Dim sDir = TempDir()
        ' Backupdir is stored with a trailing slash, and the copy must land in that folder under
        ' the year file's own name.
        gw.save_default("Backupdir", sDir & "/")
        Exec("Insert into [Students] ([Family name]) Values ('Before')")
        Dim u = Utilities(m)
        u.cmdCopyDatabase.PerformClick()
        u.Button1.PerformClick()
        Assert.True(File.Exists(Path.Combine(sDir, "gw2024.mdb")))
        Assert.True(IsDate(gw.get_default("Backupdate")))
        Exec("Insert into [Students] ([Family name]) Values ('After')")
        ' Restoring copies the backup over the open database, so the 'After' row inserted since
        ' the backup disappears.
        u.Button2.PerformClick()
        Assert.Contains(Messages, Function(s) s.StartsWith("ARe you SURE"))
        Assert.Equal("Before", Value("Select group_concat([Family name]) from [Students]"))
    End Sub

    ' ---- export ----

    <Fact>
    Public Sub Export_design_writes_the_csv_with_its_chosen_fields()
        Dim m = Start()
        ' The doubled quotes in the SQL store the first name Bo "B", which checks quote escaping
        ' in the output.
        Exec("Insert into [Students] ([Family name], [First names], [Email]) Values ('Zed', 'Amy', 'z@x.nz'), ('Able', 'Bo ""B""', '')")
        ' The export design is a title plus a pipe-separated Fields string; the expected header
        ' shows it yields First names, Family name and Email in that order.
        Exec("Insert into [Exports] ([Title], [Fields]) Values ('Names', '2|1|14|~0')")
        Dim u = Utilities(m)
        u.cmdDataExport.PerformClick()
        u.lstFormats.SelectedIndex = 0
        Assert.Equal(4, u.grdFields.Rows)
        Dim sFile = Path.Combine(TempDir(), "out.csv")
        u.txtDestination.Text = sFile
        u.chkQuotes.Checked = True
        u.cmdExport.PerformClick()
        ' With quotes on, every field is wrapped in quotes and inner quotes are doubled, so Bo "B"
        ' becomes "Bo ""B""" and the empty email becomes ""; rows come out in family-name order,
        ' Able before Zed.
        Assert.Equal({"""First names"",""Family name"",""Email""", """Bo """"B"""""",""Able"",""""", """Amy"",""Zed"",""z@x.nz"""}, File.ReadAllLines(sFile))
    End Sub

    <Fact>
    Public Sub Export_of_employers_without_quotes_and_its_checks()
        Dim m = Start()
        Exec("Insert into [Employers] ([Employer], [Category]) Values ('Acme', 'Retail')")
        ' Two placements point at employer 1, which gives the count of 2 in the last column.
        Exec("Insert into [Placements] ([Student ID], [Employer ID]) Values (1, 1), (2, 1)")
        Exec("Insert into [Exports] ([Title], [Fields]) Values ('Emp', '104|153|158|~1')")
        Dim u = Utilities(m)
        u.cmdDataExport.PerformClick()
        ' Export without a chosen design gives the "No data fields" message; choosing the design
        ' then reports the missing destination.
        u.cmdExport.PerformClick()
        Assert.Equal("No data fields have been selected", Messages.Last())
        u.lstFormats.SelectedIndex = 0
        ' Choosing this saved design switches the record type to employers on its own.
        Assert.True(u.optEmployers.Checked)
        u.cmdExport.PerformClick()
        Assert.Equal("You have not yet specified the destination file", Messages.Last())
        Dim sFile = Path.Combine(TempDir(), "emp.csv")
        u.txtDestination.Text = sFile
        u.cmdExport.PerformClick()
        ' chkQuotes is left unchecked here, so the fields come out bare.
        Assert.Equal({"Employer,Category,Number of placements", "Acme,Retail,2"}, File.ReadAllLines(sFile))
    End Sub

    ' ---- standards ----

    <Fact>
    Public Sub A_standard_is_added_then_fixed_and_bad_entries_are_refused()
        Dim m = Start()
        Dim u = Utilities(m)
        u.cmdNZQA.PerformClick()
        u.Button8.PerformClick()
        u.txtCode.Text = "12345"
        u.txtVersion.Text = "2"
        u.txtLevel.Text = "3"
        u.txtCredits.Text = "4"
        u.txtTitle.Text = "Do it"
        u.txtDomain.Text = "Work"
        ' The first Button9 press adds the standard; pressing it again for the same code updates
        ' that row instead of adding another.
        u.Button9.PerformClick()
        Assert.Equal("New standard successfully added to the database.", Messages.Last())
        u.txtCredits.Text = "6"
        u.Button9.PerformClick()
        Assert.Equal("Unit 12345 successfully updated.", Messages.Last())
        u.txtLevel.Text = "9"
        ' Level 9 is refused, so the row keeps level 3; the final check shows one row with the
        ' updated 6 credits.
        u.Button9.PerformClick()
        Assert.StartsWith("Invalid level", Messages.Last())
        Assert.Equal("1|3|6|Do it", Value("Select count(*) || '|' || max([Level]) || '|' || max([Credits]) || '|' || max([Title]) from [Units]"))
    End Sub

    <Fact>
    Public Sub The_standards_file_is_imported_into_Units()
        Dim m = Start()
        Exec("Insert into [Units] ([Code], [Version], [Level], [Credits], [Title]) Values ('12345', 2, 1, 1, 'Old')")
        Dim sFile = Path.Combine(AppDir, "standards.txt")
        ' The pipe-separated file has a header row and a trailing blank line: 12345 already exists
        ' and gets overwritten, 22222 is new, and the count of 2 shows the header and blank line
        ' are skipped.
        File.WriteAllLines(sFile, {"Code|Version|Level|Credits|Title|Domain", "12345|2|3|4|New title|Work", "22222|1|2|5|Other|Trade", ""})
        Try
            Dim u = Utilities(m)
            u.cmdNZQA.PerformClick()
            Assert.False(u.grpDone.Visible)
            u.Button5.PerformClick()
            ' The message names the file under gw.sApppath, joined with a backslash.
            Assert.Equal("2 standards imported from " & gw.sApppath & "\standards.txt", Messages.Last())
            Assert.Equal("12345|2|3|4|New title|Work;22222|1|2|5|Other|Trade", Value("Select group_concat([Code] || '|' || [Version] || '|' || [Level] || '|' || [Credits] || '|' || [Title] || '|' || [Domain], ';') from (Select * from [Units] order by [Code])"))
            Assert.True(u.grpDone.Visible)
        Finally
            ' The file sits in the shared application folder, so it is deleted even when an
            ' assertion fails.
            File.Delete(sFile)
        End Try
    End Sub

    ' ---- MUSAC and KAMAR ----

    <Fact>
    Public Sub Musac_update_sets_results_records_missing_standards_and_refreshes_details()
        Dim m = Start()
        Dim sDir = TempDir()
        ' Builds an SQLite file with the Cells tables the MUSAC update reads; one student (NSN
        ' 111) has results for 90123, 12345 and 90999.
        Sqlite(Path.Combine(sDir, "cm.mdb"), "CREATE TABLE Cells0 ([Row] INTEGER, [Col] INTEGER, [Data] TEXT); CREATE TABLE Cells1 ([Row] INTEGER, [Col] INTEGER, [Data] TEXT);" &
               "CREATE TABLE Cells5 ([Row] INTEGER, [Col] INTEGER, [Data] TEXT); CREATE TABLE Cells9 ([Row] INTEGER, [Code] TEXT, [Achievement] TEXT);" &
               "INSERT INTO Cells5 VALUES (7, 120001, '111'); INSERT INTO Cells1 VALUES (7, 1, 'Smyth'), (7, 2, 'Jo'); INSERT INTO Cells0 VALUES (7, 16, '13');" &
               "INSERT INTO Cells9 VALUES (7, '9012302E', 'A'), (7, '1234501E', 'A'), (7, '9099901E', 'M');")
        ' CMPath points the MUSAC update at the folder that holds cm.mdb.
        gw.save_default("CMPath", sDir)
        Exec("Insert into [Students] ([Family name], [First names], [Year], [NSN]) Values ('Smith', 'Jo', '12', '111'), ('None', 'Here', '12', '222')")
        Exec("Insert into [Placement units] ([Student ID], [Placement ID], [Unit], [Version], [Result]) Values (1, 1, '90123', 2, ''), (2, 2, '90123', 2, '')")
        Exec("Insert into [Student course units] ([Student ID], [Course ID], [Unit], [Version], [Result]) Values (1, 1, '12345', 1, 'X')")
        Dim u = Utilities(m)
        u.cmdUpdate.PerformClick()
        u.cmdMusac1.PerformClick()
        ' Only student 1 (NSN 111) is in the file, so their 90123 result becomes A, while student
        ' 2's stays empty; that is why the joined list reads "A,".
        Assert.Equal("A,", Value("Select group_concat([Result]) from [Placement units] order by [ID]"))
        ' The course unit's X survives even though the file has an A for 12345.
        Assert.Equal("X", Value("Select [Result] from [Student course units]"))
        ' 90999 matches no unit held for the student, so it is recorded in Missing_Standards as
        ' standard 90999, version 1, result M, and also listed as unmatched.
        Assert.Equal("111|90999|1|M", Value("Select [StudentNSN] || '|' || [Standard] || '|' || [Version] || '|' || [Result] from [Missing_Standards]"))
        Assert.Contains("Unmatched : 9099901E", u.lstChanges.Items.Cast(Of String))
        ' The second step refreshes names and year level from the file, so Smith becomes Smyth,
        ' and it lists the student with NSN 222, who is not in the file.
        u.cmdMusac2.PerformClick()
        Assert.Equal("Smyth|Jo|13", Value("Select [Family name] || '|' || [First names] || '|' || [Year] from [Students] where [NSN] = '111'"))
        Assert.Contains("Not found in MUSAC : None, Here", u.lstChanges.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Kamar_update_takes_better_results_records_missing_standards_and_refreshes_details()
        Dim m = Start()
        ' KAMAR mode is switched on through both the CMPath default and gw.bKamar; the finally
        ' block turns bKamar off again so later tests are not affected.
        gw.save_default("CMPath", "KAMAR")
        gw.bKamar = True
        Dim sFile = Path.Combine(AppDir, "selbetor.csv")
        ' S lines carry a student's details and R lines carry results for the student above them;
        ' the second student, NSN 999, has no match in the database.
        File.WriteAllLines(sFile, {"H,School",
            "S,L1,111,x,Smyth,,Jojo,Joanne,Jo,x,x,x,13,F,x,x,01/05/2008,x,x,x,x,x,021 555,jo@x.nz,1 Main St,Town,,,9010",
            "R,x,90123,2,E", "R,x,90124,1,A", "R,x,90125,1,A", "R,x,90999,1,M",
            "S,L2,999,x,Nobody", "R,x,90123,2,E"})
        Try
            Exec("Insert into [Students] ([Family name], [First names], [NSN]) Values ('Smith', 'Jo', '111')")
            Exec("Insert into [Placement units] ([Student ID], [Unit], [Version], [Result]) Values (1, '90123', 2, 'A'), (1, '90124', 1, 'E')")
            Exec("Insert into [Student course units] ([Student ID], [Unit], [Version], [Result]) Values (1, '90125', 1, 'X')")
            Dim u = Utilities(m)
            u.cmdUpdate.PerformClick()
            ' In KAMAR mode the update opens on tab 8, not the MUSAC tab.
            Assert.Equal(8, u.TabControl1.SelectedIndex)
            u.cmdKamar1.PerformClick()
            ' Only better results replace stored ones: 90123 goes from A to E, while 90124 stays E
            ' even though the file says A.
            Assert.Equal("E,E", Value("Select group_concat([Result]) from [Placement units] order by [ID]"))
            Assert.Equal("X", Value("Select [Result] from [Student course units]"))
            Assert.Equal("111|90999|1|M", Value("Select group_concat([StudentNSN] || '|' || [Standard] || '|' || [Version] || '|' || [Result]) from [Missing_Standards]"))
            u.cmdKamar2.PerformClick()
            ' After the second step the student's details come from the S line, while First names
            ' stays Jo.
            Assert.Equal("Smyth|Jo|Jojo|13|F|01/05/2008|021 555|jo@x.nz|1 Main St|9010", Value("Select [Family name] || '|' || [First names] || '|' || [Preferred name] || '|' || [Year] || '|' || [Gender] || '|' || [Date of birth] || '|' || [Home phone] || '|' || [Email] || '|' || [Address1] || '|' || [Postcode] from [Students]"))
        Finally
            File.Delete(sFile)
            gw.bKamar = False
        End Try
    End Sub

    ' ---- find employers, compact, credits ----

    <Fact>
    Public Sub Employers_are_found_across_the_chosen_years_and_printed()
        ' Two years with 2025 open, so the search has to read the 2024 file as well as the current
        ' one.
        Dim m = Start({"2024", "2025"}, "2025")
        Exec("Insert into [Employers] ([Employer], [Contact]) Values ('Acme Ltd', 'Ann'), ('Other', 'Bob')", "2024")
        Exec("Insert into [Employers] ([Employer], [Contact]) Values ('ACME Two', 'Cy')", "2025")
        Dim u = Utilities(m)
        u.cmdEmployers.PerformClick()
        ' The years grid has a header row plus one row per year, which is why rows 1 and 2 are the
        ' ones marked below.
        Assert.Equal(3, u.grdYears.Rows)
        u.Button4.PerformClick()
        Assert.Equal("No search criteria specified", Messages.Last())
        ' Lowercase "acme" finds both "Acme Ltd" and "ACME Two", so the match ignores case;
        ' "Other" is left out.
        u.txtEmpName.Text = "acme"
        u.Button4.PerformClick()
        Assert.Equal("No year(s) selected", Messages.Last())
        ' A year counts as chosen when its cell is coloured Aqua; with none coloured, the search
        ' reports "No year(s) selected".
        u.grdYears.Cell(1, 1).BackColor = Drawing.Color.Aqua
        u.grdYears.Cell(2, 1).BackColor = Drawing.Color.Aqua
        u.Button4.PerformClick()
        Dim sFound = String.Join("|", Enumerable.Range(1, u.grdResults.Rows - 1).Select(Function(i) u.grdResults.Cell(i, 1).Text))
        Assert.Contains("Employer : Acme Ltd (2024)  Contact : Ann", sFound)
        Assert.Contains("Employer : ACME Two (2025)  Contact : Cy", sFound)
        Assert.DoesNotContain("Other", sFound)
        ' Searching other years leaves the open database on 2025.
        Assert.EndsWith("gw2025.mdb", gw.dbname)
        ' A margins default is saved before printing; the tests then check the text put into cpd1.
        gw.save_default("Margins 0", "20|20|10|10|Happy")
        u.Button6.PerformClick()
        Assert.Contains("Search Results", u.cpd1.Text)
        Assert.Contains("Employer : Acme Ltd (2024)", u.cpd1.Text)
    End Sub

    <Fact>
    Public Sub Compact_and_repair_shrinks_the_database_and_keeps_its_data()
        Dim m = Start()
        Exec("Insert into [Students] ([Family name]) Values ('Kept')")
        ' A 2 MB note that is inserted and then deleted leaves the file large, so a successful
        ' compact should more than halve its size.
        Exec("Insert into [Notes] ([Details]) Values ('" & New String("x"c, 2000000) & "')")
        Exec("Delete from [Notes]")
        Dim lBefore = New FileInfo(gw.dbname).Length
        Dim u = Utilities(m)
        u.cmdCompact.PerformClick()
        u.Button7.PerformClick()
        ' Compaction runs through the timer stages, and Label104 appears when the last stage is
        ' done.
        Pump(Function() u.Label104.Visible)
        Assert.True(New FileInfo(gw.dbname).Length < lBefore / 2)
        Assert.Equal("Kept", Value("Select [Family name] from [Students]"))
        Assert.False(u.Label96.Visible)
    End Sub

    <Fact>
    Public Sub Check_credits_corrects_units_against_the_standards_list()
        Dim m = Start()
        ' The standards list says 12345 version 2 is worth 4 credits; the unit rows below hold 3,
        ' 4, empty, and 8 for 99999, which is not in the list.
        Exec("Insert into [Units] ([Code], [Version], [Credits]) Values ('12345', 2, 4)")
        Exec("Insert into [Course units] ([Course ID], [Unit], [Version], [Credits]) Values (1, '12345', 2, '3')")
        Exec("Insert into [Placement units] ([Student ID], [Unit], [Version], [Credits]) Values (1, '12345', 2, '4'), (1, '99999', 1, '8')")
        Exec("Insert into [Student course units] ([Student ID], [Unit], [Version], [Credits]) Values (1, '12345', 2, '')")
        Dim u = Utilities(m)
        u.cmdCompact.PerformClick()
        u.cmdCheckcreds.PerformClick()
        Assert.Equal("4", Value("Select [Credits] from [Course units]"))
        Assert.Equal("4,8", Value("Select group_concat([Credits]) from [Placement units] order by [ID]"))
        Assert.Equal("4", Value("Select [Credits] from [Student course units]"))
        ' The course unit is corrected from 3 to 4, the matching placement unit is reported as
        ' correct, and the empty student course unit is filled with 4; 99999 is left at 8 with no
        ' line.
        Assert.Equal({"Course standard 12345 corrected to 4 credits", "Standard 12345 has correct credits", "Standard 12345 corrected to 4 credits"}, u.lstCredits.Items.Cast(Of String).ToArray())
    End Sub

    ' ---- notes, audit trail ----

    <Fact>
    Public Sub Notes_are_added_completed_printed_and_deleted()
        Dim m = Start()
        Dim u = Utilities(m)
        u.cmdNotes.PerformClick()
        Application.DoEvents()
        ' With no notes the grid has two rows, a header and a blank row for a new entry.
        Assert.Equal(2, u.grdNotes.Rows)
        ' Moving into the details cell of the blank row opens the comment dialog; the typed text
        ' is saved with today's date and no completion date.
        WithComment("Ring the employer", Sub() u.grdNotes.MoveTo(1, 2))
        Dim sToday = Format(Today, "dd/MM/yyyy")
        Assert.Equal(sToday & "|Ring the employer|", Value("Select [Date] || '|' || [Details] || '|' || ifnull([Completed], '') from [Notes]"))
        Assert.Equal(3, u.grdNotes.Rows)
        ' Moving into column 3 marks the note completed today, both in the table and in the grid.
        u.grdNotes.MoveTo(1, 3)
        Assert.Equal(sToday, Value("Select [Completed] from [Notes]"))
        Assert.Equal(sToday, u.grdNotes.Cell(1, 3).Text)
        gw.save_default("Margins 0", "20|20|10|10|Happy")
        u.cmdPrintnotes.PerformClick()
        Assert.Equal("Notes printed", Messages.Last())
        Assert.Contains("General Notes from Gateway", u.cpd1.Text)
        Assert.Contains("Ring the employer", u.cpd1.Text)
        ' Clearing the text through the same dialog deletes the note rather than saving it empty.
        WithComment("", Sub() u.grdNotes.MoveTo(1, 2))
        Assert.Equal("0", Value("Select count(*) from [Notes]"))
    End Sub

    <Fact>
    Public Sub A_note_right_clicked_is_deleted()
        Dim m = Start()
        Exec("Insert into [Notes] ([Date], [Details]) Values ('01/02/2025', 'Ring'), ('02/02/2025', 'Write')")
        Dim u = Utilities(m)
        u.cmdNotes.PerformClick()
        ' A right-click on row 1 asks for confirmation and then removes 'Ring', the earlier note;
        ' 'Write' moves up into row 1.
        ClickCell(u.grdNotes, 1, 1, MouseButtons.Right)
        Assert.Equal("Do you wish to remove this entry?", Messages.Last())
        Assert.Equal("Write", Value("Select group_concat([Details]) from [Notes]"))
        Assert.Equal("Write", u.grdNotes.Cell(1, 2).Text)
    End Sub

    <Fact>
    Public Sub Audit_trail_shows_the_newest_entry_first()
        Dim m = Start()
        Exec("Insert into [Audit Trail] ([Date], [User], [Details]) Values ('01/02/2025', 'ann', 'Added Smith'), ('02/02/2025', 'bob', 'Deleted Jones')")
        Dim u = Utilities(m)
        u.cmdAudit.PerformClick()
        ' Three rows are a header plus the two entries, and the 02/02 entry is shown first.
        Assert.Equal(3, u.grdAudit.Rows)
        Assert.Equal("Deleted Jones", u.grdAudit.Cell(1, 3).Text)
        Assert.Equal("ann", u.grdAudit.Cell(2, 2).Text)
    End Sub

    ' ---- TEC ----

    <Fact>
    Public Sub TEC_preparation_copies_placements_and_results_for_the_spreadsheet()
        Dim m = Start()
        Exec("Insert into [Students] ([Family name], [First names], [NSN], [Gender], [Year]) Values ('Smith', 'Jo', '111', 'F', '12')")
        Exec("Insert into [Employers] ([Employer]) Values ('Acme')")
        Exec("Insert into [Placements] ([Student ID], [Employer ID], [Title], [Start date]) Values (1, 1, 'Chef', '01/03/2025')")
        Exec("Insert into [Placement units] ([Student ID], [Unit], [Version], [Credits], [Result]) Values (1, '12345', 2, '4', 'A'), (1, '90123', 1, '3', 'M'), (1, '11111', 1, '2', 'X')")
        Dim u = Utilities(m)
        u.cmdTEC1.PerformClick()
        ' Choosing a district from the 67 listed saves it as the TLA default straight away.
        Assert.Equal(67, u.cmbTLA.Items.Count)
        u.cmbTLA.SelectedItem = "Dunedin City"
        Assert.Equal("Dunedin City", gw.get_default("TLA"))
        u.cmdGatherem.PerformClick()
        ' Each placement becomes one tab-separated line ending in CRLF, with empty fields where
        ' the student or placement has no value, and the saved TLA last.
        Assert.Equal(String.Join(vbTab, {"111", "Smith", "Jo", "", "F", "", "12", "Chef", "", "Acme", "01/03/2025", "", "Dunedin City"}) & vbCrLf, u.txtSpreadsheet.Text)
        Assert.Equal("Smith, Jo : Chef", u.lstTEC1.Items(0))
        u.cmdTEC2.PerformClick()
        u.chkAchievements.Checked = True
        u.cmdGatherResults.PerformClick()
        ' With achievements only, just the 12345 row with result A reaches the clipboard; the M
        ' and X rows do not.
        Assert.Equal(String.Join(vbTab, {"111", "Smith", "Jo", "12345", "2", "4", "A"}) & vbCrLf, Clipboard.GetText())
        u.chkAchievements.Checked = False
        u.cmdGatherResults.PerformClick()
        ' Unchecked, the list gets two entries from the three placement units.
        Assert.Equal(2, u.lstTEC2.Items.Count)
    End Sub

    ' ---- Instant Progress Report, backup reminder ----

    <Fact>
    Public Sub Progress_report_counts_students_standards_and_credits_and_prints()
        Dim m = Start()
        Exec("Insert into [Students] ([Family name]) Values ('A'), ('B')")
        Exec("Insert into [Placements] ([Student ID]) Values (1), (1), (2)")
        Exec("Insert into [Placement units] ([Student ID], [Credits], [Result]) Values (1, '4', 'A'), (1, '6', 'N'), (1, '3', 'X')")
        Exec("Insert into [Student course units] ([Student ID], [Credits], [Result]) Values (2, '5', 'E')")
        m.cmdProgress.PerformClick()
        Application.DoEvents()
        Dim p = My.MyProject.Forms.frmGWProgress
        ' Worked totals: 15 credits is 4 + 6 + 5, leaving out the X row's 3, and 7.5 is 15 / 2
        ' students; 9 passed is 4 (A) + 5 (E), without the 6 marked N, and 4.5 is 9 / 2.
        Assert.Equal({"2", "3", "1.5", "2", "1.0", "15", "7.5", "9", "4.5", "2", "3.0", "3"},
                     {p.txtResults0, p.txtResults1, p.txtResults2, p.txtResults3, p.txtResults4, p.txtResults5, p.txtResults6, p.txtResults7, p.txtResults8, p.txtResults9, p.txtResults10, p.txtResults11}.Select(Function(t) t.Text).ToArray())
        gw.save_default("Margins 0", "20|20|10|10|Happy")
        p.Button1.PerformClick()
        Assert.Contains("Gateway Progress Report for", p.cpd1.Text)
        Assert.Contains("Number of credits passed" & vbCrLf & "9", p.cpd1.Text)
    End Sub

    <Fact>
    Public Sub Progress_report_leaves_out_course_standards_marked_X_and_prints_the_students_taking_standards()
        Dim m = Start()
        Exec("Insert into [Students] ([Family name]) Values ('A'), ('B')")
        Exec("Insert into [Placement units] ([Student ID], [Credits], [Result]) Values (1, '4', 'A')")
        Exec("Insert into [Student course units] ([Student ID], [Credits], [Result]) Values (2, '5', 'X')")
        m.cmdProgress.PerformClick()
        Application.DoEvents()
        Dim p = My.MyProject.Forms.frmGWProgress
        ' The course unit marked X adds nothing, so the figures of 1 and 4 come from the single
        ' placement unit.
        Assert.Equal({"1", "4", "1"}, {p.txtResults1.Text, p.txtResults5.Text, p.txtResults9.Text})
        gw.save_default("Margins 0", "20|20|10|10|Happy")
        p.Button1.PerformClick()
        Assert.Contains("Number of students taking standards" & vbCrLf & "1", p.cpd1.Text)
    End Sub

    <Fact>
    Public Sub Backup_reminder_copies_the_database_to_a_listed_drive()
        Dim m = Start()
        ' Exactly one backup form must already be open once the program has started.
        Dim b = Application.OpenForms.OfType(Of gw.frmBackup)().Single()
        b.cmdCopy.PerformClick()
        Assert.Equal("Please select the drive corresponding to your pen disk", Messages.Last())
        b.Button1.PerformClick()
        ' The listed drives leave out C:\; the first entry ending in a slash is taken as the
        ' target.
        Assert.DoesNotContain("C:\", b.ListBox1.Items.Cast(Of String))
        b.ListBox1.SelectedIndex = b.ListBox1.Items.IndexOf(b.ListBox1.Items.Cast(Of String).First(Function(s) s.EndsWith("/") Or s.EndsWith("\")))
        ' The last ten characters of dbname are the file name for a gwNNNN.mdb database, which is
        ' where the copy is expected on the chosen drive.
        Dim sCopy = b.ListBox1.SelectedItem & Right(gw.dbname, 10)
        Try
            b.cmdCopy.PerformClick()
            Assert.True(File.Exists(sCopy))
            Assert.Equal("Copy complete", Messages.Last())
            Assert.True(IsDate(gw.get_default("Backup")))
            ' A successful copy records the Backup default and hides the form; the copy is deleted
            ' afterwards so the drive is left as it was.
            Assert.False(b.Visible)
        Finally
            File.Delete(sCopy)
        End Try
    End Sub
End Class
