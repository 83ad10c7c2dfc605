' Prints every placement recorded for one student into a C1PrintDocument. Each placement gets its
' employer, its standards and the courses attached to it, and each course gets its own standards
' and other assessments. The code loops over the student's placements and runs follow-up queries,
' each through its own WDABase instance. Every output row is built as a pipe-delimited column spec
' plus pipe-delimited cell text and passed to rendertable. iWhat sets the detail: 1 lists every
' result not marked X, 2 only achieved ones, and any other value omits the standard and assessment
' rows. Codes found in sAllcodes are drawn with rendertable's last flag set, and a closing notice
' is printed.
Namespace gw
Partial Module GWPrints
    Public Sub render_all_placements(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lCurrid As Long, ByVal iWhat As Integer)
        Dim bRepeat As Boolean
        Dim dt1 As DataTable
        Dim x As Integer, y As Integer, xx As Integer, yy As Integer
        Dim iCr As Integer
        Dim iSt As Integer, j As Integer
        Dim iPlaces As Integer
        Dim WDA As WDABase
        Dim sSQL As String
        Dim sAllcodes As String
        Dim sTbl As String, sTblo As String, sTblr As String, sTblp As String, sVer As String
        Dim sFmt As String = "00.0"
        ' Holds one standard per column, from index 1 to iPlaces, with index 0 unused. Rows 0 to 7
        ' are the code, version, title, level, credits, result, credits gained and a sort key. The
        ' standard sits in the second dimension because ReDim Preserve can only grow the last one.
        Dim sStd(8, 0) As String
        ' Index 1 counts listed standards and index 2 counts achieved ones (A, M or E); index 3
        ' sums credits over all listed standards and index 4 over achieved ones. The counts run
        ' across every placement and course in the call.
        Dim iTotals(4) As Integer
        Dim dt2 As DataTable, dt3 As DataTable
        Dim WDA1 As WDABase, WDA2 As WDABase
        Dim dt4 As DataTable
        Dim WDA3 As WDABase
        Dim dt5 As DataTable, dt6 As DataTable
        Dim WDA4 As WDABase, WDA5 As WDABase
        Dim dt7 As DataTable
        Dim WDA6 As WDABase
        Dim sAs As String
        Dim sDupes As String
        Dim sSep As String
        cpd.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Point
        sAllcodes = ""
        ' sAllcodes starts empty and goes to identify_duplicates with the student id. The rows
        ' below search it for a "|code|" entry to decide whether each standard is drawn with
        ' rendertable's last flag set.
        identify_duplicates(sAllcodes, lCurrid, "")
        iSt = 0
        iCr = 0
        iPlaces = 0

        WDA = New WDABase
        Try
        WDA.OpenConnection("")
        ' Every placement belonging to the student drives one pass of the loop below, in the order
        ' the query returns the rows.
        WDA.SQL = "Select * from [Placements] where [Student ID] = " & lCurrid
        WDA.InitialiseCommand()
        WDA.InitialiseDataAdapter()
        dt1 = New DataTable
        WDA.FillDataTable(dt1)
        If dt1.Rows.Count > 0 Then
            For x = 0 To dt1.Rows.Count - 1
                ' The spec has six entries, one for each cell in sTblo, so the cells form three
                ' label and value pairs. Both strings must keep the same number of pipe-separated
                ' parts.
                sTbl = "<1.1|<1.4|<1.0|<1.4|<1.0|<1.65|"
                ' Fields are read by position from a Select *, so these indexes (3, 4, 42) depend
                ' on the column order of the Placements table.
                sTblo = "Placement|" & dt1.Rows(x).Item(3) & "|" & "Type|" & dt1.Rows(x).Item(4) & "|Pathway|" & dt1.Rows(x).Item(42) & "|"
                rendertable(cpd, sTbl, sTblo, 10, False, Color.White, 0, "", False)
                ' The two empty leading cells keep the dates under the Type and Pathway columns of
                ' the row above.
                sTblo = "||Start date|" & dt1.Rows(x).Item(5) & "|End Date|" & dt1.Rows(x).Item(6) & "|"
                rendertable(cpd, sTbl, sTblo, 10, False, Color.White, 0, "", False)
                WDA1 = New WDABase
                WDA1.OpenConnection("")
                WDA1.SQL = "Select * from [Employers] where [ID] = " & dt1.Rows(x).Item(2)
                WDA1.InitialiseCommand()
                WDA1.InitialiseDataAdapter()
                dt2 = New DataTable
                WDA1.FillDataTable(dt2)
                If dt2.Rows.Count > 0 Then
                    ' Prefixing "" turns a DBNull field into an empty string before the
                    ' comparison. The phone text joins fields 7 and 8 with "/", so "123" and "456"
                    ' give "123/456", and a lone field 8 gives just "456".
                    sVer = "" & dt2.Rows(0).Item(7)
                    If "" & dt2.Rows(0).Item(8) <> "" Then
                        If sVer <> "" Then sVer &= "/"
                        sVer &= dt2.Rows(0).Item(8)
                    End If
                    sTblo = "Employer|" & dt2.Rows(0).Item(1) & "|Contact|" & dt2.Rows(0).Item(2) & "|Phones|" & sVer & "|"
                    rendertable(cpd, sTbl, sTblo, 10, False, Color.White, 0, "", False)
                End If
                dt2.Dispose() : WDA1.Dispose()

                ' For iWhat values other than 1 or 2, no placement standards are read or printed.
                If iWhat = 1 Or iWhat = 2 Then
                    WDA2 = New WDABase
                    WDA2.OpenConnection("")
                    WDA2.SQL = "Select * from [Placement units] where [Student ID] = " & lCurrid & " and [Placement ID] = " & dt1.Rows(x).Item(0)
                    WDA2.InitialiseCommand()
                    WDA2.InitialiseDataAdapter()
                    dt3 = New DataTable
                    WDA2.FillDataTable(dt3)
                    ' The count is reset for each placement, so sStd only ever holds the standards
                    ' of the current placement.
                    iPlaces = 0
                    If dt3.Rows.Count > 0 Then
                        sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                        rendertable(cpd, sTbl, "Standard|Ver|Title|Level|Creds|Result|Credits gained|", 10, False, Color.White, 0, "", False)
                        ' Dropping back to a single empty column clears the previous placement's
                        ' standards before refilling.
                        ReDim sStd(8, 0)
                        For y = 0 To dt3.Rows.Count - 1
                            ' Rows with result X are never listed. Under iWhat = 2, only the
                            ' achieved results A, M and E are kept.
                            If "" & dt3.Rows(y).Item(11) <> "X" Then
                                If iWhat = 1 Or (iWhat = 2 And ("" & dt3.Rows(y).Item(11) = "A" Or "" & dt3.Rows(y).Item(11) = "M" Or "" & dt3.Rows(y).Item(11) = "E")) Then
                                    iPlaces = iPlaces + 1
                                    ReDim Preserve sStd(8, iPlaces)
                                    sStd(0, iPlaces) = "" & dt3.Rows(y).Item(3)
                                    sStd(1, iPlaces) = "" & dt3.Rows(y).Item(4)
                                    sStd(2, iPlaces) = Trim("" & dt3.Rows(y).Item(5))
                                    sStd(3, iPlaces) = "" & dt3.Rows(y).Item(6)
                                    sStd(4, iPlaces) = "" & dt3.Rows(y).Item(7)
                                    sStd(5, iPlaces) = "" & dt3.Rows(y).Item(11)
                                    ' Credits gained is taken from the same field as Creds (7), so
                                    ' an achieved row shows its full credit value.
                                    sStd(6, iPlaces) = "" & dt3.Rows(y).Item(7)
                                    ' The zero-padded key makes a string comparison order codes
                                    ' numerically. For example, "00000" & "42" keeps its right
                                    ' five characters, "00042", which sorts before "00107".
                                    sStd(7, iPlaces) = sRight("00000" & dt3.Rows(y).Item(3), 5)
                                End If
                            End If
                        Next y
                    End If
                    dt3.Dispose() : WDA2.Dispose()
                    ' An exchange sort ascending on key row 7. Each swap moves rows 0 to 7
                    ' together so that every standard's fields stay aligned.
                    If iPlaces > 1 Then
                        For y = 1 To iPlaces - 1
                            For xx = y + 1 To iPlaces
                                If "" & sStd(7, y) > "" & sStd(7, xx) Then
                                    For j = 0 To 7
                                        sAs = "" & sStd(j, y)
                                        sStd(j, y) = sStd(j, xx)
                                        sStd(j, xx) = sAs
                                    Next j
                                End If
                            Next xx
                        Next y
                    End If

                    For y = 1 To iPlaces
                        ' Val returns 0 for blank or non-numeric credits, so such rows add nothing
                        ' to the sums.
                        iTotals(3) = iTotals(3) + Val(sStd(6, y))
                        iTotals(1) = iTotals(1) + 1
                        ' Achieved rows print their credits in the last cell. Any other result
                        ' leaves that cell empty (the trailing "||") and adds nothing to
                        ' iTotals(2) or iTotals(4).
                        If "" & sStd(5, y) = "A" Or "" & sStd(5, y) = "M" Or "" & sStd(5, y) = "E" Then
                            ' Wrapping the code in pipes stops a partial match, such as "12"
                            ' inside "|123|". InStr returns 0 when the text is absent.
                            If InStr(sAllcodes, "|" & sStd(0, y) & "|") = 0 Then
                                sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                                rendertable(cpd, sTbl, "" & sStd(0, y) & "|" & sStd(1, y) & "|" & Trim(sStd(2, y)) & "|" & sStd(3, y) & "|" & sStd(4, y) & "|" & sStd(5, y) & "|" & sStd(6, y) & "|", 10, False, Color.White, 0, "", False)
                            Else
                                sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                                ' The same row text is sent with the last flag True, and bRepeat
                                ' records that at least one such row was printed.
                                rendertable(cpd, sTbl, "" & sStd(0, y) & "|" & sStd(1, y) & "|" & Trim(sStd(2, y)) & "|" & sStd(3, y) & "|" & sStd(4, y) & "|" & sStd(5, y) & "|" & sStd(6, y) & "|", 10, False, Color.White, 0, "", True)
                                bRepeat = True
                            End If
                            iTotals(2) = iTotals(2) + 1
                            iTotals(4) = iTotals(4) + Val("" & sStd(6, y))
                        Else
                            If InStr(sAllcodes, "|" & sStd(0, y) & "|") = 0 Then
                                sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                                rendertable(cpd, sTbl, "" & sStd(0, y) & "|" & sStd(1, y) & "|" & Trim(sStd(2, y)) & "|" & sStd(3, y) & "|" & sStd(4, y) & "|" & sStd(5, y) & "||", 10, False, Color.White, 0, "", False)
                            Else
                                sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                                rendertable(cpd, sTbl, "" & sStd(0, y) & "|" & sStd(1, y) & "|" & Trim(sStd(2, y)) & "|" & sStd(3, y) & "|" & sStd(4, y) & "|" & sStd(5, y) & "||", 10, False, Color.White, 0, "", True)
                                bRepeat = True
                            End If
                        End If
                    Next y
                End If

                WDA3 = New WDABase
                WDA3.OpenConnection("")
                ' Courses are linked to the placement by field 3 of the placement row, given as
                ' quoted text through twinapostrophes. The standards above were instead matched on
                ' field 0.
                WDA3.SQL = "Select * from [Student courses] where [Student ID] = " & lCurrid & " and [Placement ID] = '" & twinapostrophes("" & dt1.Rows(x).Item(3)) & "'"
                WDA3.InitialiseCommand()
                WDA3.InitialiseDataAdapter()
                dt4 = New DataTable
                WDA3.FillDataTable(dt4)
                If dt4.Rows.Count > 0 Then
                    ' /// ADD ATTACHMENTS BLOCK ////
                    cpd.RenderBlockText(vbCr & "Attached Courses" & vbCr & vbCr, lDocstyleA12R)
                    For y = 0 To dt4.Rows.Count - 1
                        WDA4 = New WDABase
                        WDA4.OpenConnection("")
                        ' Field 2 of the Student courses row is used as the Courses ID; if no
                        ' course matches, nothing is printed for that attachment except the
                        ' trailing blank lines.
                        WDA4.SQL = "Select * from [Courses] where [ID] = " & dt4.Rows(y).Item(2)
                        WDA4.InitialiseCommand()
                        WDA4.InitialiseDataAdapter()
                        dt5 = New DataTable
                        WDA4.FillDataTable(dt5)
                        If dt5.Rows.Count > 0 Then
                            sTbl = "<1.1|<1.4|<1.0|<1.4|<1.0|<1.65|"
                            sTblo = "Course|" & dt5.Rows(0).Item(1) & "|Start date|" & dt5.Rows(0).Item(2) & "|End Date|" & dt5.Rows(0).Item(3) & "|"
                            rendertable(cpd, sTbl, sTblo, 10, False, Color.White, 0, "", False)
                            ' The phone text is built as for the employer, this time from fields
                            ' 11 and 12.
                            sVer = "" & dt5.Rows(0).Item(11)
                            If "" & dt5.Rows(0).Item(12) <> "" Then
                                If sVer <> "" Then sVer &= "/"
                                sVer &= dt5.Rows(0).Item(12)
                            End If
                            sTblo = "Provider|" & dt5.Rows(0).Item(7) & "|Contact|" & dt5.Rows(0).Item(10) & "|Phones|" & sVer & "|"
                            rendertable(cpd, sTbl, sTblo, 10, False, Color.White, 0, "", False)
                            ' /// ADD STANDARDS BLOCK //

                            If iWhat = 1 Or iWhat = 2 Then
                                WDA5 = New WDABase
                                WDA5.OpenConnection("")
                                ' Course units are matched on the course's own ID (field 0), and
                                ' their result sits in field 8 rather than the 11 used by
                                ' placement units.
                                WDA5.SQL = "Select * from [Student course units] where [Student ID] = " & lCurrid & " and [Course ID] = " & dt5.Rows(0).Item(0)
                                WDA5.InitialiseCommand()
                                WDA5.InitialiseDataAdapter()
                                dt6 = New DataTable
                                WDA5.FillDataTable(dt6)
                                iPlaces = 0
                                If dt6.Rows.Count > 0 Then
                                    rendertable(cpd, "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|", "Standard|Ver|Title|Level|Creds|Result|Credits gained|", 10, False, Color.White, 0, "", False)
                                    ' Reuses sStd, which the placement loop above has already
                                    ' fully printed, so clearing it here loses nothing.
                                    ReDim sStd(8, 0)
                                    For xx = 0 To dt6.Rows.Count - 1
                                        If "" & dt6.Rows(xx).Item(8) <> "X" Then
                                            If iWhat = 1 Or (iWhat = 2 And ("" & dt6.Rows(xx).Item(8) = "A" Or "" & dt6.Rows(xx).Item(8) = "M" Or "" & dt6.Rows(xx).Item(8) = "E")) Then
                                                iPlaces = iPlaces + 1
                                                ReDim Preserve sStd(8, iPlaces)
                                                sStd(0, iPlaces) = "" & dt6.Rows(xx).Item(3)
                                                sStd(1, iPlaces) = "" & dt6.Rows(xx).Item(4)
                                                sStd(2, iPlaces) = Trim("" & dt6.Rows(xx).Item(5))
                                                sStd(3, iPlaces) = "" & dt6.Rows(xx).Item(6)
                                                sStd(4, iPlaces) = "" & dt6.Rows(xx).Item(7)
                                                sStd(5, iPlaces) = "" & dt6.Rows(xx).Item(8)
                                                sStd(6, iPlaces) = "" & dt6.Rows(xx).Item(7)
                                                sStd(7, iPlaces) = sRight("00000" & dt6.Rows(xx).Item(3), 5)
                                            End If
                                        End If
                                    Next xx
                                End If
                                dt6.Dispose() : WDA5.Dispose()
                                If iPlaces > 1 Then
                                    ' yy is used here because y is still counting the attached
                                    ' courses. Reusing y would advance the outer course loop.
                                    For yy = 1 To iPlaces - 1
                                        For xx = yy + 1 To iPlaces
                                            If "" & sStd(7, yy) > "" & sStd(7, xx) Then
                                                For j = 0 To 7
                                                    sAs = "" & sStd(j, yy)
                                                    sStd(j, yy) = sStd(j, xx)
                                                    sStd(j, xx) = sAs
                                                Next j
                                            End If
                                        Next xx
                                    Next yy
                                End If

                                ' The same print and total rules apply as for placement standards,
                                ' so course standards add to the same iTotals counters.
                                For xx = 1 To iPlaces
                                    iTotals(3) = iTotals(3) + Val(sStd(6, xx))
                                    iTotals(1) = iTotals(1) + 1
                                    If "" & sStd(5, xx) = "A" Or "" & sStd(5, xx) = "M" Or "" & sStd(5, xx) = "E" Then
                                        If InStr(sAllcodes, "|" & sStd(0, xx) & "|") = 0 Then
                                            sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                                            rendertable(cpd, sTbl, "" & sStd(0, xx) & "|" & sStd(1, xx) & "|" & Trim(sStd(2, xx)) & "|" & sStd(3, xx) & "|" & sStd(4, xx) & "|" & sStd(5, xx) & "|" & sStd(6, xx) & "|", 10, False, Color.White, 0, "", False)
                                        Else
                                            sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                                            rendertable(cpd, sTbl, "" & sStd(0, xx) & "|" & sStd(1, xx) & "|" & Trim(sStd(2, xx)) & "|" & sStd(3, xx) & "|" & sStd(4, xx) & "|" & sStd(5, xx) & "|" & sStd(6, xx) & "|", 10, False, Color.White, 0, "", True)
                                            bRepeat = True
                                        End If
                                        iTotals(2) = iTotals(2) + 1
                                        iTotals(4) = iTotals(4) + Val("" & sStd(6, xx))
                                    Else
                                        If InStr(sAllcodes, "|" & sStd(0, xx) & "|") = 0 Then
                                            sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                                            rendertable(cpd, sTbl, "" & sStd(0, xx) & "|" & sStd(1, xx) & "|" & Trim(sStd(2, xx)) & "|" & sStd(3, xx) & "|" & sStd(4, xx) & "|" & sStd(5, xx) & "||", 10, False, Color.White, 0, "", False)
                                        Else
                                            sTbl = "<0.7|<0.4|<4.3|<0.45|<0.55|<0.5|<0.65|"
                                            rendertable(cpd, sTbl, "" & sStd(0, xx) & "|" & sStd(1, xx) & "|" & Trim(sStd(2, xx)) & "|" & sStd(3, xx) & "|" & sStd(4, xx) & "|" & sStd(5, xx) & "||", 10, False, Color.White, 0, "", True)
                                            bRepeat = True
                                        End If
                                    End If
                                Next xx
                            End If
                        End If
                        ' Other assessments are looked up only when the course row exists, since
                        ' the query needs its ID from dt5.
                        If dt5.Rows.Count > 0 Then
                        WDA6 = New WDABase
                        WDA6.OpenConnection("")
                        WDA6.SQL = "Select * from [Student course others] where [Student ID] = " & lCurrid & " and [Course ID] = " & dt5.Rows(0).Item(0)
                        WDA6.InitialiseCommand()
                        WDA6.InitialiseDataAdapter()
                        dt7 = New DataTable
                        WDA6.FillDataTable(dt7)
                        iPlaces = 0
                        If dt7.Rows.Count > 0 Then
                            For xx = 0 To dt7.Rows.Count - 1
                                sVer = "" & dt7.Rows(xx).Item(5)
                                ' A blank result is shown as "N". Rows marked X are hidden, and
                                ' under iWhat = 2 only results of "P" are printed.
                                If sVer = "" Then sVer = "N"
                                If sVer <> "X" Then
                                    If iWhat = 1 Or (iWhat = 2 And sVer = "P") Then
                                        rendertable(cpd, "<2.0|<3.5|<1.0|<1.05|", "Other Assessment|" & dt7.Rows(xx).Item(3) & "|Result|" & sVer & "|", 10, False, Color.White, 0, "", False)
                                    End If
                                End If
                            Next xx
                        End If
                        dt7.Dispose() : WDA6.Dispose()
                        End If
                        ' dt5 and its connection are released at the end of each course pass,
                        ' after the other-assessments block that still reads dt5.
                        dt5.Dispose() : WDA4.Dispose()
                        ' The blank lines separate consecutive attached courses.
                        cpd.RenderBlockText(vbCr & vbCr, lDocstyleA12R)
                    Next y
                End If
                dt4.Dispose() : WDA3.Dispose()
            Next x
        End If
        Finally
            ' dt1 may not have been created if opening or filling failed, hence the Nothing check
            ' before disposing.
            If dt1 IsNot Nothing Then dt1.Dispose()
            WDA.Dispose()
        End Try
        ' The notice is printed once, after all placements, if any row in the call matched
        ' sAllcodes.
        If bRepeat Then cpd.RenderBlockText(vbCr & "Duplicate standards found" & vbCr)
        ' Ends the section with a blank line in the lDocstyleA16B style.
        cpd.RenderBlockText(vbCr, lDocstyleA16B)
    End Sub

End Module
End Namespace
