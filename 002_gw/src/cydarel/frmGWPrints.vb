' Builds the rows of a user-defined list report on this form. Each print_ routine loads one
' provider, employer or student record by ID and walks the columns of grdList, where row 4 holds a
' numeric field code and row 3 holds "Sort" or "Total". For each column it writes the value into a
' new grdHold row, appends a sort key to grdHold's last column, and adds to that column's running
' total in sTotals. The routines share iRowno, sTotals, bComma and the grdHold grid.
' print_headings renders the title and column headings, and print_UDTotals renders the sums left
' in sTotals, both to cpd2 and, when iFlag is 1, to the export file iFexport.
Namespace gw
Partial Public Class frmGWPrints
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Writes one provider row. If no provider has this ID, no row is added and iRowno, sTotals and
    ''' the sort key are left unchanged.
    ''' </summary>
    Private Sub print_provider(ByVal lProviderID As Long, ByVal sProvidername As String, ByVal bStarted As Boolean)
        'Receives the provider record number, the provider name and whether this is the starting provider and prints
        Dim i As Integer
        Dim iCols As Integer
        Dim iField As Integer
        Dim sData As String
        Dim selDa As WDABase = New WDABase '1.3.2 WDA 3/20/2013
        Dim selDt As DataTable
        Dim j As Integer
        Dim sResult As String
        Dim sStuList2 As String
        ' Slots 1 to 3 are used: 1 counts placement units, 2 counts units with result A, M or E,
        ' and 3 counts distinct students.
        Dim iCurrent(3) As Integer
        Dim iCurrents As Integer
        Dim iBullet As Integer

        selDa.OpenConnection("") '1.3.2 WDA 3/20/2013

        selDa.SQL = "Select * from [Providers] where [ID] = " & lProviderID
        selDa.InitialiseCommand()
        selDa.InitialiseDataAdapter()
        selDt = New DataTable
        selDa.FillDataTable(selDt)

        sStuList2 = "" '2.1.1 EDI Issues Removed 6/3/2009
        If selDt.Rows.Count > 0 Then

            ' A provider always adds one grid row, and iRowno is advanced to point at it before
            ' the cells are written.
            grdHold.Rows = grdHold.Rows + 1

            iCols = grdList.Cols

            iRowno = iRowno + 1

            ' Column 0 is skipped. grdHold's last column is not a report column, because it
            ' collects the sort key.
            For i = 1 To iCols - 1
                ' The counters restart for every column, so each of codes 304 to 307 repeats its
                ' own query and counts from zero.
                For iCurrents = 1 To 3
                    iCurrent(iCurrents) = 0
                Next
                sData = ""
                ' A blank code gives Val 0, which matches no case, so that cell is written empty.
                iField = Val("" & grdList.Cell(4, i).Text)
                Select Case iField
                    Case 301
                        sData = sProvidername
                    Case 302
                        sData = "" & selDt.Rows(0).Item(2)
                    Case 303
                        sData = "" & selDt.Rows(0).Item(3)
                    Case 304, 305, 306, 307
                        Dim selDa2 As WDABase
                        Dim selDt2 As DataTable
                        selDa2 = New WDABase
                        selDa2.OpenConnection("")
                        ' Placement units are matched against the provider field shown by code
                        ' 302. Apostrophes are doubled so the value stays inside the quoted SQL
                        ' literal.
                        selDa2.SQL = "Select [Student ID],[Result] from [Placement units] where [Code] = '" & Replace("" & selDt.Rows(0).Item(2), "'", "''") & "'"
                        selDa2.InitialiseCommand()
                        selDa2.InitialiseDataAdapter()
                        selDt2 = New DataTable
                        selDa2.FillDataTable(selDt2)

                        sStuList2 = ""
                        If selDt2.Rows.Count > 0 Then
                            For iCurrents = 0 To selDt2.Rows.Count - 1
                                iCurrent(1) = iCurrent(1) + 1

                                ' A unit counts as passed only for results A, M or E. Any other
                                ' value, including blank, adds to the unit count alone.
                                If "" & selDt2.Rows(iCurrents).Item(1) = "A" Or "" & selDt2.Rows(iCurrents).Item(1) = "M" Or "" & selDt2.Rows(iCurrents).Item(1) = "E" Then
                                    iCurrent(2) = iCurrent(2) + 1
                                End If

                                ' The brackets keep IDs distinct, so student 1 is not matched
                                ' inside "[12]". InStr gives 0 when the ID is absent, and 0 equals
                                ' False. The list is cleared for each of these columns, so
                                ' every column counts its own students.
                                If InStr(sStuList2, "[" & selDt2.Rows(iCurrents).Item(0) & "]") = False Then
                                    iCurrent(3) = iCurrent(3) + 1
                                    sStuList2 = sStuList2 & "[" & selDt2.Rows(iCurrents).Item(0) & "]"
                                End If
                            Next
                        End If

                        selDt2.Dispose()
                        selDa2.Dispose()
                        If iField = 304 Then
                            sData = iCurrent(1).ToString
                        ElseIf iField = 305 Then
                            sData = iCurrent(2).ToString
                        ElseIf iField = 306 Then
                            If iCurrent(1) = 0 Then
                                sData = ""
                            Else
                                ' Gives the pass rate as a percentage. For example, 6 passes out
                                ' of 8 units gives 100*6/8 = 75, which formats as "75.0". The zero
                                ' check avoids dividing by zero when the provider has no units.
                                sData = Format(100 * iCurrent(2) / iCurrent(1), "##0.0")
                            End If
                        Else
                            ' Code 307 reaches this branch and reports the number of distinct
                            ' students.
                            sData = iCurrent(3).ToString
                        End If

                    ' Code 308 always yields an empty cell.
                    Case 308
                        sData = ""
                    Case 309
                        sData = "" & selDt.Rows(0).Item(4)
                    Case 310
                        sData = "" & selDt.Rows(0).Item(5)
                    Case 311
                        sData = "" & selDt.Rows(0).Item(6)
                    Case 312
                        sData = "" & selDt.Rows(0).Item(7)
                    Case 313
                        sData = "" & selDt.Rows(0).Item(8)
                    Case 314
                        sData = "" & selDt.Rows(0).Item(9)
                    Case 315
                        sData = "" & selDt.Rows(0).Item(10)
                    Case 316
                        sData = "" & selDt.Rows(0).Item(11)
                    Case 317
                        sData = "" & selDt.Rows(0).Item(12)
                    Case 318
                        sData = "" & selDt.Rows(0).Item(13)
                    Case 319
                        sData = "" & selDt.Rows(0).Item(14)
                    Case 320
                        sData = "" & selDt.Rows(0).Item(15)
                End Select

                ' The cell is written even when no case matched, which leaves it blank.
                grdHold.Cell(iRowno, i).Text = sData
                ' Values from every Sort column are appended in column order to grdHold's last
                ' column, building one text key per row.
                If grdList.Cell(3, i).Text = "Sort" Then
                    sResult = sData
                    Select Case Val(grdList.Cell(4, i).Text)
                        Case 304, 305, 306, 307
                            ' Numeric counts are zero-padded to seven integer digits so that text
                            ' order matches numeric order. For example, "75.0" has its dot at 3,
                            ' so "75" becomes "0000075" and ".0" is kept, giving "0000075.0".
                            ' Without padding, "9" would sort after "10".
                            iBullet = InStr(sResult, ".")
                            If iBullet = 0 Then
                                sResult = sRight("0000000" & sResult, 7)
                            Else
                                ' Len - iBullet + 1 characters from the right keeps the dot and
                                ' everything after it.
                                sResult = sRight("0000000" & sLeft(sResult, iBullet - 1), 7) & sRight(sResult, Len(sResult) - iBullet + 1)
                            End If
                        Case Else
                    End Select
                    grdHold.Cell(iRowno, grdHold.Cols - 1).Text = grdHold.Cell(iRowno, grdHold.Cols - 1).Text & sResult
                End If
                ' If this column is used for totals
                If Val(grdList.Cell(4, i).Text) = 1 Then
                    ' If this is a count column
                    sTotals(i) = sTotals(i) + 1
                ElseIf grdList.Cell(3, i).Text = "Total" Then
                    ' If this column is totaled
                    Select Case Val("" & grdList.Cell(4, i).Text)
                        ' Count-type provider codes are summed by value. The percentage in 306 is
                        ' summed too, so its total is a sum of rates.
                        Case 304, 305, 306, 307
                            ' If this is a numeric column (or could be numeric)
                            sTotals(i) = sTotals(i) + Val(sData)
                        ' Text columns marked Total count rows instead of summing values.
                        Case Else
                            sTotals(i) = sTotals(i) + 1
                    End Select
                End If
            Next i
            j = j + 1
        End If

        selDt.Dispose()
        selDa.Dispose()

    End Sub

    ''' <summary>
    ''' Writes one employer row. The employer name may end in a year such as "(2019)", and that year
    ''' chooses which yearly database is read.
    ''' </summary>
    Private Sub print_employer(ByVal lEmployerID As Long, ByVal sEmployername As String, ByVal bStarted As Boolean)
        'Receives the employer record number, the employer name and whether this is the first employer & prints
        Dim sHoldDBname As String

        ' dbname is saved here because it may be pointed at another year's file below. It is
        ' restored at the end so that later calls use the current year again.
        sHoldDBname = dbname

        Dim i As Integer
        Dim j As Integer
        Dim iCols As Integer
        Dim iField As Integer
        Dim sData As String
        Dim selDa As WDABase = New WDABase '1.3.2 WDA 3/20/2013
        Dim selDt As DataTable
        Dim iCurrent(3) As Integer
        Dim iCurrents As Integer
        Dim iBullet As Integer
        Dim sResult As String
        Dim sStudentName As String
        Dim sYear As String

        ' With no "(20" in the name, or with the current year in it, the year comes from the last
        ' four characters of frmGWMain.lblYear.
        If InStr(sEmployername, "(20") = 0 Then
            sYear = sRight(frmGWMain.lblYear.Text, 4)
        Else
            If InStr(sEmployername, sRight(frmGWMain.lblYear.Text, 4)) > 0 Then
                sYear = sRight(frmGWMain.lblYear.Text, 4)
            Else
                ' Takes the four characters that end one before the closing bracket. For example,
                ' "Acme (2019)" has length 11, so Mid from 7 gives "2019" and dbname becomes
                ' sApppath & "\gw2019.mdb". This only works when the name ends exactly in
                ' "(yyyy)".
                sYear = Mid(sEmployername, Len(sEmployername) - 4, 4)
                dbname = sApppath & "\gw" & sYear & ".mdb"
            End If
        End If


        selDa.OpenConnection("") '1.3.2 WDA 3/20/2013

        selDa.SQL = "Select * from [Employers] where [ID] = " & lEmployerID
        selDa.InitialiseCommand()
        selDa.InitialiseDataAdapter()
        selDt = New DataTable
        selDa.FillDataTable(selDt)

        sStudentName = ""
        If selDt.Rows.Count > 0 Then

            ' As with providers, a found employer always adds one grid row, and nothing is added
            ' if the ID is missing.
            grdHold.Rows = grdHold.Rows + 1
            iCols = grdList.Cols

            iRowno = iRowno + 1

            For i = 1 To iCols - 1
                For iCurrents = 1 To 3
                    iCurrent(iCurrents) = 0
                Next
                sResult = "" '3.1 EIN Field Implementation 2/20/2013
                iField = Val("" & grdList.Cell(4, i).Text)
                Select Case iField
                    Case 201
                        sResult = sEmployername
                    Case 202
                        sResult = "" & selDt.Rows(0).Item(2)
                    Case 203
                        sResult = "" & selDt.Rows(0).Item(11)
                    Case 204
                        sResult = "" & selDt.Rows(0).Item(12)
                    Case 205
                        sResult = "" & selDt.Rows(0).Item(13)
                    Case 206
                        sResult = "" & selDt.Rows(0).Item(14)
                    Case 207
                        sResult = "" & selDt.Rows(0).Item(3)
                    Case 208
                        sResult = "" & selDt.Rows(0).Item(4)
                    Case 209
                        sResult = "" & selDt.Rows(0).Item(5)
                    Case 210
                        sResult = "" & selDt.Rows(0).Item(6)
                    Case 211
                        sResult = "" & selDt.Rows(0).Item(7)
                    Case 212
                        sResult = "" & selDt.Rows(0).Item(8)
                    Case 213
                        sResult = "" & selDt.Rows(0).Item(9)
                    Case 214
                        sResult = "" & selDt.Rows(0).Item(15)
                    Case 215
                        sResult = "" & selDt.Rows(0).Item(16)
                    Case 216
                        sResult = "" & selDt.Rows(0).Item(15)
                    Case 217
                        sResult = "" & selDt.Rows(0).Item(10)
                        ' Values stored as RTF are passed through frmGWMain.rtb3 so that the grid
                        ' gets plain text instead of markup.
                        If sLeft(sResult, 4) = "{\rt" Then
                            frmGWMain.rtb3.Rtf = sResult
                            sResult = frmGWMain.rtb3.Text
                        End If
                    ' Counts this employer's placements. When there are none the cell stays blank
                    ' rather than showing "0".
                    Case 218
                        Dim selDa2 As WDABase
                        Dim selDt2 As DataTable

                        selDa2 = New WDABase
                        selDa2.OpenConnection("")
                        selDa2.SQL = "Select [ID] from [Placements] where [Employer ID] = " & lEmployerID
                        selDa2.InitialiseCommand()
                        selDa2.InitialiseDataAdapter()
                        selDt2 = New DataTable
                        selDa2.FillDataTable(selDt2)

                        If selDt2.Rows.Count > 0 Then
                            sResult = "" & selDt2.Rows.Count.ToString
                        End If

                        selDt2.Dispose()
                        selDa2.Dispose()
                    Case 219
                        sResult = "" & selDt.Rows(0).Item(15)
                    Case 220
                        ' Code 220 shows the year worked out above, which may differ from the
                        ' current year.
                        sResult = sYear
                End Select
                grdHold.Cell(iRowno, i).Text = sResult

                If grdList.Cell(3, i).Text = "Sort" Then
                    sStudentName = sResult
                    Select Case Val(grdList.Cell(4, i).Text)
                        ' Only the placement count is zero-padded, using the same seven-digit rule
                        ' as the provider counts.
                        Case 218
                            iBullet = InStr(sStudentName, ".")
                            If iBullet = 0 Then
                                sStudentName = sRight("0000000" & sStudentName, 7)
                            Else
                                sStudentName = sRight("0000000" & sLeft(sStudentName, iBullet - 1), 7) & sRight(sStudentName, Len(sStudentName) - iBullet + 1)
                            End If
                        Case Else
                    End Select
                    grdHold.Cell(iRowno, grdHold.Cols - 1).Text = grdHold.Cell(iRowno, grdHold.Cols - 1).Text & sStudentName
                End If
                ' If this column is used for totals
                If Val(grdList.Cell(4, i).Text) = 1 Then
                    ' If this is a count column
                    sTotals(i) = sTotals(i) + 1
                ElseIf grdList.Cell(3, i).Text = "Total" Then
                    ' If this column is totaled
                    Select Case Val("" & grdList.Cell(4, i).Text)
                        ' Only the placement count is summed by value. Other Total columns add one
                        ' per employer.
                        Case 218
                            ' If this is a numeric column (containing only numbers)
                            sTotals(i) = sTotals(i) + Val(sResult)
                        Case Else
                            sTotals(i) = sTotals(i) + 1
                    End Select
                End If
            Next
            j = j + 1
        End If

        selDt.Dispose()
        selDa.Dispose()

        ' Restores the database name on every path that reaches the end, including when the
        ' employer was not found.
        dbname = sHoldDBname

    End Sub

    ''' <summary>
    ''' Writes one student row. Each cell's text comes from sKidata, given the column's field code,
    ''' the loaded row and the ID. bCourse is passed in but is not read here.
    ''' </summary>
    Private Sub print_kid(ByVal lKidrec As Long, ByVal bCourse As Boolean)
        'Receives the database record number & output coordinates for a student record and prints it out.
        Dim selDa As WDABase = New WDABase '1.3.2 WDA 3/20/2013
        Dim selDt As DataTable '1.3.2 WDA 3/20/2013
        Dim rsrow As DataRow
        Dim i As Integer
        Dim iCols As Integer
        Dim iBullet As Integer
        Dim iField As Integer
        Dim sStudentName As String
        Dim sData As String
        Dim sResult As String


        iCols = grdList.Cols

        selDa.OpenConnection("") '1.3.2 WDA 3/20/2013

        selDa.SQL = "Select * from [Students] where [Id] = " & lKidrec '1.3.2 WDA 3/20/2013

        selDa.InitialiseCommand() ' 1.3.2 WDA 3/20/2013
        selDa.InitialiseDataAdapter()
        selDt = New DataTable
        selDa.FillDataTable(selDt)

        If selDt.Rows.Count > 0 Then
            rsrow = selDt.Rows(0)


            iRowno = iRowno + 1

            ' The grid grows only when iRowno has reached its end, so rows already allotted are
            ' reused.
            If grdHold.Rows < iRowno + 1 Then grdHold.Rows = iRowno + 1

            sStudentName = ""
            sData = "" '4.2.1 Suppress write-up letter 1/10/2012
            sResult = ""


            For i = 1 To iCols - 1

                ' Int drops any fraction, so a code such as "105.5" is treated as 105.
                sData = sKidata(Int(Val(grdList.Cell(4, i).Text)), rsrow, lKidrec)

                grdHold.Cell(iRowno, i).Text = sData

                If grdList.Cell(3, i).Text = "Sort" Then
                    sStudentName = sData
                    Select Case Val(grdList.Cell(4, i).Text)
                        ' These codes are numeric and are zero-padded to seven integer digits, the
                        ' same as in the provider and employer rows.
                        Case 105, 106, 138, 142, 143, -10
                            iBullet = InStr(sStudentName, ".")
                            If iBullet = 0 Then
                                sStudentName = sRight("0000000" & sStudentName, 7)
                            Else
                                sStudentName = sRight("0000000" & sLeft(sStudentName, iBullet - 1), 7) & sRight(sStudentName, Len(sStudentName) - iBullet + 1)
                            End If
                        Case 118, 134
                            ' Dates become yyyyMMdd so the text key sorts by date. For example, 5
                            ' March 2012 becomes "20120305". Text that is not a date is left as it
                            ' is.
                            If IsDate(sStudentName) Then sStudentName = Format(CDate(sStudentName), "yyyyMMdd")
                        Case Else
                    End Select
                    grdHold.Cell(iRowno, grdHold.Cols - 1).Text = grdHold.Cell(iRowno, grdHold.Cols - 1).Text & sStudentName
                End If

                ' If this column is used for totals
                If Val(grdList.Cell(4, i).Text) = 1 Then
                    ' If this is a count column
                    sTotals(i) = sTotals(i) + 1
                ElseIf grdList.Cell(3, i).Text = "Total" Then
                    ' If this column is totaled
                    Select Case Val("" & grdList.Cell(4, i).Text)
                        ' These codes are summed by value. Non-numeric text adds Val's leading
                        ' number, which is 0 when there is none.
                        Case 105, 106, 138, 142, 143, 144, 145, 146, 147, 148, 149, 150, 151, 152, 153, 154
                            ' If this is a numeric column (containing only numbers)
                            sTotals(i) = sTotals(i) + Val(sData)
                        Case Else
                            sTotals(i) = sTotals(i) + 1
                    End Select
                End If

                While InStr(sData, ",") > 0
                    Mid(sData, InStr(sData, ","), 1) = " "
                End While

                'If columns have more than one data element, reset comma detection
                If Val(grdList.Cell(4, i).Text) = 103 Then
                    ' bComma is only ever set here and never cleared. print_UDTotals reads it to
                    ' add one extra empty field to the spreadsheet totals line.
                    bComma = True 'SK and Report Card only have one data element
                End If

            Next
        End If


        selDt.Dispose()
        selDa.CloseConnection()
        selDa.Dispose()
    End Sub
    ''' <summary>
    ''' Renders the totals row after the data rows, using the sums that the row routines left in
    ''' sTotals.
    ''' </summary>
    Private Sub print_UDTotals()
        Dim i As Integer
        Dim iCols As Integer
        Dim sTotalline As String
        Dim sTotalLineSpreadsheet As String
        ' The loop reads grdList columns 2 through Cols-1. For example, with Cols = 5 it reads
        ' columns 2, 3 and 4, while column 1 sits under the "Totals" label.
        iCols = grdList.Cols - 1
        sTotalline = "Totals|"
        If bComma Then
            ' The extra empty field moves the spreadsheet totals one column to the right when a
            ' code 103 column has been printed.
            sTotalLineSpreadsheet = "Totals,,"
        Else
            sTotalLineSpreadsheet = "Totals,"
        End If
        For i = 1 To iCols - 1
            If grdList.Cell(3, i + 1).Text = "Total" Then
                ' Only Total columns show a value. Other columns get an empty field, so the number
                ' of fields still matches the headings.
                sTotalline = sTotalline & sTotals(i + 1).ToString & "|"
                sTotalLineSpreadsheet = sTotalLineSpreadsheet & sTotals(i + 1).ToString & ","
            Else
                sTotalline = sTotalline & "|"
                sTotalLineSpreadsheet = sTotalLineSpreadsheet & ","
            End If
        Next
        ' The pipe-separated line is rendered as a table row in the same sUDFormat layout as the
        ' headings, on a white background.
        GWPrints.rendertable(cpd2, sUDFormat, sTotalline, 10, True, Color.White, 0, "", False) '2.2.7 udformat 6/3/2010
        If iFlag = 1 Then
            ' The comma-separated line goes to the open export file only when iFlag marks
            ' spreadsheet output.
            Print(iFexport, sTotalLineSpreadsheet & vbCrLf)
        End If
    End Sub
    ''' <summary>
    ''' Writes the list title and then the heading row. The rendered report uses sUDHeadings, while
    ''' the export file gets the title and sUDListheadings.
    ''' </summary>
    Private Sub print_headings(ByVal sheadertext As String)
        'Print the headings and notes at the head of a report

        cpd2.RenderBlockText("List title : " & sheadertext & vbCr & vbCr)

        GWPrints.rendertable(cpd2, sUDFormat, sUDHeadings, 10, True, Color.PaleGoldenrod, 0, "", False) '2.2.7 udformat 6/3/2010

        'Print the header columns if this is a spreadsheet format
        If iFlag = 1 Then
            ' The title and headings go to the export file only in spreadsheet mode, so the data
            ' lines written later follow a header there.
            Print(iFexport, "List title : " & sheadertext & vbCrLf)
            Print(iFexport, sUDListheadings & vbCrLf)
        End If

    End Sub


End Class
End Namespace
