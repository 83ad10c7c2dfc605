' Builds a printable progress report for the student on the form, using one C1PrintDocument (cpd1)
' and the form's three grids. The header text is chosen first and handed to setup_printer, and
' only then is the document started, filled and ended. In between come three sections: the
' standards summary from grdSummary, credits by level from grdCreds, and other assessments from
' grdOthers. Each section has a bold goldenrod heading table, then one white single-row table per
' grid row from row 1 onwards, all with the heading's column widths so the rows line up. Form
' fields bMulti, sSchool, sSitename and lDocstyleA16B are read but never changed here.
Imports VB = Microsoft.VisualBasic
Namespace gw
Partial Public Class frmGWStudents
    Inherits System.Windows.Forms.Form

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The single counter i is reused by all three grid loops; each For resets it, so no value
        ' carries over between sections.
        Dim i As Integer

        ' The condition reduces to "not bMulti, or sSchool is exactly All students". Either way
        ' the site name heads the page, otherwise the school name does, and both get today's date
        ' as two-digit day and month and four-digit year.
        If (Not bMulti) Or (bMulti And sSchool = "All students") Then
            sHeadertext = sSitename _
            & "   Date : " & Format(Today, "dd/MM/yyyy")
        Else
            sHeadertext = sSchool _
            & "   Date : " & Format(Today, "dd/MM/yyyy")
        End If
        ' bOrientation is set here on every click, so the value passed below never depends on an
        ' earlier use of the field.
        bOrientation = False
        ' sHeadertext must already be built at this point, because it is passed in here rather
        ' than rendered later.
        Call setup_printer(cpd1, 40, sHeadertext, bOrientation, 121, False)

        ' The default unit is set before StartDoc so that any length given without a unit on this
        ' document is read as centimetres.
        cpd1.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Cm
        cpd1.StartDoc()
        ' The sentence joins the two name text boxes with a space; if either box is empty, the
        ' text still renders, with a stray space.
        Dim sText As String = txtPreferred.Text & " " & txtFamilyname.Text & " is pursuing the following standards"
        cpd1.RenderBlockText(sText, lDocstyleA16B)
        cpd1.RenderBlockText(vbCr)
        'Summary first
        Dim rt As New C1.C1PrintDocument.RenderTable(cpd1)
        rt.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        rt.Columns.AddSome(8)
        rt.Body.Rows.AddSome(1)
        rt.Columns(0).WidthStr = "1.6cm"
        rt.Columns(1).WidthStr = "1.0cm"
        rt.Columns(2).WidthStr = "6.0cm"
        rt.Columns(3).WidthStr = "1.4cm"
        rt.Columns(4).WidthStr = "1.4cm"
        rt.Columns(5).WidthStr = "5.0cm"
        rt.Columns(6).WidthStr = "1.4cm"
        rt.Columns(7).WidthStr = "1.4cm"
        rt.StyleTableCell.BackColor = Color.Goldenrod
        CType(rt.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Stndrd"
        CType(rt.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Ver"
        CType(rt.Body.Cell(0, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Title"
        CType(rt.Body.Cell(0, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Level"
        CType(rt.Body.Cell(0, 4), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Creds"
        CType(rt.Body.Cell(0, 5), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Placement/Course"
        CType(rt.Body.Cell(0, 6), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Result"
        CType(rt.Body.Cell(0, 7), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Gained"
        ' The table is rendered into the document first and disposed only afterwards; disposing it
        ' before RenderBlock would leave nothing to draw.
        cpd1.RenderBlock(rt)
        rt.Dispose()
        Dim rtcols As C1.C1PrintDocument.RenderTable

        ' Grid row 0 is never printed, and a row is printed only when its column 2 (Title) has
        ' text. If the grid has one row or none, only the heading appears.
        For i = 1 To grdSummary.Rows - 1
            If grdSummary.Cell(i, 2).Text <> "" Then
                ' A fresh table is built, rendered and disposed for each printed row instead of
                ' adding rows to one table, which is why the whole column setup is repeated here.
                rtcols = New C1.C1PrintDocument.RenderTable(cpd1)
                rtcols.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
                rtcols.Columns.AddSome(8)
                rtcols.Body.Rows.AddSome(1)
                rtcols.Columns(0).WidthStr = "1.6cm"
                rtcols.Columns(1).WidthStr = "1.0cm"
                rtcols.Columns(2).WidthStr = "6.0cm"
                rtcols.Columns(3).WidthStr = "1.4cm"
                rtcols.Columns(4).WidthStr = "1.4cm"
                rtcols.Columns(5).WidthStr = "5.0cm"
                rtcols.Columns(6).WidthStr = "1.4cm"
                rtcols.Columns(7).WidthStr = "1.4cm"
                rtcols.StyleTableCell.BackColor = Color.White
                ' Prefixing "" makes VB string concatenation yield an empty String even when a
                ' cell's Text is Nothing.
                CType(rtcols.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdSummary.Cell(i, 0).Text
                CType(rtcols.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdSummary.Cell(i, 1).Text
                CType(rtcols.Body.Cell(0, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdSummary.Cell(i, 2).Text
                CType(rtcols.Body.Cell(0, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdSummary.Cell(i, 3).Text
                CType(rtcols.Body.Cell(0, 4), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdSummary.Cell(i, 4).Text
                CType(rtcols.Body.Cell(0, 5), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdSummary.Cell(i, 5).Text
                CType(rtcols.Body.Cell(0, 6), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdSummary.Cell(i, 6).Text
                CType(rtcols.Body.Cell(0, 7), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdSummary.Cell(i, 7).Text
                cpd1.RenderBlock(rtcols)
                rtcols.Dispose()
            End If

        Next i

        ' Two carriage returns put a blank gap between the summary and the next section's title.
        cpd1.RenderBlockText(vbCr & vbCr)
        sText = "Standards Progress (in credits)"
        cpd1.RenderBlockText(sText, lDocstyleA16B)
        cpd1.RenderBlockText(vbCr)
        ' Ten columns of 1.8 cm give 18 cm in all, as Taken and Achieved pairs for levels L1 to
        ' L5, in that order.
        Dim rt2 As New C1.C1PrintDocument.RenderTable(cpd1)
        rt2.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        rt2.Columns.AddSome(10)
        rt2.Body.Rows.AddSome(1)
        rt2.Columns(0).WidthStr = "1.8cm"
        rt2.Columns(1).WidthStr = "1.8cm"
        rt2.Columns(2).WidthStr = "1.8cm"
        rt2.Columns(3).WidthStr = "1.8cm"
        rt2.Columns(4).WidthStr = "1.8cm"
        rt2.Columns(5).WidthStr = "1.8cm"
        rt2.Columns(6).WidthStr = "1.8cm"
        rt2.Columns(7).WidthStr = "1.8cm"
        rt2.Columns(8).WidthStr = "1.8cm"
        rt2.Columns(9).WidthStr = "1.8cm"
        rt2.StyleTableCell.BackColor = Color.Goldenrod
        CType(rt2.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L1 Taken"
        CType(rt2.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L1 Achved"
        CType(rt2.Body.Cell(0, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L2 Taken"
        CType(rt2.Body.Cell(0, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L2 Achved"
        CType(rt2.Body.Cell(0, 4), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L3 Taken"
        CType(rt2.Body.Cell(0, 5), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L3 Achved"
        CType(rt2.Body.Cell(0, 6), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L4 Taken"
        CType(rt2.Body.Cell(0, 7), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L4 Achved"
        CType(rt2.Body.Cell(0, 8), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L5 Taken"
        CType(rt2.Body.Cell(0, 9), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "L5 Achved"
        cpd1.RenderBlock(rt2)
        rt2.Dispose()

        ' Unlike the other two loops, this one has no empty-cell test, so every grdCreds row from
        ' 1 onwards is printed, even if it is blank.
        For i = 1 To grdCreds.Rows - 1
            ' These row tables use the same ten 1.8 cm widths as rt2 so each value sits under its
            ' level heading.
            rtcols = New C1.C1PrintDocument.RenderTable(cpd1)
            rtcols.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
            rtcols.Columns.AddSome(10)
            rtcols.Body.Rows.AddSome(1)
            rtcols.Columns(0).WidthStr = "1.8cm"
            rtcols.Columns(1).WidthStr = "1.8cm"
            rtcols.Columns(2).WidthStr = "1.8cm"
            rtcols.Columns(3).WidthStr = "1.8cm"
            rtcols.Columns(4).WidthStr = "1.8cm"
            rtcols.Columns(5).WidthStr = "1.8cm"
            rtcols.Columns(6).WidthStr = "1.8cm"
            rtcols.Columns(7).WidthStr = "1.8cm"
            rtcols.Columns(8).WidthStr = "1.8cm"
            rtcols.Columns(9).WidthStr = "1.8cm"
            rtcols.StyleTableCell.BackColor = Color.White
            CType(rtcols.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 0).Text
            CType(rtcols.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 1).Text
            CType(rtcols.Body.Cell(0, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 2).Text
            CType(rtcols.Body.Cell(0, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 3).Text
            CType(rtcols.Body.Cell(0, 4), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 4).Text
            CType(rtcols.Body.Cell(0, 5), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 5).Text
            CType(rtcols.Body.Cell(0, 6), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 6).Text
            CType(rtcols.Body.Cell(0, 7), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 7).Text
            CType(rtcols.Body.Cell(0, 8), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 8).Text
            CType(rtcols.Body.Cell(0, 9), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdCreds.Cell(i, 9).Text
            cpd1.RenderBlock(rtcols)
            rtcols.Dispose()

        Next i
        ' The same two-return gap separates the credits section from Other Assessments.
        cpd1.RenderBlockText(vbCr & vbCr)
        sText = "Other Assessments"
        cpd1.RenderBlockText(sText, lDocstyleA16B)
        cpd1.RenderBlockText(vbCr)
        ' Four columns totalling 17 cm (6.0+2.0+7.0+2.0), narrower than the other two sections.
        Dim rt3 As New C1.C1PrintDocument.RenderTable(cpd1)
        rt3.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        rt3.Columns.AddSome(4)
        rt3.Body.Rows.AddSome(1)
        rt3.Columns(0).WidthStr = "6.0cm"
        rt3.Columns(1).WidthStr = "2.0cm"
        rt3.Columns(2).WidthStr = "7.0cm"
        rt3.Columns(3).WidthStr = "2.0cm"
        rt3.StyleTableCell.BackColor = Color.Goldenrod
        CType(rt3.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Outcome"
        CType(rt3.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Abbrev"
        CType(rt3.Body.Cell(0, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Course"
        CType(rt3.Body.Cell(0, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "Result"
        cpd1.RenderBlock(rt3)
        rt3.Dispose()

        ' The filter here also checks column 2, which in this section is Course, so rows with no
        ' course are left out.
        For i = 1 To grdOthers.Rows - 1
            If grdOthers.Cell(i, 2).Text <> "" Then
                rtcols = New C1.C1PrintDocument.RenderTable(cpd1)
                rtcols.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
                rtcols.Columns.AddSome(4)
                rtcols.Body.Rows.AddSome(1)
                rtcols.Columns(0).WidthStr = "6.0cm"
                rtcols.Columns(1).WidthStr = "2.0cm"
                rtcols.Columns(2).WidthStr = "7.0cm"
                rtcols.Columns(3).WidthStr = "2.0cm"
                rtcols.StyleTableCell.BackColor = Color.White
                CType(rtcols.Body.Cell(0, 0), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdOthers.Cell(i, 0).Text
                CType(rtcols.Body.Cell(0, 1), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdOthers.Cell(i, 1).Text
                CType(rtcols.Body.Cell(0, 2), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdOthers.Cell(i, 2).Text
                CType(rtcols.Body.Cell(0, 3), C1.C1PrintDocument.DocumentElementWithRO).RenderText.Text = "" & grdOthers.Cell(i, 3).Text
                cpd1.RenderBlock(rtcols)
                rtcols.Dispose()
            End If

        Next i

        ' EndDoc must come after every Render call; anything rendered after it would not be part
        ' of this report.
        cpd1.EndDoc()
        ' The selected index is moved to 9 only once the document is complete, so the switch never
        ' happens while the report is half built.
        vsiStudent.SelectedIndex = 9

    End Sub

End Class
End Namespace
