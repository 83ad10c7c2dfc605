' Fills the student-picker grid grdPickkids from one of two sources, chosen by the shared settings
' sCMPath and bKamar: an Access cm.mdb file in the sCMPath folder, read through Jet OLEDB, or a
' selbetor.csv export in sApppath, parsed line by line. The shared flag bStudentsloaded makes the
' load run once; later calls skip loading and only recount. count_kids counts the visible grid
' rows into lbl1, and the loader ends by calling it whichever path it took. cmdClass_Click checks
' the "Locals loaded" default, opens a class-picking dialog for the same source, then passes the
' chosen classes to Attach and reloads the existing students.
Option Strict Off
Option Explicit On

Imports C1.Win.C1PrintPreview
Imports C1.C1PrintDocument
Imports System.Data.OleDb
Imports System.IO
Imports JRO
Imports System.Data.SqlTypes
Imports FlexCell

Namespace gw
Partial Public Class frmGWStudents
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads candidate students into grdPickkids only while bStudentsloaded is False, and sets that
    ''' flag before reading any data. If sCMPath and bKamar match neither branch, for example "" or
    ''' "Neither" with bKamar False, the grid is left as it is and is only recounted.
    ''' </summary>
    Private Sub load_possible_kids()

        Dim bLocalKid As Boolean
        Dim fd As Integer
        Dim i As Integer
        Dim iety As Integer
        Dim iPos As Integer
        Dim n As Integer
        Dim rowcount As Long
        Dim s1 As String
        Dim sTemp As String
        Dim sName As String
        Dim ID As Integer

        ' The wait cursor and progress bar are shown before the branch test, so the reset at the
        ' end of the method runs on every path, including when nothing is loaded.
        Me.Cursor = Cursors.WaitCursor
        pb1.Visible = True
        pb1.Value = 0

        ' The database branch needs bKamar False and sCMPath to be a real folder path rather than
        ' one of the fixed setting words.
        If bKamar = False And sCMPath <> "" And sCMPath <> "Not using CM" And sCMPath <> "Neither" And sCMPath <> "The Edge" And sCMPath <> "KAMAR" Then
            ' The empty Then branch means an earlier call already filled the grid, so nothing is
            ' reloaded.
            If bStudentsloaded = True Then
            Else
                'Clean up first
                bStudentsloaded = True
                ' The grid is cleared and cut to 7 columns. Column 0 is hidden and holds the
                ' database row key, and only family name, first names and year (columns 1 to 3)
                ' have visible widths.
                With grdPickkids
                    .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
                    .Cols = 7
                    .Cell(0, 1).Text = "Family name"
                    .Cell(0, 2).Text = "First names"
                    .Cell(0, 3).Text = "Year"
                    .Cell(0, 4).Text = "Gender"
                    .Cell(0, 5).Text = "Ethnicity"
                    .Cell(0, 6).Text = "NSID"
                    .Column(0).Width = 0
                    .Column(1).Width = 80
                    .Column(2).Width = 120
                    .Column(3).Width = 30
                    .Column(4).Width = 0
                    .Column(5).Width = 0
                    .Column(6).Width = 0

                    ' sMainfile is a shared field, so building the path here also changes its
                    ' value for other code that reads it.
                    sMainfile = sCMPath & "\cm.mdb"
                    MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=<DB_PASSWORD>")

                    ' Each student is one Row value spread over many cell records. Cells1 is
                    ' joined to itself on Row to get column 1 and column 2 of the same row, and
                    ' Cells0 supplies column 16 of that row. The result columns are row key,
                    ' column-1 data, column-2 data and Cells0 column-16 data, sorted by the first
                    ' and then the second. Because the joins are inner joins, a row that lacks any
                    ' of the three cells is dropped.
                    sMUSACSQL = "SELECT Cells1.Row, Cells1.Data, Cells1_1.Data, Cells0.Data " &
                    "FROM (Cells1 INNER JOIN Cells1 AS Cells1_1 ON Cells1.Row = Cells1_1.Row) INNER JOIN Cells0 ON Cells1.Row = Cells0.Row " &
                    "WHERE (((Cells1.Col)=1) AND ((Cells1_1.Col)=2) AND ((Cells0.Col)=16)) order by Cells1.Data, Cells1_1.Data"

                    Try
                        MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
                        MUSACCommand.CommandType = CommandType.Text

                    Catch ex As OleDbException
                        ' The rethrown exception keeps the message but only the inner exception of
                        ' the OleDbException, not the OleDbException itself.
                        Throw New Exception(ex.Message, ex.InnerException)

                    End Try

                    ' Create the DataAdapter.
                    Try
                        MUSACDataAdapter = New OleDbDataAdapter()
                        MUSACDataAdapter.SelectCommand = MUSACCommand

                    Catch ex As OleDbException
                        Throw New Exception(ex.Message, ex.InnerException)

                    End Try

                    'Create a dataset and fill it with the data from the dataadapter. 
                    Dim DSDataTable As New DataTable

                    ' Fill opens the closed connection itself and closes it again when done, so
                    ' the code never calls Open.
                    MUSACDataAdapter.Fill(DSDataTable)

                    ' Populate the grid with the students.
                    If DSDataTable.Rows.Count > 0 Then

                        rowcount = DSDataTable.Rows.Count
                        ' One grid row per record plus the header row: 250 records give 251 rows,
                        ' with data in rows 1 to 250.
                        grdPickkids.Rows = rowcount + 1

                        For n = 0 To DSDataTable.Rows.Count - 1

                            ' Concatenating with "" turns a DBNull field into an empty string
                            ' rather than failing on assignment to Text.
                            grdPickkids.Cell(n + 1, 0).Text = "" & DSDataTable.Rows.Item(n).Item(0)
                            grdPickkids.Cell(n + 1, 1).Text = "" & DSDataTable.Rows.Item(n).Item(1)
                            grdPickkids.Cell(n + 1, 2).Text = "" & DSDataTable.Rows.Item(n).Item(2)
                            grdPickkids.Cell(n + 1, 3).Text = "" & DSDataTable.Rows.Item(n).Item(3)
                            ' The bar is updated only every tenth row to limit repaints. 100L
                            ' makes the multiply a Long: at n = 120 with rowcount 250, 12000 / 250
                            ' gives 48. The bar never reaches 100 inside the loop and is reset to
                            ' 0 at the end.
                            If n Mod 10 = 0 Then
                                pb1.Value = CInt((100L * n) / rowcount)
                                pb1.Refresh()
                            End If
                        Next

                        'Tidy up.
                    End If

                    ' These objects are disposed only when Fill succeeds. The connection is closed
                    ' again even though Fill has already closed it.
                    DSDataTable.Dispose()
                    MUSACDataAdapter.Dispose()
                    MUSACCommand.Dispose()
                    MUSACConnection.Close()
                    MUSACConnection.Dispose()

                    i = 1
                    ' The grid's own ascending sort on the family-name column sets the final row
                    ' order, and TopRow scrolls back to the first data row.
                    .Column(1).Sort(SortEnum.Ascending)
                    .TopRow = 1
                End With
            End If  'If bStudentsloaded = True 
        ElseIf bKamar = True Or sCMPath = "The Edge" Then
            If bStudentsloaded = True Then
            Else

                ' A "Which ethnicities" default of "2" makes ethnicity come from field 16 of each
                ' S line. Any other value, including empty, uses field 15.
                If [default]("Which ethnicities") = "2" Then
                    iety = 2
                Else
                    iety = 1
                End If
                pb1.Visible = True
                pb1.Value = 0
                bStudentsloaded = True
                With grdPickkids
                    .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
                    ' There are 20 columns but only columns 1 to 3 are visible. The hidden columns
                    ' keep the extra fields parsed below, such as the local ID in 0, the preferred
                    ' name in 6, the NSID in 9, usernames in 11 to 13 and address lines in 8, 18
                    ' and 19.
                    .Cols = 20
                    .Cell(0, 0).Text = "Local school ID"
                    .Cell(0, 1).Text = "Family name"
                    .Cell(0, 2).Text = "First names"
                    .Cell(0, 3).Text = "Year"
                    .Cell(0, 4).Text = "Gender"
                    .Cell(0, 5).Text = "Ethnicity"
                    .Cell(0, 8).Text = "Mailto"
                    .Cell(0, 9).Text = "NSID"
                    .Column(0).Width = 0
                    .Column(1).Width = 80
                    .Column(2).Width = 120
                    .Column(3).Width = 30
                    .Column(4).Width = 0
                    .Column(5).Width = 0
                    .Column(6).Width = 0
                    .Column(7).Width = 0
                    .Column(8).Width = 0
                    .Column(9).Width = 0
                    .Column(10).Width = 0
                    .Column(11).Width = 0
                    .Column(12).Width = 0
                    .Column(13).Width = 0
                    .Column(14).Width = 0
                    .Column(15).Width = 0
                    .Column(16).Width = 0
                    .Column(17).Width = 0
                    .Column(18).Width = 0
                    .Column(19).Width = 0
                    ' Only the header row is kept. ID then tracks the index of the last data row,
                    ' starting from 0.
                    .Rows = 1

                    ID = 0

                    ' Dir returns an empty string when the file is missing. In that case the user
                    ' is told and the grid stays with just its header.
                    If Dir(sApppath & "\selbetor.csv", FileAttribute.Normal) = "" Then
                        MsgBox("You have indicated that you are using KAMAR as your Student Management System but the export file 'selbetor.csv' cannot be found.")
                    Else
                        ' FreeFile gives an unused file number for the VB file functions, and the
                        ' file is opened read-only with shared access so other programs can still
                        ' read it.
                        fd = FreeFile()
                        FileOpen(fd, "" & sApppath & "\selbetor.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

                        Do While Not EOF(fd)
                            sTemp = LineInput(fd)   'read a line
                            If sTemp = "" Then
                                'ignore blank lines (VB will deal with system EOF.

                            Else
                                sTemp = sTidy(sTemp)    'clean up non printable characters.
                                ' Padding with two spaces makes even a one-character line give a
                                ' two-character prefix to compare. The tags H, S, R, M and F
                                ' followed by a comma mark the record types in the export.
                                s1 = sLeft(sTemp & "  ", 2)
                                If s1 = "H," Or s1 = "S," Or s1 = "R," Or s1 = "M," Or s1 = "F," Then
                                    bLocalKid = True
                                Else
                                    bLocalKid = False
                                End If
                                ' The added comma ends the last field, so the comma search below
                                ' finds it like any other field.
                                sTemp = sTemp & ","    'add comma to end of line
                                ' Lines without a recognised tag are read as an 18-field layout,
                                ' and each one adds a grid row.
                                If bLocalKid = False Then
                                    ' This grows the grid by one row per record. Starting from
                                    ' Rows = 1 and ID = 0, Rows becomes 2 and ID 1; on the next
                                    ' record Rows becomes 3 and ID 2.
                                    If .Rows() < ID + 2 Then
                                        .Rows = ID + 2
                                    End If
                                    ID = grdPickkids.Rows - 1
                                    For i = 1 To 18
                                        iPos = InStr(sTemp, ",")
                                        ' Once the commas run out, iPos is 0. No field is stored,
                                        ' and sRight keeps the whole remaining string, so the rest
                                        ' of the passes do nothing.
                                        If iPos > 0 Then
                                            Select Case i
                                                Case 1
                                                    '1 = ID
                                                    grdPickkids.Cell(ID, 0).Text = "" & sLeft(sTemp, iPos - 1)
                                                Case 2
                                                    '2 = family name
                                                    grdPickkids.Cell(ID, 1).Text = "" & sLeft(sTemp, iPos - 1)
                                                Case 5
                                                    '5 = forenames
                                                    grdPickkids.Cell(ID, 2).Text = "" & sLeft(sTemp, iPos - 1)
                                                Case 9
                                                    '9 = year
                                                    grdPickkids.Cell(ID, 3).Text = "" & sLeft(sTemp, iPos - 1)
                                                ' Only "M" and "F" are mapped. Any other value,
                                                ' including an empty field, is stored as "Diverse".
                                                Case 10
                                                    '10 = gender
                                                    If sLeft(sTemp, iPos - 1) = "M" Then
                                                        grdPickkids.Cell(ID, 4).Text = "Male"
                                                    ElseIf sLeft(sTemp, iPos - 1) = "F" Then
                                                        grdPickkids.Cell(ID, 4).Text = "Female"
                                                    Else
                                                        grdPickkids.Cell(ID, 4).Text = "Diverse"
                                                    End If
                                                Case 11
                                                    '11 = legal ethnicity
                                                    grdPickkids.Cell(ID, 5).Text = "" & sLeft(sTemp, iPos - 1)
                                                Case 13
                                                    '13 = ero code
                                                    grdPickkids.Cell(ID, 7).Text = "" & sLeft(sTemp, iPos - 1)
                                                Case 14
                                                    '14 = ethnicity
                                                    grdPickkids.Cell(ID, 8).Text = "" & sLeft(sTemp, iPos - 1)
                                                Case Else
                                                    'Ignore
                                            End Select
                                        End If
                                        sTemp = sRight(sTemp, Len(sTemp) - iPos)
                                    Next i
                                Else
                                    ' Of the tagged lines, only S lines become grid rows. H, R, M
                                    ' and F lines are read but add nothing.
                                    If s1 = "S," Then
                                        'ignore other lines
                                        If .Rows() < ID + 2 Then
                                            .Rows = ID + 2
                                        End If
                                        ID = grdPickkids.Rows - 1
                                        ' S lines are read as 29 fields. Field 1 is the "S" tag
                                        ' itself and falls through to Case Else.
                                        For i = 1 To 29
                                            iPos = InStr(sTemp, ",")
                                            If iPos > 0 Then
                                                Select Case i
                                                    Case 2
                                                        'student id[2]
                                                        grdPickkids.Cell(ID, 0).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 3
                                                        'unique_alternate
                                                        grdPickkids.Cell(ID, 9).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 5
                                                        'Family names[5]
                                                        grdPickkids.Cell(ID, 1).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 6
                                                        'Preferred names [6]
                                                        sName = "" & sLeft(sTemp, iPos - 1)
                                                    ' sName carries the preferred name from field 6, so
                                                    ' an empty field 7 falls back to it. Field 8 then
                                                    ' replaces sName with the first names, which fill an
                                                    ' empty field 9 and an empty column 6. For example,
                                                    ' with field 6 "Jo", field 7 empty, field 8 "Joanna"
                                                    ' and field 9 empty, column 6 gets "Jo" and column 2
                                                    ' gets "Joanna".
                                                    Case 7
                                                        grdPickkids.Cell(ID, 6).Text = "" & sLeft(sTemp, iPos - 1)
                                                        If grdPickkids.Cell(ID, 6).Text = "" Then
                                                            grdPickkids.Cell(ID, 6).Text = sName
                                                        End If
                                                    Case 8
                                                        'First names [8]
                                                        sName = "" & sLeft(sTemp, iPos - 1)
                                                    Case 9
                                                        'First [9]
                                                        grdPickkids.Cell(ID, 2).Text = "" & sLeft(sTemp, iPos - 1)
                                                        If grdPickkids.Cell(ID, 2).Text = "" Then
                                                            grdPickkids.Cell(ID, 2).Text = sName
                                                        End If
                                                        If grdPickkids.Cell(ID, 6).Text = "" Then
                                                            grdPickkids.Cell(ID, 6).Text = sName
                                                        End If
                                                    Case 13
                                                        'year-level [13]
                                                        grdPickkids.Cell(ID, 3).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 14    'gender[14]
                                                        If sLeft(sTemp, iPos - 1) = "M" Then
                                                            grdPickkids.Cell(ID, 4).Text = "Male"
                                                        ElseIf sLeft(sTemp, iPos - 1) = "F" Then
                                                            grdPickkids.Cell(ID, 4).Text = "Female"
                                                        Else
                                                            grdPickkids.Cell(ID, 4).Text = "Diverse"
                                                        End If
                                                    Case 15
                                                        ' Only one of fields 15 and 16 reaches column 5,
                                                        ' chosen by iety, and it is passed through ethcheck
                                                        ' first.
                                                        If iety = 1 Then
                                                            grdPickkids.Cell(ID, 5).Text = ethcheck("" & sLeft(sTemp, iPos - 1))
                                                        End If
                                                    Case 16
                                                        If iety = 2 Then
                                                            grdPickkids.Cell(ID, 5).Text = ethcheck("" & sLeft(sTemp, iPos - 1))
                                                        End If
                                                    Case 17
                                                        'MOE Ethnicity code 75-138[17]
                                                        grdPickkids.Cell(ID, 16).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 18
                                                        'Legal postal_address_line1[18]
                                                        grdPickkids.Cell(ID, 8).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 19
                                                        'Legal postal_address_line2[19] 
                                                        grdPickkids.Cell(ID, 18).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 20
                                                        'Legal postal_address_line3[20]
                                                        grdPickkids.Cell(ID, 19).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 23
                                                        grdPickkids.Cell(ID, 15).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 24
                                                        '26 ethnicities[24]
                                                        grdPickkids.Cell(ID, 17).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 25
                                                        grdPickkids.Cell(ID, 10).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 26
                                                        '27 1st_National_Sign_On_Username[26]
                                                        grdPickkids.Cell(ID, 11).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case 27
                                                        'Other usernames[27]
                                                        If grdPickkids.Cell(ID, 11).Text = "" Then
                                                            grdPickkids.Cell(ID, 11).Text = "" & sLeft(sTemp, iPos - 1)
                                                        Else
                                                            grdPickkids.Cell(ID, 12).Text = "" & sLeft(sTemp, iPos - 1)
                                                        End If
                                                    Case 28
                                                        'Other usernames[28]
                                                        If grdPickkids.Cell(ID, 12).Text = "" Then
                                                            grdPickkids.Cell(ID, 12).Text = "" & sLeft(sTemp, iPos - 1)
                                                        Else
                                                            grdPickkids.Cell(ID, 13).Text = "" & sLeft(sTemp, iPos - 1)
                                                        End If
                                                    Case 29
                                                        'UPI[29]
                                                        grdPickkids.Cell(ID, 14).Text = "" & sLeft(sTemp, iPos - 1)
                                                    Case Else
                                                        'Ignore
                                                End Select
                                            End If
                                            sTemp = sRight(sTemp, Len(sTemp) - iPos)
                                        Next i
                                    End If
                                End If

                            End If
                        Loop

                        'tidy up files 
                        FileClose(fd)
                    End If
                End With
            End If  'If bStudentsloaded = True Then
        End If

        ' Cursor and progress bar are restored on every path, whether or not anything was loaded.
        Me.Cursor = Cursors.Arrow
        pb1.Value = 0
        pb1.Visible = False


        ' The count is refreshed even when loading was skipped, so lbl1 always matches the grid.
        Call count_kids()
    End Sub

    ''' <summary>
    ''' Counts the data rows whose height is above 0, so rows hidden by setting their height to 0
    ''' are left out. The loop starts at 1 to skip the header, and a header-only grid gives
    ''' "Students : 0".
    ''' </summary>
    Private Sub count_kids()

        Dim i As Integer
        Dim n As Integer

        n = 0 'reset kid count
        For i = 1 To grdPickkids.Rows - 1
            If grdPickkids.Row(i).Height > 0 Then n = n + 1
        Next
        lbl1.Text = "Students : " & CStr(n)

    End Sub

    Private Sub cmdClass_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClass.Click

        Dim sTemp As String
        Dim Locals_loaded As String

        sTemp = ""

        ' An empty "Locals loaded" default means the update routine named in the message has not
        ' been run. The message wording depends on the same source settings the loader uses.
        Locals_loaded = [default]("Locals loaded")
        If Locals_loaded = "" Then
            If bKamar = True Or sCMPath = "The Edge" Then
                MsgBox("Before you can use this routine you must have first" & vbCr & "visited 'Utilities' / 'Update data from Kamar/The Edge' and have" & vbCr & "run the right hand routine to update existing data.")
            Else
                MsgBox("Before you can use this routine you must have first" & vbCr & "visited 'Utilities' / 'Update data from MUSAC' and have" & vbCr & "run the right hand routine to update existing data.")
            End If
            Exit Sub
        End If

        ' Like the loader, this test also excludes "Neither" and "KAMAR". If neither branch
        ' applies, sTemp stays "" and nothing is attached.
        If sCMPath <> "" And sCMPath <> "Not using CM" And sCMPath <> "Neither" And sCMPath <> "The Edge" And sCMPath <> "KAMAR" Then
            Me.Cursor = Cursors.WaitCursor
            ' The dialog is modal, so sSelected is read only after the user closes it. Because
            ' frmGWCMCLasses is used as a default form instance, disposing it makes the next
            ' reference create a fresh form.
            frmGWCMCLasses.ShowDialog()
            sTemp = frmGWCMCLasses.sSelected
            frmGWCMCLasses.Dispose()
            Me.Cursor = Cursors.Arrow
        ElseIf bKamar = True Or sCMPath = "The Edge" Then
            ' Same pattern as the other dialog, but the chosen classes come back through sClasses.
            frmGWKamar.ShowDialog()
            sTemp = frmGWKamar.sClasses
            frmGWKamar.Dispose()
        End If

        ' DoEvents lets the closed dialog disappear and this form repaint before the attach work
        ' starts.
        Application.DoEvents()
        If sTemp <> "" Then
            ' Attach runs before load_existing_students, so the reload sees the newly attached
            ' classes.
            Attach(sTemp)
            Call load_existing_students()
        End If

    End Sub

End Class
End Namespace
