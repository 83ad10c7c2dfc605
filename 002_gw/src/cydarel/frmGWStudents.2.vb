' Event handlers for a student record form. Choosing an assessor in column 6 of the course-units
' grid writes it to [Student course units], fills the same assessor into later empty rows, then
' rebuilds the grid. Other handlers highlight the entered row in two grids, print the notes grid,
' save gender and withdrawn status, and resize controls when their panels resize. The bCSetting
' and bSetting flags make handlers skip work while code is setting values. sDatain holds the value
' a control had before an edit, so unchanged values are not written again.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace gw
Partial Public Class frmGWStudents
	Inherits System.Windows.Forms.Form
	
    Private Sub grdStudentCourseUnits_CellChanging(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangingEventArgs) Handles grdStudentCourseUnits.CellChanging
        ' Setting cells inside this handler can raise CellChanging again. The flag makes those
        ' nested calls return at once, so it must be cleared again at the end.
        If bCSetting Then Exit Sub
        bCSetting = True

        Dim sql As String
        Dim r As WDABase
        Dim iRow As Integer, iCol As Integer
        Dim i As Integer

        iRow = e.Row
        iCol = e.Col
        ' Row 0 is the header row, so it is never saved.
        If iRow > 0 Then

            If iCol = 6 Then
                ' Prefixing "" turns a Nothing cell text into an empty string. When the text still
                ' equals the value held in sDatain, nothing is written.
                If sDatain <> "" & grdStudentCourseUnits.Cell(iRow, 6).Text Then

                    ' Picking "Remove" empties the cell and stores an empty assessor instead of
                    ' the word itself.
                    If grdStudentCourseUnits.Cell(iRow, 6).Text = "Remove" Then

                        bSetting = True
                        grdStudentCourseUnits.Cell(iRow, 6).Text = ""
                        r = New WDABase
                        ' The unit text in column 0, with the current student and course IDs,
                        ' picks the row to update. Text values go through twinapostrophes before
                        ' they are placed inside quotes.
                        sql = "Update [Student course units] set [Assessor] = '' where [Student ID] = " & lCurrid.ToString & " and [Course ID] = " & lCourseID.ToString & " and [Unit] = '" & twinapostrophes(grdStudentCourseUnits.Cell(iRow, 0).Text) & "'"
                        r.update(sql)
                        r.Dispose()
                    Else

                        r = New WDABase
                        sql = "Update [Student course units] set [Assessor] = '" & twinapostrophes(grdStudentCourseUnits.Cell(iRow, 6).Text) & "' where [Student ID] = " & lCurrid.ToString & " and [Course ID] = " & lCourseID.ToString & " and [Unit] = '" & twinapostrophes(grdStudentCourseUnits.Cell(iRow, 0).Text) & "'"
                        r.update(sql)
                        r.Dispose()

                        ' The new assessor is copied down the grid. For example, choosing one on
                        ' row 3 of a 10-row grid checks rows 4 to 9. Each of those rows with text
                        ' in column 1 and an empty column 6 gets the same assessor and its own
                        ' update. Rows that already have an assessor are left alone, and the loop
                        ' keeps going past them.
                        For i = iRow + 1 To grdStudentCourseUnits.Rows - 1
                            If grdStudentCourseUnits.Cell(i, 1).Text <> "" Then
                                If "" & grdStudentCourseUnits.Cell(i, 6).Text = "" Then
                                    grdStudentCourseUnits.Cell(i, 6).Text = grdStudentCourseUnits.Cell(iRow, 6).Text
                                    r = New WDABase
                                    sql = "Update [Student course units] set [Assessor] = '" & twinapostrophes(grdStudentCourseUnits.Cell(i, 6).Text) & "' where [Student ID] = " & lCurrid.ToString & " and [Course ID] = " & lCourseID.ToString & " and [Unit] = '" & twinapostrophes(grdStudentCourseUnits.Cell(i, 0).Text) & "'"
                                    r.update(sql)
                                    r.Dispose()
                                End If
                            End If
                        Next i

                        bPsetting = False

                    End If
                End If

                ' This runs for every column-6 change, even when nothing was written, so the grid
                ' is rebuilt and shows what is stored.
                Call setup_grdStudentCourseUnits()

                Call display_course_units()

            End If

        End If 'iRow > 0 Then

        bCSetting = False

    End Sub


    ''' <summary>
    ''' The highlight moves from the row left to the row entered. Columns 0 to 20 of iLastrow go
    ''' back to white, and the new row turns pale green. The Try blocks ignore errors from Cell
    ''' calls, such as a column past the grid's width or an old row index.
    ''' </summary>
    Private Sub grdStudentUnits_EnterRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.EnterRowEventArgs) Handles grdStudentUnits.EnterRow

        Dim iRow As Integer, iCol As Integer

        iRow = e.Row

        ' An iLastrow of 0 means no data row is highlighted yet, so there is nothing to clear.
        If iLastrow > 0 Then
            iCol = 0
            Do While iCol < 21
                Try
                    grdStudentUnits.Cell(iLastrow, iCol).BackColor = System.Drawing.Color.White
                Catch ex As Exception

                End Try
                iCol = iCol + 1
            Loop
        End If

        If iRow > 0 Then
            iCol = 0
            Do While iCol < 21
                Try
                    grdStudentUnits.Cell(iRow, iCol).BackColor = System.Drawing.Color.PaleGreen
                Catch ex As Exception

                End Try
                iCol = iCol + 1
            Loop
        End If
        ' The row is remembered so the next EnterRow can clear its colour.
        iLastrow = iRow

    End Sub

    Private Sub grdStudentCourseUnits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdStudentCourseUnits.Load

    End Sub

    ''' <summary>
    ''' Works like the grdStudentUnits highlight, but only colours columns 5 to 17. It keeps its own
    ''' iLastrowO so the two grids do not clear each other's rows.
    ''' </summary>
    Private Sub grdStudentCourseUnits_EnterRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.EnterRowEventArgs) Handles grdStudentCourseUnits.EnterRow

        Dim iRow As Integer, iCol As Integer

        iRow = e.Row

        If iLastrowO > 0 Then
            iCol = 5
            Do While iCol < 18
                Try
                    grdStudentCourseUnits.Cell(iLastrowO, iCol).BackColor = System.Drawing.Color.White
                Catch ex As Exception

                End Try
                iCol = iCol + 1
            Loop
        End If

        If iRow > 0 Then
            iCol = 5
            Do While iCol < 18
                Try
                    grdStudentCourseUnits.Cell(iRow, iCol).BackColor = System.Drawing.Color.PaleGreen
                Catch ex As Exception

                End Try
                iCol = iCol + 1
            Loop
        End If
        iLastrowO = iRow

    End Sub

    ''' <summary>
    ''' Builds a printout of the student's notes in cpd1. It renders a title, a goldenrod header
    ''' row, then one single-row table for each note.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        Dim i As Integer

        ' A single-site setup, or the "All students" selection, puts the site name in the header.
        ' Otherwise the selected school is used.
        If bMulti = False Or (bMulti = True And sSchool = "All students") Then
            sHeadertext = sSitename & "   Date : " & Format(Today, "dd/MM/yyyy")
        Else
            sHeadertext = sSchool & "   Date : " & Format(Today, "dd/MM/yyyy")
        End If

        bOrientation = False

        Call basGW.setup_printer(Me.cpd1, 40, sHeadertext, bOrientation, 122, False)

        cpd1.DefaultUnit = CType(4, C1.C1PrintDocument.UnitTypeEnum)

        Call cpd1.StartDoc()

        Dim sTitle As String

        sTitle = txtPreferred.Text & " " & txtFamilyname.Text & " : Notes"

        Call cpd1.RenderBlockText(sTitle, basGW.lDocstyleA16B)

        ' Renders a blank line between the title and the table.
        cpd1.RenderBlockText(vbCr)

        Dim table As New C1.C1PrintDocument.RenderTable(cpd1)
        table.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)

        table.Columns.AddSome(3)
        table.Body.Rows.AddSome(1)

        table.Columns(0).WidthStr = "3.0cm"
        table.Columns(1).WidthStr = "3.5cm"
        table.Columns(2).WidthStr = "11.0cm"

        table.StyleTableCell.BackColor = Color.Goldenrod

        table.Body.Cell(0, 0).RenderText.Text = "Date"
        table.Body.Cell(0, 1).RenderText.Text = "Who"
        table.Body.Cell(0, 2).RenderText.Text = "Notes"

        cpd1.RenderBlock(table)
        table.Dispose()


        ' Each note is its own table with the same 3.0/3.5/11.0 cm columns as the header, so the
        ' columns line up down the page.
        Dim table2 As C1.C1PrintDocument.RenderTable

        For i = 1 To grdNotes.Rows - 1
            ' A note row prints only when both the date (column 1) and the note text (column 3)
            ' are filled. The "Who" column may be empty.
            If grdNotes.Cell(i, 1).Text <> "" And grdNotes.Cell(i, 3).Text <> "" Then

                table2 = New C1.C1PrintDocument.RenderTable(cpd1)

                table2.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)


                table2.Columns.AddSome(3)
                table2.Body.Rows.AddSome(1)

                table2.Columns(0).WidthStr = "3.0cm"
                table2.Columns(1).WidthStr = "3.5cm"
                table2.Columns(2).WidthStr = "11.0cm"

                table2.StyleTableCell.BackColor = System.Drawing.Color.White

                table2.Body.Cell(0, 0).RenderText.Text = "" & grdNotes.Cell(i, 1).Text
                table2.Body.Cell(0, 1).RenderText.Text = "" & grdNotes.Cell(i, 2).Text
                table2.Body.Cell(0, 2).RenderText.Text = "" & grdNotes.Cell(i, 3).Text

                cpd1.RenderBlock(table2)
                table2.Dispose()
            End If
        Next i

        Call cpd1.EndDoc()

        ' Switches vsiStudent to index 9 once the document is complete.
        vsiStudent.SelectedIndex = 9

    End Sub

    ''' <summary>
    ''' Stores "Div" as the student's gender, but only when the option becomes checked by the user.
    ''' Nothing is written while bSetting is on or when the family name is blank, so a record
    ''' without a name is not saved.
    ''' </summary>
    Private Sub optDiverse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDiverse.CheckedChanged
        Dim r As WDABase

        If bSetting Then Exit Sub
        If optDiverse.Checked = False Then Exit Sub
        If Trim(txtFamilyname.Text) = "" Then Exit Sub

        r = New WDABase
        r.update("Update [Students] set [Gender] = '" & "Div" & "' where [ID] = " & lCurrid.ToString)
        r.Dispose()

    End Sub

    ''' <summary>
    ''' Hides the employer panel and its button and reloads the employer list with an empty
    ''' argument. It then puts sEmpheld back as the combo text.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        pnlEmployers.Visible = False
        Button2.Visible = False
        Call load_employers("")
        cmbEmployers.Text = sEmpheld

    End Sub

    ''' <summary>
    ''' Saves the index the list had on entry, as a string in sDatain, so the change handler can
    ''' tell whether it really changed.
    ''' </summary>
    Private Sub cmbWithdrawn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWithdrawn.GotFocus
        sDatain = cmbWithdrawn.SelectedIndex
    End Sub

    ''' <summary>
    ''' Writes the selected index as the numeric [Withdrawn] value of the current placement. It does
    ''' nothing while loading, when lPlacementID is negative, or when the index still matches
    ''' Val(sDatain). For example, entering at index 1 and picking 2 writes Withdrawn = 2 and sets
    ''' sDatain to "2", so picking 2 again writes nothing.
    ''' </summary>
    Private Sub cmbWithdrawn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWithdrawn.SelectedIndexChanged
        Dim sql As String
        Dim r As WDABase
        Dim iIndex As Integer

        iIndex = cmbWithdrawn.SelectedIndex
        If bSetting Then Exit Sub
        If lPlacementID < 0 Then Exit Sub
        If iIndex = Val(sDatain) Then Exit Sub

        sql = "Update [Placements] set [Withdrawn] = " & CStr(iIndex) & " where [ID] = " & CStr(lPlacementID)
        r = New WDABase
        r.update(sql)
        r.Dispose()
        ' Keeping sDatain current stops repeated events for the same index from writing again.
        sDatain = CStr(iIndex)

    End Sub

    Private Sub grdPickkids_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdpickkids.Load

    End Sub

    ''' <summary>
    ''' Stretches the panel's controls to its right edge, leaving a 30-pixel margin. The grid also
    ''' fills the height, leaving 80 pixels below it.
    ''' </summary>
    Private Sub Panel3_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.Resize
        txtPClothing.Width = Me.Panel3.Width - txtPClothing.Left - 30
        txtPComment.Width = Me.Panel3.Width - txtPComment.Left - 30
        vsiPlacement.Width = Me.Panel3.Width - vsiPlacement.Left - 30
        grdStudentUnits.Width = (Me.Panel3.Width - grdStudentUnits.Left - 30)
        grdStudentUnits.Height = (Me.Panel3.Height - grdStudentUnits.Top - 80)
    End Sub
    Private Sub Panel18_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel18.Resize

        txtTransDetail.Width = Panel18.Width - txtTransDetail.Left - 10
        txtTransDetail.Height = Panel18.Height - txtTransDetail.Top - 15
    End Sub
    Private Sub Panel17_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel17.Resize
        ' The outcome box's width is bounded by Label53, not by the panel edge. The fields after
        ' cmbWithdrawn all copy its width so they form one aligned column.
        txtOutcome.Width = (Label53.Left - txtOutcome.Left - 18)
        txtOutcome.Height = (Panel17.Height - txtOutcome.Top - 8)

        cmbWithdrawn.Width = (Panel17.Width - cmbWithdrawn.Left - 10)
        txtDatewithdrawn.Width = cmbWithdrawn.Width
        txtDateReported.Width = cmbWithdrawn.Width
        txtEmp2.Width = cmbWithdrawn.Width
        txtCon2.Width = cmbWithdrawn.Width
        txtPhn2.Width = cmbWithdrawn.Width

    End Sub
    Private Sub Panel15_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel15.Resize

        txtPlacementNotes.Width = Panel15.Width - txtPlacementNotes.Left - 10
        txtPlacementNotes.Height = Panel15.Height - txtPlacementNotes.Top - 10
    End Sub
    Private Sub Panel4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.Resize

        grdCCosts.Width = Panel4.Width - grdCCosts.Left - 10
        tabCourses.Height = Panel4.Height - tabCourses.Top - 10
        cmbCourses.Width = Panel4.Width - cmbCourses.Left - 10
    End Sub

    Private Sub Panel16_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel16.Resize
        grdStudentCourseUnits.Height = Panel16.Height - grdStudentCourseUnits.Top - 10
    End Sub

    Private Sub Panel21_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel21.Resize
        grdStudentCourseOthers.Height = Panel21.Height - grdStudentCourseOthers.Top - 10
    End Sub
    Private Sub Panel5_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel5.Resize

        ' The summary grid's height comes only from Label81's position, leaving 50 pixels above
        ' the label.
        grdSummary.Height = Label81.Top - 50

    End Sub

    Private Sub Panel6_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel6.Resize

        grdCostSummary.Height = Button12.Top - grdCostSummary.Top - 10
        ' The cost summary grid keeps a fixed width of 600 whatever the panel width.
        grdCostSummary.Width = 600

    End Sub

    Private Sub Panel7_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint

    End Sub

    Private Sub Panel7_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel7.Resize

        C1PrintPreview1.Width = Panel7.Width - C1PrintPreview1.Left - 10
        C1PrintPreview1.Height = Panel7.Height - C1PrintPreview1.Top - 10

    End Sub

    Private Sub Panel8_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel8.Paint

    End Sub
    Private Sub Panel8_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel8.Resize

        ' The notes grid stops 55 pixels above Label88.
        grdNotes.Height = Label88.Top - 55

    End Sub

    Private Sub GroupBox5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox5.Enter

    End Sub

    Private Sub GroupBox5_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox5.Resize

        txtMedother.Height = GroupBox5.Height - txtMedother.Top - 10

    End Sub

    Private Sub Panel9_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel9.Resize

        ' Changing the group box height raises GroupBox5_Resize, which then resizes txtMedother to
        ' fill the box.
        GroupBox5.Height = Panel9.Height - GroupBox5.Top - 10

    End Sub
End Class
End Namespace
