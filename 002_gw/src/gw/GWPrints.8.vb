' Builds a two-page Gateway amendment form on a C1PrintDocument by drawing boxes, captions and
' images at fixed coordinates, then laying student and employer values over the blank areas.
' print_Gateway_Amend draws the first page's section bands and captions, fills school details from
' module variables and get_default settings, and calls draw_top_table to draw the standards grid.
' If a student id is given it also writes fields from a gwspec record into the blanks, then starts
' a second page with the declarations. Both methods share module-level styles and change their
' colours before drawing, so the order of those assignments decides how text and fills look.
Namespace gw
Partial Module GWPrints

    ''' <summary>
    ''' Draws a standards grid of five columns: number, name, level, credit and where assessed. The
    ''' last column holds three tick boxes per row. iCount picks the layout. At 0 the grid is
    ''' shifted down by 198 and has 5 rows with no heading, as used at the foot of the amend form.
    ''' At 1 it starts near the top with 8 rows under a plain heading. Above 1 it adds a "Learning
    ''' Plan Details" band and a page number to the heading.
    ''' </summary>
    Private Sub draw_top_table(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal iCount As Integer)

        With cpd
            Dim i As Integer
            Dim lincrement As Integer
            Dim lstart As Integer
            Dim lstandard As String

            ' Example: with iCount = 0 the header band runs from 32+198 = 230 to 243, and the
            ' fifth row runs from 46+4*8+198 = 276 to 283. With iCount = 2 the eighth row runs
            ' from 102 to 109.
            If iCount > 0 Then
                lincrement = 0
                lstart = 8
            Else
                lincrement = 198
                lstart = 5
            End If

            ' The "Learning Plan Details" band appears only on continuation pages. A single page
            ' (iCount = 1) shows just the standards heading.
            If iCount > 1 Then
                .RenderDirectRectangle(15, 14, 183, 24, lDocstyle1)
                .RenderDirectText(16, 15, "Learning Plan Details if Known", 150, 27, lDocstyle1)
            End If

            If iCount > 0 Then

                If iCount = 1 Then
                    lstandard = "Unit Standards/Achievement Standards"
                Else
                    lstandard = "Unit Standards/Achievement Standards - Page " & iCount
                End If
                ' lDocstyleA14B is shared and is left white at the end of this method, so it must
                ' be set to black here. Otherwise the heading would print white on the white page
                ' when this method is called again.
                lDocstyleA14B.TextColor = Color.Black
                .RenderDirectText(16, 26, lstandard, 150, 27, lDocstyleA14B)
            End If


            ' Darker fill for the column header band. The five rectangles share edges at x =
            ' 41/42, 120/121, 133/134 and 149/150, which the row loop and the header captions
            ' below reuse.
            lDocstylemauve.ShapeFillColor = Color.FromArgb(204, 180, 255)
            .RenderDirectRectangle(15, 32 + lincrement, 41, 45 + lincrement, lDocstylemauve)
            .RenderDirectRectangle(42, 32 + lincrement, 120, 45 + lincrement, lDocstylemauve)
            .RenderDirectRectangle(121, 32 + lincrement, 133, 45 + lincrement, lDocstylemauve)
            .RenderDirectRectangle(134, 32 + lincrement, 149, 45 + lincrement, lDocstylemauve)
            .RenderDirectRectangle(150, 32 + lincrement, 194, 45 + lincrement, lDocstylemauve)

            ' Each row sits 8 units below the last and is 7 units tall, so a 1-unit gap separates
            ' the rows.
            For i = 1 To lstart
                ' The fill is set again on every pass because the white tick-box fill below
                ' changes the shared style inside the same loop.
                lDocstylemauve.ShapeFillColor = Color.FromArgb(240, 210, 255)
                .RenderDirectRectangle(15, 46 + (i - 1) * 8 + lincrement, 41, 53 + (i - 1) * 8 + lincrement, lDocstylemauve)
                .RenderDirectRectangle(42, 46 + (i - 1) * 8 + lincrement, 120, 53 + (i - 1) * 8 + lincrement, lDocstylemauve)
                .RenderDirectRectangle(121, 46 + (i - 1) * 8 + lincrement, 133, 53 + (i - 1) * 8 + lincrement, lDocstylemauve)
                .RenderDirectRectangle(134, 46 + (i - 1) * 8 + lincrement, 149, 53 + (i - 1) * 8 + lincrement, lDocstylemauve)
                .RenderDirectRectangle(150, 46 + (i - 1) * 8 + lincrement, 194, 53 + (i - 1) * 8 + lincrement, lDocstylemauve)

                lDocstylemauve.ShapeFillColor = Color.FromArgb(255, 255, 255)
                ' Three 5x5 white boxes sit 1 unit inside each row under the work, school and
                ' shared captions, at x = 155, 168 and 183.
                .RenderDirectRectangle(155, 47 + (i - 1) * 8 + lincrement, 160, 52 + (i - 1) * 8 + lincrement, lDocstylemauve)
                .RenderDirectRectangle(168, 47 + (i - 1) * 8 + lincrement, 173, 52 + (i - 1) * 8 + lincrement, lDocstylemauve)
                .RenderDirectRectangle(183, 47 + (i - 1) * 8 + lincrement, 188, 52 + (i - 1) * 8 + lincrement, lDocstylemauve)

            Next

            ' White text is drawn over the mauve header. Both styles stay white after return. In
            ' the shown caller, no text drawn after the call uses either style.
            lDocstyleA14B.TextColor = Color.White
            lDocstyleA8R.TextColor = Color.White
            lstandard = "Standard"
            ' Two-line captions use the row base and base+5. The third line, at base+10, holds the
            ' smaller tick-box captions.
            .RenderDirectText(16, 32 + lincrement, lstandard, 150, 27, lDocstyleA14B)
            lstandard = "Standard name"
            .RenderDirectText(43, 32 + lincrement, lstandard, 150, 27, lDocstyleA14B)
            lstandard = "Level"
            .RenderDirectText(123, 32 + lincrement, lstandard, 150, 27, lDocstyleA14B)
            lstandard = "Credit"
            .RenderDirectText(136, 32 + lincrement, lstandard, 150, 27, lDocstyleA14B)
            lstandard = "Where Standard will"
            .RenderDirectText(155, 32 + lincrement, lstandard, 150, 27, lDocstyleA14B)
            lstandard = "number"
            .RenderDirectText(17, 37 + lincrement, lstandard, 150, 27, lDocstyleA14B)
            lstandard = "value"
            .RenderDirectText(137, 37 + lincrement, lstandard, 150, 27, lDocstyleA14B)
            lstandard = "be assessed"
            .RenderDirectText(161, 37 + lincrement, lstandard, 150, 27, lDocstyleA14B)
            ' The runs of spaces are there to place each word roughly above its tick box at x =
            ' 155, 168 and 183. Changing the spacing or the style will move the captions off the
            ' boxes.
            lstandard = "work          school               shared"

            .RenderDirectText(155, 42 + lincrement, lstandard, 150, 27, lDocstyleA8R)

        End With
    End Sub

    ''' <summary>
    ''' Prints the Gateway amendment form for one student and placement. Page one has captions,
    ''' school details, the standards grid and, when lStudent is not negative, the student and
    ''' employer values. Page two has the student and school declarations. A negative lStudent gives
    ''' a blank form with only the school details filled in.
    ''' </summary>
    Public Sub print_Gateway_Amend(ByVal lStudent As Long, ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lPlacementId As Long)

        ' The record is given its student id, placement id and year before any sPec field is read.
        ' The year comes from the last four characters of the main form's year label.
        Dim lp As New gwspec
        lp.setID(lStudent)
        lp.setplacementID(lPlacementId)
        lp.setYear(sRight(frmGWMain.lblYear.Text, 4))

        With cpd

            Dim lstring, lstring2 As String
            Dim i, ix As Integer
            Dim lAddr1, lAddr2, lAddr3, lAddr4 As Integer

            Dim lImage As Image = frmGWMain.picTEC.Image
            ' The RenderImage object is only used for its Style. Turning on stretching in both
            ' directions makes the logo fill the 61 by 18 area beside the title band.
            Dim lim As New C1.C1PrintDocument.RenderImage(cpd)

            lim.Style.ImageAlign.StretchHorz = True
            lim.Style.ImageAlign.StretchVert = True
            .RenderDirectImage(136, 11, frmGWMain.picTEC.Image, 61, 18, lim.Style)
            ' The y positions of these section bands are fixed. The captions and student values
            ' drawn below use coordinates between them, so moving a band means moving its contents
            ' as well.
            .RenderDirectRectangle(15, 11, 136, 28, lDocstyle1)
            .RenderDirectText(18, 13, "Gateway Amend Student Details", 150, 27, lDocstyle1)

            .RenderDirectRectangle(15, 30, 197, 39, lDocstyle1)
            .RenderDirectText(18, 32, "School Details", 150, 27, lDocstyle2)

            .RenderDirectRectangle(15, 61, 197, 70, lDocstyle1)
            .RenderDirectText(18, 63, "Student Details", 150, 27, lDocstyle2)

            .RenderDirectRectangle(15, 95, 197, 104, lDocstyle1)
            .RenderDirectText(18, 96, "Change Request Details", 150, 27, lDocstyle2)

            .RenderDirectRectangle(15, 113, 197, 121, lDocstyle1)
            .RenderDirectText(18, 114, "Contact Details", 150, 27, lDocstyle2)

            .RenderDirectRectangle(15, 145, 197, 154, lDocstyle1)
            .RenderDirectText(18, 147, "Gateway Placement Details", 150, 27, lDocstyle2)

            .RenderDirectRectangle(15, 214, 197, 223, lDocstyle1)
            .RenderDirectText(18, 215, "Add/Amend Standards", 150, 27, lDocstyle2)

            ' Office Use panel: a narrow box from x = 136 to 142 beside a box from 142 to 197 that
            ' holds the "Entered on/by" lines.
            .RenderDirectRectangle(136, 40, 142, 60, lDocstyle1)

            .RenderDirectText(137, 28, "Office Use", 137, 30, lDocstyle3)
            .RenderDirectRectangle(142, 40, 197, 60, lDocstyle4)

            lstring = "Entered on ........./........./........."
            .RenderDirectText(145, 45, lstring, 137, 30, lDocstyleA14R)
            lstring = "Entered by ............................."
            .RenderDirectText(145, 52, lstring, 137, 30, lDocstyleA14R)

            lstring = "School name"
            .RenderDirectText(17, 43, lstring, 137, 30, lDocstyleA14R)
            lstring = "Programme name  "
            .RenderDirectText(17, 49, lstring, 137, 30, lDocstyleA14R)
            lstring = "Programme number"
            .RenderDirectText(17, 54, lstring, 137, 30, lDocstyleA14R)
            lstring = "Edumis number"
            .RenderDirectText(92, 54, lstring, 137, 30, lDocstyleA14R)

            lstring = "Student's name"
            .RenderDirectText(17, 76, lstring, 137, 30, lDocstyleA14R)
            ' The two slashes split the name line into first, middle and last name slots, matching
            ' the captions below and the values drawn at x = 44, 73 and 105.
            lstring = "/"
            .RenderDirectText(71, 76, lstring, 137, 30, lDocstyleA14R)
            lstring = "/"
            .RenderDirectText(102, 76, lstring, 137, 30, lDocstyleA14R)

            lstring = "First name"
            .RenderDirectText(53, 81, lstring, 137, 30, lDocstyleA8R)

            lstring = "Middle name"
            .RenderDirectText(83, 81, lstring, 137, 30, lDocstyleA8R)

            lstring = "Last name"
            .RenderDirectText(115, 81, lstring, 137, 30, lDocstyleA8R)

            .RenderDirectLine(45, 84, 133, 84, lDocstyle1)

            lstring = "National Student Number"
            .RenderDirectText(145, 75, lstring, 137, 30, lDocstyleA14R)

            ' Ten boxes, each 5.5 wide, from x = 140 to 195.5, one per character of the National
            ' Student Number. The fill loop below uses the same step with a 2-unit inset.
            For i = 0 To 9
                .RenderDirectRectangle(140 + i * 5.5, 83, 145.5 + i * 5.5, 91, lDocstyle4)
            Next

            lstring = "Date of Birth"
            .RenderDirectText(17, 87, lstring, 137, 30, lDocstyleA14R)
            lstring = "Gender   Male         Female"
            .RenderDirectText(79, 87, lstring, 137, 30, lDocstyleA14R)
            .RenderDirectRectangle(104, 86, 109, 91, lDocstyle2)
            .RenderDirectRectangle(125, 86, 130, 91, lDocstyle2)

            lstring = "Which student details need to be amended? (tick)   Contact Details       Employer Details      Standard Details"
            .RenderDirectText(16, 106, lstring, 300, 30, lDocstyleA14R)

            ' The tick boxes' x positions are set to fall after each option word in the caption
            ' above. Editing the caption's spacing moves the words away from the boxes.
            .RenderDirectRectangle(125, 106, 129, 110, lDocstyle2)
            .RenderDirectRectangle(160, 106, 164, 110, lDocstyle2)
            .RenderDirectRectangle(193, 106, 197, 110, lDocstyle2)

            lstring = "Street Address"
            .RenderDirectText(17, 124, lstring, 137, 30, lDocstyleA14R)

            lstring = "Suburb"
            .RenderDirectText(17, 131, lstring, 137, 30, lDocstyleA14R)
            lstring = "Town/City"
            .RenderDirectText(98, 131, lstring, 137, 30, lDocstyleA14R)

            lstring = "Contact telephone (0   )"
            .RenderDirectText(17, 138, lstring, 137, 30, lDocstyleA14R)
            lstring = "Other telephone (0   ) "
            .RenderDirectText(98, 138, lstring, 137, 30, lDocstyleA14R)

            lstring = "Industry name (refer Gateway Handbook for codes)"
            .RenderDirectText(17, 157, lstring, 137, 30, lDocstyleA14R)

            lstring = "Start Date"
            .RenderDirectText(17, 165, lstring, 137, 30, lDocstyleA14R)

            lstring = "Employer"
            .RenderDirectText(17, 173, lstring, 137, 30, lDocstyleA14R)

            lstring = "Employer Contact"
            .RenderDirectText(17, 181, lstring, 137, 30, lDocstyleA14R)

            lstring = "Street Address"
            .RenderDirectText(17, 189, lstring, 137, 30, lDocstyleA14R)

            lstring = "Suburb"
            .RenderDirectText(17, 197, lstring, 137, 30, lDocstyleA14R)
            lstring = "Town/City"
            .RenderDirectText(98, 197, lstring, 137, 30, lDocstyleA14R)

            lstring = "Contact telephone (0   )"
            .RenderDirectText(17, 205, lstring, 137, 30, lDocstyleA14R)

            lstring = "Other telephone (0   ) "
            .RenderDirectText(98, 205, lstring, 137, 30, lDocstyleA14R)

            lstring = "Other telephone (0   ) "
            .RenderDirectText(98, 205, lstring, 137, 30, lDocstyleA14R)

            lstring = "List changed/new Unit Standards/Achievement Standards or attach a copy"
            .RenderDirectText(17, 224, lstring, 137, 30, lDocstyleA14B)

            lstring = "Printed using Selbetor Software Ltd's Gateway software"
            .RenderDirectText(17, 292, lstring, 137, 30, lDocstyleA8R)

            ' The site name is shown when the program is not in multi-school mode, or when the
            ' selection is "All students". Otherwise the selected school name is shown.
            If Not bMulti Or (bMulti And sSchool = "All students") Then
                .RenderDirectText(42, 42, sSitename, 137, 30, lDocstyleA20B)
            Else
                .RenderDirectText(42, 42, sSchool, 137, 30, lDocstyleA20B)
            End If

            .RenderDirectText(53, 48, "Gateway", 137, 30, lDocstyleA20B)

            ' Optional settings are printed only when they are not empty, so a missing setting
            ' leaves the blank line.
            lstring2 = get_default("Programme Number")
            If lstring2 <> "" Then
                .RenderDirectText(53, 54, lstring2, 137, 30, lDocstyleA20B)
            End If

            lstring2 = get_default("Schoolnumber")
            If lstring2 <> "" Then
                .RenderDirectText(120, 54, lstring2, 137, 30, lDocstyleA20B)
            End If
            ' iCount = 0 puts the 5-row grid below the "Add/Amend Standards" band (214–223) and
            ' its caption at 224. Its header band starts at 230.
            draw_top_table(cpd, 0)

            ' Student values are filled in only for a non-negative id. A negative id skips this
            ' block and leaves a blank form.
            If lStudent >= 0 Then
                lstring2 = lp.sPec(2)
                ' The field is split at its first space into the first-name and middle-name slots.
                ' Example: "Aa Bb Cc" gives ix = 3, so "Aa" goes at x = 44 and the last 8−3 = 5
                ' characters, "Bb Cc", go at x = 73. With no space, the whole value goes in the
                ' first slot.
                ix = InStr(lstring2, " ")
                If ix > 0 Then
                    .RenderDirectText(44, 74, sLeft(lstring2, ix - 1), 137, 30, lDocstyleA20B)
                    .RenderDirectText(73, 74, sRight(lstring2, Len(lstring2) - ix), 137, 30, lDocstyleA20B)
                Else
                    .RenderDirectText(44, 74, lstring2, 137, 30, lDocstyleA20B)
                End If
                lstring2 = lp.sPec(1)
                .RenderDirectText(105, 74, lstring2, 137, 30, lDocstyleA20B)

                lstring = lp.sPec(20)
                .RenderDirectText(46, 85, lstring, 137, 30, lDocstyleA20B)

                ' Address fields 6–10 are read from the top down. The highest non-empty field
                ' among 10, 9, 8 and 7 is printed as Town/City, and ix records which field it was.
                lstring = lp.sPec(10)
                ix = 10
                If lstring = "" Then lstring = lp.sPec(9) : ix = 9
                If lstring = "" Then lstring = lp.sPec(8) : ix = 8
                If lstring = "" Then lstring = lp.sPec(7) : ix = 7
                .RenderDirectText(120, 130, lstring, 137, 30, lDocstyleA20B)
                lstring = ""
                ' The field just below the town becomes the suburb. If that field is empty, one
                ' more field down is tried, but never below 7.
                If ix > 7 Then
                    ix = ix - 1
                    lstring = lp.sPec(ix)
                End If
                If ix > 7 And lstring = "" Then
                    ix = ix - 1
                    lstring = lp.sPec(ix)
                End If
                .RenderDirectText(34, 130, lstring, 137, 30, lDocstyleA20B)

                lstring = ""
                ' All fields below the suburb, down to 6, are joined in ascending order by
                ' prepending with ", ". Example: town in 9 and suburb in 8 give the street
                ' "sPec(6), sPec(7)".
                For i = ix - 1 To 6 Step -1
                    If lstring <> "" Then lstring = ", " & lstring
                    lstring = lp.sPec(i) & lstring
                Next
                .RenderDirectText(46, 123, lstring, 137, 30, lDocstyleA20B)

                lstring2 = lp.sPec(15)

                ' Only the first letter is checked. "M" or "F" draws a cross in the matching box,
                ' and any other value leaves both boxes empty.
                If Left(lstring2, 1) = "M" Then
                    .RenderDirectLine(104, 86, 109, 91, lDocstyle1)
                    .RenderDirectLine(104, 91, 109, 86, lDocstyle1)
                ElseIf Left(lstring2, 1) = "F" Then
                    .RenderDirectLine(125, 86, 130, 91, lDocstyle1)
                    .RenderDirectLine(125, 91, 130, 86, lDocstyle1)
                End If
                ' The number is padded on the left with spaces to 10 characters and cut to its
                ' last 10. Example: "12345" becomes "     12345", so its digits fill boxes 6–10,
                ' right-aligned.
                lstring = Right("          " & lp.sPec(5), 10)

                For i = 1 To 10
                    .RenderDirectText(142 + (i - 1) * 5.5, 84, Mid(lstring, i, 1), 10, 8, lDocstyleA20B)

                Next

                ' Record fields are placed beside their captions: the two telephone lines at y =
                ' 138, then the Start Date, Employer and Employer Contact lines at 164, 172 and
                ' 180.
                lstring2 = lp.sPec(12)
                .RenderDirectText(58, 138, lstring2, 137, 30, lDocstyleA20B)
                lstring2 = lp.sPec(13)
                .RenderDirectText(135, 138, lstring2, 137, 30, lDocstyleA20B)
                lstring2 = lp.sPec(105)
                .RenderDirectText(50, 164, lstring2, 237, 30, lDocstyleA20B)
                lstring = lp.sPec(104)
                .RenderDirectText(50, 172, lstring, 237, 30, lDocstyleA20B)
                lstring = lp.sPec(114)
                .RenderDirectText(50, 180, lstring, 237, 30, lDocstyleA20B)

                ' The "Employer address" setting chooses which block of record fields holds the
                ' employer address. A value that Val reads as 0, including an empty or non-numeric
                ' value, selects 128–131. Anything else selects 115–118.
                If Val(get_default("Employer address")) = 0 Then
                    lAddr1 = 128 : lAddr2 = 129 : lAddr3 = 130 : lAddr4 = 131
                Else
                    lAddr1 = 115 : lAddr2 = 116 : lAddr3 = 117 : lAddr4 = 118
                End If

                ' Same top-down scan as the student address, but over the four chosen fields. The
                ' highest non-empty of lAddr4, lAddr3 and lAddr2 becomes Town/City.
                lstring = lp.sPec(lAddr4)
                ix = lAddr4
                If lstring = "" Then lstring = lp.sPec(lAddr3) : ix = lAddr3
                If lstring = "" Then lstring = lp.sPec(lAddr2) : ix = lAddr2
                .RenderDirectText(120, 196, lstring, 137, 30, lDocstyleA20B)
                lstring = ""
                ' Only one step down is taken for the suburb, and only while ix is above lAddr2.
                ' So when the town came from lAddr2, the suburb is left blank.
                If ix > lAddr2 Then
                    ix = ix - 1
                    lstring = lp.sPec(ix)
                End If
                .RenderDirectText(35, 196, lstring, 137, 30, lDocstyleA20B)
                lstring = ""
                ' The street line joins the remaining fields from lAddr1 up to the one below the
                ' suburb. Example: with 128–131 and the town in 130, the suburb is 129 and the
                ' street is just field 128.
                For i = ix - 1 To lAddr1 Step -1
                    If lstring <> "" Then lstring = ", " & lstring
                    lstring = lp.sPec(i) & lstring
                Next
                .RenderDirectText(45, 188, lstring, 137, 30, lDocstyleA20B)

                lstring2 = lp.sPec(119)
                .RenderDirectText(58, 204, lstring2, 137, 30, lDocstyleA20B)
                lstring2 = lp.sPec(120)
                .RenderDirectText(145, 204, lstring2, 137, 30, lDocstyleA20B)


            End If

            ' The declarations go on a new page, so they print the same way whether or not the
            ' student values above were filled.
            .NewPage()
            .RenderDirectRectangle(15, 13, 197, 24, lDocstyle1)
            .RenderDirectText(18, 15, "Student Declaration", 150, 27, lDocstyle2)

            .RenderDirectRectangle(15, 142, 197, 152, lDocstyle1)
            .RenderDirectText(18, 144, "School declaration", 150, 27, lDocstyle2)

            lstring = "I declare that all of the information on this form is true and correct."
            .RenderDirectText(16, 26, lstring, 250, 27, lDocstyleA12B)
            lstring = "I authorise the school to submit to the Tertiary Education Commission (TEC) the information contained on this form and in any"
            .RenderDirectText(16, 31, lstring, 250, 27, lDocstyleA12R)
            lstring = "supporting documentation. Where the information is submitted electronically the school may not alter any of the information, except"
            .RenderDirectText(16, 35, lstring, 250, 27, lDocstyleA12R)
            lstring = "to correct any obvious typographical error (and where such a correction is made the school is to note the correction on the form)."
            .RenderDirectText(16, 39, lstring, 250, 27, lDocstyleA12R)
            lstring = "I agree to notify the provider if any of the information I have provided changes."
            .RenderDirectText(16, 43, lstring, 250, 27, lDocstyleA12R)
            lstring = "I acknowledge that:"
            .RenderDirectText(16, 47, lstring, 250, 27, lDocstyleA12R)
            lstring = "1.  The information provided on this form is being collected and will be held by both the school, to enable it to enrol me in the"
            .RenderDirectText(16, 51, lstring, 250, 27, lDocstyleA12R)
            lstring = "programme specified, and the TEC, to enable it to provide and monitor funding in relation to that programme. The"
            .RenderDirectText(16, 55, lstring, 250, 27, lDocstyleA12R)
            lstring = "information may also be used for the other purposes set out in this section."
            .RenderDirectText(16, 59, lstring, 250, 27, lDocstyleA12R)
            lstring = "2.  If I do not provide the information required I may not be able to be enrolled in the programme I wish to take."
            .RenderDirectText(16, 63, lstring, 250, 27, lDocstyleA12R)
            lstring = "3.  Under the Privacy Act 1993 I have a right to access and to request correction of any of my personal information provided"
            .RenderDirectText(16, 67, lstring, 250, 27, lDocstyleA12R)
            lstring = "to the school and the TEC. I can contact the school at the address set out in my contract with it, and the TEC at"
            .RenderDirectText(16, 71, lstring, 250, 27, lDocstyleA12R)
            lstring = "PO Box 27-048, Wellington."
            .RenderDirectText(16, 75, lstring, 250, 27, lDocstyleA12R)
            lstring = "I authorise the school and the TEC to collect from and disclose to other Training providers/brokers, Work and Income New Zealand,"
            .RenderDirectText(16, 80, lstring, 250, 27, lDocstyleA12R)
            lstring = "Ministry of Education, New Zealand Qualifications Authority, Workbridge, Studylink and employers, information that is required to:"
            .RenderDirectText(16, 85, lstring, 250, 27, lDocstyleA12R)
            lstring = "1.  verify my eligibility for and record my progress on this and future training or to confirm an employment outcome"
            .RenderDirectText(16, 90, lstring, 250, 27, lDocstyleA12R)
            lstring = "2.  confirm credits that I have or may achieve on the National Qualifications Framework, and/or"
            .RenderDirectText(16, 95, lstring, 250, 27, lDocstyleA12R)
            lstring = "3.  compile information for statistical purposes."
            .RenderDirectText(16, 100, lstring, 250, 27, lDocstyleA12R)
            lstring = "I acknowledge that the TEC or its agents may undertake evaluations of Gateway that I may be invited to take part in interviews as"
            .RenderDirectText(16, 105, lstring, 250, 27, lDocstyleA12R)
            lstring = "part of these evaluations. I understand that standard research ethics procedures will be followed, including protecting my identity"
            .RenderDirectText(16, 109, lstring, 250, 27, lDocstyleA12R)
            lstring = "and obtaining my personal consent."
            .RenderDirectText(16, 113, lstring, 250, 27, lDocstyleA12R)
            lstring = "Signed ........................................................................... Date ....../....../........."
            ' Signature and name lines use a larger bold style so they stand out from the
            ' declaration text.
            .RenderDirectText(16, 123, lstring, 250, 27, lDocstyleA20B)
            lstring = "Print name ....................................................................................................."
            .RenderDirectText(16, 132, lstring, 250, 27, lDocstyleA20B)

            lstring = "1.  I certify that this student meets the eligibility criteria to participate in the Gateway programme."
            .RenderDirectText(16, 157, lstring, 250, 27, lDocstyleA12R)
            lstring = "2.  I certify that, to the best of my knowledge and belief, the information relating to this leaner is true and correct."
            .RenderDirectText(16, 161, lstring, 250, 27, lDocstyleA12R)
            lstring = "3.  I have verified that this student has signed the student declaration."
            .RenderDirectText(16, 165, lstring, 250, 27, lDocstyleA12R)
            lstring = "Signed ........................................................................... Date ....../....../........."
            .RenderDirectText(16, 175, lstring, 250, 27, lDocstyleA20B)
            lstring = "Print name ....................................................................................................."
            .RenderDirectText(16, 183, lstring, 250, 27, lDocstyleA20B)

            ' A second form image is stretched into a 33 by 25 area near the bottom right of the
            ' declarations page.
            Dim lImage2 As Image = frmGWMain.picGW.Image
            Dim lim2 As New C1.C1PrintDocument.RenderImage(cpd)

            lim2.Style.ImageAlign.StretchHorz = True
            lim2.Style.ImageAlign.StretchVert = True
            .RenderDirectImage(164, 257, lImage2, 33, 25, lim2.Style)

        End With
    End Sub


End Module
End Namespace
