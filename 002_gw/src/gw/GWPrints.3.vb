' Draws sections of a placement form onto a C1PrintDocument: boxed headings, an office-use box,
' the student's NSN in digit boxes, the learning-plan and additional-information tables, and the
' goals, costs and visits tables. Heading and box subs draw at fixed positions around the caller's
' yHere, while table subs add flowing rows through rendertable and RenderBlockText. Each database
' read creates a WDABase and calls OpenConnection, sets SQL, then calls InitialiseCommand,
' InitialiseDataAdapter and FillDataTable in that order, and disposes the table and the adapter
' afterwards. Goals, costs and visits are each stored as one text field in Placements, with
' records ending in "~" and fields split by "|"; text after the last "~" is never rendered.
Option Strict Off
Option Explicit On

Imports C1.C1PrintDocument

Namespace gw
Partial Module GWPrints

    ''
    'subroutine to print the office use only box
    ''
    Public Sub print_office_use(ByVal cpd As C1PrintDocument, ByVal yHere As Long)
        ' The box is 150 units tall, from yHere-50 to yHere+100. The five text lines step down by
        ' 25, from yHere-35 to yHere+65, so they all stay inside it.
        cpd.RenderDirectRectangle(500, yHere - 50, 670, yHere + 100, lDocstyle5)
        cpd.RenderDirectText(510, yHere - 35, "OFFICE USE ONLY", 400, 100, lDocstyleA14B)
        cpd.RenderDirectText(510, yHere - 10, "Programme No : ________", 400, 100, lDocstyleA12B)
        cpd.RenderDirectText(510, yHere + 15, "Student No : ___________", 400, 100, lDocstyleA12B)
        cpd.RenderDirectText(510, yHere + 40, "Start Date : ____________", 400, 100, lDocstyleA12B)
        cpd.RenderDirectText(510, yHere + 65, "Entered by : ___________", 400, 100, lDocstyleA12B)
    End Sub

    ''
    'Subroutine to draw personal details heading
    ''
    Public Sub print_Personal_Details_Heading(ByVal cpd As C1PrintDocument, ByVal yHere As Long)
        ' Each section heading box is 30 units tall, from yHere-10 to yHere+20. Its text starts 10
        ' units in from the left and 6 units below the top edge.
        cpd.RenderDirectRectangle(0, yHere - 10, 400, yHere + 20, lDocstyle3)
        cpd.RenderDirectText(10, yHere - 4, "PERSONAL DETAILS", 400, 100, lDocstyleA16B)
    End Sub

    ''
    'subroutine prints the student declaration heading box
    ''
    Public Sub print_Declaration_Heading(ByVal cpd As C1PrintDocument, ByVal yHere As Long)
        cpd.RenderDirectRectangle(0, yHere - 10, 400, yHere + 20, lDocstyle3)
        cpd.RenderDirectText(10, yHere - 4, "STUDENT DECLARATION", 400, 100, lDocstyleA16B)
    End Sub

    ''
    'subroutine to print placement details header
    ''
    Public Sub print_Placement_Heading(ByVal cpd As C1PrintDocument, ByVal yHere As Long)
        cpd.RenderDirectRectangle(0, yHere - 10, 400, yHere + 20, lDocstyle3)
        cpd.RenderDirectText(10, yHere - 4, "PLACEMENT DETAILS", 400, 100, lDocstyleA16B)
    End Sub

    ''
    'subroutine to prints the learning plan heading
    ''
    Public Sub print_Plan_Heading(ByVal cpd As C1PrintDocument, ByVal yHere As Long)
        cpd.RenderDirectRectangle(0, yHere - 10, 400, yHere + 20, lDocstyle3)
        cpd.RenderDirectText(10, yHere - 4, "LEARNING PLAN (Indicative)", 400, 100, lDocstyleA16B)
    End Sub


    ''
    'Subroutine to display NSID Chars in boxes
    ''
    Public Sub print_nsid_array(ByVal lrec As Long, ByVal cpd As C1PrintDocument, ByVal yHere As Long)
        Dim daTemp As New WDABase
        Dim rsTemp As System.Data.DataTable

        Dim sTemp As String
        Dim i As Integer
        Dim xPos As Integer
        Dim yPos As Integer

        'Get student NSN
        daTemp.OpenConnection("")
        ' The student ID is a Long and is joined into the SQL unquoted.
        daTemp.SQL = "Select [NSN] from [Students] where [ID] = " & lrec.ToString

        daTemp.InitialiseCommand()
        daTemp.InitialiseDataAdapter()

        rsTemp = New System.Data.DataTable()
        daTemp.FillDataTable(rsTemp)

        If rsTemp.Rows.Count > 0 Then
            ' Joining onto "" turns a DBNull NSN into an empty string.
            sTemp = "" & rsTemp.Rows(0)(0)
            ' Val gives 0 for a blank NSN or one that does not start with digits, so ten spaces
            ' are printed and the boxes stay empty.
            If Val(sTemp) = 0 Then
                sTemp = Space(10)
            Else
                ' Ten zeros are added to the left and the last ten characters are kept. For
                ' example, "123456789" becomes "0123456789".
                sTemp = sRight("0000000000" & sTemp, 10)
            End If

        End If
        rsTemp.Dispose()
        daTemp.Dispose()

        'Render rectangles
        xPos = 300
        yPos = yHere - 20
        cpd.RenderDirectText(0, yPos + 3, "National Student Index Number (NSN)", 800, 2100, lDocstyleA16R)
        ' Boxes are 20 wide and 25 apart. After the 3rd and 6th box a dash is drawn in the next
        ' slot, and x moves on another 25. The digits therefore print as 3-3-4 groups, e.g.
        ' "012-345-6789", with the last box starting at x = 575.
        For i = 1 To 10
            cpd.RenderDirectRectangle(xPos, yPos, xPos + 20, yPos + 20, lDocstyle3)
            cpd.RenderDirectText(xPos + 5, yPos + 3, Mid(sTemp, i, 1), 400, 100, lDocstyleA14R)
            xPos = xPos + 25
            If i = 3 Or i = 6 Then
                cpd.RenderDirectText(xPos + 5, yPos + 3, "-", 300, 300, lDocstyleA14B)
                xPos = xPos + 25
            End If
        Next
    End Sub

    ''
    'subroutine to print the learning plan section
    ''
    Public Sub print_learning_plan(ByVal lrec As Long, ByVal cpd As C1PrintDocument, ByVal yHere As Long, ByVal lPlacementid As Long)
        Dim daTemp As WDABase
        Dim rsTemp As System.Data.DataTable
        Dim daT2 As WDABase
        Dim rsT2 As System.Data.DataTable
        Dim daT3 As WDABase
        Dim rsT3 As System.Data.DataTable

        Dim sTable As String
        Dim sRow As String
        Dim i As Integer
        Dim j As Integer

        Dim s_PlacementID As String

        cpd.RenderDirectText(0, yHere, "Identify the key Unit/Achievement Standards to be delivered including number, title, level, credit value" & vbCr & vbCr, 800, 2100, lDocstyleA12R)
        yHere = cpd.LastRenderedInfo.RenderedArea.Bottom


        ' Two block line breaks move the flowing output down before the tables are added.
        For i = 1 To 2
            cpd.RenderBlockText(vbCr)
        Next
        ''
        'render table showing details of learning plan
        ''
        sTable = "<5.0|<2.0|"
        ' The 5.0 blank cell equals 0.8+3.0+0.6+0.6, the first four widths of the next table. This
        ' puts "Location of Assessment" over that table's 2.0-wide Work/School/Shared column.
        sRow = "|Location of Assessment|"
        rendertable(cpd, sTable, sRow, 8, False, Color.White, 0, "", False)


        sTable = "<0.8|<3.0|<0.6|<0.6|<2.0|"
        sRow = "No.|Title|Level|Credits|Work    School    Shared|"
        rendertable(cpd, sTable, sRow, 8, False, Color.White, 0, "", False)

        ''
        'grab details of all the placement units
        ''
        daT3 = New WDABase
        daT3.OpenConnection("")
        ' Units already stored for this student and placement are listed first.
        daT3.SQL = "Select * from [Placement units] where [Student ID] = " & lrec & " and [Placement ID] = " & lPlacementid
        daT3.InitialiseCommand()
        daT3.InitialiseDataAdapter()

        rsT3 = New System.Data.DataTable
        daT3.FillDataTable(rsT3)
        If rsT3.Rows.Count > 0 Then
            For i = 0 To rsT3.Rows.Count - 1
                sTable = "<0.8|<3.0|<0.6|<0.6|<2.0|"
                ' Columns 3, 5, 6 and 7 are read by position from Select *, so the row depends on
                ' the table's column order. Only four cells are filled, so the Work/School/Shared
                ' column stays blank for writing in.
                sRow = "" & rsT3.Rows(i)(3) & "|" & rsT3.Rows(i)(5) & "|" & rsT3.Rows(i)(6) & "|" & rsT3.Rows(i)(7) & "|"
                rendertable(cpd, sTable, sRow, 8, False, Color.White, 0, "", False)
            Next
        End If
        rsT3.Dispose()
        daT3.Dispose()

        ''
        'Grab placement ID
        ''

        s_PlacementID = ""
        daTemp = New WDABase
        daTemp.OpenConnection("")
        ' The placement's Title, not its numeric ID, is kept. Student courses records link to a
        ' placement by this text.
        daTemp.SQL = "Select [Title] from [Placements] where [Student ID] = " & lrec & " and [ID] = " & lPlacementid
        daTemp.InitialiseCommand()
        daTemp.InitialiseDataAdapter()

        rsTemp = New System.Data.DataTable
        daTemp.FillDataTable(rsTemp)
        If rsTemp.Rows.Count > 0 Then
            s_PlacementID = "" & rsTemp.Rows(0)(0)
        End If
        rsTemp.Dispose()
        daTemp.Dispose()


        ''
        'if there is a placement ID the grab courses
        ''
        If s_PlacementID <> "" Then
            daTemp = New WDABase
            daTemp.OpenConnection("")
            ' Single quotes in the title are doubled so the value stays one SQL string literal.
            daTemp.SQL = "Select [Course ID] from [Student courses] where [Student ID] = " & lrec & " and [Placement ID] = '" & Replace(s_PlacementID, "'", "''") & "'"
            daTemp.InitialiseCommand()
            daTemp.InitialiseDataAdapter()

            rsTemp = New System.Data.DataTable
            daTemp.FillDataTable(rsTemp)
            If rsTemp.Rows.Count > 0 Then
                'we have some courses so grab units
                For i = 0 To rsTemp.Rows.Count - 1
                    daT2 = New WDABase
                    daT2.OpenConnection("")
                    ' A new adapter and query run for each course found, and their units are added
                    ' under the placement units.
                    daT2.SQL = "Select * from [Student course units] where [Student ID] = " & lrec & " and [Course ID] = " & rsTemp.Rows(i)(0)
                    daT2.InitialiseCommand()
                    daT2.InitialiseDataAdapter()

                    rsT2 = New System.Data.DataTable
                    daT2.FillDataTable(rsT2)
                    If rsT2.Rows.Count > 0 Then
                        For j = 0 To rsT2.Rows.Count - 1
                            sTable = "<0.8|<3.0|<0.6|<0.6|<2.0|"
                            ' Uses the same column positions and four-cell row as the placement
                            ' units above.
                            sRow = "" & rsT2.Rows(j)(3) & "|" & rsT2.Rows(j)(5) & "|" & rsT2.Rows(j)(6) & "|" & rsT2.Rows(j)(7) & "|"
                            rendertable(cpd, sTable, sRow, 8, False, Color.White, 0, "", False)
                        Next
                    End If
                    rsT2.Dispose()
                    daT2.Dispose()
                Next
            End If
            rsTemp.Dispose()
            daTemp.Dispose()
        End If

        ' Adds a trailing blank line so the next section does not touch the table.
        cpd.RenderBlockText(vbCr)

    End Sub


    ''
    'subroutine to prints the additional information section
    ''
    Public Sub print_additional_info(ByVal lrec As Long, ByVal cpd As C1PrintDocument, ByVal yHere As Long, ByVal lPlacementid As Long)
        Dim sTable As String
        Dim sRow As String

        ' Same 30-unit heading box as the other heading subs, drawn at yHere.
        cpd.RenderDirectRectangle(0, yHere - 10, 400, yHere + 20, lDocstyle3)
        cpd.RenderDirectText(10, yHere - 4, "ADDITIONAL INFORMATION", 400, 100, lDocstyleA16B)
        cpd.RenderBlockText(vbCr)
        cpd.RenderBlockText(vbCr)

        sTable = "<7.0|"
        ' The 7.0 width equals the 5.0 + 2.0 width of the learning-plan header. Each question row
        ' is followed by a blank row.
        sRow = "Who will assess Unit/Achievement Standards in the workplace?|"
        rendertable(cpd, sTable, sRow, 10, False, Color.White, 0, "", False)
        '
        sTable = "<7.0|"
        ' Four carriage returns make a tall empty cell to leave room for a handwritten answer.
        sRow = vbCr & vbCr & vbCr & vbCr & "|"
        rendertable(cpd, sTable, sRow, 10, False, Color.White, 0, "", False)
        '
        sTable = "<7.0|"
        sRow = "Any workplace assessment arrangements still being negotiated|"
        rendertable(cpd, sTable, sRow, 10, False, Color.White, 0, "", False)
        '
        sTable = "<7.0|"
        sRow = vbCr & vbCr & vbCr & vbCr & "|"
        rendertable(cpd, sTable, sRow, 10, False, Color.White, 0, "", False)
        '
        sTable = "<7.0|"
        sRow = "Othe Unit/Achievement Standards likely to be covered at a later date|"
        rendertable(cpd, sTable, sRow, 10, False, Color.White, 0, "", False)
        '
        sTable = "<7.0|"
        sRow = vbCr & vbCr & vbCr & vbCr & "|"
        rendertable(cpd, sTable, sRow, 10, False, Color.White, 0, "", False)
        '
        cpd.RenderBlockText(vbCr)

    End Sub


    ''
    'subroutine to prints the goals table 0=all
    ''
    Public Sub render_goals(ByVal cpd As C1PrintDocument, ByVal lCurrid As Long, ByVal iWhat As Integer, ByVal lplacementID As Long)
        ' iWhat picks the layout. 0 shows goals only, and any other value adds a Date Achieved
        ' column. 2 also prints the placement's assessment arrangements.
        Dim daTemp As WDABase
        Dim rsTemp As System.Data.DataTable
        Dim sOne As String
        Dim sTable As String
        Dim sRow As String
        Dim sTasks As String
        Dim i As Integer
        Dim sGoal As String
        Dim sDate As String

        Dim sNumeric As String
        sNumeric = "00.0"

        ' The unit setting is left on cpd after this sub returns.
        cpd.DefaultUnit = UnitTypeEnum.Character
        If iWhat = 0 Then
            sTable = "<5.0|"
            sRow = "Goal|"
            rendertable(cpd, sTable, sRow, 8, True, Color.PaleGoldenrod, 0, "", False)
        Else
            sTable = "<5.0|^1.5|"
            sRow = "Goal|Date Achieved|"
            rendertable(cpd, sTable, sRow, 8, True, Color.PaleGoldenrod, 0, "", False)
        End If

        ''
        'grab and Render goals
        ''
        daTemp = New WDABase
        daTemp.OpenConnection("")
        ' Goals are read from the Tasks field of the placement alone, whatever the student ID.
        daTemp.SQL = "Select [Tasks] from [Placements] where [ID] = " & lplacementID

        daTemp.InitialiseCommand()
        daTemp.InitialiseDataAdapter()

        rsTemp = New System.Data.DataTable
        daTemp.FillDataTable(rsTemp)
        sOne = ""
        If rsTemp.Rows.Count > 0 Then
            sTasks = "" & rsTemp.Rows(0)(0)
            If sTasks <> "" Then
                ' Each "~"-ended record is "goal|date". Records are cut off the front of sTasks
                ' until no "~" remains.
                i = InStr(sTasks, "~")
                Do While i > 0
                    sGoal = sLeft(sTasks, i - 1)
                    ' A "|" is added when missing so the date part always ends in one. For
                    ' example, "Learn safety|12/03" becomes "Learn safety|12/03|", giving goal
                    ' "Learn safety" and date "12/03". A record with no "|" at all gets an empty
                    ' date.
                    If sRight(sGoal, 1) <> "|" Then
                        sGoal = sGoal & "|"
                    End If
                    sTasks = sRight(sTasks, Len(sTasks) - i)

                    i = InStr(sGoal, "|")
                    If i > 0 Then
                        sOne = sLeft(sGoal, i - 1)

                        If iWhat = 0 Then
                            sRow = sOne & "|"
                        Else
                            'grab date from goals now not tasks
                            sGoal = sRight(sGoal, Len(sGoal) - i)
                            ' Drops the final "|" that was added or found above, leaving just the
                            ' date text.
                            sDate = sLeft(sGoal, Len(sGoal) - 1)
                            sRow = sOne & "|" & sDate & "|"
                        End If
                        ' The table spec set at the top is reused, so each row matches the
                        ' header's one or two columns.
                        rendertable(cpd, sTable, sRow, 8, False, Color.White, 0, "", False)
                    End If

                    i = InStr(sTasks, "~")
                Loop
            End If
        End If
        rsTemp.Dispose()
        daTemp.Dispose()

        ''
        'get and render assessment arrangements
        ''
        If iWhat = 2 Then
            daTemp = New WDABase
            daTemp.OpenConnection("")
            daTemp.SQL = "Select [Arrangements] from [Placements] where [ID] = " & lplacementID
            daTemp.InitialiseCommand()
            daTemp.InitialiseDataAdapter()

            rsTemp = New System.Data.DataTable
            daTemp.FillDataTable(rsTemp)
            sOne = ""
            If rsTemp.Rows.Count > 0 Then
                ' The arrangements block, followed by a label line for visits, is printed only
                ' when the field is not blank.
                If "" & rsTemp.Rows(0)(0) <> "" Then
                    cpd.RenderBlockText(vbCr & "Assessment Arrangements" & vbCr)
                    cpd.RenderBlockText("" & rsTemp.Rows(0)(0) & vbCr & vbCr)
                    cpd.RenderBlockText("Placement Vists" & vbCr)
                End If
            End If
            rsTemp.Dispose()
            daTemp.Dispose()
        End If

    End Sub


    ''
    'subroutine to render the costs part of the report
    ''
    Public Sub render_costs(ByVal cpd As C1PrintDocument, ByVal lCurrid As Long, ByVal lplacementID As Long)
        Dim daTemp As WDABase
        Dim rsTemp As System.Data.DataTable
        Dim sOne As String
        Dim sTable As String
        Dim sRow As String
        Dim sCosts As String
        Dim i As Integer
        Dim cTotal As Decimal
        Dim sItem As String

        Dim sNumeric As String
        sNumeric = "00.0"

        cpd.DefaultUnit = UnitTypeEnum.Character

        Dim bShowFullCostTable As Boolean
        ' A "Hide cost columns" default of 1 gives a four-column table. Any other value gives
        ' seven columns, adding Order No, Paid? and Invoice.
        If Val(get_default("Hide cost columns")) = 1 Then
            bShowFullCostTable = False
            sTable = "<0.8|^1.5|>1.0|<1.0|"
            sRow = "Date|Item|Cost|Centre|"
        Else
            bShowFullCostTable = True
            sTable = "<0.8|^1.5|>1.0|<1.0|^0.8|^0.7|>0.8|"
            sRow = "Date|Item|Cost|Centre|Order No|Paid?|Invoice|"
        End If

        rendertable(cpd, sTable, sRow, 8, True, Color.PaleGoldenrod, 0, "", False)

        ''
        'get and render costs
        ''
        sItem = ""
        daTemp = New WDABase
        daTemp.OpenConnection("")
        daTemp.SQL = "Select [Costs] from [Placements] where [ID] = " & lplacementID

        daTemp.InitialiseCommand()
        daTemp.InitialiseDataAdapter()

        rsTemp = New System.Data.DataTable
        daTemp.FillDataTable(rsTemp)

        sOne = ""
        If rsTemp.Rows.Count > 0 Then
            sCosts = "" & rsTemp.Rows(0)(0)
            cTotal = 0
            ' Each "~"-ended record is date|item|cost|centre|order|paid|invoice. Fields are peeled
            ' off one "|" at a time, and each step runs only if the one before found its "|".
            i = InStr(sCosts, "~")
            Do While i > 0
                sOne = sLeft(sCosts, i - 1)
                sCosts = sRight(sCosts, Len(sCosts) - i)

                i = InStr(sOne, "|")
                If i > 0 Then
                    sItem = sLeft(sOne, i - 1) & "|"
                    sOne = sRight(sOne, Len(sOne) - i)
                    i = InStr(sOne, "|")
                    If i > 0 Then
                        sItem = sItem & sLeft(sOne, i - 1) & "|"
                        sOne = sRight(sOne, Len(sOne) - i)
                        i = InStr(sOne, "|")
                        If i > 0 Then
                            sItem = sItem & sLeft(sOne, i - 1) & "|"
                            ' Val reads the cost's leading number, so "45.50" adds 45.5 and "$45"
                            ' adds 0. The total covers every record that reaches this step,
                            ' whichever columns are shown.
                            cTotal = cTotal + Val(sLeft(sOne, i - 1))
                            sOne = sRight(sOne, Len(sOne) - i)
                            i = InStr(sOne, "|")
                            If i > 0 Then
                                If bShowFullCostTable Then
                                    ' In the full table a blank centre prints as "Equipment". In
                                    ' the short table the centre is printed as stored.
                                    If sLeft(sOne, i - 1) = "" Then
                                        sItem = sItem & "Equipment|"
                                    Else
                                        sItem = sItem & sLeft(sOne, i - 1) & "|"
                                    End If

                                    sOne = sRight(sOne, Len(sOne) - i)
                                    i = InStr(sOne, "|")
                                    If i > 0 Then
                                        sItem = sItem & sLeft(sOne, i - 1) & "|"
                                        sOne = sRight(sOne, Len(sOne) - i)
                                        i = InStr(sOne, "|")
                                        If i > 0 Then
                                            sItem = sItem & sLeft(sOne, i - 1) & "|"
                                            ' Everything after the sixth "|" becomes the invoice
                                            ' cell. For example,
                                            ' "01/02|Boots|45.50|Tools|PO12|Y|INV9" gives the
                                            ' seven cells in order.
                                            sItem = sItem & sRight(sOne, Len(sOne) - i) & "|"
                                        Else
                                            ' When there is no "|" after the paid field, it is
                                            ' printed and the invoice cell is left empty.
                                            sItem = sItem & sOne & "||"
                                        End If
                                    End If
                                Else
                                    sItem = sItem & sLeft(sOne, i - 1) & "|"
                                End If
                            Else
                                ' A record that ends right after the centre text, with no closing
                                ' "|", gets three empty cells instead of its centre.
                                sItem = sItem & "|||"
                            End If
                        End If
                    End If
                End If

                'render costs line now
                rendertable(cpd, sTable, sItem, 8, False, Color.White, 0, "", False)
                i = InStr(sCosts, "~")
            Loop
            ' 2.3 equals the Date plus Item widths (0.8 + 1.5), so the total lines up under the
            ' 1.0-wide Cost column. This row is printed whenever the placement row exists, showing
            ' zero if there are no cost records.
            sTable = "^2.3|>1.0|"
            sRow = "Total Cost|" & Format(cTotal, sCash) & "|"
            rendertable(cpd, sTable, sRow, 8, False, Color.White, 0, "", False)
        End If
        rsTemp.Dispose()
        daTemp.Dispose()

    End Sub


    ''
    'subroutine to render the visits part of the report
    ''
    Public Sub render_visits(ByVal cpd As C1PrintDocument, ByVal lCurrid As Long, ByVal lplacementID As Long)
        Dim daTemp As WDABase
        Dim rsTemp As System.Data.DataTable
        Dim sLine As String
        Dim sOne As String
        Dim sTable As String
        Dim sRow As String
        Dim sVisits As String
        Dim i As Integer

        Dim sNumeric As String
        sNumeric = "00.0"

        cpd.DefaultUnit = UnitTypeEnum.Character

        ' The columns Who, Date, Visited and Comment total 6.8 width.
        sTable = "<1.5|^0.8|<1.2|<3.3|"
        sRow = "Who|Date|Visited|Comment|"
        rendertable(cpd, sTable, sRow, 8, True, Color.PaleGoldenrod, 0, "", False)

        ''
        'get and render visits
        ''
        sOne = ""
        daTemp = New WDABase
        daTemp.OpenConnection("")
        daTemp.SQL = "Select [Visits] from [Placements] where [ID] = " & lplacementID
        daTemp.InitialiseCommand()
        daTemp.InitialiseDataAdapter()

        rsTemp = New System.Data.DataTable
        daTemp.FillDataTable(rsTemp)
        If rsTemp.Rows.Count > 0 Then
            sVisits = "" & rsTemp.Rows(0)(0)
            If sVisits <> "" Then
                i = InStr(sVisits, "~")
                Do While i > 0
                    ' Three "|" are added so that short records still give their missing trailing
                    ' cells. For example, "Tutor|01/03" becomes "Tutor|01/03|||", which renders as
                    ' Tutor, 01/03 and two empty cells.
                    sLine = sLeft(sVisits, i - 1) & "|||"
                    sVisits = sRight(sVisits, Len(sVisits) - i)
                    'render line
                    If sLeft(sLine, 1) <> "*" Then
                        i = InStr(sLine, "|")
                        If i > 0 Then
                            sOne = sLeft(sLine, i - 1) & "|"
                            sLine = sRight(sLine, Len(sLine) - i)
                        End If

                        i = InStr(sLine, "|")
                        If i > 0 Then
                            sOne = sOne & sLeft(sLine, i - 1) & "|"
                            sLine = sRight(sLine, Len(sLine) - i)
                        End If

                        i = InStr(sLine, "|")
                        If i > 0 Then
                            sOne = sOne & sLeft(sLine, i - 1) & "|"
                            sLine = sRight(sLine, Len(sLine) - i)
                        End If

                        i = InStr(sLine, "|")
                        If i > 0 Then
                            sOne = sOne & sLeft(sLine, i - 1) & "|"
                            sLine = sRight(sLine, Len(sLine) - i)
                        End If

                        ' Only the first four fields are used; any text left in sLine, such as the
                        ' extra padding, is ignored.
                        rendertable(cpd, sTable, sOne, 8, False, Color.White, 0, "", False)
                    End If

                    i = InStr(sVisits, "~")
                Loop
            End If
        End If

        rsTemp.Dispose()
        daTemp.Dispose()


    End Sub


End Module
End Namespace
