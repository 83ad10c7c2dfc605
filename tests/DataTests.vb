''' <summary>
''' The year database as the program makes, upgrades and reads it (schema, OleDb stand-in,
''' WDABase, gwspec).
''' </summary>
Public Class DataTests
    <Fact>
    Public Sub Upgrade_adds_each_column_in_place_and_runs_once()
        Start()
        Dim dtS = Table("Select * from [Students]")
        Dim dtP = Table("Select * from [Placements]")
        ' Columns are checked by position: the five newest Students columns must sit at ordinals
        ' 43 to 47 and the Placements ones at 42 to 44, so an upgrade that appended them elsewhere
        ' or in another order fails here.
        Assert.Equal({"VPathway", "Iwi", "Photo", "School", "Iwi2"}, Enumerable.Range(43, 5).Select(Function(i) dtS.Columns(i).ColumnName).ToArray())
        Assert.Equal({"Pathway", "Report_comment", "Employer_comment"}, Enumerable.Range(42, 3).Select(Function(i) dtP.Columns(i).ColumnName).ToArray())
        ' The last Placements column is checked rather than a fixed ordinal, so the assertion
        ' holds however many columns come before it.
        Assert.Equal("Print 13", dtP.Columns(dtP.Columns.Count - 1).ColumnName)
        Dim iChecks = Table("Select * from [Structests]").Rows.Count
        Assert.True(iChecks > 20)
        ' Running the structure check again on an upgraded file must add no rows to [Structests]
        ' and no columns to [Students].
        gw.test_structure(gw.dbname)
        Assert.Equal(iChecks, Table("Select * from [Structests]").Rows.Count)
        Assert.Equal(dtS.Columns.Count, Table("Select * from [Students]").Columns.Count)
        ' Deleting this one record makes its step run again; the document must still be counted
        ' once afterwards.
        Run("Delete from [Structests] where [Title] = 'add_2_docs'")
        gw.test_structure(gw.dbname)
        Assert.Equal("1", Value("Select count(*) from [Documents] where [Title] = 'Placement Agreement (New)'"))
    End Sub

    <Fact>
    Public Sub Category_remap_keeps_an_area_already_in_the_new_list()
        Start()
        Run("Insert into [Placements] ([Title], [Area of Study]) values ('Digger', 'Mining'), ('Weaver', 'Basketry')")
        gw.adjust_categories()
        ' group_concat skips nulls, so the trailing separator shows the area not in the new list
        ' became an empty string, while 'Mining' is kept as it was.
        Assert.Equal("Mining|", Value("Select group_concat([Area of Study], '|') from [Placements]"))
    End Sub

    <Fact>
    Public Sub Column_probe_adds_a_missing_column_and_keeps_an_existing_one()
        Start()
        gw.dbname = Path.Combine(Path.GetTempPath(), "gwprobe.mdb")
        MakeDatabase(gw.dbname)
        gw.add_doc_details()
        Run("Insert into [Documents] ([Title], [Width]) values ('Letter', 210)")
        ' The first call must add [Width] for the insert to succeed; the second must find the
        ' column and leave the stored 210 in place.
        gw.add_doc_details()
        Assert.Equal("210", "" & Table("Select [Width] from [Documents]").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Defaults_are_saved_read_and_deleted_with_the_codes_Jet_SQL()
        Start()
        gw.save_default("Picdir", "photos")
        gw.save_default("Picformat", ".jpg")
        ' Saving the same description twice must leave one value, the later one; after the delete,
        ' get_default returns an empty string for it while the other default is untouched.
        gw.save_default("Picdir", "pictures")
        Assert.Equal("pictures", gw.get_default("Picdir"))
        gw.Delete_row("Defaults", "Description", "Picdir")
        Assert.Equal("", gw.get_default("Picdir"))
        Assert.Equal(".jpg", gw.get_default("Picformat"))
    End Sub

    <Fact>
    Public Sub Saved_student_and_merge_fields_read_back()
        Start()
        ' ReDim gives indexes 0 to 45; only 1, 2 and 5 are filled and the rest stay Nothing.
        ReDim gw.sSDetails(45)
        gw.sSDetails(1) = "Tane"
        gw.sSDetails(2) = "Aroha"
        gw.sSDetails(5) = "123456789"
        ' lID starts negative so the assertion below proves save_student wrote the new row's ID
        ' back through its argument.
        Dim lID As Long = -999
        With New gw.WDABase
            .save_student(lID)
        End With
        Assert.True(lID > 0)
        Dim r = Table("Select * from [Students] where [ID] = " & lID).Rows(0)
        Assert.Equal("Tane", r(1))
        Run("Insert into [Employers] ([Employer], [Contact]) values ('Kiwi Motors', 'Sam')")
        ' Employer ID 1 relies on the employer just inserted taking the first autonumber in a
        ' fresh table.
        Run("Insert into [Placements] ([Student ID], [Employer ID], [Title]) values (" & lID & ", 1, 'Mechanic')")
        Dim ap As New gw.gwspec
        ap.setID(lID)
        ap.setplacementID(1)
        ' sPec uses the same indexes as sSDetails for student fields (1 and 5), with placement
        ' fields from 101 and employer fields at 104 and 114.
        Assert.Equal("Tane", ap.sPec(1))
        Assert.Equal("123456789", ap.sPec(5))
        Assert.Equal("Mechanic", ap.sPec(101))
        Assert.Equal("Kiwi Motors", ap.sPec(104))
        Assert.Equal("Sam", ap.sPec(114))
    End Sub
End Class
