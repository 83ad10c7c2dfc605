' Draws one page of the Gateway Unit Results form into a C1PrintDocument at fixed page
' coordinates, then fills in the school, programme and student details. It gathers the student's
' achieved units from two sources: the placement units table, and the course units of each of the
' student's courses. The units are sorted by a five-character unit key and written, without
' repeats, into a grid of four columns and fifteen rows. It relies on module-level state such as
' the lDocstyle* styles, bMulti, sSchool and sSitename, and on images and the year label of
' frmGWMain.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Imports VB = Microsoft.VisualBasic
Namespace gw
Partial Module GWPrints
    ''' <summary>
    ''' lPlacementId -9999 selects every placement, and any other value filters both queries. When
    ''' bAll is set, each entry also shows level, result and credits. A negative lStudent leaves a
    ''' blank form with no student details or units.
    ''' </summary>
    Public Sub print_Unit_Results(ByVal lStudent As Long, ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lPlacementId As Long, ByVal sPlacementtitle As String, ByVal bAll As Boolean)

        Dim ap As gwspec
        Dim rsC As DataTable
        Dim rs As WDABase
        Dim rsstd As DataTable
        Dim rscrs As DataTable
        Dim rscse As WDABase
        Dim rscourses As WDABase

        Dim X As Integer
        Dim tempstr As String

        Dim i, n As Integer
        Dim j As Integer
        Dim l As Integer
        ' Row 1 holds each unit's sort key and row 2 its display text. Entries run from index 1 to
        ' n, and index 0 is unused.
        Dim tarr(,) As String
        Dim tname As String
        Dim tunit As String
        Dim sSU As String
        ReDim tarr(3, 0)
        n = 0
        ap = New gwspec
        ap.setID(lStudent)
        ap.setplacementID(lPlacementId)
        ap.setYear(sRight(frmGWMain.lblYear.Text, 4))
        Erase tarr


        With cpd
            'logo top right corner
            Dim imgpicTEC As System.Drawing.Image = frmGWMain.picTEC.Image
            Dim rndir1 As New C1PrintDocument.RenderImage(cpd)
            With rndir1
                .Style.ImageAlign.StretchHorz = True
                .Style.ImageAlign.StretchVert = True
            End With
            cpd.RenderDirectImage(136, 11, frmGWMain.picTEC.Image, 61, 18, rndir1.Style)
            .RenderDirectRectangle(15, 11, 136, 28, lDocstyle1)
            .RenderDirectText(18, 15, "Gateway Unit Results", 150, 27, lDocstyle1)
            .RenderDirectRectangle(15, 31, 130, 40, lDocstyle1)
            .RenderDirectText(18, 32, "Programme Details", 150, 27, lDocstyle2)
            .RenderDirectRectangle(136, 30, 142, 50, lDocstyle1)
            .RenderDirectText(137, 18, "Office Use", 137, 30, lDocstyle3)
            .RenderDirectRectangle(142, 30, 197, 50, lDocstyle4)
            tempstr = "Entered on ........./........./........."
            .RenderDirectText(145, 35, tempstr, 137, 30, lDocstyleA14R)
            tempstr = "Entered by ............................."
            .RenderDirectText(145, 42, tempstr, 137, 30, lDocstyleA14R)

            tempstr = "School name"
            .RenderDirectText(17, 43, tempstr, 137, 30, lDocstyleA14R)
            tempstr = "Programme name  "
            .RenderDirectText(17, 50, tempstr, 137, 30, lDocstyleA14R)
            tempstr = "Programme number"
            .RenderDirectText(17, 57, tempstr, 137, 30, lDocstyleA14R)
            tempstr = "Student's name"
            .RenderDirectText(17, 64, tempstr, 137, 30, lDocstyleA14R)
            tempstr = "Edumis number"
            .RenderDirectText(92, 57, tempstr, 137, 30, lDocstyleA14R)
            tempstr = "National Student Index Number"
            .RenderDirectText(145, 52, tempstr, 137, 30, lDocstyleA14R)


            ' Ten boxes, each 5.5 wide, running from x=140 to x=195, one per character of the
            ' National Student Index Number filled in below.
            For i = 0 To 9
                .RenderDirectRectangle(140 + i * 5.5, 60, 145.5 + i * 5.5, 68, lDocstyle4)
            Next
            .RenderDirectRectangle(15, 76, 197, 104, lDocstyle1)
            .RenderDirectRectangle(16, 77, 196, 103, lDocstyle4)

            tempstr = "EDUCATION RESULTS:"
            .RenderDirectText(85, 80, tempstr, 137, 30, lDocstyleA16B)
            tempstr = "Please list the unit standard numbers for units achieved by this learner on this Gateway programme."
            .RenderDirectText(24, 86, tempstr, 400, 30, lDocstyleA14R)
            tempstr = "Please Note:"
            .RenderDirectText(95, 92, tempstr, 137, 30, lDocstyleA14B)
            tempstr = "Only GATEWAY Units should be recorded on this form"
            .RenderDirectText(58, 97, tempstr, 137, 30, lDocstyleA14B)

            ' Vertical lines at x=15, 60, 105, 150 and 195 give four 45-wide columns. The 16
            ' horizontal lines from y=107 to y=242 at steps of 9 give 15 rows, which is the limit
            ' the write loop enforces.
            For i = 1 To 5
                .RenderDirectLine(15 + (i - 1) * 45, 107, 15 + (i - 1) * 45, 242)
            Next
            For i = 1 To 16
                .RenderDirectLine(15, 107 + (i - 1) * 9, 195, 107 + (i - 1) * 9)
            Next
            .RenderDirectRectangle(15, 245, 195, 254, lDocstyle1)
            .RenderDirectText(18, 245, "School Declaration", 150, 27, lDocstyle1)

            tempstr = "I certify that, to the best of my knowledge, the information relating to this student is true and correct."
            .RenderDirectText(17, 260, tempstr, 300, 30, lDocstyleA12R)
            tempstr = "Signed ................................................................................................. Date ....../....../........."
            .RenderDirectText(17, 269, tempstr, 300, 30, lDocstyleA14B)
            tempstr = "Print name ................................................................................................"
            .RenderDirectText(17, 278, tempstr, 300, 30, lDocstyleA14B)
            tempstr = "Printed using Fernbrook Systems Co's Gateway software"
            .RenderDirectText(17, 287, tempstr, 137, 30, lDocstyleA8R)


            Dim imgpicGW As System.Drawing.Image = frmGWMain.picGW.Image
            Dim rndir As New C1PrintDocument.RenderImage(cpd)
            With rndir
                .Style.ImageAlign.StretchHorz = True
                .Style.ImageAlign.StretchVert = True
            End With
            cpd.RenderDirectImage(164, 257, imgpicGW, 33, 25, rndir.Style)

            ' The site name is shown unless multi-school mode is on with a specific school chosen,
            ' in which case that school's name is used.
            If (Not bMulti Or (bMulti And sSchool = "All students")) Then
                .RenderDirectText(42, 49 - 7, sSitename, 137, 30, lDocstyleA20B)
            Else
                .RenderDirectText(42, 49 - 7, sSchool, 137, 30, lDocstyleA20B)
            End If
            .RenderDirectText(53, 49, "Gateway", 137, 30, lDocstyleA20B)
            tempstr = [get_default]("Programme Number")
            If tempstr <> "" Then
                .RenderDirectText(53, 49 + 7, tempstr, 137, 30, lDocstyleA20B)
            End If
            tempstr = [get_default]("Schoolnumber")
            If tempstr <> "" Then
                .RenderDirectText(120, 49 + 7, tempstr, 137, 30, lDocstyleA20B)
            End If
            'student details
            If lStudent >= 0 Then
                tempstr = ap.sPec(2) & " " & ap.sPec(1)
                .RenderDirectText(49, 63, tempstr, 137, 30, lDocstyleA20B)
                ' Left-pads with spaces to ten characters, so a shorter number such as 12345 fills
                ' boxes 6 to 10. A longer number keeps only its last ten characters.
                tempstr = Microsoft.VisualBasic.Right("          " & ap.sPec(5), 10)
                For i = 1 To 10
                    .RenderDirectText(140 + 1 + (i - 1) * 5.5, 61, Mid(tempstr, i, 1), 10, 8, lDocstyleA20B)
                Next
                ' X is the grid row and l the column of the last written entry. They start at row
                ' 1 with no column used.
                X = 1
                l = 0
                If lPlacementId = -9999 Then
                    sSU = "Select * from [Placement Units] where [Student ID] = " & lStudent & " order by val([Unit])"
                Else
                    sSU = "Select * from [Placement Units] where [Student ID] = " & lStudent & " and [Placement ID] = " & lPlacementId & " order by val([Unit])"
                End If

                rs = New WDABase
                rs.OpenConnection("")
                rs.SQL = sSU
                rs.InitialiseCommand()
                rs.InitialiseDataAdapter()
                rsstd = New DataTable
                rs.FillDataTable(rsstd)
                If rsstd.Rows.Count > 0 Then
                    For i = 0 To rsstd.Rows.Count - 1
                        ' Column 11 is the result. InStr also returns a match for an empty search
                        ' string, so the explicit empty check is what excludes blank results. The
                        ' codes A, M and E pass, as do substrings such as AM or ME.
                        If (InStr("AME", "" & rsstd.Rows(i).Item(11)) > 0) And ("" & rsstd.Rows(i).Item(11)) <> "" Then
                            tname = "" & rsstd.Rows(i).Item(3)
                            ' Column 3 is the unit, column 6 the level and column 7 the credits.
                            If bAll Then tname = tname & " Lv:" & rsstd.Rows(i).Item(6) & "  Res:" & rsstd.Rows(i).Item(11) & " Crds:" & rsstd.Rows(i).Item(7)
                            n = n + 1
                            ReDim Preserve tarr(3, n)
                            ' The key is zero-prefixed and cut to five characters by sRight, so
                            ' string comparison orders units numerically; for example, 123 becomes
                            ' 00123 and sorts ahead of 04567.
                            tarr(1, n) = sRight("00000" & rsstd.Rows(i).Item(3), 5)
                            tarr(2, n) = tname

                        End If
                    Next
                End If
                rsstd.Dispose()
                rs.Dispose()
                'placement courses

                If lPlacementId = -9999 Then
                    sSU = "Select * from [Student courses] where [Student ID] = " & lStudent
                Else
                    ' Here the Placement ID is matched as quoted text against the trimmed
                    ' placement title, with apostrophes doubled by twinapostrophes.
                    sSU = "Select * from [Student courses] where [Student ID] = " & lStudent & " and [Placement ID] = '" & twinapostrophes(VB.Trim(sPlacementtitle)) & "'"
                End If

                rscse = New WDABase
                rscse.OpenConnection("")
                rscse.SQL = sSU
                rscse.InitialiseCommand()
                rscse.InitialiseDataAdapter()
                rscrs = New DataTable
                rscse.FillDataTable(rscrs)
                If rscrs.Rows.Count > 0 Then
                    For i = 0 To rscrs.Rows.Count - 1
                        rscourses = New WDABase
                        rscourses.OpenConnection("")
                        ' One extra query per course. These rows carry the result in column 8
                        ' rather than 11, while unit, level and credits stay in columns 3, 6 and
                        ' 7.
                        rscourses.SQL = "Select * from [Student course units] where [Course ID] = " & rscrs.Rows(i).Item(2) & " and [Student ID] = " & lStudent
                        rscourses.InitialiseCommand()
                        rscourses.InitialiseDataAdapter()
                        rsC = New DataTable
                        rscourses.FillDataTable(rsC)
                        If rsC.Rows.Count > 0 Then
                            For j = 0 To rsC.Rows.Count - 1
                                If (InStr("AME", "" & rsC.Rows(j).Item(8)) > 0) And ("" & rsC.Rows(j).Item(8)) <> "" Then
                                    tname = "" & rsC.Rows(j).Item(3)
                                    If bAll Then tname = tname & " Lv:" & rsC.Rows(j).Item(6) & "  Res:" & rsC.Rows(j).Item(8) & " Crds:" & rsC.Rows(j).Item(7)
                                    n = n + 1
                                    ReDim Preserve tarr(3, n)
                                    tarr(1, n) = sRight("00000" & rsC.Rows(j).Item(3), 5)
                                    tarr(2, n) = tname
                                End If
                            Next
                        End If
                        rsC.Dispose()
                        rscourses.Dispose()
                    Next
                End If
                rscrs.Dispose()
                rscse.Dispose()
            End If
            'Sort the array
            If n > 1 Then
                For i = 1 To n - 1
                    For j = (i + 1) To n
                        If tarr(1, i) > tarr(1, j) Then
                            tunit = tarr(1, i)
                            tarr(1, i) = tarr(1, j)
                            tarr(1, j) = tunit
                            tunit = tarr(2, i)
                            tarr(2, i) = tarr(2, j)
                            tarr(2, j) = tunit
                        End If
                    Next j
                Next i
            End If
            'write entry
            tunit = ""
            If n > 0 Then
                For i = 1 To n
                    ' tunit holds the previous key, so a unit that came from both sources, or
                    ' appears twice, is written only once.
                    If (tarr(1, i) <> tunit) Then
                        l = l + 1
                        ' Columns wrap after four entries. For example, after entries at row 1,
                        ' columns 1 to 4, the fifth distinct unit sets l to 5, which becomes row
                        ' 2, column 1, drawn at x=16, y=119.
                        If l = 5 Then
                            X = X + 1 : l = 1
                        End If
                        ' Text sits 1 unit right of the column line and 3 units below the row
                        ' line. Distinct units beyond 60, that is 15 rows of 4, are not drawn.
                        If X <= 15 Then .RenderDirectText(16 + (l - 1) * 45, 110 + (X - 1) * 9, tarr(2, i), 137, 30, lDocstyleA14R)


                    End If
                    tunit = tarr(1, i)
                Next
            End If
        End With
        ap = Nothing
    End Sub
End Module
End Namespace
