' Prints one student's achievement summary into a C1PrintDocument. It starts with a heading from
' the student row, then lists the units recorded against each placement and each enrolled course,
' then other assessments, and ends with a totals table. Unit rows are gathered into strvars,
' sorted by a zero-padded standard number, and printed through a duplicate check against
' courstrvars. courstrvars lives for the whole call, so a standard already seen under an earlier
' placement or course is marked as repeated instead of being counted again. The inInh counters
' accumulate across every section and feed the closing totals row. With opttitle False, headings
' are skipped, the column header prints once, and all units are held until every placement and
' course has been read, then printed as one sorted list followed by all other assessments with
' their course names.
Namespace gw
Partial Module GWPrints
    ''' <summary>
    ''' opttitle chooses between two layouts. When True, each placement and course gets its own
    ''' title, column header and sorted table, followed by that course's other assessments. When
    ''' False, the titles are left out and the method produces a single merged table, followed by
    ''' every other assessment.
    ''' </summary>
    Public Sub print_iAchievements(ByVal lrec As Long, ByVal cpd As C1.C1PrintDocument.C1PrintDocument, _
                                   ByVal bPrintstarted As Boolean, ByVal iCombined As Integer, _
                                   ByVal bStudentstarted As Boolean, Optional ByVal opttitle As Boolean = True)

        ' PURPOSE: This procedure prints the student's achievement info for this number of student
        ' INPUTS: lRec - ID of student
        '         cpd - the document to print to
        '         bPrintStarted (not used for achievement fiche - assume 1 system)
        '         iCombined (not used for achievement fiche - assume 1 system)
        '         bStudentStarted - True - student record already printed

        Dim ncourvars, nstrvars As Integer, strvars(8, 0) As String, courstrvars(3, 0) As String
        ' bRepeated is set as soon as any standard turns up a second time, and it triggers the
        ' asterisk footnote at the end. bReprthdrprint records that the unit column header has
        ' been printed, so in the opttitle False layout the header appears only once.
        Dim strgnymbr As String, bRepeated As Boolean, bReprthdrprint As Boolean
        ' Fields for studing student records
        Dim dt1, dt2, dt3, dt4, dt5, dt6, dt7, dt9, dt10 As DataTable
        Dim dbo1, dbo2, dbo3, dbo4, dbo5, dbo6, dbo7, dbo9, dbo10 As WDABase
        Dim lcrsid As Long
        ' inlnd holds the courstrvars column of an earlier entry with the same standard number, or
        ' 0 when the standard has not been seen yet.
        Dim i, inInh(), inlnd As Integer
        Dim s1 As String

        ' Slots 1 to 4 hold, in order, standards attempted, standards passed, credits attempted
        ' and credits gained; slot 0 is not used. All four start at zero and are only ever added
        ' to.
        ReDim inInh(4)
        ' Read once, because the same programme number is printed in the heading whatever the
        ' student.
        strgnymbr = get_default("Programme Number")


        dbo1 = New WDABase
        dbo1.OpenConnection("")
        ' Every later section is nested under a match on this row. For an unknown ID the method
        ' prints nothing but the totals table, which then shows all zeros. The ID is concatenated
        ' straight into the query text.
        dbo1.SQL = "Select * from [Students] where [ID] = " & lrec
        dbo1.InitialiseCommand()
        dbo1.InitialiseDataAdapter()
        dt1 = New DataTable
        dbo1.FillDataTable(dt1)

        If dt1.Rows.Count > 0 Then

            ' Student fields are read by position, so the heading depends on the column order of
            ' the Students table: name parts at 2 and 1, year at 4, NSID at 5 and training number
            ' at 35.
            cpd.RenderBlockText("Gateway Achievements Summary for " & dt1.Rows(0).Item(2) & " " & dt1.Rows(0).Item(1) & vbCr, lDocstyleA26B)
            cpd.RenderBlockText("Year : " & dt1.Rows(0).Item(4) & "     NSID : " & dt1.Rows(0).Item(5) & "     TEC Training No : " & dt1.Rows(0).Item(35) & "       Programme Number : " & strgnymbr & vbCr & vbCr, lDocstyleA14R)

            dbo2 = New WDABase
            dbo2.OpenConnection("")
            ' Each placement row supplies its own ID at column 0, which then selects that
            ' placement's units.
            dbo2.SQL = "Select * from [Placements] where [Student ID] = " & lrec
            dbo2.InitialiseCommand()
            dbo2.InitialiseDataAdapter()
            dt2 = New DataTable
            dbo2.FillDataTable(dt2)

            If dt2.Rows.Count > 0 Then

                For i = 0 To dt2.Rows.Count - 1

                    ' Print placement line
                    If opttitle Then
                        ' The two rendertable calls that follow lay out two cells each; the layout
                        ' string has one pipe-separated entry for each pipe-separated cell in the
                        ' text.
                        cpd.RenderBlockText("Placement : " & dt2.Rows(i).Item(3) & vbCr & vbCr, lDocstyleA16B)
                        rendertable(cpd, "<5.5|<2.05|", "Placement Area : " & dt2.Rows(i).Item(4) & "|" & "Start Date : " & dt2.Rows(i).Item(5) & "|", 12, False, Color.White, 0, "", False)
                        rendertable(cpd, "<5.5|<2.05|", "Vocational Pathway : " & dt2.Rows(i).Item(42) & "|End Date : " & dt2.Rows(i).Item(6) & "|", 12, False, Color.White, 0, "", False)
                    End If
                    'Get achievements for this placement
                    dbo3 = New WDABase
                    dbo3.OpenConnection("")
                    ' Only units belonging to both this student and this placement are returned.
                    dbo3.SQL = "Select * from [Placement units] where [Student ID] = " & lrec & " and [Placement ID] = " & dt2.Rows(i).Item(0)
                    dbo3.InitialiseCommand()
                    dbo3.InitialiseDataAdapter()
                    dt3 = New DataTable
                    dbo3.FillDataTable(dt3)
                    If dt3.Rows.Count > 0 Then
                        ' With opttitle True, this runs for every placement that has units, so
                        ' each gets a fresh header and an empty list. With opttitle False it runs
                        ' only for the first group of units found anywhere, so later placements
                        ' and courses append to the same list.
                        If opttitle Or Not bReprthdrprint Then
                            bReprthdrprint = True
                            rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "Standard|Ver|Title|Level|Creds|Result|Credits gained|Prov. Code|", 10, False, Color.White, 0, "", False)
                            strvars = Nothing
                            ReDim strvars(9, 0)
                            nstrvars = 0
                        End If
                        For ii = 0 To dt3.Rows.Count - 1
                            nstrvars = nstrvars + 1
                            ' Fields sit in the first dimension and units in the second because
                            ' ReDim Preserve can only grow the last dimension. Index 0 of the unit
                            ' dimension is never filled, and units start at 1.
                            ReDim Preserve strvars(9, nstrvars)
                            ' Prefixing with an empty string turns null fields into empty text, so
                            ' blank database cells print as empty cells.
                            strvars(0, nstrvars) = "" & dt3.Rows(ii).Item(3)
                            strvars(1, nstrvars) = "" & dt3.Rows(ii).Item(4)
                            strvars(2, nstrvars) = "" & Trim$("" & dt3.Rows(ii).Item(5))
                            strvars(3, nstrvars) = "" & dt3.Rows(ii).Item(6)
                            strvars(4, nstrvars) = "" & dt3.Rows(ii).Item(7)
                            strvars(5, nstrvars) = "" & dt3.Rows(ii).Item(11)
                            ' Credits gained starts as a copy of the unit's credits. When
                            ' printing, it is shown only for a pass and is replaced by an asterisk
                            ' on a repeated standard.
                            strvars(6, nstrvars) = "" & dt3.Rows(ii).Item(7)
                            ' Sort key: the standard is padded on the left and cut to five
                            ' characters, so a plain string comparison puts them in numeric order.
                            ' For example, 45 becomes "00045" and 123 becomes "00123", and "00045"
                            ' sorts first.
                            strvars(7, nstrvars) = sRight("00000" & dt3.Rows(ii).Item(3), 5)
                            strvars(8, nstrvars) = "" & dt3.Rows(ii).Item(9)
                        Next ii
                    End If
                    dt3.Dispose()
                    dbo3.Dispose()
                    ' In the opttitle False layout, sorting and printing are skipped here and done
                    ' once, after all courses have been read.
                    If opttitle Then
                        ' sort strvars by standard no
                        If nstrvars > 1 Then
                            ' Exchange sort over units 1 to nstrvars: whenever an earlier key is
                            ' greater than a later one, fields 0 to 8 of the two units are
                            ' swapped, so each position ends up holding the smallest remaining
                            ' key.
                            For ii = 1 To nstrvars - 1
                                For j = ii + 1 To nstrvars
                                    If "" & strvars(7, ii) > "" & strvars(7, j) Then
                                        For k = 0 To 8
                                            s1 = "" & strvars(k, ii)
                                            strvars(k, ii) = strvars(k, j)
                                            strvars(k, j) = s1
                                        Next k
                                    End If
                                Next j
                            Next ii
                        End If
                        ' remove duplicates and print achievements
                        For ii = 1 To nstrvars
                            inlnd = 0
                            ' courstrvars is never cleared, so this search finds standards printed
                            ' under any earlier placement or course in the same call, not just in
                            ' this group.
                            For j = 1 To ncourvars
                                If courstrvars(1, j) = strvars(0, ii) Then
                                    inlnd = j
                                    Exit For
                                End If
                            Next j
                            ' First sighting of this standard: it counts as one attempt and adds
                            ' its credits to credits attempted, whether or not it was passed.
                            If inlnd = 0 Then
                                inInh(3) = inInh(3) + Val(strvars(6, ii))
                                inInh(1) = inInh(1) + 1
                                ' Only results A, M and E count as a pass. A pass prints the
                                ' credits gained and adds to the passed count and to credits
                                ' gained.
                                If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then
                                    rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "|" & strvars(6, ii) & "|" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", False)
                                    inInh(2) = inInh(2) + 1
                                    inInh(4) = inInh(4) + Val("" & strvars(6, ii))
                                Else
                                    ' Any other result, including an empty one, prints with an
                                    ' empty credits gained cell, and the passed totals do not
                                    ' change.
                                    rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "||" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", False)
                                End If
                                ' Remember the standard and its credits, so later occurrences can
                                ' be matched against it.
                                ncourvars = ncourvars + 1
                                ReDim Preserve courstrvars(3, ncourvars)
                                courstrvars(1, ncourvars) = strvars(0, ii)
                                courstrvars(2, ncourvars) = strvars(6, ii)
                            Else
                                ' Repeats never add to the standards attempted or passed counts.
                                bRepeated = True
                                ' If the first sighting carried zero credits, this occurrence's
                                ' credits are added to the credit totals. Because the stored value
                                ' stays zero, a third occurrence adds again. Example: standard 300
                                ' was first seen with 0 credits; a later entry with 5 credits and
                                ' result M adds 5 to both credits attempted and credits gained.
                                If courstrvars(2, inlnd) = 0 Then
                                    inInh(3) = inInh(3) + Val(strvars(6, ii))
                                    If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then inInh(4) = inInh(4) + Val("" & strvars(6, ii))
                                Else
                                    ' If the first sighting carried credits, the stored value is
                                    ' overwritten and this row shows an asterisk instead of
                                    ' credits. Example: 100 with 4 credits and A, then 100 again
                                    ' with A, leaves the totals unchanged and prints "*".
                                    courstrvars(2, inlnd) = strvars(6, ii)
                                    strvars(6, ii) = "*"
                                End If
                                If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then
                                    ' Repeated rows pass True as the last rendertable argument;
                                    ' first sightings pass False.
                                    rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "|" & strvars(6, ii) & "|" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", True)
                                Else
                                    rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "||" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", True)
                                End If
                            End If
                        Next ii
                        ' Emptying the list here keeps the next placement from reprinting these
                        ' units.
                        nstrvars = 0
                    End If
                    ' A blank line separates one placement from the next, in both layouts.
                    cpd.RenderBlockText(vbCr, lDocstyleA16B)

                Next i

            End If

            dt2.Dispose()
            dbo2.Dispose()

            dbo4 = New WDABase
            dbo4.OpenConnection("")
            ' Each enrolment row gives a course ID at column 2, and that ID is used to read the
            ' course record.
            dbo4.SQL = "Select * from [Student courses] where [Student ID] = " & lrec
            dbo4.InitialiseCommand()
            dbo4.InitialiseDataAdapter()
            dt4 = New DataTable
            dbo4.FillDataTable(dt4)

            If dt4.Rows.Count > 0 Then

                For i = 0 To dt4.Rows.Count - 1

                    lcrsid = dt4.Rows(i).Item(2)
                    dbo5 = New WDABase
                    dbo5.OpenConnection("")
                    ' If the course record is missing, that course's units are not read at all.
                    dbo5.SQL = "Select * from [Courses] where [ID] = " & lcrsid
                    dbo5.InitialiseCommand()
                    dbo5.InitialiseDataAdapter()
                    dt5 = New DataTable
                    dbo5.FillDataTable(dt5)

                    If dt5.Rows.Count > 0 Then
                        ' Print course line
                        If opttitle Then cpd.RenderBlockText("Course : " & dt5.Rows(0).Item(1) & vbCr & vbCr, lDocstyleA16B)

                        'Get achievements for this course
                        dbo6 = New WDABase
                        dbo6.OpenConnection("")
                        ' The student ID here comes from column 0 of the student row and not from
                        ' lrec; both refer to the same student because the row was selected by
                        ' lrec.
                        dbo6.SQL = "Select * from [Student course units] where [Student ID] = " & dt1.Rows(0).Item(0) & " and [Course ID] = " & lcrsid
                        dbo6.InitialiseCommand()
                        dbo6.InitialiseDataAdapter()
                        dt6 = New DataTable
                        dbo6.FillDataTable(dt6)
                        If dt6.Rows.Count > 0 Then
                            If opttitle Or Not bReprthdrprint Then
                                rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "Standard|Ver|Title|Level|Creds|Result|Credits gained|Prov. Code|", 10, False, Color.White, 0, "", False)
                                bReprthdrprint = True
                                strvars = Nothing
                                ReDim strvars(9, 0)
                                nstrvars = 0
                            End If
                            For ii = 0 To dt6.Rows.Count - 1
                                nstrvars = nstrvars + 1
                                ReDim Preserve strvars(9, nstrvars)
                                strvars(0, nstrvars) = "" & dt6.Rows(ii).Item(3)
                                strvars(1, nstrvars) = "" & dt6.Rows(ii).Item(4)
                                strvars(2, nstrvars) = "" & Trim$("" & dt6.Rows(ii).Item(5))
                                strvars(3, nstrvars) = "" & dt6.Rows(ii).Item(6)
                                strvars(4, nstrvars) = "" & dt6.Rows(ii).Item(7)
                                ' Course units keep their result at column 8, while placement
                                ' units keep it at column 11. The credits columns match.
                                strvars(5, nstrvars) = "" & dt6.Rows(ii).Item(8)
                                strvars(6, nstrvars) = "" & dt6.Rows(ii).Item(7)
                                strvars(7, nstrvars) = sRight("00000" & dt6.Rows(ii).Item(3), 5)
                                ' The provider code is taken from the course record (column 8), so
                                ' every unit of a course shows the same code.
                                strvars(8, nstrvars) = "" & dt5.Rows(0).Item(8)

                            Next ii
                        End If

                        dt6.Dispose()
                        dbo6.Dispose()
                    End If

                    dt5.Dispose()
                    dbo5.Dispose()

                    ' This block runs even when the course record was missing. In that case the
                    ' list is empty, so only the course's other assessments and the spacing are
                    ' printed.
                    If opttitle Then
                        ' sort strvars by standard no
                        If nstrvars > 1 Then
                            For ii = 1 To nstrvars - 1
                                For j = ii + 1 To nstrvars
                                    If "" & strvars(7, ii) > "" & strvars(7, j) Then
                                        For k = 0 To 8
                                            s1 = "" & strvars(k, ii)
                                            strvars(k, ii) = strvars(k, j)
                                            strvars(k, j) = s1
                                        Next k
                                    End If
                                Next j
                            Next ii
                        End If
                        ' remove duplicates and print achievements
                        For ii = 1 To nstrvars
                            inlnd = 0
                            For j = 1 To ncourvars
                                If courstrvars(1, j) = strvars(0, ii) Then
                                    inlnd = j
                                    Exit For
                                End If
                            Next j
                            ' The duplicate and totals rules here are the same as in the placement
                            ' section, and courstrvars is shared with it, so a standard first seen
                            ' on a placement is counted as a repeat here.
                            If inlnd = 0 Then
                                inInh(3) = inInh(3) + Val(strvars(6, ii))
                                inInh(1) = inInh(1) + 1
                                If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then
                                    rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "|" & strvars(6, ii) & "|" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", False)
                                    inInh(2) = inInh(2) + 1
                                    inInh(4) = inInh(4) + Val("" & strvars(6, ii))
                                Else
                                    rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "||" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", False)
                                End If
                                ncourvars = ncourvars + 1
                                ReDim Preserve courstrvars(3, ncourvars)
                                courstrvars(1, ncourvars) = strvars(0, ii)
                                courstrvars(2, ncourvars) = strvars(6, ii)
                            Else
                                bRepeated = True
                                If courstrvars(2, inlnd) = 0 Then
                                    inInh(3) = inInh(3) + Val(strvars(6, ii))
                                    If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then inInh(4) = inInh(4) + Val("" & strvars(6, ii))
                                Else
                                    courstrvars(2, inlnd) = strvars(6, ii)
                                    strvars(6, ii) = "*"
                                End If
                                If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then
                                    rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "|" & strvars(6, ii) & "|" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", True)
                                Else
                                    rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "||" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", True)
                                End If
                            End If
                        Next ii
                        ' The list is emptied so the next course starts fresh. The
                        ' other-assessment rows below are not added to any total.
                        nstrvars = 0
                        'Get other achievements for this course
                        dbo7 = New WDABase
                        dbo7.OpenConnection("")
                        dbo7.SQL = "Select * from [Student course others] where [Student ID] = " & lrec & " and [Course ID] = " & lcrsid
                        dbo7.InitialiseCommand()
                        dbo7.InitialiseDataAdapter()
                        dt7 = New DataTable
                        dbo7.FillDataTable(dt7)
                        If dt7.Rows.Count > 0 Then
                            For ii = 0 To dt7.Rows.Count - 1
                                ' Only "P" prints as Passed. Other values print an empty status
                                ' cell in a layout whose second column is narrower.
                                If "" & dt7.Rows(ii).Item(5) = "P" Then
                                    rendertable(cpd, "<5.5|<2.05|", "Other assessment : " & dt7.Rows(ii).Item(3) & "|Passed|", 10, False, Color.White, 0, "", False)
                                Else
                                    rendertable(cpd, "<5.5|<1.5|", "Other assessment :" & dt7.Rows(ii).Item(3) & "||", 10, False, Color.White, 0, "", False)
                                End If
                            Next ii
                        End If
                        dt7.Dispose()
                        dbo7.Dispose()

                        cpd.RenderBlockText(vbCr)

                    End If

                    cpd.RenderBlockText(vbCr, lDocstyleA16B)

                Next i

            End If

            dt4.Dispose()
            dbo4.Dispose()
            ' In this layout the list holds every unit from all placements and all courses
            ' together, because it was reset only once. It is therefore sorted and deduplicated as
            ' a single table.
            If opttitle = False Then
                '     Get all other achievements not associated with a course
                '       sort strvars by standard no
                If nstrvars > 1 Then
                    For ii = 1 To nstrvars - 1
                        For j = ii + 1 To nstrvars
                            If "" & strvars(7, ii) > "" & strvars(7, j) Then
                                For k = 0 To 8
                                    s1 = "" & strvars(k, ii)
                                    strvars(k, ii) = strvars(k, j)
                                    strvars(k, j) = s1
                                Next k
                            End If
                        Next j
                    Next ii
                End If
                ' remove duplicates and print achievements
                For ii = 1 To nstrvars
                    inlnd = 0
                    For j = 1 To ncourvars
                        If courstrvars(1, j) = strvars(0, ii) Then
                            inlnd = j
                            Exit For
                        End If
                    Next j
                    ' The counting and printing rules match the per-group blocks above.
                    If inlnd = 0 Then
                        inInh(3) = inInh(3) + Val(strvars(6, ii))
                        inInh(1) = inInh(1) + 1
                        If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then
                            rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "|" & strvars(6, ii) & "|" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", False)
                            inInh(2) = inInh(2) + 1
                            inInh(4) = inInh(4) + Val("" & strvars(6, ii))
                        Else
                            rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "||" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", False)
                        End If
                        ncourvars = ncourvars + 1
                        ReDim Preserve courstrvars(3, ncourvars)
                        courstrvars(1, ncourvars) = strvars(0, ii)
                        courstrvars(2, ncourvars) = strvars(6, ii)
                    Else
                        bRepeated = True
                        If courstrvars(2, inlnd) = 0 Then
                            inInh(3) = inInh(3) + Val(strvars(6, ii))
                            If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then inInh(4) = inInh(4) + Val("" & strvars(6, ii))
                        Else
                            courstrvars(2, inlnd) = strvars(6, ii)
                            strvars(6, ii) = "*"
                        End If
                        If "" & strvars(5, ii) = "A" Or "" & strvars(5, ii) = "M" Or "" & strvars(5, ii) = "E" Then
                            rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "|" & strvars(6, ii) & "|" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", True)
                        Else
                            rendertable(cpd, "<0.7|<0.4|<3.6|<0.45|<0.5|<0.5|<0.6|<0.8|", "" & strvars(0, ii) & "|" & strvars(1, ii) & "|" & Trim$(strvars(2, ii)) & "|" & strvars(3, ii) & "|" & strvars(4, ii) & "|" & strvars(5, ii) & "||" & strvars(8, ii) & "|", 10, False, Color.White, 0, "", True)
                        End If
                    End If
                Next ii

                dbo10 = New WDABase
                dbo10.OpenConnection("")
                ' Unlike the per-course query above, this returns the student's other assessments
                ' for every course at once, so each row has to look up its own course name.
                dbo10.SQL = "Select * from [Student course others] where [Student ID] = " & lrec
                dbo10.InitialiseCommand()
                dbo10.InitialiseDataAdapter()
                dt10 = New DataTable
                dbo10.FillDataTable(dt10)

                If dt10.Rows.Count > 0 Then
                    For i = 0 To dt10.Rows.Count - 1

                        dbo9 = New WDABase
                        dbo9.OpenConnection("")
                        ' Column 2 of the other-assessment row is the course ID. Rows whose course
                        ' record cannot be found are skipped without printing anything.
                        dbo9.SQL = "Select [Course] from [Courses] where [ID] = " & dt10.Rows(i).Item(2)
                        dbo9.InitialiseCommand()
                        dbo9.InitialiseDataAdapter()
                        dt9 = New DataTable
                        dbo9.FillDataTable(dt9)

                        If dt9.Rows.Count > 0 Then
                            'Get other achievements for this course
                            If "" & dt10.Rows(i).Item(5) = "P" Then
                                ' Three-cell row: course name, assessment name, and Passed only
                                ' when the status is "P".
                                rendertable(cpd, "<3.0|<2.5|<2.05|", "" & dt9.Rows(0).Item(0) & "|Other assessemnt : " & dt10.Rows(i).Item(3) & "|Passed|", 10, False, Color.White, 0, "", False)
                            Else
                                rendertable(cpd, "<3.0|<2.5|<2.05|", "" & dt9.Rows(0).Item(0) & "|Other assessemnt : " & dt10.Rows(i).Item(3) & "||", 10, False, Color.White, 0, "", False)
                            End If
                        End If

                        dt9.Dispose()
                        dbo9.Dispose()

                    Next i
                End If

                dt10.Dispose()
                dbo10.Dispose()

                If opttitle Then cpd.RenderBlockText(vbCr)
            End If 'opttitle = 0
        End If


        ' The student row is released whether or not it matched. The totals below are printed in
        ' every case.
        dt1.Dispose()
        dbo1.Dispose()
        cpd.RenderBlockText(vbCr & "Total standards Results " & vbCr & vbCr, lDocstyleA16B)
        ' Example: 100 (4 credits, A), then 200 (3 credits, N), then 100 again (4 credits, A)
        ' gives standards attempted 2, passed 1, credits attempted 7 and credits gained 4.
        rendertable(cpd, "0.95|0.95|0.95|0.95|0.95|0.95|0.95|0.9|", "Standards attempted|" & inInh(1) & "|Standards passed|" & inInh(2) & "|Credits attempted|" & inInh(3) & "|Credits gained|" & inInh(4) & "|", 10, False, Color.White, 0, "", False)
        cpd.RenderBlockText(vbCr & vbCr & vbCr)
        ' The footnote explains the asterisks and appears only if at least one standard occurred
        ' more than once during this call.
        If bRepeated Then

            cpd.RenderBlockText("* This standard has been taken twice by this student, but the result and credits have only been counted once.")

        End If

    End Sub

End Module
End Namespace
