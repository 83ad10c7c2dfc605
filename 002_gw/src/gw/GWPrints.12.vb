' Lays out a one-page Vocational Pathways progress summary for one student on a C1PrintDocument,
' drawing every element with direct-render calls at fixed page coordinates. Its data comes from
' shared state, not parameters: the flags bLiteracy, bNumeracy and bLevel2, the counters iCounts,
' the per-pathway arrays iPaths and iAchieved, plus bMulti, sSchool, sSitename and the lDocstyle
' text styles, so all of these must be filled before generate_pathways is called. Control runs top
' to bottom: header, three tick-or-cross badges, three horizontal progress bars, then six paired
' vertical columns, one per pathway. Later shapes are painted over earlier ones, so the order of
' each fill-then-overlay sequence decides what stays visible.
Namespace gw
Partial Module GWPrints
    ''' <summary>
    ''' Fills cpd in place between StartDoc and EndDoc; the two name parameters are used only in the
    ''' heading line.
    ''' </summary>
    Public Sub generate_pathways(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal sFamilyname As String, ByVal sFirstnames As String)
        Dim r, i, ii As Integer, o As Long, op As Long, max_aims As Long, max_achieved As Long
        Dim iP, iC, totaims As Integer
        Dim rwm, rwa, rws As Long, k As Long, amove As Single
        Dim clf As System.Drawing.Color, clm As System.Drawing.Color, cls As System.Drawing.Color
        Dim yach As Long, mwide As Single, mhigh As Single, xach As Long, ywide As Single, yhigh As Single
        Dim m1s As Long, m2s As Long, m2ff As Long, m2mm As Long
        Dim m1wide As Single, m1high As Long, m2wide As Long, m2high As Long, m1x As Long, m1y As Long, m2x As Long, m2y As Long
        Dim img As C1.C1PrintDocument.RenderImage, imgg As System.Drawing.Image
        ' The unit is set both before and after setup_printer, so every hard-coded coordinate
        ' below is read in this unit whether or not setup_printer changes it.
        cpd.DefaultUnit = CType(4, C1.C1PrintDocument.UnitTypeEnum)
        setup_printer(cpd, 0, "", True, 116, False)
        cpd.DefaultUnit = CType(4, C1.C1PrintDocument.UnitTypeEnum)
        With cpd
            .StartDoc()

            ' The site name heads the page unless several schools are in use and one particular
            ' school is selected, in which case that school's name is printed.
            If bMulti = False Or (bMulti = True And sSchool = "All students") Then
                .RenderDirectText(9, 5, sSitename, 150, 27, lDocstyleA26B)
            Else
                .RenderDirectText(9, 5, sSchool, 150, 27, lDocstyleA26B)
            End If
            .RenderDirectText(208, 5, "Date " & Format(Today(), "dd/MM/yyyy"), 150, 27, lDocstyleA26B)
            imgg = gw.frmGWMain.pic6paths.Image
            ' The RenderImage is never rendered itself; it only supplies a style whose stretch
            ' flags make the picture fill the 25 by 25 box at the top right.
            img = New C1.C1PrintDocument.RenderImage(cpd)
            img.Style.ImageAlign.StretchHorz = True
            img.Style.ImageAlign.StretchVert = True
            cpd.RenderDirectImage(265, 8, imgg, 25, 25, img.Style)

            .RenderDirectText(9, 15, sFirstnames & " " & sFamilyname & "  :  Summary of Vocational Pathways Progress", 400, 27, lDocstyleA26B)

            .RenderDirectText(9, 25, "Firstly, to get a Vocational Pathways award you need to achieve these three targets :", 400, 27, lDocstyleA20R)
            .RenderDirectRectangle(15, 35, 278, 67, System.Drawing.Color.FromArgb(220, 200, 200), 0, System.Drawing.Color.FromArgb(220, 220, 220))

            .RenderDirectText(42, 37, "NCEA Literacy", 400, 27, lDocstyleA26B)
            .RenderDirectText(121, 37, "NCEA Numeracy", 400, 27, lDocstyleA26B)
            .RenderDirectText(210, 37, "NCEA Level 2", 400, 27, lDocstyleA26B)

            lDocstyle1.ShapeFillColor = Color.Red

            ' Each badge is a 10-wide circle: green with two short white strokes forming a tick
            ' when the target is met, red with two crossing white diagonals when it is not.
            If bLiteracy = True Then
                .RenderDirectEllipse(24, 37, 10, 10, Color.White, 3, Color.Green)
                .RenderDirectLine(26, 43, 28.7, 46, Color.White, 4)
                .RenderDirectLine(28, 45.5, 32, 39, System.Drawing.Color.White, 4)
            Else
                .RenderDirectEllipse(24, 37, 10, 10, Color.White, 3, Color.Red)
                .RenderDirectLine(26.5, 39.5, 31.5, 44.5, Color.White, 4)
                .RenderDirectLine(31.5, 39.5, 26.5, 44.5, Color.White, 4)
            End If
            If bNumeracy = True Then
                .RenderDirectEllipse(108, 37, 10, 10, Color.White, 3, Color.Green)
                .RenderDirectLine(110, 43, 112.7, 46, Color.White, 4)
                .RenderDirectLine(112, 45.5, 116, 39, System.Drawing.Color.White, 4)
            Else
                .RenderDirectEllipse(108, 37, 10, 10, Color.White, 3, Color.Red)
                .RenderDirectLine(110.5, 39.5, 115.5, 44.5, Color.White, 4)
                .RenderDirectLine(115.5, 39.5, 110.5, 44.5, Color.White, 4)
            End If
            If bLevel2 = True Then
                .RenderDirectEllipse(195, 37, 10, 10, Color.White, 3, Color.Green)
                .RenderDirectLine(197, 43, 199.7, 46, Color.White, 4)
                .RenderDirectLine(199, 45.5, 203, 39, System.Drawing.Color.White, 4)
            Else
                .RenderDirectEllipse(195, 37, 10, 10, Color.White, 3, Color.Red)
                .RenderDirectLine(197.5, 39.5, 202.5, 44.5, Color.White, 4)
                .RenderDirectLine(202.5, 39.5, 197.5, 44.5, Color.White, 4)
            End If
            clf = System.Drawing.Color.FromArgb(150, 225, 0)  ' fully achieved fill colour
            clm = System.Drawing.Color.FromArgb(0, 105, 28)  ' fully achieved magin colour
            cls = System.Drawing.Color.FromArgb(75, 165, 14)  ' semi achieved colour
            ' Three horizontal bars share the band y 48 to 60 and differ only in their left edge
            ' op; each first lays down a grey background, then a light fill for the total, then a
            ' darker fill for what is achieved.
            For r = 1 To 3
                k = 36 * (r - 1) + 73
                Select Case r
                    Case 1
                        ' Uses the pair (1, 6) only when iCounts(1) is positive and larger than
                        ' iCounts(2); otherwise, including a tie, it falls back to the pair (2,
                        ' 7). iP is the total shown and iC the achieved count.
                        op = 40 : If (iCounts(1) > 0) And (iCounts(1) > iCounts(2)) Then iP = iCounts(1) : iC = iCounts(6) Else iP = iCounts(2) : iC = iCounts(7)
                        .RenderDirectRectangle(op, 48, op + 56, 60, System.Drawing.Color.FromArgb(190, 190, 190), 0, System.Drawing.Color.FromArgb(190, 190, 190))
                        ' The 56-wide bar stands for a target of 10. Past 10 the bar spans the
                        ' whole total and the target line moves left to 560 / iP, e.g. iP = 14
                        ' puts it at op + 40, which is 10/14 of 56.
                        If iP > 10 Then
                            max_aims = Int(560 / iP) : max_achieved = 56 : .RenderDirectText(op + 56 - 4, 61, "" & iP, 400, 27, lDocstyleA16B) : .RenderDirectText(op + max_aims - 18, 61, "Target 10", 400, 27, lDocstyleA16B)
                            .RenderDirectRectangle(op, 48, (op + 56), 60, System.Drawing.Color.FromArgb(150, 225, 0), 0, System.Drawing.Color.FromArgb(150, 225, 0))
                        Else
                            ' At 10 or fewer each unit is 5.6 wide; max_achieved is a Long, so the
                            ' product is rounded, e.g. iP = 7 gives 39.2, stored as 39.
                            max_aims = 56 : .RenderDirectText(op + max_aims - 18, 61, "Target 10", 400, 27, lDocstyleA16B) : max_achieved = 5.6 * iP
                            .RenderDirectRectangle(op, 48, (op + max_achieved), 60, System.Drawing.Color.FromArgb(150, 225, 0), 0, System.Drawing.Color.FromArgb(150, 225, 0))
                        End If
                        If iP > 0 Then
                            ' The dark fill is the achieved share of the light fill, truncated,
                            ' e.g. 39 * 3 / 7 = 16.7, drawn 16 wide; the iP > 0 test avoids
                            ' dividing by zero.
                            rwa = Int(max_achieved * iC / iP)
                            .RenderDirectRectangle(op, 48, (op + rwa), 60, System.Drawing.Color.Green, 0, System.Drawing.Color.Green)
                        End If
                        .RenderDirectText(op - 18, 51, "" & iC & "/" & iP, 400, 27, lDocstyleA20B)
                        .RenderDirectLine(op + max_aims, 48, op + max_aims, 60, System.Drawing.Color.White, 1.5)
                    Case 2
                        ' Same pair choice as the first bar, using (3, 8) or (4, 9), and max_aims
                        ' starts at 56 so the target line sits at the bar's end unless the total
                        ' exceeds 10.
                        op = 120 : If (iCounts(3) > 0) And (iCounts(3) > iCounts(4)) Then iP = iCounts(3) : iC = iCounts(8) Else iP = iCounts(4) : iC = iCounts(9)
                        max_aims = 56
                        .RenderDirectRectangle(op, 48, (op + 56), 60, System.Drawing.Color.FromArgb(190, 190, 190), 0, System.Drawing.Color.FromArgb(190, 190, 190))
                        If iP > 10 Then
                            max_aims = Int(560 / iP) : max_achieved = 56 : .RenderDirectText(op + 56 - 4, 61, "" & iP, 400, 27, lDocstyleA16B)
                            .RenderDirectRectangle(op, 48, (op + 56), 60, System.Drawing.Color.FromArgb(150, 225, 0), 0, System.Drawing.Color.FromArgb(150, 225, 0))
                        Else
                            ' With iP = 0 the light fill is skipped, and the dark fill below is
                            ' skipped as well, so only the grey background and the 0/0 label
                            ' appear.
                            If iP > 0 Then max_achieved = 5.6 * iP : .RenderDirectRectangle(op, 48, (op + max_achieved), 60, System.Drawing.Color.FromArgb(150, 225, 0), 0, System.Drawing.Color.FromArgb(150, 225, 0))
                        End If
                        .RenderDirectText(op + max_aims - 18, 61, "Target 10", 400, 27, lDocstyleA16B)
                        If iP > 0 Then
                            rwa = Int(max_achieved * iC / iP)
                            .RenderDirectRectangle(op, 48, (op + rwa), 60, System.Drawing.Color.Green, 0, System.Drawing.Color.Green)
                        End If
                        .RenderDirectText(op - 14, 51, "" & iC & "/" & iP, 400, 27, lDocstyleA20B)
                        .RenderDirectLine(op + max_aims, 48, op + max_aims, 60, System.Drawing.Color.White, 1.5)
                    Case 3
                        ' The third bar is 70 wide on a scale of 80 units, with markers at 60 and
                        ' 80. The two label lines show iC/iP and the wider totals iC + totaims
                        ' over iP + ii.
                        op = 202 : iP = iCounts(5) : ii = iCounts(11) : iC = iCounts(10) : totaims = iCounts(12)
                        .RenderDirectRectangle(op, 48, (op + 70), 60, System.Drawing.Color.FromArgb(190, 190, 190), 0, System.Drawing.Color.FromArgb(190, 190, 190))
                        ' Over 80 units the full 70 width becomes the total, and the two markers
                        ' move left: with a total of 100, 4200 / 100 puts 60 at 42 and 5600 / 100
                        ' puts 80 at 56.
                        If (iP + ii) > 80 Then
                            max_achieved = 70 : max_aims = Int(4200 / (iP + ii)) : rwa = Int(5600 / (iP + ii))
                            .RenderDirectRectangle(op, 48, (op + max_achieved), 60, clf, 0, clf)
                            .RenderDirectText(op + max_achieved - 2, 61, "" & iP + ii, 400, 27, lDocstyleA16B)
                            .RenderDirectText(op + max_aims - 2, 61, "60", 400, 27, lDocstyleA16B)
                            .RenderDirectText(op + rwa - 2, 61, "80", 400, 27, lDocstyleA16B)
                            ' The mid-green fill for iC + totaims goes down first and the dark
                            ' fill for iC is painted over it, so the darker part always shows from
                            ' the left edge.
                            If (iC + totaims) > 0 Then
                                m1x = Int(max_achieved * (iC + totaims) / (iP + ii))
                                .RenderDirectRectangle(op, 48, (op + m1x), 60, cls, 0, cls)
                            End If
                            If iC > 0 Then
                                m1x = Int(max_achieved * iC / (iP + ii))
                                .RenderDirectRectangle(op, 48, (op + m1x), 60, clm, 0, clm)
                            End If
                            .RenderDirectLine(op + max_aims, 48, op + max_aims, 60, System.Drawing.Color.White, 1.5) ' aims
                            .RenderDirectLine(op + rwa, 48, op + rwa, 60, System.Drawing.Color.White, 1.5) ' achieved
                        Else
                            ' At 80 or below the scale stays fixed at 70/80 per unit, so the 60
                            ' marker sits at Int(52.5) = 52 and 80 is the bar's right end.
                            max_achieved = 70 : max_aims = Int(60 / 80 * 70) : m1x = Int(70 * (iP + ii) / 80)
                            .RenderDirectRectangle(op, 48, (op + m1x), 60, clf, 0, clf)
                            .RenderDirectText(op + max_aims - 2, 61, "60", 400, 27, lDocstyleA16B)
                            .RenderDirectText(op + max_achieved - 2, 61, "80", 400, 27, lDocstyleA16B)
                            ' max_achieved and max_aims are reused here as widths for the two
                            ' fills; max_achieved is a Long, so 70 * (iC + totaims) / 80 is
                            ' rounded rather than truncated.
                            max_achieved = 70 * (iC + totaims) / 80
                            max_aims = Int(70 * iC / 80)
                            .RenderDirectRectangle(op, 48, (op + max_achieved), 60, clf, 0, cls)
                            .RenderDirectRectangle(op, 48, (op + max_aims), 60, clm, 0, clm)
                            ' Both variables are set back to the marker positions 52 and 70 before
                            ' the white marker lines are drawn, since the fills above overwrote
                            ' them.
                            max_aims = Int(60 / 80 * 70) : max_achieved = 70
                            .RenderDirectLine(op + max_aims, 48, op + max_aims, 60, System.Drawing.Color.White, 1.5) ' aims
                            .RenderDirectLine(op + max_achieved, 48, op + max_achieved, 60, System.Drawing.Color.White, 1.5) ' achieved
                        End If
                        .RenderDirectText(op - 19, 48, "" & iC & "/" & iP, 400, 27, lDocstyleA20R)
                        ' In VB + binds tighter than &, so iC + totaims and iP + ii are summed as
                        ' numbers before being joined into the label.
                        .RenderDirectText(op - 19, 54, "" & iC + totaims & "/" & iP + ii, 400, 27, lDocstyleA20R)
                End Select
            Next

            .RenderDirectText(9, 71, "Secondly, you must reach BOTH targets in any ONE of the Vocational Pathways shown below.", 400, 27, lDocstyleA20R)

            .RenderDirectText(10, 80, "Achieved", 400, 27, lDocstyleA20R)
            .RenderDirectText(10, 90, "Recognised", 400, 27, lDocstyleA20R)
            .RenderDirectText(10, 95, "Standards", 400, 27, lDocstyleA20R)
            .RenderDirectText(10, 101, "Sector", 400, 27, lDocstyleA20R)
            .RenderDirectText(10, 106, "Related", 400, 27, lDocstyleA20R)

            ' m1s and m2s become the largest aim in each of the two categories across all six
            ' pathways, and they set the vertical scale of every column.
            m1s = 0 : m2s = 0
            For r = 1 To 6 ' find maximum aim values
                If iPaths(r, 0) > m1s Then m1s = iPaths(r, 0)
                If iPaths(r, 1) > m2s Then m2s = iPaths(r, 1)
            Next
            ' The floors of 60 and 20 keep each target marker inside its column; they also mean
            ' m1s is never zero.
            If m1s < 60 Then m1s = 60
            If m2s < 20 Then m2s = 20
            If m1s > 0 Then
                ' amove is the ratio of the two scales, and the second column's height m2ff is 79
                ' times that ratio, rounded. It shares the first column's units-per-height, e.g.
                ' m1s = 60, m2s = 20 gives Int(26.33 + 0.5) = 26 and a top edge m2high of 167.
                amove = m2s / m1s
            Else
                amove = 1.0
            End If
            m2ff = Int(79 * amove + 0.50001)
            m2high = 193 - m2ff
            xach = 0

            ' m1wide is the fraction of the 79-tall first column that 60 units occupy; it is 1
            ' when m1s is 60.
            m1wide = 60 / m1s
            ' m1high is where 20 units sit measured from the shared base 193; because the second
            ' column uses the same scale, this is also the height of its 20 target. For example,
            ' m1s = 60 gives 114 + Int(52.67) = 166.
            m1high = 114 + Int(79 * (1 - 20 / m1s))
            For r = 1 To 6
                ' Each pathway gets a 40-wide slot starting at 42, so the six slots start at 42,
                ' 82, 122, 162, 202 and 242.
                k = 40 * (r - 1) + 42

                Select Case r
                    Case 1
                        ' Each pathway sets its own three shades: clf fills the aim, clm marks the
                        ' achieved part and the frame, and cls tints the count boxes.
                        clf = System.Drawing.Color.FromArgb(255, 211, 80) ' fully achieved fill colour
                        clm = System.Drawing.Color.FromArgb(195, 88, 0)  ' fully achieved magin colour
                        cls = System.Drawing.Color.FromArgb(255, 242, 120)  ' semi achieved colour
                        .RenderDirectText(k + 2, 80, "Construction &", 400, 27, lDocstyleA20R)
                        .RenderDirectText(k + 4, 85, "Infrastructure", 400, 27, lDocstyleA20R)

                    Case 2
                        clf = System.Drawing.Color.FromArgb(255, 248, 120) ' fully achieved fill colour
                        clm = System.Drawing.Color.FromArgb(255, 200, 0)  ' fully achieved magin colour
                        cls = System.Drawing.Color.FromArgb(255, 255, 180)  ' semi achieved colour
                        .RenderDirectText(k + 7, 80, "Creative", 400, 27, lDocstyleA20R)
                        .RenderDirectText(k + 6, 85, "Industries", 400, 27, lDocstyleA20R)

                    Case 3
                        clf = System.Drawing.Color.FromArgb(255, 80, 80) ' fully achieved fill colour
                        clm = System.Drawing.Color.FromArgb(195, 0, 58)  ' fully achieved magin colour
                        cls = System.Drawing.Color.FromArgb(255, 230, 230)  ' semi achieved colour
                        .RenderDirectText(k + 2, 80, "Manufacturing" & "", 400, 27, lDocstyleA20R)
                        .RenderDirectText(k + 3, 85, "& Technology", 400, 27, lDocstyleA20R)

                    Case 4
                        clf = System.Drawing.Color.FromArgb(136, 255, 0) ' fully achieved fill colour
                        clm = System.Drawing.Color.FromArgb(0, 105, 42)  ' fully achieved magin colour
                        cls = System.Drawing.Color.FromArgb(235, 255, 170) ' semi achieved colour
                        .RenderDirectText(k + 8, 80, "Primary &", 400, 27, lDocstyleA20R)
                        .RenderDirectText(k + 6, 85, "Industries", 400, 27, lDocstyleA20R)

                    Case 5
                        clf = System.Drawing.Color.FromArgb(120, 210, 255) ' fully achieved fill colour
                        clm = System.Drawing.Color.FromArgb(0, 26, 195) ' fully achieved magin colour
                        cls = System.Drawing.Color.FromArgb(210, 246, 255) ' semi achieved colour
                        .RenderDirectText(k + 8, 80, "Service", 400, 27, lDocstyleA20R)
                        .RenderDirectText(k + 6, 85, "Industries", 400, 27, lDocstyleA20R)

                    Case 6
                        clf = System.Drawing.Color.FromArgb(192, 120, 255) ' fully achieved fill colour
                        clm = System.Drawing.Color.FromArgb(90, 0, 135) ' fully achieved magin colour
                        cls = System.Drawing.Color.FromArgb(255, 200, 255) ' semi achieved colour
                        .RenderDirectText(k - 3, 80, "Social & Community", 400, 27, lDocstyleA20R)
                        .RenderDirectText(k + 7, 85, "Services", 400, 27, lDocstyleA20R)

                End Select

                ' The first column frame runs from 114 down to 193, 79 high. The aim fill and then
                ' the achieved fill are drawn up from the base, so achieved covers the lower part
                ' of the aim.
                .RenderDirectRectangle(k + 4, 114, k + 24.5, 193, clm, 1.0, System.Drawing.Color.White)
                i = iPaths(r, 0)
                If m1s > 60 Then
                    ' The top of a fill is 114 plus the empty share of 79, rounded by adding just
                    ' over a half before Int, e.g. 45 on a scale of 60 gives Int(19.75 + 0.5) =
                    ' 20, so y = 134.
                    m1y = 114 + Int(79 * (1 - i / m1s) + 0.500001)
                Else
                    m1y = 114 + Int(79 * (1 - i / 60) + 0.500001)
                End If
                .RenderDirectRectangle(k + 4.2, m1y, k + 24.3, 192.8, System.Drawing.Color.White, 0, clf)
                i = iAchieved(r, 0)
                If m1s > 60 Then
                    m1y = 114 + Int(79 * (1 - iAchieved(r, 0) / m1s) + 0.500001)
                Else
                    m1y = 114 + Int(79 * (1 - i / 60) + 0.500001)
                End If
                .RenderDirectRectangle(k + 4.2, m1y, k + 24.3, 192.8, System.Drawing.Color.White, 0, clm)
                ' When the scale exceeds 60, a black line marks 60 inside the column and the first
                ' slot also prints the scale maximum at the top. At exactly 60 the target is the
                ' column's top edge, so only a label is printed there.
                If m1s > 60 Then
                    m1y = 114 + Int(79 * (1 - m1wide) + 0.500001)
                    If r = 1 Then
                        .RenderDirectText(k - 4, 113, "" & m1s, 400, 27, lDocstyleA20R)
                        .RenderDirectText(k - 21, m1y - 3, "Target 60", 400, 27, lDocstyleA20R)
                    Else
                        .RenderDirectText(k - 4, m1y - 3, "60", 400, 27, lDocstyleA20R)
                    End If
                    .RenderDirectLine(k + 4, m1y, k + 24.5, m1y, System.Drawing.Color.Black, 1)
                Else
                    If r = 1 Then

                        .RenderDirectText(k - 21, 113, "Target 60", 400, 27, lDocstyleA20R)
                    Else
                        .RenderDirectText(k - 5, 113, "60", 400, 27, lDocstyleA20R)
                    End If
                End If
                ' The second column overlaps the first from k + 18 to k + 24.5; the slightly
                ' larger white rectangle blanks that strip of the first column so the two bars
                ' read separately.
                .RenderDirectRectangle(k + 17.4, m2high - 1, k + 34.6, 193, System.Drawing.Color.White, 1, System.Drawing.Color.White)
                .RenderDirectRectangle(k + 18, m2high, k + 34, 193, clm, 1, System.Drawing.Color.White)
                i = iPaths(r, 1)
                ' Same rounding as the first column, but measured from m2high over the height m2ff
                ' with m2s as the full scale.
                m2y = m2high + Int(m2ff * (1 - i / m2s) + 0.500001)
                .RenderDirectRectangle(k + 18.2, m2y, k + 33.8, 192.8, System.Drawing.Color.White, 0, clf)
                i = iAchieved(r, 1)
                m2y = m2high + Int(m2ff * (1 - iAchieved(r, 1) / m2s) + 0.500001)
                .RenderDirectRectangle(k + 18.2, m2y, k + 33.8, 192.8, System.Drawing.Color.White, 0, clm)
                ' The 20 marker uses m1high, the shared-scale height of 20 units. When m2s is
                ' exactly 20 no line is drawn, because the target coincides with the column top.
                If m2s > 20 Then
                    m1y = m2high + Int(m2ff * (1 - 20 / m2s) + 0.50001)
                    If r = 1 Then
                        .RenderDirectText(k - 4, m2high - 2, "" & m2s, 400, 27, lDocstyleA20R)
                        .RenderDirectText(k - 21, m1high - 3, "Target 20", 400, 27, lDocstyleA20R)
                    Else
                        .RenderDirectText(k - 4, m1high - 3, "20", 400, 27, lDocstyleA20R)
                    End If
                    .RenderDirectLine(k + 18, m1high, k + 34, m1high, System.Drawing.Color.Black, 1.5)
                Else
                    If r = 1 Then
                        .RenderDirectText(k - 21, m1high - 3, "Target 20", 400, 27, lDocstyleA20R)
                    Else
                        .RenderDirectText(k - 4, m1high - 3, "20", 400, 27, lDocstyleA20R)
                    End If
                End If

                ' The two tinted boxes line up with the row captions printed at the left edge: the
                ' upper one with "Recognised Standards" and the lower one with "Sector Related".
                ' Each holds an achieved/aim count.
                .RenderDirectRectangle(k + 4, 91, k + 35, 100, cls, 0, cls)
                .RenderDirectRectangle(k + 4, 102, k + 35, 111, cls, 0, cls)

                .RenderDirectText(k + 16, 93, "" & iAchieved(r, 0) & "/" & iPaths(r, 0), 400, 27, lDocstyleA20B)
                .RenderDirectText(k + 16, 104, "" & iAchieved(r, 1) & "/" & iPaths(r, 1), 400, 27, lDocstyleA20B)

                If (bNumeracy = True) Then
                    .RenderDirectEllipse(108, 37, 10, 10, Color.White, 3, Color.Green)
                    .RenderDirectLine(110, 43, 112.5, 46, Color.White, 4)
                    .RenderDirectLine(112.5, 46, 116, 39, Color.White, 4)
                Else
                    .RenderDirectEllipse(108, 37, 10, 10, Color.White, 3, Color.Red)
                    .RenderDirectLine(110.5, 39.5, 115.5, 44.5, Color.White, 4)
                    .RenderDirectLine(115.5, 39.5, 110.5, 44.5, Color.White, 4)
                End If
                ' A tick appears under the first column at 60 achieved and at the second column's
                ' top edge at 20; nothing is drawn when a target is missed.
                If iAchieved(r, 0) >= 60 Then
                    .RenderDirectEllipse(k + 9, 110, 10, 10, Color.White, 3, Color.Green)
                    .RenderDirectLine(k + 11, 116, k + 13.7, 118.5, Color.White, 4)
                    .RenderDirectLine(k + 13, 118.5, k + 17, 113, Color.White, 4)
                End If
                If iAchieved(r, 1) >= 20 Then
                    .RenderDirectEllipse(k + 21, m2high - 5, 10, 10, Color.White, 3, Color.Green)
                    .RenderDirectLine(k + 23, m2high + 1, k + 25.7, m2high + 3.5, Color.White, 4)
                    .RenderDirectLine(k + 25, m2high + 3.5, k + 29, m2high - 2, Color.White, 4)
                End If
                ' The gold Award strip below a pathway needs all three top targets and both of
                ' that pathway's targets, matching the rules printed on the page.
                If (bLiteracy = True) And (bNumeracy = True) And (bLevel2 = True) And (iAchieved(r, 0) >= 60) And (iAchieved(r, 1) >= 20) Then
                    .RenderDirectRectangle(k + 4, 195, k + 34.5, 202, System.Drawing.Color.FromArgb(255, 215, 0), 1, System.Drawing.Color.FromArgb(255, 215, 0))
                    .RenderDirectText(k + 11, 195, "Award", 400, 27, lDocstyleA20B)
                End If

            Next

            ' EndDoc closes the document started by StartDoc, so all rendering must happen before
            ' it.
            .EndDoc() : End With

    End Sub
End Module
End Namespace
