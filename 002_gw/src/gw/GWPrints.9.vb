' Builds a printable document from the rich text in the main form's editor: an optional logo at
' the top, then each segment in order. A segment is either a page break, a placeholder sent to a
' specialised renderer or skipped, or rich text drawn with a left padding. rtf_fields runs on the
' editor's RTF before SplitandMerge so that placeholder braces arrive escaped. The segments live
' in the module-level sRTFs and iRtfcount, which Generate_doc clears before merging and then reads
' from index 1 to iRtfcount.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports C1.C1PrintDocument
Imports System.Drawing.Drawing2D
Namespace gw
Partial Module GWPrints

    Public Sub Generate_doc(ByVal cpd As C1PrintDocument, ByVal lcurrid As Long, ByVal sLogoname As String, ByVal iLogopos As Integer, ByVal lCourseid As Long, ByVal lPlacementid As Long, ByVal lemployerid As Long)
        Dim n As Integer
        Dim i As Long
        Dim j As Long
        Dim l As Long
        Dim lastbottom As Long

        cpd.DefaultUnit = UnitTypeEnum.Inch
        setup_printer(cpd, 40, "", False, 115, False)
        cpd.DefaultUnit = UnitTypeEnum.Inch

        cpd.StartDoc()

        Dim cid As Long
        cid = lcurrid
        ' Every negative record id collapses to -1, so the renderers below see one value for "no
        ' current record".
        If cid < 0 Then cid = -1

        Dim allowable_width As Long
        allowable_width = cpd.PageSettings.PaperSize.Width - cpd.PageSettings.Margins.Left - cpd.PageSettings.Margins.Right

        ' The segment list is cleared before SplitandMerge so segments from an earlier document
        ' are not printed again.
        Erase sRTFs
        iRtfcount = 0
        cpd.DefaultUnit = UnitTypeEnum.Twips   'had to do it in twips 9/08
        Dim sQ As String
        If (sLogoname <> "") Then
            ' The logo is drawn only if the file exists in the application folder; a missing file
            ' silently gives no logo.
            If Dir(sApppath & "\" & sLogoname) <> "" Then
                Dim img As System.Drawing.Image
                img = System.Drawing.Image.FromFile(IO.Path.Combine(sApppath, sLogoname))
                Dim renderImage As New C1.C1PrintDocument.RenderImage(cpd)

                renderImage.Style.ImageAlign.StretchHorz = True
                renderImage.Style.ImageAlign.StretchVert = True
                Application.DoEvents()
                Try
                    ' Position 0 draws at x = 0, 1 centres, and any other value aligns right. All
                    ' three use the top margin as y.
                    If (iLogopos = 0) Then 'upper left
                        cpd.RenderDirectImage(0, cpd.PageSettings.Margins.Top, img, img.Width, img.Height, renderImage.Style)
                    ElseIf (iLogopos = 1) Then 'upper center
                        ' Example in twips: paper 12240, image 2000 and left margin 1440 give
                        ' (12240 - 2000 - 1440) / 2 - 15 = 4385. Narrow paper is clamped to 5 on
                        ' the next line.
                        i = ((cpd.PageSettings.PaperSize.Width - img.Width - cpd.PageSettings.Margins.Left) / 2) - 15
                        If i < (5) Then i = 5
                        cpd.RenderDirectImage(i.ToString, cpd.PageSettings.Margins.Top, img, img.Width, img.Height, renderImage.Style)
                    Else                   'upper right
                        ' Example: 12240 - 1440 right margin - 2000 image - 35 = 8765. As in the
                        ' centred case, it never goes below 5.
                        i = cpd.PageSettings.PaperSize.Width - cpd.PageSettings.Margins.Right - img.Width - (35)
                        If i < (5) Then i = 5
                        cpd.RenderDirectImage(i.ToString, cpd.PageSettings.Margins.Top, img, img.Width, img.Height, renderImage.Style)
                    End If
                Catch ex As Exception
                End Try
                l = renderImage.Height
                ' Six empty text blocks reserve vertical room under the logo, so the merged text
                ' starts below it instead of over it.
                For n = 1 To 6
                    cpd.RenderBlockText(vbCr)
                Next n
            End If
            ' This advance runs whenever a logo name is given, even when the file was not found.
            cpd.AdvanceBlockFlow(6)
        End If

        ' The merge fills sRTFs with segments; the string it returns is not used later, since sQ
        ' is overwritten inside the loop.
        sQ = SplitandMerge(rtf_fields(frmGWMain.rtb2.Rtf), cid, lCourseid, lPlacementid, lemployerid)

        For n = 1 To iRtfcount
            ' Only the exact text "Page break" starts a new page; lastbottom is reset to the top
            ' margin.
            If sRTFs(n) = "Page break" Then
                cpd.NewPage()
                lastbottom = cpd.PageSettings.Margins.Top
            ElseIf sLeft(sRTFs(n), 11) = "gw.spec(99)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
                render_standards(cpd, cid, 0, -1)
            ElseIf sLeft(sRTFs(n), 11) = "gw.spec(98)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
                render_standards(cpd, cid, 1, -1)
            ElseIf sLeft(sRTFs(n), 11) = "gw.spec(97)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
                render_others(cpd, cid, 1, -1)
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(132)" Or sLeft(sRTFs(n), 12) = "gw.spec(133)" Or sLeft(sRTFs(n), 12) = "gw.spec(146)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(147)" Or sLeft(sRTFs(n), 12) = "gw.spec(148)" Or sLeft(sRTFs(n), 12) = "gw.spec(149)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(134)" Or sLeft(sRTFs(n), 12) = "gw.spec(135)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(136)" Then '3/04 was 135, upgraded
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n) & Space(14), 15) = "Spec.Table(213)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n) & Space(14), 15) = "Spec.Table(154)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
                render_students(cpd, lemployerid)
            ElseIf sLeft(sRTFs(n) & Space(14), 15) = "Spec.Table(155)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
                render_placements(cpd, lemployerid)
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(406)" Then 'syllabus 4/10
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(407)" Then
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(408)" Then 'not currently used
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(409)" Then 'not currently used
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(410)" Then 'not currently used
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(412)" Then 'not currently used
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(413)" Then 'not currently used
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 12) = "gw.spec(414)" Then 'not currently used
                cpd.NewPage()
                lastbottom = cpd.LastRenderedInfo.RenderedArea.Bottom
            ElseIf sLeft(sRTFs(n), 11) = "gw.spec(81)" Or sLeft(sRTFs(n), 11) = "gw.spec(82)" Or sLeft(sRTFs(n), 11) = "gw.spec(83)" Then
                'do not render calendar
            Else
                ' The segment is loaded into a second rich text box only to get its plain text, so
                ' segments that are only whitespace are skipped.
                frmGWMain.rtb1.Rtf = sRTFs(n)
                sQ = frmGWMain.rtb1.Text
                If Trim(sQ) <> "" Then
                    j = cpd.AvailableBlockFlowHeight

                    ' Each text block gets a style with 3 mm left padding; the line definition bt
                    ' is not attached to the style.
                    Dim cs As New C1.C1PrintDocument.C1DocStyle(cpd)
                    Dim bt As New C1.C1PrintDocument.LineDef
                    bt.WidthPt = 2
                    Dim br As New C1.C1PrintDocument.UnitRectangle
                    Dim bs As New C1.C1PrintDocument.Unit
                    bs = "3mm"
                    br.LeftUnit = bs
                    cs.Padding = br
                    cpd.RenderBlockRichText(sRTFs(n), cs)
                End If
            End If
        Next n
        ' EndDoc is called only after every segment has been rendered.
        cpd.EndDoc()

    End Sub

    ''' <summary>
    ''' The RTF with each placeholder's closing brace escaped: Mono's RichTextBox can write "\{code}".
    ''' </summary>
    Public Function rtf_fields(ByVal sRtf As String) As String
        ' Each "\{" is followed to the next "}". A backslash is inserted before that brace unless
        ' one is already there, so "\{name}" becomes "\{name\}" and a second pass changes nothing.
        Dim p As Integer = InStr(sRtf, "\{")
        Dim q As Integer
        Do While p > 0
            q = InStr(p + 2, sRtf, "}")
            If q > 0 AndAlso Mid(sRtf, q - 1, 1) <> "\" Then sRtf = sLeft(sRtf, q - 1) & "\" & Mid(sRtf, q)
            ' The search resumes two characters past the current opening, so the inserted
            ' backslash never causes the same placeholder to be matched again.
            p = InStr(p + 2, sRtf, "\{")
        Loop
        Return sRtf
    End Function

End Module
End Namespace
