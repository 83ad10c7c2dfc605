Namespace gw
Partial Public Class frmGWPrints

    ''' <summary>
    ''' Adds iValue to analysis item iItem (grdHold row iItem + 1 of a 27-row block) in the current
    ''' student's year block and in the all-years block: the gender column and the total of the
    ''' ethnicity (iEth), and the gender and grand totals.
    ''' </summary>
    Private Sub addin(ByVal iItem As Integer, ByVal iValue As Integer)
        Dim iRow, iCol As Integer
        For Each iRow In New Integer() {iItem + 1 + 27 * iYear, iItem + 82}
            For Each iCol In New Integer() {1 + 3 * iEth + iGen, 3 + 3 * iEth, 16 + iGen, 18}
                grdHold.Cell(iRow, iCol).Text = (Val(grdHold.Cell(iRow, iCol).Text) + iValue).ToString
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sets bCanprint when sDate (dd/MM/yyyy) lies between today and dDays days ahead (a negative
    ''' dDays looks back). It never clears it, so several dates can be tested in turn.
    ''' </summary>
    Private Sub testdate(ByVal sDate As String, ByRef bCanprint As Boolean, ByVal dDays As Double)
        Dim dDate As Date
        If Date.TryParseExact(Trim(sDate), "d/M/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dDate) Then
            If (dDate - Today).TotalDays >= Math.Min(0, dDays) And (dDate - Today).TotalDays <= Math.Max(0, dDays) Then bCanprint = True
        End If
    End Sub

    ''' <summary>
    ''' Prints a student's credits taken and achieved at levels 1 to 5, with their totals.
    ''' </summary>
    Private Sub print_it(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal iL1 As Integer, ByVal iC1 As Integer, ByVal iL2 As Integer, ByVal iC2 As Integer, ByVal iL3 As Integer, ByVal iC3 As Integer, ByVal iL4 As Integer, ByVal iC4 As Integer, ByVal iL5 As Integer, ByVal iC5 As Integer)
        Dim sFmt As String = "<1.6|>1.0|>1.0|>1.0|>1.0|>1.0|>1.0|"
        rendertable(cpd, sFmt, "Credits|Level 1|Level 2|Level 3|Level 4|Level 5|Total|", 9, True, Color.PaleGoldenrod, 0, "", False)
        rendertable(cpd, sFmt, "Taken|" & iL1 & "|" & iL2 & "|" & iL3 & "|" & iL4 & "|" & iL5 & "|" & (iL1 + iL2 + iL3 + iL4 + iL5) & "|", 9, False, Color.White, 0, "", False)
        rendertable(cpd, sFmt, "Achieved|" & iC1 & "|" & iC2 & "|" & iC3 & "|" & iC4 & "|" & iC5 & "|" & (iC1 + iC2 + iC3 + iC4 + iC5) & "|", 9, False, Color.White, 0, "", False)
    End Sub

    Private Sub clear_buttons()
        For Each oButton As Button In {cmdIndividuals, cmdPredesigned, cmdTEC, cmdDocuments, cmdDocPrint, cmdUDLists, cmdCosts, cmdThreemonths, cmdVocpaths, cmdEmaildocs}
            oButton.BackColor = Color.White
            oButton.ForeColor = Color.Black
        Next
    End Sub

    ''' <summary>
    ''' Fills grdDocs (iWhich 0: every document) or grdPrintdocs (the student or employer documents,
    ''' as optEmpdocs says) from [Documents]: column 0 ID, 1 contents, 2 logo, 3 logo left, 4 width,
    ''' 5 height, 6 format, 7 type, 8 text start, 9 title (the one shown), 10 logo top.
    ''' </summary>
    Private Sub list_documents(ByVal iWhich As Integer)
        Dim grd As FlexCell.Grid = If(iWhich = 0, grdDocs, grdPrintdocs)
        Dim sCols() As String = {"ID", "Contents", "Logo1", "Align1", "Width", "Height", "Format", "Type", "Textstart", "Title", "Align2"}
        Dim dt As DataTable
        Dim i, j As Integer
        dt = get_rows("Select * from [Documents]" & If(iWhich = 0, "", If(optEmpdocs.Checked, " where [Type] = 1", " where [Type] <> 1 or [Type] is null")) & " order by [Title]")
        With grd
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 11
            .Rows = dt.Rows.Count + 1
            For j = 0 To 10
                .Column(j).Width = 0
            Next
            .Column(9).Width = .Width - 20
            .Cell(0, 9).Text = "Document"
            For i = 0 To dt.Rows.Count - 1
                For j = 0 To 10
                    .Cell(i + 1, j).Text = "" & dt.Rows(i)(sCols(j))
                Next
            Next
        End With
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Copies grdDocs row iDocrow into sDocDetails (1 title, 2 type, 3 contents, 4 logo, 5 logo left,
    ''' 6 width, 7 height, 8 format, 9 text start, 10 logo top) and into the logo fields.
    ''' </summary>
    Private Sub load_docdetails()
        Dim iCols() As Integer = {0, 9, 7, 1, 2, 3, 4, 5, 6, 8, 10}
        Dim i As Integer
        For i = 1 To 10
            sDocDetails(i) = grdDocs.Cell(iDocrow, iCols(i)).Text
        Next
        iLogoLeft = Val(sDocDetails(5))
        iLogowidth = Val(sDocDetails(6))
        iLogoheight = Val(sDocDetails(7))
        itextstart = Val(sDocDetails(9))
        iLogoTop = Val(sDocDetails(10))
    End Sub

    ''' <summary>
    ''' Places picLogoFrame on Panel14, the page drawn to scale (827 wide portrait, 1327 landscape).
    ''' </summary>
    Private Sub move_logo()
        Dim dScale As Double = Panel14.Width / If(optDocPortrait.Checked, 827, 1327)
        Dim sLogo As String = IO.Path.Combine(sApppath, sDocDetails(4))
        picLogoFrame.SetBounds(CInt(iLogoLeft * dScale), CInt(iLogoTop * dScale), CInt(iLogowidth * dScale), CInt(iLogoheight * dScale))
        If picLogoFrame.Image Is Nothing AndAlso sDocDetails(4) <> "" AndAlso Dir(sLogo) <> "" Then picLogoFrame.Image = Image.FromFile(sLogo)
        picLogoFrame.Visible = sDocDetails(4) <> ""
    End Sub

    ''' <summary>
    ''' Writes the preview document to "emailed documents\(report title) ddMMyyyy.pdf"; sClicked keeps
    ''' the file to attach.
    ''' </summary>
    Private Sub save_to_pdf()
        Dim sName As String = sHeadertext & " " & Format(Today, "ddMMyyyy")
        For Each cBad As Char In IO.Path.GetInvalidFileNameChars()
            sName = Replace(sName, cBad, "-")
        Next
        If Dir(sApppath & "\emailed documents", FileAttribute.Directory) = "" Then MkDir(sApppath & "\emailed documents")
        sClicked = sApppath & "\emailed documents\" & sName & ".pdf"
        cpd2.ExportToPDF(sClicked, False)
        MsgBox("The document has been saved as " & sClicked)
    End Sub

    ''' <summary>
    ''' Lists every email address held for employers and students.
    ''' </summary>
    Private Sub show_emails()
        Dim dt As DataTable
        lstEmails.Items.Clear()
        dt = get_rows("Select [Email] from [Employers] union Select [Email] from [Students]")
        For Each oRow As DataRow In dt.Rows
            If Trim("" & oRow(0)) <> "" Then lstEmails.Items.Add(Trim("" & oRow(0)))
        Next
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the earlier years (gw????.mdb files other than this year's) whose employers lists 22
    ''' and 23 may take in.
    ''' </summary>
    Private Sub load_years3()
        Dim s As String
        With grdYears3
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Rows = 1
            .ExtendLastCol = True
            .Column(0).Width = 0
            .Row(0).Height = 0
            s = Dir(sApppath & "\gw????.mdb", FileAttribute.Normal)
            Do While s <> ""
                If s <> "gwbase.mdb" And Mid(s, 7, 1) = "." And Mid(s, 3, 4) <> sRight(frmGWMain.lblYear.Text, 4) Then
                    .Rows = .Rows + 1
                    .Cell(.Rows - 1, 1).Text = Mid(s, 3, 4)
                End If
                s = Dir()
            Loop
            DirectCast(grdYears3, Control).Visible = .Rows > 1
            Label50.Visible = .Rows > 1
        End With
    End Sub

    ''' <summary>
    ''' Lists 22 and 23: this year's employers and those of the years marked in grdYears3 (non-current
    ''' ones only when asked), by name or by category; list 23 adds each employer's placements.
    ''' iCount counts employers.
    ''' </summary>
    Private Sub print_employers(ByRef iCount As Integer)
        Dim sCurrent As String = sRight(frmGWMain.lblYear.Text, 4)
        Dim sYears As String = sCurrent
        Dim sHold As String = dbname
        Dim sFmt As String = "<1.8|<1.9|<1.9|<1.8|"
        Dim sCategory As String = vbNullChar
        Dim sName As String
        Dim bAll As Boolean = (optList22.Checked And chkEmps1.Checked) Or (optList23.Checked And chkEmps2.Checked)
        Dim dt, dtP As DataTable
        Dim i, j, k As Integer
        For i = 1 To grdYears3.Rows - 1
            If grdYears3.Cell(i, 1).BackColor = Color.Aqua Then sYears = sYears & "|" & grdYears3.Cell(i, 1).Text
        Next
        ' grdHold: 0 sort key, 1 to 4 the printed cells, 5 category, 6 list 23's placement rows.
        With grdHold
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 7
            .Rows = 1
        End With
        For Each sYear As String In Split(sYears, "|")
            dbname = sApppath & "\gw" & sYear & ".mdb"
            dt = New DataTable
            dt = get_rows("Select * from [Employers]" & If(bAll, "", " where [Current] = True"))
            For i = 0 To dt.Rows.Count - 1
                With grdHold
                    .Rows = .Rows + 1
                    j = .Rows - 1
                    sName = dt.Rows(i)(1) & If(sYear = sCurrent, "", " (" & sYear & ")")
                    .Cell(j, 0).Text = If(chkBycat.Checked, dt.Rows(i)(17) & "|", "") & UCase(sName)
                    .Cell(j, 5).Text = "" & dt.Rows(i)(17)
                    .Cell(j, 1).Text = sName & vbCr & "Contact : " & dt.Rows(i)(2) & vbCr & "Category : " & dt.Rows(i)(17)
                    For k = 3 To 14
                        If (k < 7 Or k > 10) AndAlso "" & dt.Rows(i)(k) <> "" Then .Cell(j, If(k < 7, 2, 3)).Text = .Cell(j, If(k < 7, 2, 3)).Text & dt.Rows(i)(k) & vbCr
                    Next
                    .Cell(j, 4).Text = "Phone : " & dt.Rows(i)(7) & vbCr & "Cell : " & dt.Rows(i)(8) & vbCr & "Email : " & dt.Rows(i)(9) & vbCr & "Web : " & dt.Rows(i)(15)
                End With
                If optList23.Checked Then
                    dtP = New DataTable
                    dtP = get_rows("Select [Students].[Family name], [Students].[First names], [Placements].* from [Placements] inner join [Students] on [Placements].[Student ID] = [Students].[ID] where [Placements].[Employer ID] = " & dt.Rows(i)(0))
                    ' The placement columns follow the two names: title 5, start 7, end 8.
                    For k = 0 To dtP.Rows.Count - 1
                        grdHold.Cell(j, 6).Text = grdHold.Cell(j, 6).Text & "Student : " & dtP.Rows(k)(0) & ", " & dtP.Rows(k)(1) & "|Placement : " & dtP.Rows(k)(5) & "|Start : " & dtP.Rows(k)(7) & vbCr & "End : " & dtP.Rows(k)(8) & "|~"
                    Next
                    dtP.Dispose()
                End If
            Next
            dt.Dispose()
        Next
        dbname = sHold
        grdHold.Column(0).Sort(FlexCell.SortEnum.Ascending)
        bPrintstarted = True
        rendertable(cpd2, sFmt, "Employer|Postal address|Physical address|Contact details|", 9, True, Color.PaleGoldenrod, 0, "", False)
        For j = 1 To grdHold.Rows - 1
            iCount = iCount + 1
            If chkBycat.Checked And grdHold.Cell(j, 5).Text <> sCategory Then
                sCategory = grdHold.Cell(j, 5).Text
                cpd2.RenderBlockText(vbCr & "Category : " & sCategory & vbCr & vbCr, lDocstyleA14B)
            End If
            rendertable(cpd2, sFmt, grdHold.Cell(j, 1).Text & "|" & grdHold.Cell(j, 2).Text & "|" & grdHold.Cell(j, 3).Text & "|" & grdHold.Cell(j, 4).Text & "|", 9, False, Color.White, 0, "", False)
            For Each sName In Split(grdHold.Cell(j, 6).Text, "~")
                If sName <> "" Then rendertable(cpd2, sFmt, "|" & sName, 9, False, Color.White, 0, "", False)
            Next
        Next
    End Sub

    ''' <summary>
    ''' List 21: each provider with the standards of its placements (unit code = provider code) and of
    ''' its courses (course column 8), how often each was taken and achieved. iCount counts providers.
    ''' </summary>
    Private Sub list_providers(ByRef iCount As Integer)
        Dim sFmt As String = "<0.8|<0.4|<3.4|^0.5|^0.6|^0.8|^0.9|"
        Dim dt As New DataTable
        Dim dtC As New DataTable
        Dim dtU As DataTable
        Dim sCode, sKey, sResult As String
        Dim i, j, k, iRow As Integer
        With New WDABase
            .OpenConnection("")
            .SQL = "Select * from [Providers] order by [Provider]"
            .InitialiseCommand()
            .InitialiseDataAdapter()
            .FillDataTable(dt)
            .SQL = "Select * from [Courses]"
            .InitialiseCommand()
            .InitialiseDataAdapter()
            .FillDataTable(dtC)
            .Dispose()
        End With
        bPrintstarted = True
        For i = 0 To dt.Rows.Count - 1
            sCode = "" & dt.Rows(i)(2)
            iCount = iCount + 1
            cpd2.RenderBlockText(vbCr & dt.Rows(i)(1) & "  (" & sCode & ")      Contact : " & dt.Rows(i)(4) & vbCr & vbCr, lDocstyleA14B)
            ' grdHold: 0 sort key, 1 unit, 2 version, 3 title, 4 level, 5 credits, 6 taken, 7 achieved.
            With grdHold
                .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
                .Cols = 8
                .Rows = 1
            End With
            ' k = -1 reads the placement units (result in column 11), then each course of this
            ' provider gives its student course units (result in column 8).
            For k = -1 To dtC.Rows.Count - 1
                If k = -1 OrElse "" & dtC.Rows(k)(8) = sCode Then
                    dtU = New DataTable
                    dtU = get_rows(If(k = -1, "Select * from [Placement units] where [Code] = '" & twinapostrophes(sCode) & "'", "Select * from [Student course units] where [Course ID] = " & dtC.Rows(k)(0)))
                    For Each oRow As DataRow In dtU.Rows
                        sKey = sRight("00000" & oRow(3), 5) & sRight("000" & oRow(4), 3)
                        iRow = 0
                        For j = 1 To grdHold.Rows - 1
                            If grdHold.Cell(j, 0).Text = sKey Then iRow = j
                        Next
                        If iRow = 0 Then
                            grdHold.Rows = grdHold.Rows + 1
                            iRow = grdHold.Rows - 1
                            grdHold.Cell(iRow, 0).Text = sKey
                            For j = 1 To 5
                                grdHold.Cell(iRow, j).Text = Trim("" & oRow(j + 2))
                            Next
                        End If
                        grdHold.Cell(iRow, 6).Text = (Val(grdHold.Cell(iRow, 6).Text) + 1).ToString
                        sResult = "" & oRow(If(k = -1, 11, 8))
                        If sResult = "A" Or sResult = "M" Or sResult = "E" Then grdHold.Cell(iRow, 7).Text = (Val(grdHold.Cell(iRow, 7).Text) + 1).ToString
                    Next
                    dtU.Dispose()
                End If
            Next
            grdHold.Column(0).Sort(FlexCell.SortEnum.Ascending)
            rendertable(cpd2, sFmt, "Standard|Ver|Title|Level|Credits|Taken|Achieved|", 9, True, Color.PaleGoldenrod, 0, "", False)
            For j = 1 To grdHold.Rows - 1
                rendertable(cpd2, sFmt, grdHold.Cell(j, 1).Text & "|" & grdHold.Cell(j, 2).Text & "|" & grdHold.Cell(j, 3).Text & "|" & grdHold.Cell(j, 4).Text & "|" & grdHold.Cell(j, 5).Text & "|" & grdHold.Cell(j, 6).Text & "|" & Val(grdHold.Cell(j, 7).Text) & "|", 9, False, Color.White, 0, "", False)
            Next
        Next
        dt.Dispose()
        dtC.Dispose()
    End Sub

    ''' <summary>
    ''' The students of the lists, by name; with several schools, those of the school chosen.
    ''' </summary>
    Private Function list_students() As DataTable
        If bMulti And sSchool <> "All students" Then Return get_rows("Select * from [Students] where [School] = ? order by [Family name], [First names]", sSchool)
        Return get_rows("Select * from [Students] order by [Family name], [First names]")
    End Function

    ''' <summary>
    ''' List 14: each student's loaned items not yet returned. [Loaned] holds records ending in "|",
    ''' fields "item~loaned~details~returned"; an empty fourth field means not returned. iCount counts items.
    ''' </summary>
    Private Sub loaned_items(ByRef iCount As Integer)
        Dim sFmt As String = "<2.8|<1.4|<3.2|"
        Dim dt As DataTable
        Dim sRecords(), sItem() As String
        Dim bNamed As Boolean
        Dim i As Integer
        dt = list_students()
        bPrintstarted = True
        rendertable(cpd2, sFmt, "Item|Loaned|Details|", 9, True, Color.PaleGoldenrod, 0, "", False)
        For Each oRow As DataRow In dt.Rows
            bNamed = False
            sRecords = Split("" & oRow("Loaned"), "|")
            For i = 0 To UBound(sRecords) - 1
                sItem = Split(sRecords(i) & "~~~~", "~")
                If sItem(3) = "" Then
                    If Not bNamed Then cpd2.RenderBlockText(vbCr & oRow(1) & ", " & oRow(2) & vbCr & vbCr, lDocstyleA14B) : bNamed = True
                    rendertable(cpd2, sFmt, sItem(0) & "|" & sItem(1) & "|" & sItem(2) & "|", 9, False, Color.White, 0, "", False)
                    iCount = iCount + 1
                End If
            Next
        Next
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Lists 17 to 19: placement visits ([Visits]: "who|date|visited|comment~"), all of them, those of
    ''' the last txtDays1 days or those due in the next txtDays1 days. iCount counts visits.
    ''' </summary>
    Private Sub placement_visits(ByRef iCount As Integer)
        Dim sFmt As String = "<2.4|<1.8|<1.1|<1.3|<4.2|"
        Dim dt As DataTable
        Dim dtP As DataTable
        Dim sVisits(), sVisit() As String
        Dim bNamed, bCanprint As Boolean
        Dim i As Integer
        dt = list_students()
        bPrintstarted = True
        rendertable(cpd2, sFmt, "Placement|Who|Date|Visited|Comment|", 9, True, Color.PaleGoldenrod, 0, "", False)
        For Each oRow As DataRow In dt.Rows
            bNamed = False
            dtP = New DataTable
            dtP = get_rows("Select [Title], [Visits] from [Placements] where [Student ID] = " & oRow(0))
            For Each oPlace As DataRow In dtP.Rows
                sVisits = Split("" & oPlace(1), "~")
                For i = 0 To UBound(sVisits) - 1
                    sVisit = Split(sVisits(i) & "|||", "|")
                    bCanprint = optList17.Checked
                    testdate(sVisit(1), bCanprint, If(optList18.Checked, -1, 1) * Val(txtDays1.Text))
                    If bCanprint Then
                        If Not bNamed Then cpd2.RenderBlockText(vbCr & oRow(1) & ", " & oRow(2) & vbCr & vbCr, lDocstyleA14B) : bNamed = True
                        rendertable(cpd2, sFmt, oPlace(0) & "|" & sVisit(0) & "|" & sVisit(1) & "|" & sVisit(2) & "|" & sVisit(3) & "|", 9, False, Color.White, 0, "", False)
                        iCount = iCount + 1
                    End If
                Next
            Next
            dtP.Dispose()
        Next
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' List 15: each student's placements with employer, dates, day and transport. iCount counts
    ''' placements.
    ''' </summary>
    Private Sub placement_details(ByRef iCount As Integer)
        Dim sFmt As String = "<2.4|<2.6|<2.4|<3.4|"
        Dim dt As DataTable
        Dim dtP As DataTable
        dt = list_students()
        bPrintstarted = True
        rendertable(cpd2, sFmt, "Placement|Employer|Dates|Transport|", 9, True, Color.PaleGoldenrod, 0, "", False)
        For Each oRow As DataRow In dt.Rows
            dtP = New DataTable
            dtP = get_rows("Select [Employers].[Employer], [Employers].[Contact], [Employers].[Phone], [Placements].* from [Placements] left join [Employers] on [Placements].[Employer ID] = [Employers].[ID] where [Placements].[Student ID] = " & oRow(0))
            If dtP.Rows.Count > 0 Then cpd2.RenderBlockText(vbCr & oRow(1) & ", " & oRow(2) & "      NSID : " & oRow(5) & vbCr & vbCr, lDocstyleA14B)
            ' Placement column n is at n + 3 here: title 6, area of study 7, start 8, end 9, times 11,
            ' transport to 28, back 29, details 30.
            For Each oPlace As DataRow In dtP.Rows
                rendertable(cpd2, sFmt, oPlace(6) & vbCr & "Area of study : " & oPlace(7) & "|" & oPlace(0) & vbCr & "Contact : " & oPlace(1) & vbCr & "Phone : " & oPlace(2) & "|Start : " & oPlace(8) & vbCr & "End : " & oPlace(9) & vbCr & "Day : " & oPlace("Day") & vbCr & oPlace(11) & "|To : " & oPlace(28) & vbCr & "Back : " & oPlace(29) & vbCr & oPlace(30) & "|", 9, False, Color.White, 0, "", False)
                iCount = iCount + 1
            Next
            dtP.Dispose()
        Next
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' List 27: each course with its provider and dates, then the students taking it.
    ''' </summary>
    Private Sub print_course_lists()
        Dim sFmt As String = "<3.0|<0.8|<1.8|<1.8|"
        Dim dt As DataTable
        Dim dtS As DataTable
        dt = get_rows("Select * from [Courses] order by [Course]")
        bPrintstarted = True
        For Each oCourse As DataRow In dt.Rows
            dtS = New DataTable
            With New WDABase
                .OpenConnection("")
                .SQL = "Select [Students].[Family name], [Students].[First names], [Students].[Year], [Student courses].* from [Student courses] inner join [Students] on [Student courses].[Student ID] = [Students].[ID] where [Student courses].[Course ID] = " & oCourse(0) & _
                    If(bMulti And sSchool <> "All students", " and [Students].[School] = '" & Replace(sSchool, "'", "''") & "'", "") & " order by [Students].[Family name], [Students].[First names]"
                .InitialiseCommand()
                .InitialiseDataAdapter()
                .FillDataTable(dtS)
                .Dispose()
            End With
            cpd2.RenderBlockText(vbCr & oCourse(1) & vbCr, lDocstyleA14B)
            cpd2.RenderBlockText("Provider : " & oCourse(7) & " (" & oCourse(8) & ")      Start : " & oCourse(2) & "      End : " & oCourse(3) & vbCr & vbCr)
            rendertable(cpd2, sFmt, "Student|Year|Start date|End date|", 9, True, Color.PaleGoldenrod, 0, "", False)
            ' Student course column n is at n + 3 here: start 7, end 8.
            For Each oRow As DataRow In dtS.Rows
                rendertable(cpd2, sFmt, oRow(0) & ", " & oRow(1) & "|" & oRow(2) & "|" & oRow(7) & "|" & oRow(8) & "|", 9, False, Color.White, 0, "", False)
            Next
            If dtS.Rows.Count = 0 Then cpd2.RenderBlockText("No students are taking this course" & vbCr)
            dtS.Dispose()
        Next
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' List 24: placements by vocational pathway ([Pathway]) counted by gender and ethnicity through
    ''' addin for Years 11, 12 and 13 and all years, printed as gender_by_ethnicity prints.
    ''' </summary>
    Private Sub vocation_pathways_analysis()
        Dim sPaths() As String = {"Construction & Infrastructure", "Creative Industries", "Manufacturing & Technology", "Primary Industries", "Service Industries", "Social & Community Services"}
        Dim sTitles() As String = {"Year 11", "Year 12", "Year 13", "Totals for All Years"}
        Dim sFmtHead As String = "<2.4|^1.27|^1.27|^1.27|^1.27|^1.27|^1.27|"
        Dim sFmtGender As String = "<2.4|" & Replace(Space(6), " ", "^0.42|^0.43|^0.42|")
        Dim sFmtRow As String = "<2.4|" & Replace(Space(6), " ", ">0.42|>0.43|>0.42|")
        Dim sRow As String
        Dim dt As DataTable
        Dim dtP As DataTable
        Dim i, k, iItem As Integer
        ' Rows per block (Year 11 from row 2, then every 27 rows): students, placements, the six
        ' pathways, no pathway; addin item n is row n + 1.
        With grdHold
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Rows = 120
            .Cols = 19
            For i = 0 To 3
                .Cell(27 * i + 2, 0).Text = "Number of students"
                .Cell(27 * i + 3, 0).Text = "Number of placements"
                For k = 0 To 5
                    .Cell(27 * i + 4 + k, 0).Text = sPaths(k)
                Next
                .Cell(27 * i + 10, 0).Text = "No pathway given"
            Next
        End With
        dt = get_rows("Select [ID],[Year],[Gender],[Ethnicity] from [Students]")
        For Each oRow As DataRow In dt.Rows
            iYear = Array.IndexOf(New String() {"11", "12", "13"}, "" & oRow(1))
            If iYear > -1 Then
                iGen = If("" & oRow(2) = "M" Or "" & oRow(2) = "Male" Or "" & oRow(2) = "MALE", 0, 1)
                iEth = Array.IndexOf(New String() {"EUROPEAN", "MAORI", "POLYNESIAN", "ASIAN"}, UCase(eth5("" & oRow(3))))
                If iEth = -1 Then iEth = 4
                addin(1, 1)
                dtP = New DataTable
                dtP = get_rows("Select [Pathway] from [Placements] where [Student ID] = " & oRow(0))
                For Each oPlace As DataRow In dtP.Rows
                    addin(2, 1)
                    iItem = 9
                    For k = 0 To 5
                        If LCase(sLeft("" & oPlace(0), 5)) = LCase(sLeft(sPaths(k), 5)) Then iItem = k + 3
                    Next
                    addin(iItem, 1)
                Next
                dtP.Dispose()
            End If
        Next
        dt.Dispose()
        bPrintstarted = True
        For i = 0 To 3
            If i > 0 Then cpd2.NewPage()
            cpd2.RenderBlockText(sTitles(i) & vbCr & vbCr, lDocstyleA14B)
            rendertable(cpd2, sFmtHead, "Vocational pathway|European|Maori|Pasifika|Asian|Other|Totals|", 9, True, Color.PaleGoldenrod, 0, "", False)
            rendertable(cpd2, sFmtGender, "|" & Replace(Space(6), " ", "Male|Female|Total|"), 7, False, Color.PaleGoldenrod, 0, "", False)
            For iItem = 27 * i + 2 To 27 * i + 10
                sRow = ""
                For k = 0 To 18
                    sRow = sRow & grdHold.Cell(iItem, k).Text & "|"
                Next
                rendertable(cpd2, sFmtRow, sRow, 8, False, Color.White, 0, "", False)
            Next
        Next
    End Sub

End Class
End Namespace
