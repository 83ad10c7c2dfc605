' Renders report sections into a C1PrintDocument as a run of one-row tables: a cost breakdown for
' one student's course, and an employer's placements listed by student or by placement. Every
' header, detail and total row goes through rendertable. It pairs a column format string such as
' "<1.4|>0.8|" (alignment and width in inches per column) with a pipe-terminated text string
' holding one field per column. Each query follows the same order: open a WDABase, set SQL,
' initialise the command and adapter, fill a DataTable, then dispose. The two listing routines
' share the module array sHoldem as a scratch buffer and reset it at the start of each call.
Namespace gw
Partial Module GWPrints

    ''' <summary>
    ''' Prints the course cost breakdown: a header, the basic cost, student costs, unit costs, other
    ''' outcome costs, then a grand total. Only the first matching Student courses row is used; if
    ''' none matches, only the header and a zero Grand Total are printed.
    ''' </summary>
    Public Sub render_course_costs(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, _
                        ByVal lCurrid As Long, ByVal lcourseID As Long)

        Dim cashformat As String = "00.0"

        cpd.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Inch
        Dim lfmt = "<1.4|<0.8|<1.2|>0.8|>0.8|"
        Dim lmess As String = "Detail|Date|Item|Cost|Total Cost|"
        ' Bold header row; its five fields match the five columns in lfmt, as every later row
        ' must.
        rendertable(cpd, lfmt, lmess, 8, True, Color.PaleGoldenrod, 0)

        Dim s As String
        Dim uName As String = ""
        Dim iGrand As Decimal

        Dim w As New WDABase
        w.OpenConnection("")
        w.SQL = "Select * from [Student courses] where [Student ID] = " & lCurrid & " and [Course ID] = " & lcourseID
        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        Dim odata As New DataTable
        w.FillDataTable(odata)
        If odata.Rows.Count > 0 Then
            Dim iprice As Decimal = 0
            ' The empty fields push the amount into the fourth (Cost) column; prefixing "" makes a
            ' null column read as 0 through Val.
            uName = "Basic course cost" & _
                                   "|||" & Format(Val("" & odata.Rows(0)(8)), basGW.sCash) & "|"
            rendertable(cpd, lfmt, uName, 8, False, Color.White, 0)
            iGrand = Val("" & odata.Rows(0)(8))
            ' Column 3 packs the student costs as entries each ended by "~", with fields inside
            ' separated by "|". For "Book|12/3|20|~" the row becomes "Student costs|Book|12/3|"
            ' plus the formatted 20, and 20 is added to iprice. Text after the last "~" is
            ' ignored.
            s = "" & odata.Rows(0)(3)
            Dim JDX As Integer = InStr(s, "~")
            Dim xx As String
            Dim bDoititle As Boolean = False
            ' JDX is reused for both "~" in s and "|" in xx, so it must be searched again on s
            ' before the loop test.
            Do While JDX > 0
                xx = sLeft(s, JDX - 1)
                s = sRight(s, Len(s) - JDX)
                JDX = InStr(xx, "|")
                ' An entry with no "|" prints nothing and does not use up the section title.
                If JDX > 0 Then
                    ' bDoititle puts the section label only on the first row of the section; later
                    ' rows leave the Detail column blank.
                    If Not bDoititle Then
                        uName = "Student costs|"
                        bDoititle = True
                    Else
                        uName = "|"
                    End If
                    uName = uName & sLeft(xx, JDX - 1) & "|"
                    xx = sRight(xx, Len(xx) - JDX)
                    JDX = InStr(xx, "|")
                    ' With only two fields the row prints with Item and Cost empty and adds
                    ' nothing to iprice.
                    If JDX > 0 Then
                        uName = uName & sLeft(xx, JDX - 1) & "|"
                        xx = sRight(xx, Len(xx) - JDX)
                        JDX = InStr(xx, "|")
                        If JDX > 0 Then
                            uName = uName & Format(Val(sLeft(xx, JDX - 1)), basGW.sCash) & "|"
                            iprice = iprice + Val(sLeft(xx, JDX - 1))
                        Else
                            uName = uName & Format(xx, basGW.sCash) & "|"
                            iprice = iprice + Val(xx)
                        End If
                    End If
                    rendertable(cpd, lfmt, uName, 8, False, Color.White, 0)
                End If

                JDX = InStr(s, "~")
            Loop
            ' The section subtotal is folded into the grand total and the title flag and subtotal
            ' are reset, so the next section gets its own label and sum.
            iGrand = iGrand + iprice
            bDoititle = False
            iprice = 0

            Dim x As New WDABase
            x.OpenConnection("")
            ' Units are matched on the course ID stored in column 2 of the course row rather than
            ' on lcourseID.
            x.SQL = "Select * from [Student course units] where [Student ID] = " & lCurrid & " and [Course ID] = " & odata.Rows(0)(2)
            x.InitialiseCommand()
            x.InitialiseDataAdapter()
            Dim xdata As New DataTable
            x.FillDataTable(xdata)
            If xdata.Rows.Count > 0 Then
                For I = 0 To xdata.Rows.Count - 1
                    If Not bDoititle Then
                        ' The two leading fields leave Detail and Date blank for later rows; the
                        ' first row puts the label in Detail.
                        uName = "Standard costs||"
                        bDoititle = True
                    Else
                        uName = "||"
                    End If
                    ' The Item column shows "U/S " with unit columns 3 and 4; column 9 supplies
                    ' the cost.
                    uName = uName & "U/S " & xdata.Rows(I)(3) & " v " & xdata.Rows(I)(4) & "|"
                    uName = uName & Format(Val("" & xdata.Rows(I)(9)), basGW.sCash) & "|"
                    iprice = iprice + Val("" & xdata.Rows(I)(9))
                    rendertable(cpd, lfmt, uName, 8, False, Color.White, 0)
                Next
            End If
            xdata.Dispose()
            x.Dispose()
            iGrand = iGrand + iprice
            bDoititle = False
            iprice = 0
            Dim y As New WDABase
            y.OpenConnection("")
            y.SQL = "Select * from [Student course others] where [Student ID] = " & lCurrid & " and [Course ID] = " & odata.Rows(0)(2)
            y.InitialiseCommand()
            y.InitialiseDataAdapter()
            Dim ydata As New DataTable
            y.FillDataTable(ydata)
            If ydata.Rows.Count > 0 Then
                For I = 0 To ydata.Rows.Count - 1
                    If Not bDoititle Then
                        uName = "Other outcome costs||"
                        bDoititle = True
                    Else
                        uName = "||"
                    End If
                    ' Other outcomes show column 3 as the item and column 6 as the cost.
                    uName = uName & "Outcome : " & ydata.Rows(I)(3) & "|"
                    uName = uName & Format(Val("" & ydata.Rows(I)(6)), basGW.sCash) & "|"
                    iprice = iprice + Val("" & ydata.Rows(I)(6))
                    rendertable(cpd, lfmt, uName, 8, False, Color.White, 0)
                Next
            End If
            ydata.Dispose()
            y.Dispose()
            uName = "||||" & Format(iprice, basGW.sCash) & "|"
            iGrand = iGrand + iprice
        End If
        odata.Dispose()
        w.Dispose()

        ' Grand total is the basic cost plus the student, unit and other outcome subtotals.
        uName = "Grand Total||||" & Format(iGrand, basGW.sCash) & "|"
        rendertable(cpd, lfmt, uName, 8, False, Color.White, 0)

    End Sub

    ''' <summary>
    ''' Lists each placement of an employer with its student's name, sorted by that name, followed
    ''' by a count row. A placement whose student ID matches no Students row is skipped and not
    ''' counted.
    ''' </summary>
    Public Sub render_students(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, _
                         ByVal lemployerID As Long)


        Dim cashformat As String = "00.0"

        cpd.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Inch
        Dim lfmt = "<1.4|<1.2|<1.2|<1.2|<0.8|<0.8|"
        Dim lmess As String = "Student|Placement|Industry Type|Vocational Pathway|Start Date|End Date|"
        rendertable(cpd, lfmt, lmess, 8, True, Color.PaleGoldenrod, 0)

        Dim i, j, k As Integer
        Dim temp As String

        sHoldem = Nothing
        ' sHoldem is filled from index 1 on its second dimension, so lrec is both the record count
        ' and the last index. Records grow along the last dimension because ReDim Preserve can
        ' only resize that one.
        ReDim sHoldem(7, 0)

        Dim lrec As Integer = 0
        Dim w As New WDABase
        w.OpenConnection("")
        w.SQL = "Select * from [Placements] where [Employer ID] = " & lemployerID
        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        Dim odata As New DataTable
        w.FillDataTable(odata)
        If odata.Rows.Count > 0 Then
            For i = 0 To odata.Rows.Count - 1
                Dim x As New WDABase
                x.OpenConnection("")
                x.SQL = "Select * from [Students] where [ID] = " & odata.Rows(i)(1)
                x.InitialiseCommand()
                x.InitialiseDataAdapter()
                Dim xdata As New DataTable
                x.FillDataTable(xdata)
                If xdata.Rows.Count > 0 Then
                    lrec = lrec + 1
                    ReDim Preserve sHoldem(7, lrec)
                    ' The name is built as "column 1, column 3" of the Students row.
                    sHoldem(0, lrec) = "" & xdata.Rows(0)(1) & ", " & xdata.Rows(0)(3)
                    sHoldem(1, lrec) = "" & odata.Rows(i)(3)
                    sHoldem(2, lrec) = "" & odata.Rows(i)(4)
                    sHoldem(3, lrec) = ""
                    ' Column 42 is read inside an empty Try, so a Placements table without that
                    ' column leaves the pathway blank instead of failing.
                    Try
                        sHoldem(3, lrec) = "" & odata.Rows(i)(42)
                    Catch : End Try
                    sHoldem(4, lrec) = "" & odata.Rows(i)(5)
                    sHoldem(5, lrec) = "" & odata.Rows(i)(6)
                End If
                xdata.Dispose()
                x.Dispose()
            Next
        End If
        odata.Dispose()
        w.Dispose()

        ' Exchange sort ascending on field 0 using >. For example, "Smith, A" at 1 and "Jones, B"
        ' at 2 compare greater, so the whole records swap.
        If lrec > 1 Then
            For i = 1 To lrec - 1
                For j = i + 1 To lrec

                    If sHoldem(0, i) > sHoldem(0, j) Then
                        ' Fields 0 to 6 are swapped, which covers all six printed fields.
                        For k = 0 To 6
                            temp = sHoldem(k, i)
                            sHoldem(k, i) = sHoldem(k, j)
                            sHoldem(k, j) = temp
                        Next k
                    End If

                Next j
            Next i

        End If

        For i = 1 To lrec
            lmess = sHoldem(0, i) & "|" & sHoldem(1, i) & "|" & sHoldem(2, i) & "|" & sHoldem(3, i) & "|" & sHoldem(4, i) & "|" & sHoldem(5, i) & "|"
            rendertable(cpd, lfmt, lmess, 8, False, Color.White, 0)
        Next i

        ' The count goes in the second column; the trailing empty fields fill the remaining four
        ' columns.
        Dim lmsg As String = "Number of Students|" & lrec.ToString & "|||||"

        rendertable(cpd, lfmt, lmsg, 8, False, Color.White, 0)

    End Sub

    ''' <summary>
    ''' Same flow as render_students, but the placement name (Placements column 3) comes first and
    ''' is the sort key, with the student name second.
    ''' </summary>
    Public Sub render_placements(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, _
                             ByVal lemployerID As Long)

        Dim cashformat As String = "00.0"

        cpd.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Inch
        Dim lfmt = "<1.4|<1.2|<1.2|<1.2|<0.8|<0.8|"
        Dim lmess As String = "Placement|Student|Industry Type|Vocational Pathway|Start Date|End Date|"
        rendertable(cpd, lfmt, lmess, 8, True, Color.PaleGoldenrod, 0)

        Dim i, j, k As Integer
        Dim temp As String

        sHoldem = Nothing
        ReDim sHoldem(7, 0)

        Dim lrec As Integer = 0
        Dim w As New WDABase
        w.OpenConnection("")
        w.SQL = "Select * from [Placements] where [Employer ID] = " & lemployerID
        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        Dim odata As New DataTable
        w.FillDataTable(odata)
        If odata.Rows.Count > 0 Then
            For i = 0 To odata.Rows.Count - 1
                Dim x As New WDABase
                x.OpenConnection("")
                x.SQL = "Select * from [Students] where [ID] = " & odata.Rows(i)(1)
                x.InitialiseCommand()
                x.InitialiseDataAdapter()
                Dim xdata As New DataTable
                x.FillDataTable(xdata)
                If xdata.Rows.Count > 0 Then
                    lrec = lrec + 1
                    ReDim Preserve sHoldem(7, lrec)

                    sHoldem(0, lrec) = "" & odata.Rows(i)(3)
                    sHoldem(1, lrec) = "" & xdata.Rows(0)(1) & ", " & xdata.Rows(0)(3)
                    sHoldem(2, lrec) = "" & odata.Rows(i)(4)
                    ' Column 42 is guarded the same way as in render_students.
                    Try
                        sHoldem(3, lrec) = "" & odata.Rows(i)(42)
                    Catch : End Try
                    sHoldem(4, lrec) = "" & odata.Rows(i)(5)
                    sHoldem(5, lrec) = "" & odata.Rows(i)(6)
                End If
                xdata.Dispose()
                x.Dispose()
            Next
        End If
        odata.Dispose()
        w.Dispose()

        If lrec > 1 Then
            For i = 1 To lrec - 1
                For j = i + 1 To lrec

                    If sHoldem(0, i) > sHoldem(0, j) Then
                        For k = 0 To 6
                            temp = sHoldem(k, i)
                            sHoldem(k, i) = sHoldem(k, j)
                            sHoldem(k, j) = temp
                        Next k
                    End If

                Next j
            Next i

        End If

        For i = 1 To lrec
            lmess = sHoldem(0, i) & "|" & sHoldem(1, i) & "|" & sHoldem(2, i) & "|" & sHoldem(3, i) & "|" & sHoldem(4, i) & "|" & sHoldem(5, i) & "|"
            rendertable(cpd, lfmt, lmess, 8, False, Color.White, 0)
        Next i

        Dim lmsg As String = "Number of Placements|" & lrec.ToString & "|||||"

        rendertable(cpd, lfmt, lmsg, 8, False, Color.White, 0)

    End Sub


    ''' <summary>
    ''' Renders one row: counts columns from the format string, sets each column's width and
    ''' alignment, applies colour and font, and fills the cells from sMess before adding the table
    ''' to cpd.
    ''' </summary>
    Public Sub rendertable(ByRef cpd As C1.C1PrintDocument.C1PrintDocument, ByVal sTabformat As String, ByVal sMess As String, _
                ByVal lfontsize As Single, _
                ByVal bBold As Boolean, ByVal lColor As Color, ByVal lrowheight As Double, _
               Optional ByVal sFont As String = "", Optional ByVal bDuplicate As Boolean = False)



        Dim i, j As Integer
        Dim sCol As String, scolFormat As String

        '** The table sTabformat control aligment contains <, ^ or >, the column followed by a 
        '** |, seperators. Each column alignment is marked with a leading <, ^ or > and each 
        '** column is marked off with a trailing |. Thus there is one | for each column in 
        '** the table. This routine counts the columns heading that are seperated by |.
        Dim sTabAlignment As String = sTabformat
        ' The column count is the number of "|" in the format, so every column needs a trailing
        ' "|".
        j = 0
        For i = 1 To Len(sTabAlignment)
            If Mid(sTabAlignment, i, 1) = "|" Then
                j = j + 1
            End If
        Next i

        '** Set up the table by adding the number of columns in the table and a single body row
        Dim tsv As New C1.C1PrintDocument.RenderTable(cpd)
        tsv.Columns.AddSome(j)
        tsv.Body.Rows.AddSome(1)

        '** If a specific row height is to be set, do it now
        If lrowheight > 0 Then
            ' A positive height is applied in inches and the body is centred vertically; 0 leaves
            ' the height to the table's own layout.
            tsv.Body.Rows(0).HeightStr = lrowheight.ToString & "in"
            tsv.Body.Style.TextAlignVert = C1.C1PrintDocument.AlignVertEnum.Center
        End If

        '** Set the column alignment and width from the passed parameters
        Dim icol As Integer = -1
        Dim imarkpointer As Integer = InStr(sTabAlignment, "|")

        '** This is where we pick off each alignment code and width.
        Do While imarkpointer > 0
            icol = icol + 1
            ' Each segment is split into a one-character alignment code and a width. "<1.4" gives
            ' Near alignment at 1.4in, and ">0.8" gives Far at 0.8in. Any other code leaves the
            ' cell's default alignment.
            scolFormat = sLeft(sTabAlignment, imarkpointer - 1)
            sTabAlignment = sRight(sTabAlignment, Len(sTabAlignment) - imarkpointer)

            '** sCol contains the alignment detail only. While scolFormat contains the column 
            '** format detail
            sCol = sLeft(scolFormat, 1)
            scolFormat = sRight(scolFormat, Len(scolFormat) - 1)

            tsv.Columns(icol).WidthStr = scolFormat & "in"

            '** Set the voluntary detail
            Select Case sCol
                Case "<"
                    tsv.Body.Cell(0, icol).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Near
                Case "^"
                    tsv.Body.Cell(0, icol).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
                Case ">"
                    tsv.Body.Cell(0, icol).StyleTableCell.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Far
            End Select
            '** get the next column
            imarkpointer = InStr(sTabAlignment, "|")
        Loop

        '** Set the default back color for all cells to the one nominated in the procedure when it is
        '** called.
        tsv.StyleTableCell.BackColor = lColor


        '** If the user has their own font types etc.
        If sFont = "" Then
            ' "" selects Arial and "T" selects Times New Roman at lfontsize; any other value sets
            ' no font.
            If bBold Then
                tsv.Body.StyleTableCell.Font = New Font("Arial", lfontsize, FontStyle.Bold)
            Else
                tsv.Body.StyleTableCell.Font = New Font("Arial", lfontsize, FontStyle.Regular)
            End If
        ElseIf sFont = "T" Then
            If bBold Then
                tsv.Body.StyleTableCell.Font = New Font("Times New Roman", lfontsize, FontStyle.Bold)
            Else
                tsv.Body.StyleTableCell.Font = New Font("Times New Roman", lfontsize, FontStyle.Regular)
            End If
        End If
        '** Get the string of data to go into this row
        '** Now load the row up with format codes; the | seperating columns in the table row
        '** from sMess. Do not change the | to any other character
        '** sMess is a string ended with a | so there are no trailing data to be lost in the split
        sTabAlignment = sMess
        ' Each "|"-terminated field of sMess fills the next cell from column 0, and anything after
        ' the last "|" is dropped. After the loop icol holds the last filled column.
        icol = -1
        imarkpointer = InStr(sTabAlignment, "|")
        Do While imarkpointer > 0
            icol = icol + 1
            scolFormat = sLeft(sTabAlignment, imarkpointer - 1)
            sTabAlignment = sRight(sTabAlignment, Len(sTabAlignment) - imarkpointer)

            tsv.Body.Cell(0, icol).RenderText.Text = scolFormat

            imarkpointer = InStr(sTabAlignment, "|")
        Loop

        ' A duplicate row overrides the back colour of every filled cell with YellowGreen.
        If bDuplicate Then
            For i = 0 To icol
                tsv.Body.Cell(0, i).StyleTableCell.BackColor = Color.YellowGreen
            Next i
        End If


        cpd.RenderBlock(tsv)
        ' The table is disposed right after RenderBlock, so a new RenderTable is built for every
        ' row.
        tsv.Dispose()

    End Sub


    ''' <summary>
    ''' Draws an outline box with lDocstyle3. It passes xleft and yTop - 10 as the first two values
    ''' and xleft + iSize and yTop + iSize - 10 as the last two, so yTop 100, xleft 50 and the
    ''' default size 30 give 50, 90, 80, 120.
    ''' </summary>
    Public Sub render_tickbox(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal yTop As Integer, ByVal xleft As Integer, Optional ByVal iSize As Integer = 30)

        cpd.RenderDirectRectangle(xleft, yTop - 10, xleft + iSize, yTop + iSize - 10, lDocstyle3)

    End Sub

End Module
End Namespace
