''' <summary>
''' Checks the main form's start-up and navigation. With no database it creates and fully upgrades
''' one for the current year. With several year files it opens the preferred year or else the
''' newest, and the year menu lists every file and switches the open database on a click, upgrading
''' the one it opens. A standards.txt beside the program sets the load flag and opens the utilities
''' form, and the file is deleted in a Finally so later tests start without it. Each area button is
''' clicked in turn, with DoEvents between clicks, before all five form names are looked up among
''' the open forms.
''' </summary>
Public Class MainTests
    <Fact>
    Public Sub Start_on_empty_folder_makes_and_upgrades_this_year()
        Dim f = Start()
        Dim sYear As String = Year(Today).ToString
        Assert.Equal("Year : " & sYear, f.lblYear.Text)
        Assert.True(File.Exists(Path.Combine(AppDir, "gw" & sYear & ".mdb")))
        Assert.True(gw.check_done("add_iwi2"))
        Assert.Equal("101111", gw.sRights)
    End Sub

    <Fact>
    Public Sub Start_opens_the_preferred_year_and_lists_every_year()
        Dim f = Start({"2024", "2025"}, "2024")
        Assert.Equal("Year : 2024", f.lblYear.Text)
        Assert.EndsWith("gw2024.mdb", gw.dbname)
        Assert.Equal({"2024", "2025"}, f.mnuYears.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray())
        f.mnuYears.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = "2025").PerformClick()
        Assert.Equal("Year : 2025", f.lblYear.Text)
        Assert.EndsWith("gw2025.mdb", gw.dbname)
        Assert.True(gw.check_done("add_iwi2"))
    End Sub

    <Fact>
    Public Sub Without_a_preferred_year_the_newest_opens()
        Dim f = Start({"2023", "2025"})
        Assert.Equal("Year : 2025", f.lblYear.Text)
    End Sub

    <Fact>
    Public Sub A_new_standards_file_opens_the_utilities_to_import_it()
        Dim sFile = Path.Combine(AppDir, "standards.txt")
        File.WriteAllLines(sFile, {"12345|2|3|4|New title|Work"})
        Try
            Start()
            Assert.True(gw.bLoadnewstandards)
            Assert.Contains("frmGWUtilities", Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name))
        Finally
            File.Delete(sFile)
        End Try
    End Sub

    <Fact>
    Public Sub Each_area_button_opens_its_form()
        Dim f = Start()
        For Each b In {f.cmdStudents, f.cmdPrints, f.cmdConfiguration, f.cmdUtilities, f.cmdProgress}
            b.PerformClick()
            Application.DoEvents()
        Next
        Dim names = Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name).ToList()
        For Each n In {"frmGWStudents", "frmGWPrints", "frmGWConfiguration", "frmGWUtilities", "frmGWProgress"}
            Assert.Contains(n, names)
        Next
    End Sub
End Class
