' Handles the events of a form for preparing print documents. Picking a preset list shows a sample
' picture, the arrow buttons nudge the current document's logo, and other buttons duplicate a
' document, remove its logo, make a PDF or open the email tab. The logo and text-start handlers
' share one sequence: change a form-level value, write it into the document's grdDocs row, call
' load_docdetails, save one column through a new WDABase, then redraw with move_logo. iDocrow,
' lDocrec and sDocDetails must describe the same document before any of these handlers run,
' because each handler reads or writes all three.
Imports System.Drawing.Color

Namespace gw
Partial Public Class frmGWPrints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These hold the rows where the mouse was pressed and released on grdPrintdocs.
    ''' </summary>
    ''' <summary>
    ''' This is the grdDocs row of the document being edited.
    ''' </summary>
    ''' <summary>
    ''' This is the record ID of the current document, or -999 while it is an unsaved copy.
    ''' </summary>
    ''' <summary>
    ''' This is 0 or 1, mirrored in grid column 8 and saved as [Textstart].
    ''' </summary>
    ''' <summary>
    ''' The logo handlers check this and do nothing while it is set.
    ''' </summary>


    Private Sub cmdEmaildocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmaildocs.Click
        ' The button gets a highlight colour after clear_buttons resets the others, so only the
        ' active command stands out.
        clear_buttons()
        cmdEmaildocs.BackColor = Moccasin
        cmdEmaildocs.ForeColor = Black
        ' Tab 11 holds the email fields. cmdEmail_Click_1 opens the same tab.
        TabControl1.SelectedIndex = 11
        show_emails()
        lblEmailDoc.Text = "Click here to select attachment"
        ' Each email field is loaded from a stored default. The provider and school address are
        ' also copied into sProvider and sSchoolemail for use outside these text boxes.
        txtProvider.Text = get_default("Provider")
        sProvider = txtProvider.Text
        txtSchoolemail.Text = get_default("School email address")
        sSchoolemail = txtSchoolemail.Text
        txtSubject.Text = get_default("Email subject")
        txtEmailMessage.Text = get_default("Email message")
        ' This second assignment replaces the label text set a few lines above, so this wording is
        ' what the user sees.
        lblEmailDoc.Text = "Click here to select a document to attach to your email"

    End Sub

    Private Sub txtSubject_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.LostFocus
        ' The subject is saved when the box loses focus, so the next time the email tab opens,
        ' get_default returns the text the user last typed.
        save_default("Email subject", txtSubject.Text)
    End Sub

    Private Sub txtEmailMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailMessage.TextChanged

    End Sub

    ''' <summary>
    ''' Each optListN handler works the same way: when its option becomes checked, it loads
    ''' prelistsN.jpg from the Images folder under sApppath into picSample. The empty Catch means a
    ''' missing or unreadable file leaves the previous picture in place. The unchecked event does
    ''' nothing here.
    ''' </summary>
    Private Sub optList20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList20.CheckedChanged
        If optList20.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists20.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList4.CheckedChanged
        If optList4.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists4.jpg")
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other list options, this one also handles the unchecked event, so that Panel27
    ''' hides again once another option takes over.
    ''' </summary>
    Private Sub optList6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList6.CheckedChanged
        If optList6.Checked Then
            ' Panel27 is shown only while list 6 is selected. chkCSV is cleared on both check
            ' and uncheck so the option never carries over to another list.
            Panel27.Visible = True
            chkCSV.Checked = False
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists6.jpg")
            Catch
            End Try
        Else
            Panel27.Visible = False
            chkCSV.Checked = False
        End If

    End Sub

    Private Sub optList7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList7.CheckedChanged
        If optList7.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists7.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList8.CheckedChanged
        If optList8.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists8.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList9.CheckedChanged
        If optList9.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists9.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList10.CheckedChanged
        If optList10.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists10.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList12.CheckedChanged
        If optList12.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists12.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList13.CheckedChanged
        If optList13.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists13.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList14.CheckedChanged
        If optList14.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists14.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList15.CheckedChanged
        If optList15.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists15.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList16.CheckedChanged
        If optList16.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists16.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList17.CheckedChanged
        If optList17.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists17.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList18.CheckedChanged
        If optList18.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists18.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList19.CheckedChanged
        If optList19.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists19.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList21.CheckedChanged
        If optList21.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists21.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList24.CheckedChanged
        If optList24.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists24.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub optList26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList26.CheckedChanged
        If optList26.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists26.jpg")
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The same preview pattern as the other list options, for list 27.
    ''' </summary>
    Private Sub optList27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList27.CheckedChanged
        If optList27.Checked Then
            Try
                picSample.Image = Image.FromFile(sApppath & "\Images\prelists27.jpg")
            Catch
            End Try
        End If
    End Sub

    Private Sub txtLogo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLogo.TextChanged

    End Sub

    Private Sub chkLogostart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLogostart.CheckedChanged
        ' Filling the check box from stored document data fires this event too. The bLoading guard
        ' stops that from writing the value straight back to the grid and database.
        If Not bLoading Then
            If chkLogostart.Checked Then
                itextstart = 1
            Else
                itextstart = 0
            End If
            ' The grid row is updated before load_docdetails and the save, the same order every
            ' logo handler uses.
            grdDocs.Cell(iDocrow, 8).Text = itextstart.ToString
            load_docdetails()
            With New WDABase
                .save_document(lDocrec, "[Textstart]")
                .Dispose()
            End With
            ' move_logo runs last so the preview reflects the value that was just saved.
            move_logo()
        End If
    End Sub

    Private Sub grdPrintdocs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdPrintdocs.Load

    End Sub

    Private Sub grdDockids_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdDockids.Load

    End Sub

    Private Sub grdPrintdocs_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdPrintdocs.MouseDown
        ' The pressed row is kept until MouseUp, which uses it to decide between a single toggle
        ' and a range.
        iRow1 = grdPrintdocs.MouseRow
    End Sub

    Private Sub grdPrintdocs_MouseUp(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdPrintdocs.MouseUp
        Dim irow As Integer

        iRow2 = grdPrintdocs.MouseRow
        ' A press and release on the same row flips that row's column 9 between Aqua and White.
        If iRow1 = iRow2 Then
            If grdPrintdocs.Cell(iRow1, 9).BackColor = Color.Aqua Then
                grdPrintdocs.Cell(iRow1, 9).BackColor = Color.White
            Else
                grdPrintdocs.Cell(iRow1, 9).BackColor = Color.Aqua
            End If
        Else
            If grdPrintdocs.Cell(iRow1, 9).BackColor = Color.Aqua Then
                ' The state of the whole range follows the pressed row, not each row's own state.
                ' The loop steps toward the released row, so a drag in either direction covers
                ' every row in the range.
                For irow = iRow1 To iRow2 Step Math.Sign(iRow2 - iRow1)
                    grdPrintdocs.Cell(irow, 9).BackColor = Color.White
                Next
            Else
                For irow = iRow1 To iRow2 Step Math.Sign(iRow2 - iRow1)
                    grdPrintdocs.Cell(irow, 9).BackColor = Color.Aqua
                Next
            End If
        End If
    End Sub

    Private Sub cmdLogoLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogoLeft.Click
        ' DoEvents lets pending window messages run before bLoading is checked, which matters
        ' because a repeated click can arrive while the form is still busy.
        System.Windows.Forms.Application.DoEvents()
        If bLoading Then

        Else
            ' The logo moves left in steps of 10 and is held at 0 or more. The value goes into
            ' grid column 3 and is saved as [Align1].
            iLogoLeft = iLogoLeft - 10
            If iLogoLeft < 0 Then
                iLogoLeft = 0
            End If
            grdDocs.Cell(iDocrow, 3).Text = iLogoLeft
            load_docdetails()
            With New WDABase
                .save_document(lDocrec, "[Align1]")
                .Dispose()
            End With
            move_logo()
        End If
    End Sub

    Private Sub cmdLogoRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogoRight.Click
        System.Windows.Forms.Application.DoEvents()
        If bLoading Then

        Else
            iLogoLeft = iLogoLeft + 10
            ' The right limit depends on orientation: 827 minus the logo width in portrait,
            ' otherwise 1327 minus the logo width. Example: with iLogowidth 200 in portrait,
            ' iLogoLeft 620 becomes 630 and is clamped to 627.
            If optDocPortrait.Checked Then
                If iLogoLeft > 827 - iLogowidth Then
                    iLogoLeft = 827 - iLogowidth
                End If
            Else
                If iLogoLeft > 1327 - iLogowidth Then
                    iLogoLeft = 1327 - iLogowidth
                End If
            End If
            grdDocs.Cell(iDocrow, 3).Text = iLogoLeft
            load_docdetails()
            With New WDABase
                .save_document(lDocrec, "[Align1]")
                .Dispose()
            End With
            move_logo()
        End If
    End Sub

    Private Sub cmdLogoUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogoUp.Click
        System.Windows.Forms.Application.DoEvents()
        If bLoading Then

        Else
            ' Vertical moves use steps of 2, a finer step than the horizontal 10. The top value
            ' goes into grid column 10 and is saved as [Align2].
            iLogoTop = iLogoTop - 2
            If iLogoTop < 0 Then
                iLogoTop = 0
            End If
            grdDocs.Cell(iDocrow, 10).Text = iLogoTop
            load_docdetails()
            With New WDABase
                .save_document(lDocrec, "[Align2]")
                .Dispose()
            End With
            move_logo()
        End If
    End Sub

    Private Sub cmdLogoDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogoDown.Click
        System.Windows.Forms.Application.DoEvents()
        If bLoading Then

        Else
            iLogoTop = iLogoTop + 2
            ' The top position is held between 0 and 100. cmdLogoUp keeps the lower bound and this
            ' handler keeps the upper one.
            If iLogoTop > 100 Then
                iLogoTop = 100
            End If
            grdDocs.Cell(iDocrow, 10).Text = iLogoTop
            load_docdetails()
            With New WDABase
                .save_document(lDocrec, "[Align2]")
                .Dispose()
            End With
            move_logo()
        End If
    End Sub

    Private Sub cmdNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNone.Click
        ' Nothing happens when no logo is set. Otherwise the logo name is cleared in four places
        ' that must agree: the text box, the [Logo1] database field, the picture, sDocDetails(4)
        ' and grid column 2.
        If txtLogo.Text <> "" Then
            txtLogo.Text = ""
            With New WDABase
                .update("Update [Documents] set [Logo1] = '' where [ID] = " & lDocrec)
                .Dispose()
            End With
            picLogoFrame.Image = Nothing
            sDocDetails(4) = ""
            grdDocs.Cell(iDocrow, 2).Text = ""
        End If
    End Sub

    Private Sub cmdDuplicateDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDuplicateDoc.Click
        Dim irow As Integer
        Dim iFound As Integer

        If txtTitle.Text = "" Then

        Else

            ' Runs only when the current document is not already an unsaved copy, so pressing the
            ' button twice does not stack copies.
            If lDocrec > -999 Then

                lDocrec = -999
                ' The new title is built from 30 spaces, the old title and " Copy". It is passed
                ' to sRight with 30, then trimmed.
                sDocDetails(1) = Trim$(sRight(Space(30) & txtTitle.Text & " Copy", 30))
                txtTitle.Text = sDocDetails(1)

                load_docdetails()

                ' sDocDetails(1) is set again from the text box after load_docdetails, so the save
                ' below stores the copy's title.
                sDocDetails(1) = txtTitle.Text
                With New WDABase
                    ' lDocrec is -999 at this point and the column argument is empty. This is the
                    ' only place in these handlers that calls save_document with an empty column.
                    .save_document(lDocrec, "")
                    .Dispose()
                End With


                ' The copy goes into the first grid row whose title column (9) is empty. If no row
                ' is empty, iFound stays -1 and the grid is not filled.
                iFound = -1
                For irow = 0 To grdDocs.Rows - 1
                    If grdDocs.Cell(irow, 9).Text = "" Then
                        iFound = irow
                        Exit For

                    End If
                Next irow
                If iFound > -1 Then
                    ' The mapping here matches the other handlers: 0 is the record ID, 9 the
                    ' title, 2 the logo, 3 the left position, 8 the text start and 10 the top
                    ' position. The other columns come from the remaining sDocDetails entries.
                    grdDocs.Cell(iFound, 0).Text = lDocrec.ToString
                    grdDocs.Cell(iFound, 9).Text = sDocDetails(1)
                    grdDocs.Cell(iFound, 7).Text = sDocDetails(2)
                    grdDocs.Cell(iFound, 1).Text = sDocDetails(3)
                    grdDocs.Cell(iFound, 2).Text = sDocDetails(4)
                    grdDocs.Cell(iFound, 3).Text = sDocDetails(5)
                    grdDocs.Cell(iFound, 4).Text = sDocDetails(6)
                    grdDocs.Cell(iFound, 5).Text = sDocDetails(7)
                    grdDocs.Cell(iFound, 6).Text = sDocDetails(8)
                    grdDocs.Cell(iFound, 8).Text = sDocDetails(9)
                    grdDocs.Cell(iFound, 10).Text = sDocDetails(10)
                End If
                ' After list_documents(0), the grid is searched by title to find the copy's row
                ' again. If no title matches, iDocrow keeps its previous value.
                list_documents(0)

                For irow = 0 To grdDocs.Rows - 1
                    If grdDocs.Cell(irow, 9).Text = txtTitle.Text Then
                        iDocrow = irow
                        Exit For
                    End If
                Next irow

                ' The user is sent back to the title box so the copy gets a distinct name before
                ' any further edits.
                MsgBox("You must change the title of an existing document from " & txtTitle.Text & " to something more meaningful before proceeding.")
                txtTitle.Focus()
            End If
        End If
    End Sub

    Private Sub cmbSchool_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSchool.SelectedIndexChanged
        ' The selected school name is stored, one short name is expanded to its longer form, and
        ' the form returns to the first tab.
        sSchool = cmbSchool.Text
        If sSchool = "Riverbend" Then
            sSchool = "Riverbend Academy"
        End If
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub cmdEmail_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmail.Click
        ' A PDF is made first and bPdfmade is set, so an attachment can exist before the email tab
        ' loads. Unlike cmdEmaildocs_Click, this handler also makes TabControl1 visible.
        save_to_pdf()
        bPdfmade = True
        TabControl1.Visible = True
        TabControl1.SelectedIndex = 11
        show_emails()
        lblEmailDoc.Text = "Click here to select attachment"
        txtProvider.Text = get_default("Provider")
        sProvider = txtProvider.Text
        txtSchoolemail.Text = get_default("School email address")
        sSchoolemail = txtSchoolemail.Text
        txtSubject.Text = get_default("Email subject")
        txtEmailMessage.Text = get_default("Email message")
    End Sub

    Private Sub cmdPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPDF.Click
        ' bPdfmade records that save_to_pdf has been called during this session of the form.
        save_to_pdf()
        bPdfmade = True
    End Sub
End Class
End Namespace
