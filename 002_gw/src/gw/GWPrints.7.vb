' Prints a two-part Gateway student enrolment form into a C1PrintDocument at fixed page positions,
' then lists the student's unit standards. The first page draws the printed labels, boxes and
' ethnicity grid, and then fills them from a gwspec loaded for the student, placement and year.
' The second page prints the declarations, and the unit rows are drawn on it eight to a page
' through draw_top_table. Field values come from gwspec by numeric index. Unit rows come from
' several database tables, each read through its own WDABase that is opened, filled and disposed
' in turn.
Namespace gw
Partial Module GWPrints
    ''' <summary>
    ''' A negative lStudent prints a blank form with no student fields and no unit rows.
    ''' lPlacementId selects rows in [Placement units], while sPlacementtitle is matched as text
    ''' against [Placement ID] in [Student courses]. The form is appended to cpd, which the caller
    ''' must already have started, and it adds at least one page break.
    ''' </summary>
    Public Sub print_Gateway_Enrolment(ByVal lStudent As Long, ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal lPlacementId As Long, ByVal sPlacementtitle As String)
        Dim S As String
        Dim specs As New gwspec
        Dim unitno As Integer, unitcode As String, unitname As String
        Dim lags As Integer, lualign As Integer, laddr3 As Integer, laddr4 As Integer, ELAC As String
        Dim page2ut As Integer, page2ur As Integer, tunitno As Integer, page2recorded As Integer
        Dim rimg As C1.C1PrintDocument.RenderImage
        Dim img As Image
        Dim j As Integer, c As Integer, y As Integer, z As Integer
        Dim xs As System.Data.DataTable
        Dim wdaxs As WDABase
        Dim courses As System.Data.DataTable
        Dim wdacourses As WDABase
        Dim units As System.Data.DataTable
        Dim wdaunits As WDABase
        Dim foundit As System.Data.DataTable
        Dim wdafoundit As WDABase


        'Get specifics & specimen
        specs.setID(lStudent)
        specs.setplacementID(lPlacementId)
        ' The year comes from the main form's year label through sRight(...,4). CLng throws if the
        ' result is not numeric, so a label that does not end in a year stops the print here.
        specs.setYear(CLng(sRight(frmGWMain.lblYear.Text, 4)))
        ' This runs only while the "Empadd" setting is empty: it shows the notice once and then
        ' stores "1", so later prints skip it.
        If basGW.get_default("Empadd") = "" Then
            MsgBox("You can determine which of the employer's two addresses" & Chr(13) & _
                  "are printed by setting your preference under 'Configuration'" & Chr(13) & _
                  "The choice is currently set to 'Physical address'")
            basGW.save_default("Empadd", "1")
        End If

        ' Only the .NewPage calls rely on the With block; every other call names cpd explicitly.
        With cpd
        'First page (Top of Enrolment form)
        'Put Gateway logos
        img = frmGWMain.picTEC.Image

        ' This RenderImage is never added to the document; it is created only to get a style with
        ' stretching switched on, which RenderDirectImage then uses to fit the logo into its 61 by
        ' 18 area.
        rimg = New C1.C1PrintDocument.RenderImage(cpd)    'TEC/STAR logo
        rimg.Style.ImageAlign.StretchHorz = True
        rimg.Style.ImageAlign.StretchVert = True
        cpd.RenderDirectImage(136, 11, frmGWMain.picTEC.Image, 61, 18, rimg.Style)

        ' The title box and title text share lDocstyle1. The four section headers below use
        ' lDocstyle1 for the box and lDocstyle2 for the text, which sets them apart from the plain
        ' field labels.
        cpd.RenderDirectRectangle(15, 11, 136, 28, lDocstyle1)
        cpd.RenderDirectText(18, 13, "Gateway Student Enrolment", 150, 27, lDocstyle1)

        ' The section header boxes at heights 64, 122, 187 and 250 split page one into student,
        ' statistical, placement and duration areas; the field labels and values further down are
        ' placed between these heights.
        cpd.RenderDirectRectangle(15, 64, 130, 73, lDocstyle1)
        cpd.RenderDirectText(18, 66, "Student Details", 150, 27, lDocstyle2)
        cpd.RenderDirectRectangle(15, 122, 130, 131, lDocstyle1)
        cpd.RenderDirectText(18, 124, "Statistical Information", 150, 27, lDocstyle2)
        cpd.RenderDirectRectangle(15, 187, 130, 196, lDocstyle1)
        cpd.RenderDirectText(18, 189, "Placement Details", 150, 27, lDocstyle2)
        cpd.RenderDirectRectangle(15, 250, 130, 259, lDocstyle1)
        cpd.RenderDirectText(18, 252, "Duration of Placement with Employer", 150, 27, lDocstyle2)

        ' The narrow box to the left and the wider lDocstyle4 box beside it form the Office Use
        ' panel to the right of the title. Its "Entered on/by" lines are left blank for manual
        ' entry.
        cpd.RenderDirectRectangle(136, 39, 142, 59, lDocstyle1)
        cpd.RenderDirectText(137, 27, "Office Use", 137, 30, lDocstyle3)
        cpd.RenderDirectRectangle(142, 39, 197, 59, lDocstyle4)
        S = "Entered on ........./........./........."
        cpd.RenderDirectText(145, 44, S, 137, 30, lDocstyleA14R)
        S = "Entered by ............................."
        cpd.RenderDirectText(145, 51, S, 137, 30, lDocstyleA14R)

        S = "School name"
        cpd.RenderDirectText(17, 36, S, 137, 30, lDocstyleA14R)
        S = "Programme name  "
        cpd.RenderDirectText(17, 43, S, 137, 30, lDocstyleA14R)
        S = "Programme number"
        cpd.RenderDirectText(17, 50, S, 137, 30, lDocstyleA14R)
        S = "Edumis number"
        cpd.RenderDirectText(92, 50, S, 137, 30, lDocstyleA14R)
        S = "Student's name"
        cpd.RenderDirectText(17, 78, S, 137, 30, lDocstyleA14R)
        S = "/"
        cpd.RenderDirectText(71, 78, S, 137, 30, lDocstyleA14R)
        S = "/"
        cpd.RenderDirectText(102, 78, S, 137, 30, lDocstyleA14R)
        S = "First name"
        cpd.RenderDirectText(53, 83, S, 137, 30, lDocstyleA8R)
        S = "Middle name"
        cpd.RenderDirectText(83, 83, S, 137, 30, lDocstyleA8R)
        S = "Last name"
        cpd.RenderDirectText(115, 83, S, 137, 30, lDocstyleA8R)
        cpd.RenderDirectLine(45, 83, 133, 83, lDocstyle1)
        S = "National Student Number"
        cpd.RenderDirectText(145, 77, S, 137, 30, lDocstyleA14R)
        ' Ten boxes 5.5 units apart, starting at x=140, hold one National Student Number character
        ' each; the fill step further down writes into them by the same spacing.
        For j = 0 To 9
            cpd.RenderDirectRectangle(140 + j * 5.5, 85, 145.5 + j * 5.5, 93, lDocstyle4)
        Next j
        S = "Date of Birth"
        cpd.RenderDirectText(17, 86, S, 137, 30, lDocstyleA14R)
        S = "Gender   Male         Female"
        cpd.RenderDirectText(79, 86, S, 137, 30, lDocstyleA14R)
        S = "Street Address"
        cpd.RenderDirectText(17, 93, S, 137, 30, lDocstyleA14R)
        S = "Suburb"
        cpd.RenderDirectText(17, 100, S, 137, 30, lDocstyleA14R)
        S = "Town/City"
        cpd.RenderDirectText(98, 100, S, 137, 30, lDocstyleA14R)
        S = "Contact telephone)"
        cpd.RenderDirectText(17, 107, S, 137, 30, lDocstyleA14R)
        S = "Other telephone "
        cpd.RenderDirectText(98, 107, S, 137, 30, lDocstyleA14R)
        S = "School Year"
        cpd.RenderDirectText(17, 114, S, 137, 30, lDocstyleA14R)
        ' These two small boxes sit after "Male" and "Female" in the gender label; the gender step
        ' draws a cross over exactly these corners.
        cpd.RenderDirectRectangle(104, 86, 109, 91, lDocstyle2)
        cpd.RenderDirectRectangle(125, 86, 130, 91, lDocstyle2)

        cpd.RenderDirectText(17, 133, "Ethnicity", 137, 30, lDocstyleA14R)
        cpd.RenderDirectText(34, 133, "(please tick at least one)", 137, 30, lDocstyleA14R)
        cpd.RenderDirectText(17, 172, "If NZ Maori, please state :", 137, 30, lDocstyleA14R)
        cpd.RenderDirectText(17, 177, "Main tribal affiliation", 137, 30, lDocstyleA14R)
        cpd.RenderDirectText(17, 182, "Other tribal affiliations", 137, 30, lDocstyleA14R)
        cpd.RenderDirectLine(55, 180, 197, 180, lDocstyle1)
        cpd.RenderDirectLine(55, 185, 197, 185, lDocstyle1)
        ' The ethnicity labels are laid out in five columns. Each label's x is tuned by hand so
        ' that its text ends just before the tick box drawn for that column in the loop below.
        cpd.RenderDirectText(19, 138, "NZ European/Pakeha", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(39.2, 143, "Niuean", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(41, 148, "Indian", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(39.4, 153, "Filipino", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(41, 158, "Dutch", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(38, 163, "German", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(40, 168, "African", 137, 30, lDocstyleA12R)

        cpd.RenderDirectText(75, 138, "Maori", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(68, 143, "Tokelauan", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(71, 148, "Chinese", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(67, 153, "Cambodian", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(74, 158, "Greek", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(69, 163, "Australian", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(62, 168, "Other Ethnicity", 137, 30, lDocstyleA12R)

        cpd.RenderDirectText(105, 138, "Samoan", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(109, 143, "Fijian", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(103, 148, "Japanese", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(100, 153, "Vietnamese", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(108, 158, "Polish", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(94, 163, "Other European", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(101, 168, "Not Stated", 137, 30, lDocstyleA12R)

        cpd.RenderDirectText(132, 138, "Cook Islands Maori", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(129, 143, "Other Pacific Peoples", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(149, 148, "Korean", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(127, 153, "Other Southeast Asian", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(143, 158, "South Slav", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(138, 163, "Middle Eastern", 137, 30, lDocstyleA12R)

        cpd.RenderDirectText(180, 138, "Tongan", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(176, 143, "Sri Lankan", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(175, 148, "Other Asian", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(175, 153, "British/Irish", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(182, 158, "Italian", 137, 30, lDocstyleA12R)
        cpd.RenderDirectText(170, 163, "Latin American", 137, 30, lDocstyleA12R)

        ' Each pass draws one row of tick boxes, 5 units below the one before, starting at 138.
        ' Rows 1 to 7 fill the columns at x 50, 84 and 118, while the columns at 160 and 192 stop
        ' after row 6 because they carry only six labels.
        For j = 1 To 7
            cpd.RenderDirectRectangle(50, 138 + (j - 1) * 5, 53.8, 142 + (j - 1) * 5, lDocstyle2)
            cpd.RenderDirectRectangle(84, 138 + (j - 1) * 5, 87.8, 142 + (j - 1) * 5, lDocstyle2)
            cpd.RenderDirectRectangle(118, 138 + (j - 1) * 5, 121.8, 142 + (j - 1) * 5, lDocstyle2)
            If j < 7 Then
                cpd.RenderDirectRectangle(160, 138 + (j - 1) * 5, 163.8, 142 + (j - 1) * 5, lDocstyle2)
                cpd.RenderDirectRectangle(192, 138 + (j - 1) * 5, 195.8, 142 + (j - 1) * 5, lDocstyle2)
            End If
        Next j

        S = "Industry name (refer Gateway Handbook for codes)"
        cpd.RenderDirectText(17, 202, S, 137, 30, lDocstyleA14R)
        S = "Employer"
        cpd.RenderDirectText(17, 210, S, 137, 30, lDocstyleA14R)
        S = "Contact"
        cpd.RenderDirectText(123, 210, S, 137, 30, lDocstyleA14R)
        S = "Employer Address"
        cpd.RenderDirectText(17, 218, S, 137, 30, lDocstyleA14R)
        S = "Suburb"
        cpd.RenderDirectText(17, 236, S, 137, 30, lDocstyleA14R)
        S = "Town/City"
        cpd.RenderDirectText(97, 236, S, 137, 30, lDocstyleA14R)
        S = "Contact telephone number (0   )"
        cpd.RenderDirectText(17, 244, S, 137, 30, lDocstyleA14R)
        S = "Start Date"
        cpd.RenderDirectText(17, 263, S, 137, 30, lDocstyleA14R)
        S = "Proposed Number of Weeks"
        cpd.RenderDirectText(17, 270, S, 137, 30, lDocstyleA14R)
        S = "Proposed hours per week"
        cpd.RenderDirectText(17, 277, S, 137, 30, lDocstyleA14R)

        S = "Printed using Selbetor Software Ltd's Gateway software"
        cpd.RenderDirectText(17, 287, S, 137, 30, lDocstyleA8R)
        ' And binds tighter than Or here, so the site name prints when only one site is in use, or
        ' when the "All students" view is selected; otherwise the selected school's name prints in
        ' its place.
        If Not bMulti Or bMulti And sSchool = "All students" Then
            cpd.RenderDirectText(42, 35, sSitename, 337, 30, lDocstyleA20B)
        Else
            cpd.RenderDirectText(42, 35, sSchool, 337, 30, lDocstyleA20B)
        End If

        cpd.RenderDirectText(53, 42, "Gateway", 137, 30, lDocstyleA20B)

        ' The programme number and school number come from saved settings and print only when set,
        ' leaving the dotted area blank otherwise.
        S = basGW.get_default("Programme Number")
        If S <> "" Then
            cpd.RenderDirectText(53, 49, S, 137, 30, lDocstyleA20B)
        End If

        S = basGW.get_default("Schoolnumber")
        If S <> "" Then
            cpd.RenderDirectText(120, 49, S, 137, 30, lDocstyleA20B)
        End If

        ' Every student field below is skipped for a negative student ID, so the same layout
        ' doubles as a blank form for hand completion.
        If lStudent >= 0 Then
            ' The given names are split at the first space: the text before it goes under "First
            ' name" and the rest under "Middle name". For example "one two three" prints "one" and
            ' "two three"; with no space the whole value goes in the first-name column.
            S = specs.sPec(2)
            y = InStr(S, " ")
            If y > 0 Then
                cpd.RenderDirectText(44, 77, sLeft(S, y - 1), 137, 30, lDocstyleA20B)
                cpd.RenderDirectText(73, 77, sRight(S, Len(S) - y), 137, 30, lDocstyleA20B)
            Else
                cpd.RenderDirectText(44, 77, S, 137, 30, lDocstyleA20B)
            End If

            S = specs.sPec(1)
            cpd.RenderDirectText(105, 77, S, 137, 30, lDocstyleA20B)

            S = specs.sPec(20)
            cpd.RenderDirectText(46, 85, S, 137, 30, lDocstyleA20B)

            S = specs.sPec(10)
            y = 10
            If S = "" Then S = specs.sPec(9) : y = 9
            If S = "" Then S = specs.sPec(8) : y = 8
            If S = "" Then S = specs.sPec(7) : y = 7

            ' A non-empty sPec(11) is appended after the town, separated by a comma, before the
            ' combined text is printed in the Town/City area.
            ELAC = specs.sPec(11)
            If ELAC <> "" Then S = S & ", " & ELAC
            cpd.RenderDirectText(120, 99, S, 137, 30, lDocstyleA20B)

            ' The suburb is the line just before the town. If that line is empty and y is still
            ' above 7, it steps back one more line, so an empty gap between suburb and town is
            ' skipped.
            S = ""
            If y > 7 Then y = y - 1 : S = specs.sPec(y)
            If y > 7 And S = "" Then y = y - 1 : S = specs.sPec(y)
            cpd.RenderDirectText(34, 99, S, 137, 30, lDocstyleA20B)

            S = ""
            For j = (y - 1) To 6 Step -1
                If S <> "" Then S = ", " & S
                S = specs.sPec(j) & S
            Next j
            cpd.RenderDirectText(46, 92, S, 137, 30, lDocstyleA20B)

            ' Only a first character of upper-case "M" or "F" crosses a box; any other value,
            ' including an empty one, leaves both gender boxes blank.
            S = specs.sPec(15)
            If Left(S, 1) = "M" Then
                cpd.RenderDirectLine(104, 86, 109, 91, lDocstyle1)
                cpd.RenderDirectLine(104, 91, 109, 86, lDocstyle1)
            ElseIf Left(S, 1) = "F" Then
                cpd.RenderDirectLine(125, 86, 130, 91, lDocstyle1)
                cpd.RenderDirectLine(125, 91, 130, 86, lDocstyle1)
            End If

            ' Padding with ten spaces and then keeping the rightmost ten characters right-aligns
            ' the number in the boxes. "12345" fills the last five boxes, and a value longer than
            ' ten keeps only its last ten characters. Each character is drawn 2 units inside its
            ' box.
            S = Right("          " & specs.sPec(5), 10)
            For j = 1 To 10
                cpd.RenderDirectText(142 + (j - 1) * 5.5, 86, Mid(S, j, 1), 10, 8, lDocstyleA20B)
            Next j
            S = specs.sPec(12)
            cpd.RenderDirectText(58, 106, S, 137, 30, lDocstyleA20B)
            S = specs.sPec(13)
            cpd.RenderDirectText(135, 106, S, 137, 30, lDocstyleA20B)
            S = specs.sPec(4)
            cpd.RenderDirectText(46, 113, S, 137, 30, lDocstyleA20B)

            ' A single ethnicity value is matched exactly and case-sensitively, and crosses at
            ' most one box. Several spellings map to the first box, and any value not listed
            ' leaves every box unticked.
            S = specs.sPec(16)
            Select Case S
                Case "NZ European/Pakeha", "European", "NZ European", "New Zealand European"
                    cpd.RenderDirectLine(50, 138, 54, 142, lDocstyle1)
                    cpd.RenderDirectLine(54, 138, 50, 142, lDocstyle1)
                Case "Niuean"
                    cpd.RenderDirectLine(50, 143, 54, 147, lDocstyle1)
                    cpd.RenderDirectLine(54, 143, 50, 147, lDocstyle1)
                Case "Indian"
                    cpd.RenderDirectLine(50, 148, 54, 152, lDocstyle1)
                    cpd.RenderDirectLine(54, 148, 50, 152, lDocstyle1)
                Case "Filipino"
                    cpd.RenderDirectLine(50, 153, 54, 157, lDocstyle1)
                    cpd.RenderDirectLine(54, 153, 50, 157, lDocstyle1)
                Case "Dutch"
                    cpd.RenderDirectLine(50, 158, 54, 162, lDocstyle1)
                    cpd.RenderDirectLine(54, 158, 50, 162, lDocstyle1)
                Case "German"
                    cpd.RenderDirectLine(50, 163, 54, 167, lDocstyle1)
                    cpd.RenderDirectLine(54, 163, 50, 167, lDocstyle1)
                Case "African"
                    cpd.RenderDirectLine(50, 168, 54, 172, lDocstyle1)
                    cpd.RenderDirectLine(54, 168, 50, 172, lDocstyle1)

                Case "Maori", "NZ Maori"
                    cpd.RenderDirectLine(84, 138, 88, 142, lDocstyle1)
                    cpd.RenderDirectLine(88, 138, 84, 142, lDocstyle1)
                Case "Tokelauan"
                    cpd.RenderDirectLine(84, 143, 88, 147, lDocstyle1)
                    cpd.RenderDirectLine(88, 143, 84, 147, lDocstyle1)
                Case "Chinese"
                    cpd.RenderDirectLine(84, 148, 88, 152, lDocstyle1)
                    cpd.RenderDirectLine(88, 148, 84, 152, lDocstyle1)
                Case "Cambodian"
                    cpd.RenderDirectLine(84, 153, 88, 157, lDocstyle1)
                    cpd.RenderDirectLine(88, 153, 84, 157, lDocstyle1)
                Case "Greek"
                    cpd.RenderDirectLine(84, 158, 88, 162, lDocstyle1)
                    cpd.RenderDirectLine(88, 158, 84, 162, lDocstyle1)
                Case "Australian"
                    cpd.RenderDirectLine(84, 163, 88, 167, lDocstyle1)
                    cpd.RenderDirectLine(88, 163, 84, 167, lDocstyle1)
                Case "Other Ethnicity"
                    cpd.RenderDirectLine(84, 168, 88, 172, lDocstyle1)
                    cpd.RenderDirectLine(88, 168, 84, 172, lDocstyle1)

                Case "Samoan"
                    cpd.RenderDirectLine(118, 138, 122, 142, lDocstyle1)
                    cpd.RenderDirectLine(122, 138, 118, 142, lDocstyle1)
                Case "Fijian"
                    cpd.RenderDirectLine(118, 143, 122, 147, lDocstyle1)
                    cpd.RenderDirectLine(122, 143, 118, 147, lDocstyle1)
                Case "Japanese"
                    cpd.RenderDirectLine(118, 148, 122, 152, lDocstyle1)
                    cpd.RenderDirectLine(122, 148, 118, 152, lDocstyle1)
                Case "Vietnamese"
                    cpd.RenderDirectLine(118, 153, 122, 157, lDocstyle1)
                    cpd.RenderDirectLine(122, 153, 118, 157, lDocstyle1)
                Case "Polish"
                    cpd.RenderDirectLine(118, 158, 122, 162, lDocstyle1)
                    cpd.RenderDirectLine(122, 158, 118, 162, lDocstyle1)
                Case "Other European"
                    cpd.RenderDirectLine(118, 163, 122, 167, lDocstyle1)
                    cpd.RenderDirectLine(122, 163, 118, 167, lDocstyle1)
                Case "Not Stated"
                    cpd.RenderDirectLine(118, 168, 122, 172, lDocstyle1)
                    cpd.RenderDirectLine(122, 168, 118, 172, lDocstyle1)

                Case "Cook Islands Maori"
                    cpd.RenderDirectLine(160, 138, 164, 142, lDocstyle1)
                    cpd.RenderDirectLine(164, 138, 160, 142, lDocstyle1)
                Case "Other Pacific Peoples"
                    cpd.RenderDirectLine(160, 143, 164, 147, lDocstyle1)
                    cpd.RenderDirectLine(164, 143, 160, 147, lDocstyle1)
                Case "Korean"
                    cpd.RenderDirectLine(160, 148, 164, 152, lDocstyle1)
                    cpd.RenderDirectLine(164, 148, 160, 152, lDocstyle1)
                Case "Other Southeast Asian"
                    cpd.RenderDirectLine(160, 153, 164, 157, lDocstyle1)
                    cpd.RenderDirectLine(164, 153, 160, 157, lDocstyle1)
                Case "South Slav"
                    cpd.RenderDirectLine(160, 158, 164, 162, lDocstyle1)
                    cpd.RenderDirectLine(164, 158, 160, 162, lDocstyle1)
                Case "Middle Eastern"
                    cpd.RenderDirectLine(160, 163, 164, 167, lDocstyle1)
                    cpd.RenderDirectLine(164, 163, 160, 167, lDocstyle1)

                Case "Tongan"
                    cpd.RenderDirectLine(192, 138, 196, 142, lDocstyle1)
                    cpd.RenderDirectLine(196, 138, 192, 142, lDocstyle1)
                Case "Sri Lankan"
                    cpd.RenderDirectLine(192, 143, 196, 147, lDocstyle1)
                    cpd.RenderDirectLine(196, 143, 192, 147, lDocstyle1)
                Case "Other Asian"
                    cpd.RenderDirectLine(192, 148, 196, 152, lDocstyle1)
                    cpd.RenderDirectLine(196, 148, 192, 152, lDocstyle1)
                Case "British/Irish"
                    cpd.RenderDirectLine(192, 153, 196, 157, lDocstyle1)
                    cpd.RenderDirectLine(196, 153, 192, 157, lDocstyle1)
                Case "Italian"
                    cpd.RenderDirectLine(192, 158, 196, 162, lDocstyle1)
                    cpd.RenderDirectLine(196, 158, 192, 162, lDocstyle1)
                Case "Latin American"
                    cpd.RenderDirectLine(192, 163, 196, 167, lDocstyle1)
                    cpd.RenderDirectLine(196, 163, 192, 167, lDocstyle1)
            End Select

            ' Industry, employer and contact print beside their labels on the Placement Details
            ' lines.
            cpd.RenderDirectText(105, 201, specs.sPec(103), 137, 30, lDocstyleA20B)
            cpd.RenderDirectText(35, 209, specs.sPec(104), 137, 30, lDocstyleA20B)
            cpd.RenderDirectText(141, 209, specs.sPec(114), 137, 30, lDocstyleA20B)

            ' The employer address setting chooses between two sets of four address indexes. A
            ' value of zero, or any non-numeric value because Val returns 0 for it, selects 128 to
            ' 131; any other number selects 115 to 118.
            If Val(basGW.get_default("Employer address")) = 0 Then
                lags = 128 : lualign = 129 : laddr3 = 130 : laddr4 = 131
            Else
                lags = 115 : lualign = 116 : laddr3 = 117 : laddr4 = 118
            End If

            ' This follows the same scheme as the student address, using the chosen index set: the
            ' town is the last non-empty of the fourth, third and second lines, falling back to
            ' the second line even if it is empty.
            S = specs.sPec(laddr4)
            y = laddr4
            If S = "" Then S = specs.sPec(laddr3) : y = laddr3
            If S = "" Then S = specs.sPec(lualign) : y = lualign
            cpd.RenderDirectText(120, 235, S, 137, 30, lDocstyleA20B)
            S = ""
            ' Unlike the student address, the suburb here looks back only one line; if the town
            ' came from lualign, the suburb stays blank.
            If y > lualign Then y = y - 1 : S = specs.sPec(y)
            cpd.RenderDirectText(35, 235, S, 137, 30, lDocstyleA20B)
            S = ""
            ' The remaining lines from before the suburb down to lags are joined with ", " as the
            ' employer street address. For example, with the 115 set, 118 empty and 117 holding
            ' the town: the suburb is 116 and the street is 115 alone.
            For j = (y - 1) To lags Step -1
                If S <> "" Then S = ", " & S
                S = specs.sPec(j) & S
            Next j
            cpd.RenderDirectText(53, 217, S, 137, 30, lDocstyleA20B)
            ' Two employer phone numbers are joined with " or "; the second is added only when it
            ' is non-empty.
            S = specs.sPec(120)
            If S <> "" Then S = " or " & S
            S = specs.sPec(119) & S
            cpd.RenderDirectText(73, 243, S, 137, 30, lDocstyleA20B)
            S = specs.sPec(105)
            cpd.RenderDirectText(35, 262, S, 137, 30, lDocstyleA20B)
            ' Weeks and hours print with a unit suffix only when a value exists, so an empty field
            ' stays blank rather than showing a bare "(weeks)".
            S = specs.sPec(107)
            If S <> "" Then
                cpd.RenderDirectText(65, 268, S & " (weeks)", 137, 30, lDocstyleA20B)
            End If
            S = specs.sPec(108)
            If S <> "" Then
                cpd.RenderDirectText(65, 276, S & " (hours)", 137, 30, lDocstyleA20B)
            End If
        End If

        'Second page (Second part of Enrolment form)
        .NewPage()
        ' The three header boxes on page two mark the learning-plan, student declaration and
        ' school declaration areas. The unit rows printed later at heights 47 to 103 sit between
        ' the first and second boxes.
        cpd.RenderDirectRectangle(15, 14, 183, 24, lDocstyle1)
        cpd.RenderDirectText(16, 14, "Learning Plan Details if Known", 150, 27, lDocstyle1)

        cpd.RenderDirectRectangle(15, 113, 183, 124, lDocstyle1)
        cpd.RenderDirectText(16, 115, "Student Declaration", 150, 27, lDocstyle1)

        cpd.RenderDirectRectangle(15, 238, 183, 249, lDocstyle1)
        cpd.RenderDirectText(16, 239, "School Declaration", 150, 27, lDocstyle1)

        cpd.RenderDirectText(16, 26, "Unit Standards/Achievment Standards", 150, 27, lDocstyleA14B)
        ' The declaration wording is drawn line by line at fixed heights, roughly 4 to 5 units
        ' apart. Each string must fit its 250-wide area, because text is placed directly and not
        ' reflowed.
        S = "I declare that all of the information on this form is true and correct."
        cpd.RenderDirectText(16, 126, S, 250, 27, lDocstyleA16B)
        S = "I authorise the school to submit to the Tertiary Education Commission (TEC) the information contained on this form and in any"
        cpd.RenderDirectText(16, 133, S, 250, 27, lDocstyleA12R)
        S = "supporting documentation. Where the information is submitted electronically the school may not alter any of the information, except"
        cpd.RenderDirectText(16, 137, S, 250, 27, lDocstyleA12R)
        S = "to correct any obvious typographical error (and where such a correction is made the school is to note the correction on the form)."
        cpd.RenderDirectText(16, 141, S, 250, 27, lDocstyleA12R)
        S = "I agree to notify the provider if any of the information I have provided changes."
        cpd.RenderDirectText(16, 146, S, 250, 27, lDocstyleA12R)
        S = "I acknowledge that:"
        cpd.RenderDirectText(16, 151, S, 250, 27, lDocstyleA12R)
        S = "1.  The information provided on this form is being collected and will be held by both the school, to enable it to enrol me in the"
        cpd.RenderDirectText(16, 155, S, 250, 27, lDocstyleA12R)
        S = "programme specified, and the TEC, to enable it to provide and monitor funding in relation to that programme. The"
        cpd.RenderDirectText(16, 159, S, 250, 27, lDocstyleA12R)
        S = "information may also be used for the other purposes set out in this section."
        cpd.RenderDirectText(16, 163, S, 250, 27, lDocstyleA12R)
        S = "2.  If I do not provide the information required I may not be able to be enrolled in the programme I wish to take."
        cpd.RenderDirectText(16, 167, S, 250, 27, lDocstyleA12R)
        S = "3.  Under the Privacy Act 1993 I have a right to access and to request correction of any of the personal information provided"
        cpd.RenderDirectText(16, 171, S, 250, 27, lDocstyleA12R)
        S = "to the school and the TEC. I can contact the school at the address set out in my contract with it, and the TEC at"
        cpd.RenderDirectText(16, 175, S, 250, 27, lDocstyleA12R)
        S = "PO Box 27-048, Wellington."
        cpd.RenderDirectText(16, 179, S, 250, 27, lDocstyleA12R)
        S = "I authorise the school and the TEC to collect from and disclose to other Training providers/brokers, Work and Income New Zealand,"
        cpd.RenderDirectText(16, 184, S, 250, 27, lDocstyleA12R)
        S = "Ministry of Education, New Zealand Qualifications Authority, Workbridge, Studylink and employers, information that is required to:"
        cpd.RenderDirectText(16, 189, S, 250, 27, lDocstyleA12R)
        S = "1.  verify my eligibility for and record my progress on this and future training or to confirm an employment outcome"
        cpd.RenderDirectText(16, 194, S, 250, 27, lDocstyleA12R)
        S = "2.  confirm crdits that I have or may achieve on the National Qualifications Framework, and/or"
        cpd.RenderDirectText(16, 199, S, 250, 27, lDocstyleA12R)
        S = "3.  compile information for statistical purposes."
        cpd.RenderDirectText(16, 204, S, 250, 27, lDocstyleA12R)
        S = "I acknowledge that the TEC or its agents may undertake evaluations of Gateway that I may be invited to take part in interviews as"
        cpd.RenderDirectText(16, 209, S, 250, 27, lDocstyleA12R)
        S = "part of these evaluations. I understand that standard research ethics procedures will be followed, including protecting my identity"
        cpd.RenderDirectText(16, 214, S, 250, 27, lDocstyleA12R)
        S = "and obtaining my informed consent."
        cpd.RenderDirectText(16, 219, S, 250, 27, lDocstyleA12R)
        S = "Signed ............................................................................ Date ....../....../........."
        cpd.RenderDirectText(16, 223, S, 250, 27, lDocstyleA20B)
        S = "Print name ................................................................................................"
        cpd.RenderDirectText(16, 232, S, 250, 27, lDocstyleA20B)

        ' The school declaration lines sit under the header box at 238, and the signature lines
        ' end at 276, above the page-two logo area.
        S = "1.  I certify that this student meets the eligibility criteria to participate in the Gateway programme."
        cpd.RenderDirectText(16, 251, S, 250, 27, lDocstyleA12R)
        S = "2.  I certify that, to the best of my knowledge and belief, the information relating to this leaner is true and correct."
        cpd.RenderDirectText(16, 255, S, 250, 27, lDocstyleA12R)
        S = "3.  I have verified that this student has signed the student declaration."
        cpd.RenderDirectText(16, 259, S, 250, 27, lDocstyleA12R)
        S = "Signed ....................................... Date ....../....../........."
        cpd.RenderDirectText(16, 267, S, 250, 27, lDocstyleA20B)
        S = "Print name .............................................................................................."
        cpd.RenderDirectText(16, 276, S, 250, 27, lDocstyleA20B)

        ' put logo on second page
        img = frmGWMain.picGW.Image
        ' As on page one, this RenderImage only supplies a stretch style for the 33 by 25 logo at
        ' the foot of page two.
        rimg = New C1.C1PrintDocument.RenderImage(cpd)
        rimg.Style.ImageAlign.StretchHorz = True
        rimg.Style.ImageAlign.StretchVert = True
        cpd.RenderDirectImage(164, 257, img, 33, 25, rimg.Style)
        ' The unit table header is drawn with page counter 1. Later overflow pages call
        ' draw_top_table again with the incremented counter, so the header repeats on every unit
        ' page.
        draw_top_table(cpd, 1)

        '-----Unit standards
        c = 1
        ' unitno is reset here so that it stays 0 when the guard below skips the unit section.
        unitno = 0
        ' Unit rows are read only for a real student and a placement ID above -9999, so a blank
        ' form or a placeholder placement prints the page-two layout with no units.
        If lStudent >= 0 And lPlacementId > -9999 Then
            'Work out how many unit standards
            'First count units courses from courses unmatched
            wdaxs = New WDABase
            ' The first pass only counts units: the placement units for this student and placement
            ' come first, then every unit of each course linked to the placement below.
            wdaxs.OpenConnection("")
            wdaxs.SQL = "Select * from [Placement units] where [Student ID] = " & CStr(lStudent) & " and [Placement ID] = " & CStr(lPlacementId) & " order by [Unit]"
            wdaxs.InitialiseCommand()
            wdaxs.InitialiseDataAdapter()
            xs = New System.Data.DataTable
            wdaxs.FillDataTable(xs)
            unitno = xs.Rows.Count
            xs.Dispose()
            wdaxs.Dispose()

            'Add units from courses matched
            wdacourses = New WDABase
            wdacourses.OpenConnection("")
            ' Courses are matched by the placement title as text, while placement units above are
            ' matched by the numeric placement ID. The title passes through twinapostrophes before
            ' being put between the quotes.
            wdacourses.SQL = "Select * from [Student courses] where [Student ID] = " & CStr(lStudent) & " and [Placement ID] = '" & twinapostrophes(sPlacementtitle) & "'"
            wdacourses.InitialiseCommand()
            wdacourses.InitialiseDataAdapter()
            courses = New System.Data.DataTable
            wdacourses.FillDataTable(courses)
            If courses.Rows.Count > 0 Then
                For j = 0 To courses.Rows.Count - 1
                    wdaunits = New WDABase
                    wdaunits.OpenConnection("")
                    ' The course ID in column 2 of each course row is placed into the SQL without
                    ' quotes, so it must be numeric for this query to run.
                    wdaunits.SQL = "Select * from [Course units] where [Course ID] = " & courses.Rows(j).Item(2)
                    wdaunits.InitialiseCommand()
                    wdaunits.InitialiseDataAdapter()
                    units = New System.Data.DataTable
                    wdaunits.FillDataTable(units)
                    unitno = unitno + units.Rows.Count
                    units.Dispose()
                    wdaunits.Dispose()
                Next j
            End If
            courses.Dispose()
            wdacourses.Dispose()

            ' This is the page count at eight units per page: for 17 units, Int(16/8)+1 = 3, and
            ' for 0 units Int rounds -0.125 down to -1, giving 0. The count includes every unit of
            ' each matched course, while the printing pass below prints only units that have a
            ' student record.
            page2ut = CInt(Int((unitno - 1) / 8) + 1)
            ' page2ur is the row on the current unit page (1 to 8), tunitno is the running total
            ' printed, and page2recorded is the page number passed to draw_top_table, starting at
            ' the page-two header already drawn.
            page2ur = 0 : tunitno = 0 : page2recorded = 1
            wdaxs = New WDABase
            wdaxs.OpenConnection("")
            ' The placement units are read again in the same order as before, this time to print
            ' them rather than count them.
            wdaxs.SQL = "Select * from [Placement units] where [Student ID] = " & CStr(lStudent) & " and [Placement ID] = " & CStr(lPlacementId) & " order by [Unit]"
            wdaxs.InitialiseCommand()
            wdaxs.InitialiseDataAdapter()
            xs = New System.Data.DataTable
            wdaxs.FillDataTable(xs)
            unitno = xs.Rows.Count
            For j = 0 To xs.Rows.Count - 1
                page2ur = page2ur + 1 : tunitno = tunitno + 1
                ' A ninth row starts a new page with its own table header and moves back to row 1,
                ' so each unit page holds at most eight rows.
                If page2ur = 9 Then
                    .NewPage()
                    page2recorded = page2recorded + 1
                    draw_top_table(cpd, page2recorded)
                    page2ur = 1
                End If
                ' These styles are not local to this method, so their colour may have been changed
                ' elsewhere; setting black on each row keeps unit text consistent.
                lDocstyleA20B.TextColor = Color.Black : lDocstyleA8R.TextColor = Color.Black
                ' Columns 3, 5, 6 and 7 print at x 17, 43, 127 and 140. The name uses the small
                ' style in a 78-wide area so it fits beside the other columns, and prefixing ""
                ' turns a null database value into an empty string.
                unitcode = "" & xs.Rows(j).Item(3)
                ' Rows are 8 units apart from a top of 47, so row 1 sits at 47 and row 8 at 103,
                ' just above the Student Declaration box on page two.
                cpd.RenderDirectText(17, 47 + (page2ur - 1) * 8, unitcode, 250, 27, lDocstyleA20B)
                unitname = "" & xs.Rows(j).Item(5)
                cpd.RenderDirectText(43, 47 + (page2ur - 1) * 8, unitname, 78, 27, lDocstyleA8R)
                cpd.RenderDirectText(127, 47 + (page2ur - 1) * 8, "" & xs.Rows(j).Item(6), 250, 27, lDocstyleA20B)
                cpd.RenderDirectText(140, 47 + (page2ur - 1) * 8, "" & xs.Rows(j).Item(7), 250, 27, lDocstyleA20B)
            Next j
            xs.Dispose()
            wdaxs.Dispose()

            'Units in courses matched
            wdacourses = New WDABase
            wdacourses.OpenConnection("")
            ' The second pass repeats the course lookup. page2ur carries on from the
            ' placement-unit loop, so both lists share one run of pages and rows.
            wdacourses.SQL = "Select * from [Student courses] where [Student ID] = " & CStr(lStudent) & " and [Placement ID] = '" & twinapostrophes(sPlacementtitle) & "'"
            wdacourses.InitialiseCommand()
            wdacourses.InitialiseDataAdapter()
            courses = New System.Data.DataTable
            wdacourses.FillDataTable(courses)
            If courses.Rows.Count > 0 Then
                For j = 0 To courses.Rows.Count - 1
                    wdaunits = New WDABase
                    wdaunits.OpenConnection("")
                    wdaunits.SQL = "Select * from [Course units] where [Course ID] = " & courses.Rows(j).Item(2)
                    wdaunits.InitialiseCommand()
                    wdaunits.InitialiseDataAdapter()
                    units = New System.Data.DataTable
                    wdaunits.FillDataTable(units)
                    For z = 0 To units.Rows.Count - 1
                        wdafoundit = New WDABase
                        wdafoundit.OpenConnection("")
                        ' Each course unit is looked up in [Student course units] by student,
                        ' course and unit text; the unit text in column 2 passes through
                        ' twinapostrophes before being quoted.
                        wdafoundit.SQL = "Select * from [Student course units] where [Student ID] = " & CStr(lStudent) & " and [Course ID] = " & courses.Rows(j).Item(2) & " and [Unit] = '" & twinapostrophes(units.Rows(z).Item(2).ToString()) & "'"
                        wdafoundit.InitialiseCommand()
                        wdafoundit.InitialiseDataAdapter()
                        foundit = New System.Data.DataTable
                        wdafoundit.FillDataTable(foundit)
                        ' A course unit prints only when the student has a matching record; units
                        ' with no record are skipped and leave no blank row.
                        If foundit.Rows.Count > 0 Then ' print the unit
                            page2ur = page2ur + 1 : tunitno = tunitno + 1
                            If page2ur = 9 Then
                                .NewPage()
                                page2recorded = page2recorded + 1
                                draw_top_table(cpd, page2recorded)
                                page2ur = 1
                            End If
                            lDocstyleA20B.TextColor = Color.Black : lDocstyleA8R.TextColor = Color.Black
                            ' The printed code, name and columns 6 and 7 come from the first
                            ' matching student record, so any further matches for the same unit
                            ' are ignored.
                            unitcode = "" & foundit.Rows(0).Item(3)
                            cpd.RenderDirectText(17, 47 + (page2ur - 1) * 8, unitcode, 250, 27, lDocstyleA20B)
                            unitname = "" & foundit.Rows(0).Item(5)
                            cpd.RenderDirectText(43, 47 + (page2ur - 1) * 8, unitname, 78, 27, lDocstyleA8R)
                            cpd.RenderDirectText(127, 47 + (page2ur - 1) * 8, "" & foundit.Rows(0).Item(6), 250, 27, lDocstyleA20B)
                            cpd.RenderDirectText(140, 47 + (page2ur - 1) * 8, "" & foundit.Rows(0).Item(7), 250, 27, lDocstyleA20B)
                        End If
                        foundit.Dispose()
                        wdafoundit.Dispose()
                    Next z
                    units.Dispose()
                    wdaunits.Dispose()
                Next j
            End If
            courses.Dispose()
            wdacourses.Dispose()
        End If
        End With
        ' This drops the reference to the gwspec once all its fields have been printed.
        specs = Nothing
    End Sub

End Module
End Namespace
