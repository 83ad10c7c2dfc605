' Computes Gateway progress figures for students from their placements, placement units and course
' units, shows them in twelve result boxes, and prints them as a report. calculate keeps its
' running totals as text in those boxes, and the print handler reads the boxes back, so a printout
' shows whatever the last calculation left. The school combo is shown only when bMulti is set. It
' stores its choice in sSchool and reruns calculate, which limits the student query to that school
' unless "All students" is chosen. Loading the form runs calculate once before the user does
' anything.
Imports C1.C1PrintDocument

Namespace gw
Public Class frmGWProgress
    ''' <summary>
    ''' Selected school name used to filter students. It stays Nothing until Load or the combo sets
    ''' it, and it is only read for filtering when bMulti is True.
    ''' </summary>
    Private sSchool As String

    ''' <summary>
    ''' Closes the form without printing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The first calculation starts from "All students" so it covers every student. Without bMulti
    ''' the combo stays hidden and the unfiltered query is always used.
    ''' </summary>
    Private Sub frmGWProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Button2.Focus()
        If bMulti Then
            cmbSchool.Visible = True
            sSchool = "All students"
            cmbSchool.Text = "All students"
        End If
        calculate()
    End Sub
    ''' <summary>
    ''' For each student row it runs three queries keyed on that row's first column and adds to
    ''' counters held as text in the result boxes. Val of a blank box is 0, so the counts restart
    ''' from nothing. Averages are worked out afterwards from the finished box values.
    ''' </summary>
    Private Sub calculate()
        Dim b As Boolean
        Dim dt As DataTable
        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim rel As Single
        Dim da As WDABase
        Dim value As Integer

        ' Clearing is required because every counter below adds to the box's current text.
        txtResults0.Text = ""    'Total number of students
        txtResults1.Text = ""    'Number of standards taken
        txtResults2.Text = ""    'Average number of standards taken
        txtResults3.Text = ""    'Number of standards passed
        txtResults4.Text = ""    'Average number of standards passed
        txtResults5.Text = ""    'Number of credits taken
        txtResults6.Text = ""    'Average number of credits taken
        txtResults7.Text = ""    'Number of credits passed
        txtResults8.Text = ""    'Average number of credits passed per student
        txtResults9.Text = ""    'Number of students taking standards
        txtResults10.Text = ""   'Average number of credits passed per placement
        txtResults11.Text = ""   'Number of placements

        da = New WDABase
        da.OpenConnection("")
        ' And binds tighter than Or, so this reads "not multi-school, or multi-school with All
        ' students chosen". Any other choice filters on [School], doubling apostrophes so a name
        ' containing one stays inside the quoted literal.
        If bMulti = False Or bMulti = True And sSchool = "All students" Then
            da.SQL = "Select [ID], [Year] from [Students]"
        Else
            da.SQL = "Select [ID], [Year] from [Students] where [School] = '" & Replace(sSchool, "'", "''") & "'"
        End If
        da.InitialiseCommand()
        da.InitialiseDataAdapter()
        dt = New DataTable
        da.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For x = 0 To dt.Rows.Count - 1
                txtResults0.Text = "" & Val(txtResults0.Text) + 1   'count total number of students
                b = False
                ' Each of the three per-student queries builds its own data access object and
                ' disposes it with its table before the next one starts.
                da = New WDABase
                da.OpenConnection("")
                da.SQL = "Select * from [Placements] where [Student ID] = " & dt.Rows(x)(0)
                da.InitialiseCommand()
                da.InitialiseDataAdapter()
                Dim dt2 As DataTable = New DataTable
                da.FillDataTable(dt2)
                If dt2.Rows.Count > 0 Then
                    ' Placements add their row count, so txtResults11 ends as the total placements
                    ' over all selected students and later divides credits passed.
                    txtResults11.Text = "" & Val("" & txtResults11.Text) + dt2.Rows.Count
                End If
                dt2.Dispose()
                da.Dispose()
                da = New WDABase
                da.OpenConnection("")
                da.SQL = "Select * from [Placement units] where [Student ID] = " & dt.Rows(x)(0)
                da.InitialiseCommand()
                da.InitialiseDataAdapter()
                dt2 = New DataTable
                da.FillDataTable(dt2)
                ' Any placement-unit rows count the student as taking standards. b records whether
                ' a non-X unit was seen, and the course-unit loop checks it before counting the
                ' student.
                If dt2.Rows.Count > 0 Then
                    txtResults9.Text = "" & Val(txtResults9.Text) + 1
                    For z = 0 To dt2.Rows.Count - 1
                        ' Column 11 holds the placement-unit result and column 7 its credits. Rows
                        ' whose result is "X" are left out of every count.
                        If "" & dt2.Rows(z)(11) <> "X" Then
                            txtResults1.Text = "" & Val("" & txtResults1.Text) + 1       'number of standard units taken
                            txtResults5.Text = "" & Val("" & txtResults5.Text) + Val("" & dt2.Rows(z)(7))     'number of credits taken
                            b = True
                            ' The blank check matters because InStr("AME", "") returns 1, so
                            ' without it an empty result would count as a pass. Results A, M or E
                            ' pass, and so does any other piece of "AME" such as "AM". For
                            ' example, a 4-credit unit with "M" adds 1 to standards and 4 to
                            ' credits in both the taken and the passed totals.
                            If "" & dt2.Rows(z)(11) <> "" Then
                                If InStr("AME", "" & dt2.Rows(z)(11)) > 0 Then      'also assume passed
                                    txtResults3.Text = "" & Val("" & txtResults3.Text) + 1   'number of standard units passed by candidates
                                    txtResults7.Text = "" & Val("" & txtResults7.Text) + Val("" & dt2.Rows(z)(7))      'number of credits passed by candidates
                                End If
                            End If
                        End If
                    Next z
                End If
                dt2.Dispose()
                da.Dispose()
                da = New WDABase
                da.OpenConnection("")
                da.SQL = "Select * from [Student course units] where [Student ID] = " & dt.Rows(x)(0)
                da.InitialiseCommand()
                da.InitialiseDataAdapter()
                dt2 = New DataTable
                da.FillDataTable(dt2)
                If dt2.Rows.Count > 0 Then
                    ' Course units follow the same rules as placement units, but the result is in
                    ' column 8; credits are still read from column 7.
                    For y = 0 To dt2.Rows.Count - 1
                        ' Course units keep the result, "X" included, in column 8.
                        If "" & dt2.Rows(y)(8) <> "X" Then
                            ' The student is counted here only while b is False, that is, before
                            ' any non-X unit has been seen for them.
                            If b = False Then txtResults9.Text = "" & Val("" & txtResults9.Text) + 1       'number of candidates
                            txtResults1.Text = "" & Val("" & txtResults1.Text) + 1                       'number of standard units taken
                            txtResults5.Text = "" & Val("" & txtResults5.Text) + Val("" & dt2.Rows(y)(7))
                            b = True
                            If "" & dt2.Rows(y)(8) <> "" Then
                                If InStr("AME", "" & dt2.Rows(y)(8)) > 0 Then      'also assume passed standard
                                    txtResults3.Text = "" & Val("" & txtResults3.Text) + 1   'number of standard units passed by candidates
                                    txtResults7.Text = "" & Val("" & txtResults7.Text) + Val("" & dt2.Rows(y)(7))      'number of credits passed by candidates
                                End If
                            End If
                        End If
                    Next y
                End If
                dt2.Dispose()
                da.Dispose()
            Next x
        End If
        ' The student total is the divisor for the four per-student averages, whether or not those
        ' students took any units.
        value = Val(txtResults0.Text) 'total number of candidates

        'ensures that any missing values are filled with zeros
        If Val("" & txtResults0.Text) = 0 Then txtResults0.Text = "0"
        If Val("" & txtResults1.Text) = 0 Then txtResults1.Text = "0"
        If Val("" & txtResults2.Text) = 0 Then txtResults2.Text = "0"
        If Val("" & txtResults3.Text) = 0 Then txtResults3.Text = "0"
        If Val("" & txtResults4.Text) = 0 Then txtResults4.Text = "0"
        If Val("" & txtResults5.Text) = 0 Then txtResults5.Text = "0"
        If Val("" & txtResults6.Text) = 0 Then txtResults6.Text = "0"
        If Val("" & txtResults7.Text) = 0 Then txtResults7.Text = "0"
        If Val("" & txtResults8.Text) = 0 Then txtResults8.Text = "0"
        If Val("" & txtResults9.Text) = 0 Then txtResults9.Text = "0"
        If Val("" & txtResults10.Text) = 0 Then txtResults10.Text = "0"
        If Val("" & txtResults11.Text) = 0 Then txtResults11.Text = "0"

        If value = 0 Then 'avoids dividing by zero
            txtResults2.Text = "0"   'average number of standard units taken
            txtResults4.Text = "0"   'average number of standards passed
            txtResults6.Text = "0"   'average number of credits taken
            txtResults8.Text = "0"   'average number of credits passed (using student number)
            txtResults10.Text = "0"  'average number of credits passed (using placement number)
        Else
            ' Results are rounded to one decimal by "##0.0". For example, 25 credits passed over
            ' 10 students shows 2.5.
            rel = Val(txtResults1.Text) / value : txtResults2.Text = Format(rel, "##0.0")  'average number of standard units taken
            rel = Val(txtResults3.Text) / value : txtResults4.Text = Format(rel, "##0.0")  'average number of standards passed
            rel = Val(txtResults5.Text) / value : txtResults6.Text = Format(rel, "##0.0")  'average number of credits taken
            rel = Val(txtResults7.Text) / value : txtResults8.Text = Format(rel, "##0.0")  'average number of credits passed

            ' The per-placement average switches its divisor to the placement count. For example,
            ' 25 credits over 8 placements gives 3.125 and shows 3.1; with no placements it stays
            ' "0".
            value = Val(txtResults11.Text)
            If value = 0 Then
                txtResults10.Text = "0"
            Else
                rel = Val(txtResults7.Text) / value : txtResults10.Text = Format(rel, "##0.0") 'average number of credits passed (using placement number)
            End If
        End If
        ' Clears any text selection in the passed-standards box after its value is rewritten.
        txtResults3.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Prints the figures currently in the boxes, without recalculating. The output is a header row
    ''' followed by eleven single-row tables in a fixed order. The student total in txtResults0 is
    ''' not printed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The date header and orientation are handed to setup_printer with the document.
        ' DefaultUnit is set to inches again after that call, so the document is in inches when
        ' rendering starts.
        sHeadertext = "   Date : " & Format(Today, "dd/MM/yyyy")    'create a header to all of the pages
        bOrientation = False
        cpd1.DefaultUnit = UnitTypeEnum.Inch
        setup_printer(cpd1, 40, sHeadertext, True, bOrientation, True)
        cpd1.DefaultUnit = UnitTypeEnum.Inch
        cpd1.StartDoc()
        ' Uses the same precedence as calculate. The site name titles the report unless one school
        ' is chosen, in which case the stored school name is used, after any remapping.
        If bMulti = False Or bMulti = True And sSchool = "All students" Then
            cpd1.RenderBlockText("Gateway Progress Report for " & sSitename & " as at " & Format(Now(), "dd/MM/yyyy") & Chr(13) & Chr(13), lDocstyleA16B)
        Else
            cpd1.RenderBlockText("Gateway Progress Report for " & sSchool & " as at " & Format(Now(), "dd/MM/yyyy") & Chr(13) & Chr(13), lDocstyleA16B)
        End If
        cpd1.RenderBlockText("")
        ' Each row is its own two-column table with the same 7 cm and 2 cm widths, so the rows
        ' line up under the goldenrod header table.
        Dim rt As RenderTable
        rt = New RenderTable(cpd1)
        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        rt.Columns.AddSome(2)
        rt.Body.Rows.AddSome(1)
        rt.Columns(0).WidthStr = "7.0cm"
        rt.Columns(1).WidthStr = "2.0cm"
        rt.StyleTableCell.BackColor = Color.Goldenrod
        rt.Body.Cell(0, 0).RenderText.Text = "Criteria"
        rt.Body.Cell(0, 1).RenderText.Text = "Result"
        cpd1.RenderBlock(rt)
        rt.Dispose()
        For I As Integer = 0 To 10
            rt = New RenderTable(cpd1)
            rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
            rt.Columns.AddSome(2)
            rt.Body.Rows.AddSome(1)
            rt.Columns(0).WidthStr = "7.0cm"
            rt.Columns(1).WidthStr = "2.0cm"
            rt.StyleTableCell.BackColor = Color.White
            ' The case number fixes the printed order, which differs from the box numbering.
            ' Adding a row needs both a new case and a higher loop bound.
            Select Case I
                Case 0
                    rt.Body.Cell(0, 0).RenderText.Text = "Number of students taking standards"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults9.Text
                Case 1
                    rt.Body.Cell(0, 0).RenderText.Text = "Number of placements taken"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults11.Text
                Case 2
                    rt.Body.Cell(0, 0).RenderText.Text = "Number of standards taken"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults1.Text
                Case 3
                    rt.Body.Cell(0, 0).RenderText.Text = "Average number of standards taken"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults2.Text
                Case 4
                    rt.Body.Cell(0, 0).RenderText.Text = "Number of standards passed"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults3.Text
                Case 5
                    rt.Body.Cell(0, 0).RenderText.Text = "Average number of standards passed"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults4.Text
                Case 6
                    rt.Body.Cell(0, 0).RenderText.Text = "Number of credits taken"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults5.Text
                Case 7
                    rt.Body.Cell(0, 0).RenderText.Text = "Average number of credits taken"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults6.Text
                Case 8
                    rt.Body.Cell(0, 0).RenderText.Text = "Number of credits passed"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults7.Text
                Case 9
                    rt.Body.Cell(0, 0).RenderText.Text = "Av.credits passed per student"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults8.Text
                Case 10
                    rt.Body.Cell(0, 0).RenderText.Text = "Av.credits passed per placement"
                    rt.Body.Cell(0, 1).RenderText.Text = "" & txtResults10.Text
            End Select
            cpd1.RenderBlock(rt)
            rt.Dispose()
        Next I
        cpd1.RenderBlockText(Chr(13))
        cpd1.EndDoc()
        cpd1.Print(False)
    End Sub

    ''' <summary>
    ''' Combo text "Riverside" is stored as "Riverside Secondary" before filtering, so the [School]
    ''' comparison uses the longer name. Every change of selection reruns the full calculation.
    ''' </summary>
    Private Sub cmbSchool_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchool.SelectedIndexChanged
        sSchool = cmbSchool.Text
        If sSchool = "Riverside" Then sSchool = "Riverside Secondary"
        calculate()
    End Sub
End Class
End Namespace
