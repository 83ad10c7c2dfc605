' Handles part of the student form: it saves placement visits and arrangements, reorders plan
' rows, produces and optionally emails documents, checks and saves unit results, and imports a
' student picked from an external list. Most edits go straight to the database as one-off WDABase
' update statements, keyed by IDs held in form fields such as lPlacementID, lCurrid, lCourseID and
' iCourserow. The flags bSetting, bCSetting and bPsetting are raised around bulk changes such as
' clear_student, and change handlers check them to skip their writes. Document output runs through
' the frmGWSeldoc dialog, then the cpd1 print document, then an optional PDF export passed to
' send_email.
Imports C1.Win.C1Preview
Imports C1.C1PrintDocument
Imports gw.globals


Namespace gw
Partial Public Class frmGWStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the visits grid into one delimited string and overwrites the placement's Visits column
    ''' with it, so rows removed in the grid disappear from the database on the next save. It does
    ''' nothing unless a placement is loaded (ID of 0 or more).
    ''' </summary>
    Private Sub save_visits()
        Dim iRow As Integer
        Dim sVisits As String
        If lPlacementID > -1 Then
            With grdVisits
                sVisits = ""
                ' Row 0 is the header. Each data row becomes its four columns joined by "|" and
                ' ended with "~". For example, two rows give "a|b|c|d~e|f|g|h~". A row whose first
                ' column is empty is dropped, even if its other columns hold text.
                For iRow = 1 To grdVisits.Rows - 1
                    If grdVisits.Cell(iRow, 1).Text <> "" Then
                        sVisits = sVisits & grdVisits.Cell(iRow, 1).Text & "|" & grdVisits.Cell(iRow, 2).Text & "|" & grdVisits.Cell(iRow, 3).Text & "|" & grdVisits.Cell(iRow, 4).Text & "~"
                    End If
                Next
                Dim oWDA As New WDABase
                oWDA.update("Update [Placements] set [Visits] = '" & twinapostrophes(sVisits) & "' where [ID] = " & lPlacementID)
                oWDA.Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Leaving the grid is the only point in this code where visit edits, including rows removed by
    ''' right-click, are saved.
    ''' </summary>
    Private Sub grdVisits_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdVisits.Leave
        save_visits()
    End Sub

    Private Sub grdVisits_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdVisits.MouseDown
        Dim iRow, iCol As Integer
        iRow = grdVisits.MouseRow
        iCol = grdVisits.MouseCol
        ' Clicks on the header row (0) are ignored.
        If iRow > 0 Then
            If e.Button = MouseButtons.Right Then
                ' A right-click offers removal only when at least one of columns 1 to 4 has text.
                ' Choosing Yes removes the row from the grid only; the database changes when
                ' save_visits runs on leave.
                If grdVisits.Cell(iRow, 1).Text <> "" Or grdVisits.Cell(iRow, 2).Text <> "" Or grdVisits.Cell(iRow, 3).Text <> "" Or grdVisits.Cell(iRow, 4).Text <> "" Then
                    Dim iRet As Integer
                    iRet = MsgBox("Do you wish to remove this entry?", vbYesNoCancel)
                    If iRet = vbYes Then
                        grdVisits.RemoveItem(iRow)
                    End If
                End If
            ElseIf iCol = 2 Then
                If grdVisits.Cell(iRow, iCol).Text = "" Then
                    grdVisits.Cell(iRow, iCol).Text = Format(Today, "dd/MM/yyyy")
                End If

            End If
        End If
    End Sub

    Private Sub rtbPlan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPlan.GotFocus
        ' Keeps the text as it was on entry in the shared sDatain field.
        sDatain = rtbPlan.Text
    End Sub

    Private Sub rtbPlan_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPlan.LostFocus
        ' Writes the arrangements text on every focus loss, changed or not, and only when a
        ' placement ID of 0 or more is loaded.
        If lPlacementID >= 0 Then
            Dim oWDA As New WDABase
            oWDA.update("Update [Placements] set [Arrangements] = '" & twinapostrophes(rtbPlan.Text) & "' where [ID] = " & lPlacementID)
            oWDA.Dispose()
        End If
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        'up
        Dim sHold1, sHold2 As String
        ' Swaps columns 1 and 2 of the current plan row with the row above. The row must be below
        ' the first data row and have text in column 1. Only the grid changes here; nothing is
        ' written to the database.
        If iGridrow > 1 And grdPlan.Cell(iGridrow, 1).Text <> "" Then
            sHold1 = grdPlan.Cell(iGridrow - 1, 1).Text
            sHold2 = grdPlan.Cell(iGridrow - 1, 2).Text

            grdPlan.Cell(iGridrow - 1, 1).Text = grdPlan.Cell(iGridrow, 1).Text
            grdPlan.Cell(iGridrow - 1, 2).Text = grdPlan.Cell(iGridrow, 2).Text
            grdPlan.Cell(iGridrow, 1).Text = sHold1
            grdPlan.Cell(iGridrow, 2).Text = sHold2

            ' Selects the row the entry moved into, so that iGridrow can follow it and repeated
            ' clicks keep moving the same entry.
            grdPlan.Range(iGridrow - 1, 0, iGridrow - 1, grdPlan.Cols - 1).SelectCells()
        End If
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        'down 
        Dim sHold1, sHold2 As String
        ' Moving down needs a current data row below 19 and a next row with text in column 1, so
        ' an entry never swaps into a blank row. Row 19 is the lowest row that can take part in a
        ' swap.
        If iGridrow > 0 AndAlso (iGridrow < 19 And grdPlan.Cell(iGridrow + 1, 1).Text <> "") Then
            sHold1 = grdPlan.Cell(iGridrow + 1, 1).Text
            sHold2 = grdPlan.Cell(iGridrow + 1, 2).Text

            grdPlan.Cell(iGridrow + 1, 1).Text = grdPlan.Cell(iGridrow, 1).Text
            grdPlan.Cell(iGridrow + 1, 2).Text = grdPlan.Cell(iGridrow, 2).Text
            grdPlan.Cell(iGridrow, 1).Text = sHold1
            grdPlan.Cell(iGridrow, 2).Text = sHold2

            grdPlan.Range(iGridrow + 1, 0, iGridrow + 1, grdPlan.Cols - 1).SelectCells()
        End If

    End Sub

    Private Sub cmdPrintadocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintadocument.Click
        Dim sReplyerror As String = ""
        Dim bEmail As Boolean
        Dim bDo As Boolean
        Dim sFilename As String = ""
        Dim sTitle As String = ""
        Dim sDoctype As String
        Dim sEmailedDoc As String
        sEmailedDoc = ""
        sDoctype = ""
        ' Each context label shows "None selected" when its ID is 0. For placement and course, it
        ' also does so when the matching display text is empty.
        If lCurrid = 0 Then
            frmGWSeldoc.lblStudent.Text = "None selected"
        Else
            frmGWSeldoc.lblStudent.Text = txtPreferred.Text & " " & txtFamilyname.Text
        End If

        If lPlacementID = 0 Or txtPlacement.Text = "" Then
            frmGWSeldoc.lblPlacement.Text = "None selected"
        Else
            frmGWSeldoc.lblPlacement.Text = txtPlacement.Text
        End If
        If lCourseID = 0 Or lblCoursetitle.Text = "" Then
            frmGWSeldoc.lblCourse.Text = "None selected"
        Else
            frmGWSeldoc.lblCourse.Text = lblCoursetitle.Text
        End If
        If lEmployerID = 0 Then
            frmGWSeldoc.lblEmployer.Text = "None selected"
        Else
            frmGWSeldoc.lblEmployer.Text = cmbEmployers.Text
        End If
        If txtEmail.Text <> String.Empty Then
            frmGWSeldoc.sEmail = txtEmail.Text
        Else
            frmGWSeldoc.sEmail = ""
        End If

        ' The dialog is modal. The chosen title, the email checkbox and the document type are read
        ' back from it before it is closed.
        frmGWSeldoc.ShowDialog()
        sTitle = frmGWSeldoc.sDocSelected
        If frmGWSeldoc.chkEmail.Checked Then
            bEmail = True
        Else
            bEmail = False
        End If
        sDoctype = frmGWSeldoc.sDoctype
        frmGWSeldoc.Close()

        ' Both 0 and -999 count as no placement for the detail form, and the sub returns before
        ' the wait cursor is set.
        If sTitle = "Student Detail Form" And (lPlacementID = 0 Or lPlacementID = -999) Then
            MsgBox("No placement selected for this student", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If sTitle <> "" Then
            ' Builds the name as family name, first names (if any), title and today's date as
            ' ddMMyyyy, with a .pdf extension. The bare name becomes the email subject, and the
            ' full path under sApppath\emailed documents\ is where the PDF is written.
            sFilename = txtFamilyname.Text
            If txtFirstnames.Text <> "" Then sFilename = sFilename & " " & txtFirstnames.Text
            sFilename = sFilename & " " & sTitle
            sFilename = sFilename & " " & Format(Today, "ddMMyyyy") & ".pdf"
            sEmailedDoc = sFilename
            sFilename = sApppath & "\emailed documents\" & sFilename
            Me.Cursor = Cursors.WaitCursor
            ' A user-defined document type goes to print_form. All others are matched by exact
            ' title text; a title not listed in the Select renders nothing here.
            If sDoctype = "UD" Then  '--------------- user-defined document
                print_form(sTitle)
            Else
                cpd1.DefaultUnit = UnitTypeEnum.Inch
                Select Case sTitle
                    Case "Personal summary"
                        ' Each built-in summary runs the same sequence: configure cpd1 through
                        ' setup_printer with its own numeric code, set inch units again, then
                        ' StartDoc, the GWPrints routine and EndDoc. The report must be complete
                        ' in cpd1 before the PDF export below.
                        setup_printer(cpd1, 20, "     Date " & Format(Today, "dd/MM/yyyy"), False, 101, False)
                        cpd1.DefaultUnit = UnitTypeEnum.Inch
                        cpd1.StartDoc()
                        bDo = True
                        GWPrints.print_iSummary(lCurrid, cpd1, bDo, 0, False)
                        cpd1.EndDoc()
                    Case "Costs summary"
                        setup_printer(cpd1, 20, "     Date " & Format(Today, "dd/MM/yyyy"), False, 102, False)
                        cpd1.DefaultUnit = UnitTypeEnum.Inch
                        cpd1.StartDoc()
                        bDo = True
                        GWPrints.print_iCosts(lCurrid, cpd1, bDo, 0, False)
                        cpd1.EndDoc()
                    Case "Achievements summary (with headings)"
                        setup_printer(cpd1, 20, "     Date " & Format(Today, "dd/MM/yyyy"), False, 103, False)
                        cpd1.DefaultUnit = UnitTypeEnum.Inch
                        cpd1.StartDoc()
                        bDo = True
                        GWPrints.print_iAchievements(lCurrid, cpd1, bDo, 0, False, True)
                        cpd1.EndDoc()
                    Case "Achievements summary (no headings)"
                        setup_printer(cpd1, 20, "     Date " & Format(Today, "dd/MM/yyyy"), False, 104, False)
                        cpd1.DefaultUnit = UnitTypeEnum.Inch
                        cpd1.StartDoc()
                        bDo = True
                        GWPrints.print_iAchievements(lCurrid, cpd1, bDo, 0, False, False)
                        cpd1.EndDoc()
                    Case "Gateway Student Enrolment Form (TEC)"
                        bDo = True
                        Generate_predesigned_doc("Gateway Enrolment", 0, 0)
                    Case "Gateway Student Amendment Form (TEC)"
                        bDo = True
                        Generate_predesigned_doc("Gateway Amend", 0, 0)
                    Case "Gateway Student Withdrawal Form (TEC)"
                        bDo = True
                        Generate_predesigned_doc("Gateway Withdrawal", 0, 0)
                    ' The two standards forms share one template and differ only in the last
                    ' argument: -1 includes results and 0 leaves them out.
                    Case "Gateway Standards Form (TEC) with results"
                        bDo = True
                        Generate_predesigned_doc("Gateway Unit Results", 0, -1)
                    Case "Gateway Standards Form (TEC) without results"
                        bDo = True
                        Generate_predesigned_doc("Gateway Unit Results", 0, 0)
                End Select
            End If
        End If
        ' From here on, any runtime error, including one raised inside send_email before its own
        ' Try, adds a message and resumes at the next statement. This lets the cursor reset and
        ' the message box still run.
        On Error GoTo EmailError
        ' Email happens only when the checkbox was ticked, the student has a non-blank address and
        ' a title was chosen (sFilename set). The PDF is exported from cpd1 first, because
        ' send_email attaches the file from disk.
        If bEmail And Trim(txtEmail.Text) <> "" And sFilename <> "" Then
            cpd1.ExportToPDF(sFilename, False)
            send_email(sEmailedDoc, sFilename)
        End If
        Me.Cursor = Cursors.Arrow
        If sReplyerror <> "" Then
            MsgBox(sReplyerror, MsgBoxStyle.OkOnly)
        End If
        bEmail = False
        ' Afterwards the form always switches vsiStudent to index 9.
        vsiStudent.SelectedIndex = 9
        Exit Sub
EmailError:
        sReplyerror = sReplyerror & "An emailing error occurred "
        Resume Next
    End Sub

    ''' <summary>
    ''' sDocname becomes the subject and sTitle is the path of the file to attach. The sender
    ''' address and SMTP host come from stored defaults, and both must be non-empty.
    ''' </summary>
    Private Sub send_email(ByVal sDocname As String, ByVal sTitle As String)
        Dim sFrom, sHost, sMess As String
        sFrom = get_default("School email address")
        sHost = get_default("Provider")
        sMess = get_default("Email message")
        If sFrom = "" Or sHost = "" Then
            MsgBox("Before sending an email you must visit Configuration and specify both your school email address and your school email provider code", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' A site name starting with this 22-character prefix blocks sending entirely.
        If sLeft(sSitename, 22) = "Selbetor Demonstration" Then
            MsgBox("You may not send emails from the demonstration version" & vbCr & "Contact Selbetor Software for further information", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim SmtpClient As System.Net.Mail.SmtpClient
        Dim oMail As System.Net.Mail.MailMessage
        Dim oFromA As System.Net.Mail.MailAddress
        Dim oToA As System.Net.Mail.MailAddress

        ' Connects to the configured host on port 25. No credentials or SSL settings are applied.
        SmtpClient = New System.Net.Mail.SmtpClient(sHost, 25)
        SmtpClient.Host = sHost

        ' The message is built with plain address strings, then From is replaced with oFromA so
        ' the sender shows sSitename as its display name.
        oFromA = New System.Net.Mail.MailAddress(sFrom, sSitename)
        oToA = New System.Net.Mail.MailAddress(txtEmail.Text)
        oMail = New System.Net.Mail.MailMessage(sFrom, txtEmail.Text)
        ' An empty configured message falls back to a fixed default body.
        If sMess = "" Then
            oMail.Body = "Please find attached a document relating to your Gateway programme"
        Else
            oMail.Body = sMess
        End If
        oMail.Subject = sDocname
        Dim oAttachment As System.Net.Mail.Attachment
        oAttachment = New System.Net.Mail.Attachment(sTitle)
        oMail.Attachments.Add(oAttachment)
        oMail.From = oFromA
        Dim bDo As Boolean = False


        ' A send failure only shows a message and sets bDo so that "Email sent" is suppressed.
        ' Disposing the message also releases the attached file.
        Try
            SmtpClient.Send(oMail)
        Catch ex As Exception
            MsgBox("For some reason the email failed to be sent to " & txtEmail.Text, MsgBoxStyle.OkOnly)
            bDo = True
        End Try
        oMail.Dispose()
        SmtpClient.Dispose()
        If bDo = False Then MsgBox("Email sent", MsgBoxStyle.OkOnly)
        ' The form closes and disposes itself after every attempt that gets this far, whether or
        ' not the send succeeded.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grdSummary_CellChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.CellChangeEventArgs) Handles grdSummary.CellChange
        Dim iRow, iCol As Integer
        Dim sHold As String
        ' Skips all work while any loading flag is set, so programmatic fills of the grid are not
        ' validated or written back.
        If bCSetting Or bSetting Or bPsetting Then Exit Sub
        iRow = e.Row
        iCol = e.Col
        ' Only result edits in column 6 of data rows are handled. The text is upper-cased first,
        ' so "a" is accepted as "A".
        If iRow > 0 And iCol = 6 Then
            grdSummary.Cell(iRow, iCol).Text = UCase(grdSummary.Cell(iRow, iCol).Text)

            ' Rows are split by whether column 1's value is below 90000. Both branches accept the
            ' same single letters N, A, E, X, M or Y, and an empty cell.
            If Val(grdSummary.Cell(iRow, 1).Text) < 90000 Then
                ' The length test is needed because InStr accepts substrings. For example, "AE" is
                ' found at position 2 of "NAEXMY", but its length of 2 rejects it. A rejected
                ' entry is cleared to "", and that empty result is what gets saved below.
                If (InStr("NAEXMY", grdSummary.Cell(iRow, iCol).Text) = 0 Or Len(grdSummary.Cell(iRow, iCol).Text) > 1) And grdSummary.Cell(iRow, iCol).Text <> "" Then
                    MsgBox("Invalid result. Select from :" & vbCr & "  N = Not achieved" & vbCr & " A = Achieved" & vbCr & " M = Merit" & vbCr & " E = Excellence" & vbCr & " X = Not taken" & vbCr & " Y = Failed to sit")
                    grdSummary.Cell(iRow, iCol).Text = ""
                ElseIf grdSummary.Cell(iRow, iCol).Text = "X" Then
                    ' X tints the cell light red. A, M or E copies column 4 into column 7.
                    grdSummary.Cell(iRow, iCol).BackColor = Color.FromArgb(250, 160, 160)
                ElseIf grdSummary.Cell(iRow, 6).Text = "A" Or grdSummary.Cell(iRow, 6).Text = "M" Or grdSummary.Cell(iRow, 6).Text = "E" Then
                    grdSummary.Cell(iRow, 7).Text = grdSummary.Cell(iRow, 4).Text
                End If
            Else
                If (InStr("NAXMYE", grdSummary.Cell(iRow, iCol).Text) = 0 Or Len(grdSummary.Cell(iRow, iCol).Text) > 1) And grdSummary.Cell(iRow, iCol).Text <> "" Then
                    MsgBox("Invalid result. Select from :" & vbCr & "  N = Not achieved" & vbCr & " A = Achieved" & vbCr & " M = Merit" & vbCr & " E = Excellence" & vbCr & " X = Not taken" & vbCr & " Y = Failed to sit")
                    grdSummary.Cell(iRow, iCol).Text = ""
                ElseIf grdSummary.Cell(iRow, iCol).Text = "X" Then
                    grdSummary.Cell(iRow, iCol).BackColor = Color.FromArgb(250, 160, 160)
                ElseIf grdSummary.Cell(iRow, 6).Text = "A" Or grdSummary.Cell(iRow, 6).Text = "M" Or grdSummary.Cell(iRow, 6).Text = "E" Then
                    grdSummary.Cell(iRow, 7).Text = grdSummary.Cell(iRow, 4).Text
                End If

            End If
            ' Column 8 holds a two-character prefix followed by the record ID. "PU" sends the
            ' result to Placement units; any other prefix sends it to Student course units. For
            ' example, "PU123" updates row 123.
            sHold = grdSummary.Cell(iRow, 8).Text
            If sHold <> "" Then
                If sLeft(sHold, 2) = "PU" Then
                    sHold = sRight(sHold, Len(sHold) - 2)
                    Dim oWDA As New WDABase
                    oWDA.update("Update [Placement units] set [Result] = '" & grdSummary.Cell(iRow, iCol).Text & "' where [ID] = " & Val(sHold))
                    oWDA.Dispose()
                Else
                    sHold = sRight(sHold, Len(sHold) - 2)
                    Dim oWDA As New WDABase
                    oWDA.update("Update [Student course units] set [Result] = '" & grdSummary.Cell(iRow, iCol).Text & "' where [ID] = " & Val(sHold))
                    oWDA.Dispose()
                End If
            End If

        End If
    End Sub

    Private Sub grdSummary_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles grdSummary.RowColChange
        Dim iRow, iCol As Integer
        ' Uses the cell under the mouse, not the event arguments, to keep the column-6 text in
        ' sDatain when a result cell is entered.
        iRow = grdSummary.MouseRow
        iCol = grdSummary.MouseCol
        If iRow > 0 And iCol = 6 Then
            sDatain = grdSummary.Cell(iRow, iCol).Text
        End If
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        MsgBox("You may maintain the list of relationships" & vbCr & "by going to Configuration / Popups", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        MsgBox("You may maintain the list of doctors" & vbCr & "by going to Configuration / Popups", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' Lays the employer panel over Panel3 at the same size, remembers the current employer
        ' text in sEmpheld, then loads categories, loads employers and clears the entry form, in
        ' that order.
        pnlEmployers.Visible = True
        UcEmployers1.Visible = True
        Button2.Visible = True
        pnlEmployers.Top = 0
        pnlEmployers.Left = 0
        sEmpheld = cmbEmployers.Text
        pnlEmployers.Width = Panel3.Width
        pnlEmployers.Height = Panel3.Height
        UcEmployers1.load_empcats()
        UcEmployers1.load_employers()
        UcEmployers1.clear_employer()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        MsgBox("You may maintain the list of transport options" & vbCr & "by going to Configuration / Popups", MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Imports the student on row iRow of grdPickkids. It refuses if a student with exactly the
    ''' same family and first names already exists.
    ''' </summary>
    Private Sub load_external_student(ByVal iRow As Integer)
        Dim bthere As Boolean
        ' ReDim without Preserve resets all 43 detail slots (0 to 42), so no values are left over
        ' from an earlier student.
        ReDim sSDetails(42)
        Dim oWDA As New WDABase
        oWDA.OpenConnection("")
        With oWDA
            .SQL = "Select * from [Students] where [Family name] = '" & twinapostrophes("" & grdPickkids.Cell(iRow, 1).Text) & "' and [First names] = '" & twinapostrophes("" & grdPickkids.Cell(iRow, 2).Text) & "'"
        End With

        oWDA.InitialiseCommand()
        oWDA.InitialiseDataAdapter()
        Dim dT As New System.Data.DataTable
        oWDA.FillDataTable(dT)
        bthere = False
        ' Any matching row counts as a duplicate, whatever its other details are.
        If dT.Rows.Count > 0 Then bthere = True
        dT.Dispose()
        oWDA.Dispose()
        If bthere Then
            MsgBox("The selected student has already been added to Gateway", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' With bKamar set, the form is filled from the grid's columns and saved locally. Otherwise
        ' only the column-0 ID is passed to add_this_student_from_cm and the result is displayed.
        If bKamar Then
            ' bSetting is raised around clear_student so handlers such as grdSummary_CellChange do
            ' not write while the form is emptied.
            bSetting = True
            clear_student()
            bSetting = False
            lCurrid = -999
            txtFamilyname.Text = grdPickkids.Cell(iRow, 1).Text
            txtFirstnames.Text = grdPickkids.Cell(iRow, 2).Text
            txtPreferred.Text = grdPickkids.Cell(iRow, 6).Text
            txtYear.Text = grdPickkids.Cell(iRow, 3).Text
            txtNSID.Text = grdPickkids.Cell(iRow, 9).Text
            txtAddress1.Text = grdPickkids.Cell(iRow, 10).Text
            txtAddress2.Text = grdPickkids.Cell(iRow, 11).Text
            txtAddress3.Text = grdPickkids.Cell(iRow, 12).Text
            txtAddress4.Text = grdPickkids.Cell(iRow, 13).Text
            txtPostcode.Text = grdPickkids.Cell(iRow, 14).Text
            txtHomephone.Text = grdPickkids.Cell(iRow, 15).Text
            txtHomePhone2.Text = grdPickkids.Cell(iRow, 15).Text
            txtEmail.Text = grdPickkids.Cell(iRow, 17).Text
            ' Gender uses the first letter of column 4: M or F, and anything else, including
            ' blank, is stored as diverse ("D" below).
            If sLeft(grdPickkids.Cell(iRow, 4).Text, 1) = "M" Then
                optMale.Checked = True
            ElseIf sLeft(grdPickkids.Cell(iRow, 4).Text, 1) = "F" Then
                optFemale.Checked = True
            Else
                optDiverse.Checked = True
            End If
            cmbEthnicity.Text = grdPickkids.Cell(iRow, 5).Text
            If grdPickkids.Cell(iRow, 16).Text <> "" Then
                ' The date of birth is set only when column 16 parses as a date, and it is
                ' reformatted as dd/MM/yyyy.
                If IsDate(grdPickkids.Cell(iRow, 16).Text) Then
                    txtDateofbirth.Text = Format(CDate(grdPickkids.Cell(iRow, 16).Text), "dd/MM/yyyy")
                End If
            End If
            txtCG1Name.Text = grdPickkids.Cell(iRow, 18).Text
            txtCG2Name.Text = grdPickkids.Cell(iRow, 19).Text
            txtSalutation.Text = grdPickkids.Cell(iRow, 8).Text
            lblLocalschoolid.Text = grdPickkids.Cell(iRow, 0).Text

            sSDetails(1) = txtFamilyname.Text
            sSDetails(2) = txtFirstnames.Text
            sSDetails(3) = txtPreferred.Text
            sSDetails(4) = txtYear.Text
            sSDetails(5) = txtNSID.Text
            sSDetails(6) = txtAddress1.Text
            sSDetails(7) = txtAddress2.Text
            sSDetails(8) = txtAddress3.Text
            sSDetails(9) = txtAddress4.Text
            sSDetails(10) = txtAddress5.Text
            sSDetails(11) = txtPostcode.Text
            sSDetails(12) = txtHomephone.Text
            sSDetails(13) = txtCellphone.Text
            sSDetails(14) = txtEmail.Text
            sSDetails(17) = lblLocalschoolid.Text  'local unique id 
            If optMale.Checked Then
                sSDetails(15) = "M"
            ElseIf optFemale.Checked Then
                sSDetails(15) = "F"
            Else
                sSDetails(15) = "D"
            End If
            sSDetails(16) = cmbEthnicity.Text
            ' Padding with 50 spaces, taking the left 50 and trimming caps the value at 50
            ' characters. A 60-character name keeps its first 50, and "Jo" stays "Jo".
            sSDetails(19) = Trim(sLeft(txtCG1Name.Text & Space(50), 50))
            sSDetails(31) = Trim(sLeft(txtCG2Name.Text & Space(50), 50))
            sSDetails(36) = Trim(sLeft(txtSalutation.Text & Space(50), 50))
            sSDetails(29) = txtDateofbirth.Text
            ' The -999 ID is passed to save_student, which builds the record from the sSDetails
            ' slots filled above.
            lCurrid = -999
            Dim oWDA2 As New WDABase
            oWDA2.save_student(lCurrid)
            oWDA2.CloseConnection()
        Else
            bSetting = True
            clear_student()
            bSetting = False
            lCurrid = -999
            Dim lData As Long
            lData = Val(grdPickkids.Cell(iRow, 0).Text)
            add_this_student_from_cm(lData, lCurrid)
            display_student(lCurrid)

        End If

    End Sub

    Private Sub grdCCosts_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCCosts.Leave
        save_Ccosts()
    End Sub

    Private Sub cmbAttachment_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAttachment.SelectedIndexChanged
        ' Skipped while course loading is in progress or no course is loaded. The selected item's
        ' text is stored as a quoted value in the Placement ID column of the course row at
        ' iCourserow.
        If bCSetting Or lCourseID <= -1 Then Exit Sub
        Dim sData As String
        Dim oWDA As New WDABase
        sData = cmbAttachment.SelectedItem
        oWDA.update("Update [Student courses] set [Placement ID] = '" & twinapostrophes(sData) & "' where [ID] = " & Val(grdCourses1.Cell(iCourserow, 0).Text))
        oWDA.Dispose()
    End Sub

    Private Sub grdStudentUnits_ComboClick(ByVal Sender As Object, ByVal e As FlexCell.Grid.ComboClickEventArgs) Handles grdStudentUnits.ComboClick

    End Sub

    Private Sub grdStudentUnits_LeaveCell(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveCellEventArgs) Handles grdStudentUnits.LeaveCell

    End Sub


End Class
End Namespace
