' Builds a read-only cost listing in grdCosts for one cost category, chosen by iWhich, and can
' print it. Loading the form resets the grid, then display_costs walks every student in
' family-name order. For each student it pulls placements and courses, splits their '~' and '|'
' cost text into entries, and adds a row for each entry whose type maps to iWhich. When iWhich is
' 6 it also adds unit, basic course and assessment costs. A total row is appended last;
' total_costs reads it back after setting iWhich and rerunning the load, and cmdPrint_Click prints
' the grid row by row.
Namespace gw
Public Class frmGWStudentCosts
    ''' <summary>
    ''' Category number compared with iWhichlist of each entry's type; only matching entries are
    ''' listed, and the value 6 also turns on the unit, basic course and assessment rows. Load reads
    ''' it, so callers set it before showing the form or calling total_costs.
    ''' </summary>
    Public iWhich As Integer
    Public sType As String
    Public sCosts As String
    ''' <summary>
    ''' Format used for every cost cell and for the total: at least one integer digit and exactly
    ''' two decimals, so 7.5 becomes "7.50" and 0 becomes "0.00".
    ''' </summary>
    Dim sCashformat As String = "####0.00"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the grid to a header row only, then fills it. total_costs calls this again, so it
    ''' must stay rerunnable without leaving rows from an earlier fill.
    ''' </summary>
    Private Sub frmGWStudentCosts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With grdCosts
            ' Clears every cell before columns and rows are cut back, so nothing from an earlier
            ' fill survives a rerun.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 6
            ' Column 0 has zero width, so the visible layout is Student, Date, Type, Details, Cost
            ' in columns 1 to 5; display_costs and cmdPrint_Click address cells by these indexes.
            .Column(0).Width = 0
            .Column(1).Width = 200
            .Column(2).Width = 70
            .Column(3).Width = 220
            .Column(4).Width = 200
            .Column(5).Width = 50
            .Cell(0, 1).Text = "Student"
            .Cell(0, 2).Text = "Date"
            .Cell(0, 3).Text = "Type"
            .Cell(0, 4).Text = "Details"
            .Cell(0, 5).Text = "Cost"
            .Column(5).Alignment = 14
            ' Leaves only the header row; display_costs grows the grid one row at a time from
            ' here.
            .Rows = 1
        End With

        display_costs()

    End Sub
    ''' <summary>
    ''' Fills grdCosts from the database, listing each student's placement costs first and then
    ''' course costs. The name cell is written only on a student's first listed row; bHere tracks
    ''' that and is reset for each student.
    ''' </summary>
    Private Sub display_costs()
        Dim bHere As Boolean
        Dim dTotal As Decimal
        Dim dt1 As DataTable
        Dim iScount As Integer
        Dim i, ii As Integer
        Dim iA As Integer
        Dim [iS] As Integer
        Dim wda1 As WDABase
        Dim sEntry, sType, sDate, sDetails, sCost As String
        Dim sText As String = ""

        ' Every query here uses its own WDABase in the same order: OpenConnection, SQL,
        ' InitialiseCommand, InitialiseDataAdapter, FillDataTable. It is then disposed and closed
        ' once its rows have been used.
        wda1 = New WDABase
        wda1.OpenConnection("")
        ' Columns 1 and 2 build the "Family, First" name shown in grid column 1, and this ordering
        ' sets the order of students in the grid.
        wda1.SQL = "Select [ID],[Family name],[First names], [Year] from [Students] order by [Family name]"
        wda1.InitialiseCommand()
        wda1.InitialiseDataAdapter()
        dt1 = New DataTable
        wda1.FillDataTable(dt1)
        ' An empty student table adds nothing, leaving only the total row, which then shows
        ' "0.00".
        If dt1.Rows.Count > 0 Then
            For iScount = 0 To dt1.Rows.Count - 1
                bHere = False
                Dim wda2 As WDABase
                Dim dt2 As DataTable

                wda2 = New WDABase
                wda2.OpenConnection("")
                ' Column 0 of the student row is its ID, concatenated into the filter.
                wda2.SQL = "Select [ID],[Costs],[Title] from [Placements] where [Student ID] = " & dt1.Rows(iScount).Item(0)
                sCost = ""

                wda2.InitialiseCommand()
                wda2.InitialiseDataAdapter()

                dt2 = New DataTable
                wda2.FillDataTable(dt2)
                If dt2.Rows.Count > 0 Then
                    For iA = 0 To dt2.Rows.Count - 1
                        ' Column 1 is the Costs text. The leading "" & turns a DBNull value into
                        ' an empty string, so InStr finds nothing and the loop is skipped.
                        sText = "" & dt2.Rows(iA).Item(1)
                        ' InStr is 1-based and returns 0 when absent, so the loop runs once per
                        ' '~' found. For "01/02|Bus|5|Travel|~" the '~' is at 20, so sLeft is
                        ' asked for 19 characters and sRight for the remaining 0.
                        i = InStr(sText, "~")
                        Do While i > 0
                            sEntry = sLeft(sText, i - 1)
                            sText = sRight(sText, Len(sText) - i)
                            ' Inside an entry the fields run Date|Details|Cost|Type|. An entry
                            ' needs at least two '|' to produce a row; with fewer it is dropped.
                            i = InStr(sEntry, "|")
                            If i > 0 Then
                                sDate = sLeft(sEntry, i - 1)
                                sEntry = sRight(sEntry, Len(sEntry) - i)
                                i = InStr(sEntry, "|")
                                If i > 0 Then
                                    sDetails = sLeft(sEntry, i - 1)
                                    sEntry = sRight(sEntry, Len(sEntry) - i)
                                    i = InStr(sEntry, "|")
                                    If i > 0 Then
                                        sCost = sLeft(sEntry, i - 1)
                                        sEntry = sRight(sEntry, Len(sEntry) - i)
                                        i = InStr(sEntry, "|")
                                        If i > 0 Then
                                            sType = sLeft(sEntry, i - 1)
                                            sEntry = sRight(sEntry, Len(sEntry) - i)
                                            ' A blank type, a missing fourth '|' or a missing
                                            ' third '|' all fall back to "Equipment".
                                            If sType = "" Then
                                                sType = "Equipment"
                                            End If
                                        Else
                                            sType = "Equipment"
                                        End If
                                    Else
                                        ' Without a third '|' the cost is blank, which Val reads
                                        ' as 0, so the row shows "0.00".
                                        sCost = ""
                                        sType = "Equipment"
                                    End If
                                    ' Only entries whose type maps to the selected category are
                                    ' listed; any other index is skipped by not matching.
                                    ii = iWhichlist(sType)
                                    If ii = iWhich Then
                                        grdCosts.Rows = grdCosts.Rows + 1
                                        ' A student with no listed rows never appears in the grid.
                                        If Not bHere Then
                                            bHere = True
                                            grdCosts.Cell(grdCosts.Rows - 1, 1).Text = "" & dt1.Rows(iScount).Item(1) & ", " & dt1.Rows(iScount).Item(2)
                                        End If
                                        grdCosts.Cell(grdCosts.Rows - 1, 2).Text = sDate
                                        ' The Type column is labelled with the placement's Title
                                        ' (column 2).
                                        grdCosts.Cell(grdCosts.Rows - 1, 3).Text = "Placement : " & dt2.Rows(iA).Item(2)
                                        grdCosts.Cell(grdCosts.Rows - 1, 4).Text = sDetails
                                        ' Val stops at the first character it cannot read, so
                                        ' "12.50abc" shows as "12.50" and a blank or non-numeric
                                        ' cost as "0.00".
                                        grdCosts.Cell(grdCosts.Rows - 1, 5).Text = Format(Val(sCost), sCashformat)
                                    End If
                                End If
                            End If
                            ' Searched again on the shortened text, so the loop ends once no '~'
                            ' remains.
                            i = InStr("" & sText, "~")
                        Loop

                        ' Still inside the placement loop, so dt2.Rows(iA) is the placement whose
                        ' units are fetched, and these rows follow that placement's own cost
                        ' entries.
                        If iWhich = 6 Then
                            Dim wda3 As WDABase
                            Dim dt3 As DataTable
                            wda3 = New WDABase
                            wda3.OpenConnection("")
                            ' Unit rows are matched on both the student ID and this placement's ID
                            ' (column 0).
                            wda3.SQL = "Select [Cost],[Unit],[Version] from [Placement units] where [Student ID] = " & dt1.Rows(iScount).Item(0) & " and [Placement ID] = " & dt2.Rows(iA).Item(0)
                            sCost = ""

                            wda3.InitialiseCommand()
                            wda3.InitialiseDataAdapter()

                            dt3 = New DataTable
                            wda3.FillDataTable(dt3)

                            If dt3.Rows.Count > 0 Then
                                For [iS] = 0 To dt3.Rows.Count - 1
                                    ' Units with a zero, blank or non-numeric cost give Val 0 and
                                    ' are left out.
                                    If Val("" & dt3.Rows([iS]).Item(0)) > 0 Then
                                        grdCosts.Rows = grdCosts.Rows + 1
                                        If Not bHere Then
                                            bHere = True
                                            grdCosts.Cell(grdCosts.Rows - 1, 1).Text = "" & dt1.Rows(iScount).Item(1) & ", " & dt1.Rows(iScount).Item(2)
                                        End If

                                        grdCosts.Cell(grdCosts.Rows - 1, 2).Text = ""
                                        grdCosts.Cell(grdCosts.Rows - 1, 3).Text = "Placements: " & dt2.Rows(iA).Item(2)
                                        ' Details shows the unit and version columns of the unit
                                        ' row.
                                        grdCosts.Cell(grdCosts.Rows - 1, 4).Text = "Standard : " & dt3.Rows([iS]).Item(1) & " Ver " & dt3.Rows([iS]).Item(2)
                                        grdCosts.Cell(grdCosts.Rows - 1, 5).Text = Format(Val("" & dt3.Rows([iS]).Item(0)), sCashformat)
                                    End If
                                Next

                            End If

                            dt3.Dispose()
                            wda3.CloseConnection()
                            wda3.Dispose()

                        End If


                    Next
                End If

                ' Placement objects are released before the course query for the same student
                ' opens.
                dt2.Dispose()
                wda2.CloseConnection()
                wda2.Dispose()

                Dim dt5 As DataTable
                Dim wda5 As WDABase

                wda5 = New WDABase
                wda5.OpenConnection("")
                ' Column 0 is the cost text, column 1 the basic course cost, and column 2 the
                ' course ID, which is used for the name lookup and for the unit and assessment
                ' queries.
                wda5.SQL = "Select [Costs], [Course cost], [Course ID] from [Student courses] where [Student ID] = " & dt1.Rows(iScount).Item(0)
                sCost = ""

                wda5.InitialiseCommand()
                wda5.InitialiseDataAdapter()

                dt5 = New DataTable
                wda5.FillDataTable(dt5)

                If dt5.Rows.Count > 0 Then
                    For iA = 0 To dt5.Rows.Count - 1
                        ' Reset per course, so a missing Courses row leaves the label as "Course :
                        ' " rather than carrying over the previous course's name.
                        Dim sCourse As String = ""
                        Dim wda8 As WDABase
                        Dim dt6 As DataTable

                        wda8 = New WDABase
                        wda8.OpenConnection("")
                        wda8.SQL = "Select [Course] from [Courses] where [ID] = " & dt5.Rows(iA).Item(2)

                        wda8.InitialiseCommand()
                        wda8.InitialiseDataAdapter()

                        dt6 = New DataTable
                        wda8.FillDataTable(dt6)

                        ' Only the first matching row is used.
                        If dt6.Rows.Count > 0 Then
                            sCourse = "" & dt6.Rows(0).Item(0)
                        End If

                        dt6.Dispose()
                        wda8.CloseConnection()
                        wda8.Dispose()


                        ' The basic cost row is listed before the course's own cost entries, and
                        ' only when its value is positive.
                        If iWhich = 6 Then
                            If Val("" & dt5.Rows(iA).Item(1)) > 0 Then
                                grdCosts.Rows = grdCosts.Rows + 1
                                If Not bHere Then
                                    bHere = True
                                    grdCosts.Cell(grdCosts.Rows - 1, 1).Text = "" & dt1.Rows(iScount).Item(1) & ", " & dt1.Rows(iScount).Item(2)
                                End If

                                grdCosts.Cell(grdCosts.Rows - 1, 2).Text = ""
                                grdCosts.Cell(grdCosts.Rows - 1, 3).Text = "Course : " & sCourse
                                grdCosts.Cell(grdCosts.Rows - 1, 4).Text = "Basic cost"
                                grdCosts.Cell(grdCosts.Rows - 1, 5).Text = Format(Val("" & dt5.Rows(iA).Item(1)), sCashformat)
                            End If
                        End If

                        ' Same parsing and fallbacks as the placement entries above.
                        sText = "" & dt5.Rows(iA).Item(0)
                        i = InStr(sText, "~")
                        Do While i > 0
                            sEntry = sLeft(sText, i - 1)
                            sText = sRight(sText, Len(sText) - i)
                            i = InStr(sEntry, "|")
                            If i > 0 Then
                                sDate = sLeft(sEntry, i - 1)
                                sEntry = sRight(sEntry, Len(sEntry) - i)
                                i = InStr(sEntry, "|")
                                If i > 0 Then
                                    sDetails = sLeft(sEntry, i - 1)
                                    sEntry = sRight(sEntry, Len(sEntry) - i)
                                    i = InStr(sEntry, "|")
                                    If i > 0 Then
                                        sCost = sLeft(sEntry, i - 1)
                                        sEntry = sRight(sEntry, Len(sEntry) - i)
                                        i = InStr(sEntry, "|")
                                        If i > 0 Then
                                            sType = sLeft(sEntry, i - 1)
                                            sEntry = sRight(sEntry, Len(sEntry) - i)
                                            If sType = "" Then
                                                sType = "Equipment"
                                            End If
                                        Else
                                            sType = "Equipment"
                                        End If
                                    Else
                                        sCost = ""
                                        sType = "Equipment"
                                    End If
                                    ii = iWhichlist(sType)
                                    ' Here a negative index is skipped before the category test.
                                    If ii > -1 Then
                                        If ii = iWhich Then
                                            grdCosts.Rows = grdCosts.Rows + 1
                                            If Not bHere Then
                                                bHere = True
                                                grdCosts.Cell(grdCosts.Rows - 1, 1).Text = "" & dt1.Rows(iScount).Item(1) & ", " & dt1.Rows(iScount).Item(2)
                                            End If
                                            grdCosts.Cell(grdCosts.Rows - 1, 2).Text = sDate
                                            ' Course rows carry "Course : " with the looked-up
                                            ' name instead of a placement title.
                                            grdCosts.Cell(grdCosts.Rows - 1, 3).Text = "Course : " & sCourse
                                            grdCosts.Cell(grdCosts.Rows - 1, 4).Text = sDetails
                                            grdCosts.Cell(grdCosts.Rows - 1, 5).Text = Format(Val(sCost), sCashformat)
                                        End If
                                    End If
                                End If
                            End If
                            i = InStr(sText, "~")
                        Loop

                        ' Adds the course's unit costs, then its assessment costs, each listed
                        ' only when positive.
                        If iWhich = 6 Then
                            'Standards here
                            Dim wda1a As WDABase
                            Dim dt1a As DataTable
                            wda1a = New WDABase
                            wda1a.OpenConnection("")
                            ' Unit rows are matched on the student ID and the course ID from
                            ' column 2 of the course row.
                            wda1a.SQL = "Select [Cost], [Unit],[Version] from [Student course units] where [Student ID] = " & dt1.Rows(iScount).Item(0) & " and [Course ID] = " & dt5.Rows(iA).Item(2)

                            wda1a.InitialiseCommand()
                            wda1a.InitialiseDataAdapter()

                            dt1a = New DataTable
                            wda1a.FillDataTable(dt1a)

                            If dt1a.Rows.Count > 0 Then
                                For [iS] = 0 To dt1a.Rows.Count - 1
                                    If Val("" & dt1a.Rows([iS]).Item(0)) > 0 Then
                                        grdCosts.Rows = grdCosts.Rows + 1
                                        If Not bHere Then
                                            bHere = True
                                            grdCosts.Cell(grdCosts.Rows - 1, 1).Text = "" & dt1.Rows(iScount).Item(1) & ", " & dt1.Rows(iScount).Item(2)
                                        End If

                                        grdCosts.Cell(grdCosts.Rows - 1, 2).Text = ""
                                        grdCosts.Cell(grdCosts.Rows - 1, 3).Text = "Course : " & sCourse
                                        grdCosts.Cell(grdCosts.Rows - 1, 4).Text = "Standard : " & dt1a.Rows([iS]).Item(1) & " Ver " & dt1a.Rows([iS]).Item(2)
                                        grdCosts.Cell(grdCosts.Rows - 1, 5).Text = Format(Val("" & dt1a.Rows([iS]).Item(0)), sCashformat)
                                    End If
                                Next

                            End If

                            dt1a.Dispose()
                            wda1a.CloseConnection()
                            wda1a.Dispose()

                            'Others here
                            Dim wda1b As WDABase
                            Dim dt1b As DataTable
                            wda1b = New WDABase
                            wda1b.OpenConnection("")
                            ' Column 1 is the certificate name shown after "Assessment : ".
                            wda1b.SQL = "Select [Cost], [Certificate] from [Student course others] where [Student ID] = " & dt1.Rows(iScount).Item(0) & " and [Course ID] = " & dt5.Rows(iA).Item(2)

                            wda1b.InitialiseCommand()
                            wda1b.InitialiseDataAdapter()

                            dt1b = New DataTable
                            wda1b.FillDataTable(dt1b)

                            If dt1b.Rows.Count > 0 Then
                                For [iS] = 0 To dt1b.Rows.Count - 1
                                    If Val("" & dt1b.Rows([iS]).Item(0)) > 0 Then
                                        grdCosts.Rows = grdCosts.Rows + 1
                                        If Not bHere Then
                                            bHere = True
                                            grdCosts.Cell(grdCosts.Rows - 1, 1).Text = "" & dt1.Rows(iScount).Item(1) & ", " & dt1.Rows(iScount).Item(2)
                                        End If

                                        grdCosts.Cell(grdCosts.Rows - 1, 2).Text = ""
                                        grdCosts.Cell(grdCosts.Rows - 1, 3).Text = "Course : " & sCourse
                                        grdCosts.Cell(grdCosts.Rows - 1, 4).Text = "Assessment : " & dt1b.Rows([iS]).Item(1)
                                        grdCosts.Cell(grdCosts.Rows - 1, 5).Text = Format(Val("" & dt1b.Rows([iS]).Item(0)), sCashformat)
                                    End If
                                Next

                            End If

                            dt1b.Dispose()
                            wda1b.CloseConnection()
                            wda1b.Dispose()

                        End If

                    Next 'iA
                End If

                dt5.Dispose()
                wda5.CloseConnection()
                wda5.Dispose()

            Next 'iScount
        End If

        dt1.Dispose()
        wda1.CloseConnection()
        wda1.Dispose()

        ' The total is rebuilt from the displayed text, not from the source data. sCashformat has
        ' no thousands separator, so the whole figure is parsed back. For example 1234.5 is shown
        ' as "1234.50" and adds 1234.5.
        dTotal = 0
        ' Starts at 1 to skip the header row. The total row is added after this loop, so it is
        ' never counted in itself, and cells that fail to parse add nothing.
        For iScount = 1 To grdCosts.Rows - 1
            Dim dCell As Decimal
            If Decimal.TryParse(grdCosts.Cell(iScount, 5).Text, dCell) Then dTotal += dCell
        Next
        grdCosts.Rows = grdCosts.Rows + 1
        grdCosts.Cell(grdCosts.Rows - 1, 1).Text = "Total cost"
        ' total_costs reads this cell back, so the total must stay the last grid row.
        grdCosts.Cell(grdCosts.Rows - 1, 5).Text = Format(dTotal, sCashformat)

    End Sub

    ''' <summary>
    ''' Prints the grid as it stands. A bold goldenrod header table comes first, then one regular
    ''' white table for each grid row from 1, so the total row is printed too.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim i As Integer

        ' The header shows sSchool only when bMulti is True and sSchool is not "All students";
        ' otherwise it shows sSitename.
        If bMulti = False Or (bMulti = True And sSchool = "All students") Then
            sHeadertext = sSitename & "   Date : " & Format(Today, "dd/MM/yyyy")
        Else
            sHeadertext = sSchool & "   Date : " & Format(Today, "dd/MM/yyyy")
        End If

        bOrientation = False
        cpd1.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Inch
        setup_printer(cpd1, 40, sHeadertext, True, bOrientation, True)
        ' Set again after setup_printer, so inches are the unit when StartDoc runs, whatever
        ' setup_printer left.
        cpd1.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Inch
        cpd1.StartDoc()

        'Render a text block to work as the page title
        cpd1.RenderBlockText(Me.Label1.Text & vbCr & vbCr, lDocstyleA16B)
        cpd1.RenderBlockText(vbCr)
        Dim tbl As C1.C1PrintDocument.RenderTable = New C1.C1PrintDocument.RenderTable(cpd1)
        tbl.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        tbl.Columns.AddSome(5)
        tbl.Body.Rows.AddSome(1)

        ' The widths add up to 18.3cm and must match the row tables below so the columns line up.
        tbl.Columns(0).WidthStr = "4.0cm"
        tbl.Columns(1).WidthStr = "2.2cm"
        tbl.Columns(2).WidthStr = "5.3cm"
        tbl.Columns(3).WidthStr = "5.0cm"
        tbl.Columns(4).WidthStr = "1.8cm"

        tbl.StyleTableCell.BackColor = Color.Goldenrod

        tbl.Body.Cell(0, 0).RenderText.Text = "Student"
        tbl.Body.Cell(0, 1).RenderText.Text = "Date"
        tbl.Body.Cell(0, 2).RenderText.Text = "Type"
        tbl.Body.Cell(0, 3).RenderText.Text = "Details"
        tbl.Body.Cell(0, 4).RenderText.Text = "Cost"

        cpd1.RenderBlock(tbl)
        tbl.Dispose()

        ' Reads grid columns 1 to 5 into print columns 0 to 4, so the hidden column 0 is never
        ' printed.
        For i = 1 To grdCosts.Rows - 1

            Dim tbl1 As C1.C1PrintDocument.RenderTable = New C1.C1PrintDocument.RenderTable(cpd1)
            tbl1.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
            tbl1.Columns.AddSome(5)
            tbl1.Body.Rows.AddSome(1)

            tbl1.Columns(0).WidthStr = "4.0cm"
            tbl1.Columns(1).WidthStr = "2.2cm"
            tbl1.Columns(2).WidthStr = "5.3cm"
            tbl1.Columns(3).WidthStr = "5.0cm"
            tbl1.Columns(4).WidthStr = "1.8cm"

            tbl1.StyleTableCell.BackColor = Color.White

            ' The "" & keeps an empty cell as an empty string.
            tbl1.Body.Cell(0, 0).RenderText.Text = "" & grdCosts.Cell(i, 1).Text
            tbl1.Body.Cell(0, 1).RenderText.Text = "" & grdCosts.Cell(i, 2).Text
            tbl1.Body.Cell(0, 2).RenderText.Text = "" & grdCosts.Cell(i, 3).Text
            tbl1.Body.Cell(0, 3).RenderText.Text = "" & grdCosts.Cell(i, 4).Text
            tbl1.Body.Cell(0, 4).RenderText.Text = "" & grdCosts.Cell(i, 5).Text
            cpd1.RenderBlock(tbl1)
            tbl1.Dispose()
        Next

        cpd1.EndDoc()
        cpd1.Print(False)
        MsgBox("Table printed")
    End Sub

    Private Sub grdCosts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdCosts.Load

    End Sub

    ''' <summary>
    ''' The total of category iCat, listed as the form lists it (frmGWConfiguration's summary).
    ''' </summary>
    Public Function total_costs(ByVal iCat As Integer) As Decimal
        ' Must be set before the load rebuilds the grid, since display_costs reads it.
        iWhich = iCat
        ' Reruns the whole load, which clears and refills the grid, so calling this on a shown
        ' form replaces what it displays.
        frmGWStudentCosts_Load(Me, EventArgs.Empty)
        ' Reads the total row's cost text; Val of "1234.50" gives 1234.5, and that Double is
        ' converted to Decimal on return.
        Return Val(grdCosts.Cell(grdCosts.Rows - 1, 5).Text)
    End Function
End Class
End Namespace
