' Fills one row of the holding grid grdHold per database record, either a work placement or a
' course, by reading the column layout in grdList. Row 4 of each grdList column holds a numeric
' field code, and row 3 may hold "Sort" or "Total". For each column, the code picks the value for
' that code and writes it to the matching grdHold cell. It then appends a padded sort key to the
' last grdHold column and updates the running sTotals entry. Every lookup opens its own WDABase
' query object and disposes it, and the row position comes from the form-level counter iRowno.
Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Imports FlexCell

Namespace gw
Partial Public Class frmGWPrints
    Inherits Form

    ''' <summary>
    ''' Builds one grdHold row for the placement whose ID is given. The caller supplies the display
    ''' name, which fills code 404 directly. Student and employer details are fetched separately for
    ''' each column that needs them, using the student ID in column 1 and the employer ID in column
    ''' 2 of the placement row.
    ''' </summary>
    Private Sub print_placement(ByVal lPlacementID As Long, ByVal sPlacementname As String, ByVal bStarted As Boolean)
        Dim iCol As Integer
        Dim iStudent As Integer
        Dim iEmployer As Integer
        Dim tblPlacements As DataTable
        Dim iGrdCols As Integer
        Dim iLast As Integer

        'lPlacementID
        '401 - Student name
        '402 - First name
        '403 - Student ID
        '404 - Placement name
        '412 - Job title
        '413 - Starting date
        '414 - Finishing date
        '415 - Hours per week
        '417 - Placement postcode

        '406 - Employer name
        '407 - Contact name
        '408 - Address
        '409 - Area
        '410 - Postcode
        '411 - Employer telephone

        Dim objPlacement As New WDABase
        Dim objStudent As WDABase
        Dim objEmployer As WDABase
        Dim tblStudents As DataTable
        Dim tblEmployers As DataTable


        ' Loads the single placement record. Its columns are read by position throughout the
        ' method, so the column order of [Placements] must stay as this code expects.
        objPlacement.OpenConnection("")
        objPlacement.SQL = "Select * from [Placements] where [ID] = " & lPlacementID
        objPlacement.InitialiseCommand()
        objPlacement.InitialiseDataAdapter()
        tblPlacements = New DataTable
        objPlacement.FillDataTable(tblPlacements)
        ' If the ID matches no record, nothing is written: no grid row is added, iRowno is not
        ' advanced and no totals change.
        If tblPlacements.Rows.Count > 0 Then
            ' Adds the row before iRowno is advanced, so the cell writes below land on the newly
            ' added row.
            grdHold.Rows += 1
            'set variables from other tables
            '----------------------------------
            lPlacementID = Val("" & tblPlacements.Rows(0)(0))


            ' The loop below starts at column 1, so grdList column 0 never produces a value.
            iGrdCols = grdList.Cols

            iRowno += 1

            '--------------------------------------------------------------------
            'we have now got all the info for this student - now we can write it
            '--------------------------------------------------------------------
            For iCol = 1 To iGrdCols - 1
                ' Reset for every column, so a code that matches no Case, or a lookup that finds
                ' no row, leaves an empty cell rather than the previous column's value.
                Dim sHolder As String = ""
                ' Val turns a blank or non-numeric code into 0, which matches no Case below.
                iStudent = Val("" & grdList.Cell(4, iCol).Text)

                Select Case iStudent
                    Case 401, 402, 403 'Students
                        objStudent = New WDABase
                        objStudent.OpenConnection("")
                        ' The condition reduces to "not multi-school, or all students". Otherwise
                        ' the student must also belong to sSchool, so a student from another
                        ' school returns no row and the cell stays blank.
                        If Not bMulti Or (bMulti And sSchool = "All students") Then
                            objStudent.SQL = "Select * from [Students] where [ID] = " & tblPlacements.Rows(0)(1)
                        Else
                            objStudent.SQL = "Select * from [Students] where [ID] = " & tblPlacements.Rows(0)(1) & " and [School] = '" & twinapostrophes(sSchool) & "'"
                        End If
                        objStudent.InitialiseCommand()
                        objStudent.InitialiseDataAdapter()
                        tblStudents = New DataTable
                        objStudent.FillDataTable(tblStudents)
                        If tblStudents.Rows.Count > 0 Then
                            ' Code 401 joins the values in columns 1 and 2 with a comma and a
                            ' space, in that order.
                            If iStudent = 401 Then
                                'student name
                                sHolder = "" & tblStudents.Rows(0)(1) & ", " & tblStudents.Rows(0)(2)
                            ElseIf iStudent = 402 Then
                                'first name
                                sHolder = "" & tblStudents.Rows(0)(4)
                            Else
                                'id  
                                sHolder = "" & tblStudents.Rows(0)(12)
                            End If
                        Else
                            'shouldn't happen
                        End If
                        tblStudents.Dispose()
                        objStudent.Dispose()

                    Case 404
                        'placement name
                        sHolder = sPlacementname
                    ' Code 405 reads column 4 of the placement row itself and needs no extra
                    ' query.
                    Case 405   'Placement ID
                        sHolder = "" & tblPlacements.Rows(0)(4)

                    ' The employer query is re-run for each employer column in the layout, so a
                    ' layout with four employer fields makes four identical queries.
                    Case 406, 407, 408, 409, 410, 411 'Employers
                        objEmployer = New WDABase
                        objEmployer.OpenConnection("")
                        objEmployer.SQL = "Select * from [Employers] where [ID] = " & tblPlacements.Rows(0)(2)
                        objEmployer.InitialiseCommand()
                        objEmployer.InitialiseDataAdapter()
                        tblEmployers = New DataTable
                        objEmployer.FillDataTable(tblEmployers)
                        If tblEmployers.Rows.Count > 0 Then
                            If iStudent = 406 Then
                                'employer name
                                sHolder = "" & tblEmployers.Rows(0)(1)
                            ElseIf iStudent = 407 Then
                                'contact name
                                sHolder = "" & tblEmployers.Rows(0)(2)
                            ElseIf iStudent = 408 Then
                                'address 
                                Dim sAddress As String
                                ' Starts the address with column 3 and adds columns 4 to 6 only
                                ' when they are non-blank, each on a new CR LF line. For example,
                                ' with column 4 empty and column 5 filled, the result is two lines
                                ' with no blank line between them.
                                sAddress = "" & tblEmployers.Rows(0)(3)

                                If "" & tblEmployers.Rows(0)(4) <> "" Then
                                    sAddress &= vbCr & vbLf & tblEmployers.Rows(0)(4)
                                End If
                                If "" & tblEmployers.Rows(0)(5) <> "" Then
                                    sAddress &= vbCr & vbLf & tblEmployers.Rows(0)(5)
                                End If
                                If "" & tblEmployers.Rows(0)(6) <> "" Then
                                    sAddress &= vbCr & vbLf & tblEmployers.Rows(0)(6)
                                End If
                                sHolder = sAddress
                            ElseIf iStudent = 409 Then
                                'area
                                sHolder = "" & tblEmployers.Rows(0)(7)
                            ElseIf iStudent = 410 Then
                                'postcode
                                sHolder = "" & tblEmployers.Rows(0)(8)
                            Else
                                'employer telephone
                            End If
                        Else
                            'shouldn't happen
                        End If
                        tblEmployers.Dispose()
                        objEmployer.Dispose()
                    Case 412
                        'job title
                        sHolder = "" & tblPlacements.Rows(0)(5)

                    Case 413
                        'starting date
                        sHolder = "" & tblPlacements.Rows(0)(6)

                    Case 414
                        'finishing date
                        sHolder = "" & tblPlacements.Rows(0)(7)

                    Case 415
                        'hours per week
                        sHolder = "" & tblPlacements.Rows(0)(13)

                    Case 416
                        'placement telephone
                        sHolder = "" & tblPlacements.Rows(0)(41)

                    Case 417
                        'placement postcode
                        sHolder = "" & tblPlacements.Rows(0)(8)

                    Case 418
                        'working for
                        sHolder = "" & tblPlacements.Rows(0)(14)

                    Case 419
                        'added sheet
                        sHolder = "" & tblPlacements.Rows(0)(0)
                    Case 420
                        'consultation
                        sHolder = "" & tblPlacements.Rows(0)(28)

                    ' Selects only [Cell phone] by student ID, without the school condition used
                    ' for codes 401–403 and 439–441, so it comes back as column 0.
                    Case 423   'Student Mobile
                        objStudent = New WDABase
                        objStudent.OpenConnection("")
                        objStudent.SQL = "Select [Cell phone] from [Students] where [ID] = " & tblPlacements.Rows(0)(1)
                        objStudent.InitialiseCommand()
                        objStudent.InitialiseDataAdapter()
                        tblStudents = New DataTable
                        objStudent.FillDataTable(tblStudents)
                        If tblStudents.Rows.Count > 0 Then
                            sHolder = "" & tblStudents.Rows(0)(0)
                        End If
                        tblStudents.Dispose()
                        objStudent.Dispose()

                    Case 424   'Placement focus
                        sHolder = "" & tblPlacements.Rows(0)(42)

                    ' Code 425 always gives an empty cell.
                    Case 425  'Employer website
                        sHolder = ""

                    Case 426 'GW1
                        sHolder = "" & tblPlacements.Rows(0)(33)

                    Case 431  'Placement Other Progress
                        sHolder = "" & tblPlacements.Rows(0)(11)

                    Case 432 'Health and Safety
                        sHolder = "" & tblPlacements.Rows(0)(37)

                    Case 433 'CRB
                        sHolder = "" & tblPlacements.Rows(0)(38)

                    Case 434 'FirstAid
                        sHolder = "" & tblPlacements.Rows(0)(39)

                    Case 435 'Date start
                        sHolder = "" & tblPlacements.Rows(0)(40)

                    Case 436 'Placement Email
                        sHolder = "" & tblPlacements.Rows(0)(45)

                    Case 437 'Facebook permission
                        sHolder = "" & tblPlacements.Rows(0)(46)

                    Case 438 'Facebook permission
                        sHolder = "" & tblPlacements.Rows(0)(47)
                        ' Only the exact text "True" becomes "Yes". Any other value, including an
                        ' empty or null field, becomes "No".
                        If sHolder = "True" Then
                            sHolder = "Yes"
                        Else
                            sHolder = "No"
                        End If
                    ' Uses the same school-filtered student query as codes 401–403, but reads
                    ' columns 1, 3 and 2 for codes 439, 440 and 441.
                    Case 439, 440, 441 'Parent
                        objStudent = New WDABase
                        objStudent.OpenConnection("")
                        If Not bMulti Or (bMulti And sSchool = "All students") Then
                            objStudent.SQL = "Select * from [Students] where [ID] = " & tblPlacements.Rows(0)(1)
                        Else
                            objStudent.SQL = "Select * from [Students] where [ID] = " & tblPlacements.Rows(0)(1) & " and [School] = '" & twinapostrophes(sSchool) & "'"
                        End If
                        objStudent.InitialiseCommand()
                        objStudent.InitialiseDataAdapter()
                        tblStudents = New DataTable
                        objStudent.FillDataTable(tblStudents)
                        If tblStudents.Rows.Count > 0 Then
                            If iStudent = 439 Then
                                sHolder = "" & tblStudents.Rows(0)(1)
                            ElseIf iStudent = 440 Then
                                sHolder = "" & tblStudents.Rows(0)(3)
                            Else
                                sHolder = "" & tblStudents.Rows(0)(2)
                            End If
                        Else
                            'shouldn't happen
                        End If
                        tblStudents.Dispose()
                        objStudent.Dispose()

                End Select

                ' The cell is written even when sHolder is empty, so every layout column has a
                ' cell in the row.
                grdHold.Cell(iRowno, iCol).Text = sHolder

                ' For each column marked "Sort", a normalised form of the value is appended to the
                ' row's key in the last grdHold column. Keys are concatenated in column order, so
                ' the leftmost Sort column is the most significant part of the key.
                If grdList.Cell(3, iCol).Text = "Sort" Then
                    Dim sTemp As String
                    Dim ix As Integer

                    sTemp = sHolder

                    Select Case Val(grdList.Cell(4, iCol).Text)
                        ' Numeric codes are zero-padded so they compare correctly as text. For
                        ' "37.5", InStr gives ix = 3, so sLeft receives 2 for the integer part and
                        ' sRight receives Len 4 − 3 + 1 = 2 for the ".5" tail, which is appended
                        ' after the padded part.
                        Case 402, 415    'name or course i.e. integer fields
                            ix = InStr(sTemp, ".")
                            If ix = 0 Then
                                sTemp = basGW.sRight("0000000" & sTemp, 7)
                            Else
                                sTemp = basGW.sRight("0000000" & basGW.sLeft(sTemp, ix - 1), 7) & basGW.sRight(sTemp, Len(sTemp) - ix + 1)
                            End If
                        ' A valid date becomes year, month and day digits, so text order matches
                        ' chronological order. A value that is not a date is appended unchanged.
                        Case 413, 414, 421, 422 ' dates
                            If IsDate(sTemp) Then
                                sTemp = Format$(CDate(sTemp), "yyyyMMdd")

                            End If

                    End Select
                    ' The key is appended rather than assigned, because several Sort columns build
                    ' one combined key.
                    grdHold.Cell(iRowno, grdHold.Cols - 1).Text &= sTemp
                End If
                ' A layout code of 1 counts rows. For a "Total" column, codes 402 and 415 add
                ' their numeric value, and every other code counts one per row. Val of a blank
                ' value adds 0.
                If Val(grdList.Cell(4, iCol).Text) = 1 Then
                    sTotals(iCol) += 1
                ElseIf grdList.Cell(3, iCol).Text = "Total" Then
                    Select Case Val("" & grdList.Cell(4, iCol).Text)
                        Case 402, 415    'integer fields
                            sTotals(iCol) = sTotals(iCol) + Val(sHolder)
                        Case Else
                            sTotals(iCol) += 1
                    End Select
                End If
            Next iCol
            iLast += 1  'to hold on which row the last detail line was
        End If
        ' Disposal runs whether or not the placement was found, so both objects are released on
        ' every call.
        tblPlacements.Dispose()
        objPlacement.Dispose()
    End Sub

    ''' <summary>
    ''' Builds one grdHold row for a course, in the same way as print_placement. Codes 501–508 come
    ''' from the course row, 509–512 from the provider whose name is in column 7, and 513 counts
    ''' enrolled students. Codes 514–522 are counts and percentages worked out from unit and
    ''' other-award results.
    ''' </summary>
    Private Sub print_course_entry(ByVal lCourseID As Long, ByVal sCoursename As String, ByVal bStarted As Boolean)
        Dim iLast As Integer
        Dim iCol As Integer
        Dim tblCourses As DataTable
        Dim iRow As Integer
        Dim iProviders As Integer
        Dim iGrdCols As Integer

        ' These constants cover the contiguous range 514–522 that the Case range below relies on.
        ' Codes 514–519 are unit statistics and 520–522 are other-award statistics.
        Const progcompant As Integer = 514
        Const progaccredited As Integer = 515
        Const progpercentage As Integer = 516
        Const progcreditscompleted As Integer = 517
        Const progaimcreditscompleted As Integer = 518
        Const progaimcreditspercentage As Integer = 519
        Const progothers As Integer = 520
        Const progotherscompleted As Integer = 521
        Const progotherspercentage As Integer = 522
        ' Slots 1 to 4 hold the unit count, units passed, total credits and credits passed. Slots
        ' 5 and 6 hold the other-award count and the awards passed. Slot 0 and slots 7–8 are never
        ' used.
        Dim iResults(8) As Integer
        Dim objPass As WDABase
        Dim tblPasses As DataTable
        Dim iPass As Integer

        Dim objCourse As New WDABase
        Dim objStudent As WDABase
        Dim tblStudents As DataTable


        objCourse.OpenConnection("")
        ' Loads the course by ID, and its columns are read by position below.
        objCourse.SQL = "Select * from [Courses] where [ID] = " & lCourseID
        objCourse.InitialiseCommand()
        objCourse.InitialiseDataAdapter()
        tblCourses = New DataTable
        objCourse.FillDataTable(tblCourses)

        ' If no course matches, no row is added and iRowno is not advanced.
        If tblCourses.Rows.Count > 0 Then
            grdHold.Rows += 1
            'set variables from other tables
            '----------------------------------

            iGrdCols = grdList.Cols
            iRowno += 1

            '--------------------------------------------------------------------
            'we have now got all the info for this student - now we can write it
            '--------------------------------------------------------------------
            For iCol = 1 To iGrdCols - 1
                Dim sHolder As String
                ' The counters are cleared for every column. Each statistics column re-runs its
                ' query and counts from scratch, so a value never includes counts from an earlier
                ' column.
                For iPass = 1 To 8
                    iResults(iPass) = 0
                Next
                sHolder = ""
                iProviders = Val("" & grdList.Cell(4, iCol).Text)

                Select Case iProviders
                    Case 501 ' Course name
                        sHolder = sCoursename
                    Case 502 ' Course ID
                        sHolder = "" & tblCourses.Rows(0)(2)
                    Case 503 ' LSC code
                        sHolder = "" & tblCourses.Rows(0)(3)
                    Case 504 ' Area
                        sHolder = "" & tblCourses.Rows(0)(4)
                    Case 505 ' level
                        sHolder = "" & tblCourses.Rows(0)(5)
                    Case 506 ' hours
                        ' A blank hours value becomes 0 through Val before it is formatted with
                        ' sCash.
                        sHolder = Format$(Val("" & tblCourses.Rows(0)(6)), sCash)
                    Case 507 ' mode
                        sHolder = "" & tblCourses.Rows(0)(5)
                    Case 508 ' acdate
                        sHolder = "" & tblCourses.Rows(0)(5)
                    ' The provider is matched by the name text in course column 7, not by an ID,
                    ' and the name is passed through twinapostrophes before quoting. If no
                    ' provider matches, the cell stays blank.
                    Case 509, 510, 511, 512 'Provider stuff
                        objPass = New WDABase
                        objPass.OpenConnection("")
                        objPass.SQL = "Select * from [Providers] where [Provider] = '" & twinapostrophes("" & tblCourses.Rows(0)(7)) & "'"
                        objPass.InitialiseCommand()
                        objPass.InitialiseDataAdapter()
                        tblPasses = New DataTable
                        objPass.FillDataTable(tblPasses)
                        If tblPasses.Rows.Count > 0 Then
                            If iProviders = 509 Then
                                'city
                                sHolder = "" & tblPasses.Rows(0)(4)

                            ElseIf iProviders = 510 Then
                                'closing state
                                sHolder = "" & tblPasses.Rows(0)(5)

                            ElseIf iProviders = 511 Then
                                'coordinator
                                sHolder = "" & tblPasses.Rows(0)(6)
                            Else
                                'third party
                                sHolder = "" & tblPasses.Rows(0)(7)
                            End If
                        End If
                        tblPasses.Dispose()
                        objPass.Dispose()
                    Case 513
                        'get the number of students
                        objPass = New WDABase
                        objPass.OpenConnection("")
                        ' Counts enrolment rows for the course. When there are none, Rows.Count is
                        ' 0 and the cell shows "0".
                        objPass.SQL = "Select [ID] from [Student courses] where [Course ID] = " & lCourseID
                        objPass.InitialiseCommand()
                        objPass.InitialiseDataAdapter()
                        tblPasses = New DataTable
                        objPass.FillDataTable(tblPasses)
                        sHolder = "" & tblPasses.Rows.Count.ToString
                        tblPasses.Dispose()
                        objPass.Dispose()
                    ' Codes 514 to 519 read [Student course units], and codes 520 to 522 read
                    ' [Student course others].
                    Case progcompant To progotherspercentage
                        If iProviders < 520 Then
                            objPass = New WDABase
                            objPass.OpenConnection("")
                            objPass.SQL = "Select [Result],[Credits] from [Student course units] where [Course ID] = " & lCourseID
                            objPass.InitialiseCommand()
                            objPass.InitialiseDataAdapter()
                            tblPasses = New DataTable
                            objPass.FillDataTable(tblPasses)
                            If tblPasses.Rows.Count > 0 Then
                                For iPass = 0 To tblPasses.Rows.Count - 1
                                    iResults(1) += 1
                                    iResults(3) += Val("" & tblPasses.Rows(iPass)(1))
                                    ' A unit counts as passed only when its result is exactly "A",
                                    ' "M" or "E". Its credits then go into slot 4 as well as the
                                    ' total in slot 3.
                                    If "" & tblPasses.Rows(iPass)(0) = "A" Or "" & tblPasses.Rows(iPass)(0) = "M" Or "" & tblPasses.Rows(iPass)(0) = "E" Then
                                        iResults(2) += 1
                                        iResults(4) += Val("" & tblPasses.Rows(iPass)(1))
                                    End If
                                Next iPass
                            End If
                            tblPasses.Dispose()
                            objPass.Dispose()
                            If iProviders = progcompant Then
                                sHolder = iResults(1).ToString
                            ElseIf iProviders = progaccredited Then
                                sHolder = iResults(2).ToString
                            ElseIf iProviders = progpercentage Then
                                If iResults(1) = 0 Then
                                    sHolder = ""
                                Else
                                    ' If no units exist, the cell is left blank rather than
                                    ' dividing by zero. With 8 units and 6 passed, 100 × 6 / 8 =
                                    ' 75, which formats as "75.0".
                                    sHolder = Format$((100 * iResults(2)) / iResults(1), "##0.0")
                                End If
                            ElseIf iProviders = progcreditscompleted Then
                                sHolder = iResults(3).ToString
                            ElseIf iProviders = progaimcreditscompleted Then
                                sHolder = iResults(4).ToString
                            ElseIf iProviders = progaimcreditspercentage Then
                                If iResults(3) = 0 Then
                                    sHolder = ""
                                Else
                                    ' This is a credit-weighted rate: for example, 30 passed
                                    ' credits out of 40 total gives "75.0". A course with zero
                                    ' total credits gives a blank cell.
                                    sHolder = Format$((100 * iResults(4)) / iResults(3), "##0.0")
                                End If
                            End If
                        Else
                            'other award
                            objPass = New WDABase
                            objPass.OpenConnection("")
                            objPass.SQL = "Select [Result] from [Student course others] where [Course ID] = " & lCourseID
                            objPass.InitialiseCommand()
                            objPass.InitialiseDataAdapter()
                            tblPasses = New DataTable
                            objPass.FillDataTable(tblPasses)
                            If tblPasses.Rows.Count > 0 Then
                                For iPass = 0 To tblPasses.Rows.Count - 1
                                    iResults(5) += 1
                                    ' Only the result "P" counts as a completed other award.
                                    If "" & tblPasses.Rows(iPass)(0) = "P" Then
                                        iResults(6) += 1
                                    End If
                                Next iPass
                            End If
                            tblPasses.Dispose()
                            objPass.Dispose()
                            If iProviders = progothers Then
                                sHolder = iResults(5).ToString
                            ElseIf iProviders = progotherscompleted Then
                                sHolder = iResults(6).ToString
                            ElseIf iProviders = progotherspercentage Then
                                If iResults(5) = 0 Then
                                    sHolder = ""
                                Else
                                    sHolder = Format$((100 * iResults(6)) / iResults(5), "##0.0")
                                End If
                            End If
                        End If
                    Case 523
                        'Intended destination
                        sHolder = ""

                End Select

                grdHold.Cell(iRowno, iCol).Text = sHolder

                If grdList.Cell(3, iCol).Text = "Sort" Then
                    Dim sTemp As String
                    Dim ix As Integer

                    sTemp = sHolder

                    Select Case Val(grdList.Cell(4, iCol).Text)
                        ' These codes are treated as numbers for the sort key, with the same
                        ' zero-padding as in print_placement. Percentages keep their ".d" tail
                        ' after the padded integer part.
                        Case 510, progcreditscompleted, progaimcreditscompleted, progaimcreditspercentage, progotherscompleted, progotherspercentage, 524, 525 'integer fields
                            ix = InStr(sTemp, ".")
                            If ix = 0 Then
                                sTemp = basGW.sRight("0000000" & sTemp, 7)
                            Else
                                sTemp = basGW.sRight("0000000" & basGW.sLeft(sTemp, ix - 1), 7) & basGW.sRight(sTemp, Len(sTemp) - ix + 1)
                            End If
                        ' Code 508 is converted to sortable yyyyMMdd digits only when IsDate
                        ' accepts the value.
                        Case 508 ' dates
                            If IsDate(sTemp) Then
                                sTemp = Format$(CDate(sTemp), "yyyyMMdd")

                            End If

                    End Select
                    grdHold.Cell(iRowno, grdHold.Cols - 1).Text &= sTemp
                End If
                ' In "Total" columns, the listed numeric codes add Val of the cell text: for
                ' example, a percentage of "75.0" adds 75. Any other code adds one per course row.
                If Val(grdList.Cell(4, iCol).Text) = 1 Then
                    sTotals(iCol) += 1
                ElseIf grdList.Cell(3, iCol).Text = "Total" Then
                    Select Case Val("" & grdList.Cell(4, iCol).Text)
                        Case Is = 510, progcreditscompleted, progaimcreditscompleted, progaimcreditspercentage, progotherscompleted, progotherspercentage, 524, 525    'integer fields
                            sTotals(iCol) = sTotals(iCol) + Val(sHolder)
                        Case Else
                            sTotals(iCol) += 1
                    End Select
                End If
            Next iCol
            iLast += 1  'to hold on which row the last detail line was
        End If
        ' Both objects are disposed whether or not the course was found.
        tblCourses.Dispose()
        objCourse.Dispose()
    End Sub

End Class
End Namespace
