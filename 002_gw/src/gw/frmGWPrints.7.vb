' Builds a printed analysis of student assessment results by gender and ethnicity, with one table
' each for Year 11, 12 and 13 and one for all years combined. The method first labels a 120-by-19
' holding grid. It then reads every student, sets year, gender and ethnicity indexes in the class
' fields iYear, iGen and iEth, and runs four per-student queries whose counts and credits go to
' addin under an item offset. After all students are processed, each taken/achieved pair of grid
' rows becomes a rounded percentage. Four blocks of grid rows are then rendered into cpd2, one
' page each, followed by notes on skipped students and units.
Namespace gw
Partial Public Class frmGWPrints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: its results are the filled grdHold grid, the pages
    ''' added to cpd2 and the bPrintstarted flag. The grid and the indexes iYear, iGen and iEth are
    ''' shared with addin, so the order of steps inside the student loop matters.
    ''' </summary>
    Private Sub gender_by_ethnicity()
        'Produce a matrix of totals for all results
        '         Euro                     Maori                    Pasifika                  Asian                       Other
        '   M      F     T          M      F      T          M      F      T           M      F      T           M       F      T
        'Sts   P  C   Std         Lv 1          Lv 2           Lv 3          Lv 4          Lv 5         Credits       Others

        Dim RoS As Integer
        ' VB array bounds are inclusive upper bounds, so each dimension has one more slot than the
        ' index comment below uses (years 0-2 of 0-3, taken/achieved 0-1 of 0-2). The array is
        ' rebuilt three times per student.
        Dim iCC(3, 6, 2), subs As Integer
        ' Locals start at zero, so both skip counters total across every student in the run and
        ' are reported on the last page. Res is reused later as the column index in the percentage
        ' pass.
        Dim ItemsSkipped As Integer, UnitsSkipped As Integer, Res As Integer
        Dim Stu As Integer
        Dim WDAp As WDABase
        Dim Dtp As DataTable, I As Integer
        Dim Sut As Boolean
        Dim sMF As Object, sEth5 As String, sEth As String
        Dim WDADr As WDABase
        Dim Dtc As DataTable 'Data table for the cache
        Dim Yr As Integer
        Dim sFmtHead As String, sFmtGender As String, sFmtRow As String
        Dim tHead As String, tGender As String, tRow As String

        'Set up a grid to capture and calculate the data
        With grdHold
            ' Clears the grid at its previous size before it is resized, so values from an earlier
            ' report cannot show through in the new one.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            ' 120 rows cover the two heading rows plus four blocks of 27 item rows (2-28, 29-55,
            ' 56-82, 83-109); 19 columns are the item label plus six groups of Male, Female and
            ' Total.
            .Rows = 120
            .Cols = 19
            ' Each group heading sits on the first column of its three-column group: 1, 4, 7, 10,
            ' 13 and 16.
            .Cell(0, 0).Text = "Item"
            .Cell(0, 1).Text = "European"
            .Cell(0, 4).Text = "Maori"
            .Cell(0, 7).Text = "Pacifika"
            .Cell(0, 10).Text = "Asian"
            .Cell(0, 13).Text = "Other"
            .Cell(0, 16).Text = "Totals"
            .Cell(1, 1).Text = "Male"
            .Cell(1, 2).Text = "Female"
            .Cell(1, 3).Text = "Total"
            .Cell(1, 4).Text = "Male"
            .Cell(1, 5).Text = "Female"
            .Cell(1, 6).Text = "Total"
            .Cell(1, 7).Text = "Male"
            .Cell(1, 8).Text = "Female"
            .Cell(1, 9).Text = "Total"
            .Cell(1, 10).Text = "Male"
            .Cell(1, 11).Text = "Female"
            .Cell(1, 12).Text = "Total"
            .Cell(1, 13).Text = "Male"
            .Cell(1, 14).Text = "Female"
            .Cell(1, 15).Text = "Total"
            .Cell(1, 16).Text = "Male"
            .Cell(1, 17).Text = "Female"
            .Cell(1, 18).Text = "Total"

            ' Year 11 block, rows 2-28. From row 7 on, every third row is a percentage whose
            ' achieved count is one row above and taken count two rows above; the percentage pass
            ' further down depends on this layout.
            .Cell(2, 0).Text = "Number of students"
            .Cell(3, 0).Text = "Number of placements taken"
            .Cell(4, 0).Text = "Number of courses taken"
            .Cell(5, 0).Text = "Number of standards taken"
            .Cell(6, 0).Text = "Number of standards achieved"
            .Cell(7, 0).Text = "Percentages of standards achieved"
            .Cell(8, 0).Text = "Number of Lev 1 credits taken"
            .Cell(9, 0).Text = "Number of Lev 1 credits achieved"
            .Cell(10, 0).Text = "Percentages of Lev 1 credits achieved"
            .Cell(11, 0).Text = "Number of Lev 2 credits taken"
            .Cell(12, 0).Text = "Number of Lev 2 credits achieved"
            .Cell(13, 0).Text = "Percentages of Lev 2 credits achieved"
            .Cell(14, 0).Text = "Number of Lev 3 credits taken"
            .Cell(15, 0).Text = "Number of Lev 3 credits achieved"
            .Cell(16, 0).Text = "Percentages of Lev 3 credits achieved"
            .Cell(17, 0).Text = "Number of Lev 4 credits taken"
            .Cell(18, 0).Text = "Number of Lev 4 credits achieved"
            .Cell(19, 0).Text = "Percentages of Lev 4 credits achieved"
            .Cell(20, 0).Text = "Number of Lev 5 credits taken"
            .Cell(21, 0).Text = "Number of Lev 5 credits achieved"
            .Cell(22, 0).Text = "Percentages of Lev 5 credits achieved"
            .Cell(23, 0).Text = "Total Number of credits taken"
            .Cell(24, 0).Text = "Total Number of credits achieved"
            .Cell(25, 0).Text = "Total Percentages credits achieved"
            .Cell(26, 0).Text = "Number of other assessments taken"
            .Cell(27, 0).Text = "Number of other assessments achvd"
            .Cell(28, 0).Text = "Percentages achieved"


            ' Year 12 block, rows 29-55, with the same item order shifted down by 27 rows.
            .Cell(29, 0).Text = "Number of students"
            .Cell(30, 0).Text = "Number of placements taken"
            .Cell(31, 0).Text = "Number of courses taken"
            .Cell(32, 0).Text = "Number of standards taken"
            .Cell(33, 0).Text = "Number of standards achieved"
            .Cell(34, 0).Text = "Percentages of standards achieved"
            .Cell(35, 0).Text = "Number of Lev 1 credits taken"
            .Cell(36, 0).Text = "Number of Lev 1 credits achieved"
            .Cell(37, 0).Text = "Percentages of Lev 1 credits achieved"
            .Cell(38, 0).Text = "Number of Lev 2 credits taken"
            .Cell(39, 0).Text = "Number of Lev 2 credits achieved"
            .Cell(40, 0).Text = "Percentages of Lev 2 credits achieved"
            .Cell(41, 0).Text = "Number of Lev 3 credits taken"
            .Cell(42, 0).Text = "Number of Lev 3 credits achieved"
            .Cell(43, 0).Text = "Percentages of Lev 3 credits achieved"
            .Cell(44, 0).Text = "Number of Lev 4 credits taken"
            .Cell(45, 0).Text = "Number of Lev 4 credits achieved"
            .Cell(46, 0).Text = "Percentages of Lev 4 credits achieved"
            .Cell(47, 0).Text = "Number of Lev 5 credits taken"
            .Cell(48, 0).Text = "Number of Lev 5 credits achieved"
            .Cell(49, 0).Text = "Percentages of Lev 5 credits achieved"
            .Cell(50, 0).Text = "Total Number of credits taken"
            .Cell(51, 0).Text = "Total Number of credits achieved"
            .Cell(52, 0).Text = "Total Percentages credits achieved"
            .Cell(53, 0).Text = "Number of other assessments taken"
            .Cell(54, 0).Text = "Number of other assessments achvd"
            .Cell(55, 0).Text = "Percentages achieved"


            ' Year 13 block, rows 56-82, again shifted by 27.
            .Cell(56, 0).Text = "Number of students"
            .Cell(57, 0).Text = "Number of placements taken"
            .Cell(58, 0).Text = "Number of courses taken"
            .Cell(59, 0).Text = "Number of standards taken"
            .Cell(60, 0).Text = "Number of standards achieved"
            .Cell(61, 0).Text = "Percentages of standards achieved"
            .Cell(62, 0).Text = "Number of Lev 1 credits taken"
            .Cell(63, 0).Text = "Number of Lev 1 credits achieved"
            .Cell(64, 0).Text = "Percentages of Lev 1 credits achieved"
            .Cell(65, 0).Text = "Number of Lev 2 credits taken"
            .Cell(66, 0).Text = "Number of Lev 2 credits achieved"
            .Cell(67, 0).Text = "Percentages of Lev 2 credits achieved"
            .Cell(68, 0).Text = "Number of Lev 3 credits taken"
            .Cell(69, 0).Text = "Number of Lev 3 credits achieved"
            .Cell(70, 0).Text = "Percentages of Lev 3 credits achieved"
            .Cell(71, 0).Text = "Number of Lev 4 credits taken"
            .Cell(72, 0).Text = "Number of Lev 4 credits achieved"
            .Cell(73, 0).Text = "Percentages of Lev 4 credits achieved"
            .Cell(74, 0).Text = "Number of Lev 5 credits taken"
            .Cell(75, 0).Text = "Number of Lev 5 credits achieved"
            .Cell(76, 0).Text = "Percentages of Lev 5 credits achieved"
            .Cell(77, 0).Text = "Total Number of credits taken"
            .Cell(78, 0).Text = "Total Number of credits achieved"
            .Cell(79, 0).Text = "Total Percentages credits achieved"
            .Cell(80, 0).Text = "Number of other assessments taken"
            .Cell(81, 0).Text = "Number of other assessments achvd"
            .Cell(82, 0).Text = "Percentages achieved"


            ' All-years block, rows 83-109. Only the wording of the total-credits percentage label
            ' differs from the other blocks.
            .Cell(83, 0).Text = "Number of students"
            .Cell(84, 0).Text = "Number of placements taken"
            .Cell(85, 0).Text = "Number of courses taken"
            .Cell(86, 0).Text = "Number of standards taken"
            .Cell(87, 0).Text = "Number of standards achieved"
            .Cell(88, 0).Text = "Percentages of standards achieved"
            .Cell(89, 0).Text = "Number of Lev 1 credits taken"
            .Cell(90, 0).Text = "Number of Lev 1 credits achieved"
            .Cell(91, 0).Text = "Percentages of Lev 1 credits achieved"
            .Cell(92, 0).Text = "Number of Lev 2 credits taken"
            .Cell(93, 0).Text = "Number of Lev 2 credits achieved"
            .Cell(94, 0).Text = "Percentages of Lev 2 credits achieved"
            .Cell(95, 0).Text = "Number of Lev 3 credits taken"
            .Cell(96, 0).Text = "Number of Lev 3 credits achieved"
            .Cell(97, 0).Text = "Percentages of Lev 3 credits achieved"
            .Cell(98, 0).Text = "Number of Lev 4 credits taken"
            .Cell(99, 0).Text = "Number of Lev 4 credits achieved"
            .Cell(100, 0).Text = "Percentages of Lev 4 credits achieved"
            .Cell(101, 0).Text = "Number of Lev 5 credits taken"
            .Cell(102, 0).Text = "Number of Lev 5 credits achieved"
            .Cell(103, 0).Text = "Percentages of Lev 5 credits achieved"
            .Cell(104, 0).Text = "Total Number of credits taken"
            .Cell(105, 0).Text = "Total Number of credits achieved"
            .Cell(106, 0).Text = "Percentages of total credits achieved"
            .Cell(107, 0).Text = "Number of other assessments taken"
            .Cell(108, 0).Text = "Number of other assessments achvd"
            .Cell(109, 0).Text = "Percentages achieved"


            'Read the students into a data table
            WDAp = New WDABase
            WDAp.OpenConnection("")
            ' The column order ID, Year, Gender, Ethnicity is what the positional indexes 0 to 3
            ' used below rely on.
            WDAp.SQL = "Select [ID],[Year],[Gender],[Ethnicity] from [Students]"
            WDAp.InitialiseCommand()
            WDAp.InitialiseDataAdapter()
            Dtp = New DataTable
            WDAp.FillDataTable(Dtp)
            ' With no students, nothing is accumulated, the percentage pass finds no values and
            ' the tables print labels only.
            If Dtp.Rows.Count > 0 Then
                For Stu = 0 To Dtp.Rows.Count - 1
                    ' Initialise the array for accumulating marks
                    iCC = Nothing
                    iCC = New Integer(3, 6, 2) {}
                    '          [X,,] = year level
                    '          [,X,], [0] = Standards, [1] - [5] = Levels 1 - 5, [6] = Total credits
                    '          [,,X], [0] = Taken, [1] = Achieved
                    Sut = False 'reset skip flag
                    ' iYear is a class field rather than a local. -1 marks a student whose year is
                    ' unusable, and the check on iYear further down then skips all of that
                    ' student's processing.
                    iYear = -1
                    ' Concatenating with an empty string turns the cell into text, so only the
                    ' exact values 11, 12 and 13 are accepted. Text such as "Y11" or a blank year
                    ' falls to Case Else.
                    Select Case "" & Dtp.Rows(Stu)(1)
                        Case "11"
                            iYear = 0
                        Case "12"
                            iYear = 1
                        Case "13"
                            iYear = 2
                        Case Else
                            ' Counts students, not result rows; unit rows with a bad level are
                            ' counted separately in UnitsSkipped.
                            ItemsSkipped = ItemsSkipped + 1
                    End Select

                    If iYear > -1 Then
                        ' Data acceptable so process it
                        sMF = "" & Dtp.Rows(Stu)(2)
                        ' Only these three spellings count as male. Lowercase "male", "m", a blank
                        ' cell or any other value is placed in the female columns.
                        If sMF = "M" OrElse sMF = "Male" OrElse sMF = "MALE" Then
                            iGen = 0
                        Else
                            iGen = 1 'female is the default
                        End If
                        sEth = "" & Dtp.Rows(Stu)(3)
                        ' eth5 reduces the raw ethnicity to a category name. That name is
                        ' upper-cased before matching, so case does not matter, and "POLYNESIAN"
                        ' is the value that feeds the Pacifika column group.
                        sEth5 = eth5(sEth)
                        Select Case UCase(sEth5)
                            Case "EUROPEAN"
                                iEth = 0
                            Case "MAORI"
                                iEth = 1
                            Case "POLYNESIAN"
                                iEth = 2
                            Case "ASIAN"
                                iEth = 3
                            Case Else
                                iEth = 4 'other category
                        End Select
                        'count the number of students
                        addin(1, 1)

                        'count the number of placements taken
                        subs = 0
                        WDADr = New WDABase
                        WDADr.OpenConnection("")
                        ' The student ID from column 0 is appended to the SQL without quotes. Only
                        ' the number of matching rows is used, not their contents.
                        WDADr.SQL = "Select * from [Placements] where [Student ID] = " & Dtp.Rows(Stu)(0)
                        WDADr.InitialiseCommand()
                        WDADr.InitialiseDataAdapter()
                        Dtc = New DataTable
                        WDADr.FillDataTable(Dtc)
                        subs = Dtc.Rows.Count
                        Dtc.Dispose()
                        WDADr.Dispose()
                        ' The first argument to addin follows the item order of the labels above,
                        ' counting "Number of students" as 1. The percentage positions 6, 9 and so
                        ' on up to 27 are never passed.
                        If subs > 0 Then addin(2, subs) 'credit the student

                        'count the number of courses taken
                        WDADr = New WDABase
                        WDADr.OpenConnection("")
                        WDADr.SQL = "Select * from [Student courses] where [Student ID] = " & Dtp.Rows(Stu)(0)
                        WDADr.InitialiseCommand()
                        WDADr.InitialiseDataAdapter()
                        Dtc = New DataTable
                        WDADr.FillDataTable(Dtc)
                        subs = Dtc.Rows.Count
                        Dtc.Dispose()
                        WDADr.Dispose()
                        ' A student with no course rows adds nothing here, the same as with
                        ' placements.
                        If subs > 0 Then addin(3, subs) 'credit the student


                        ' Student units
                        iCC = Nothing
                        iCC = New Integer(3, 6, 2) {}

                        WDADr = New WDABase
                        WDADr.OpenConnection("")
                        ' Placement unit rows supply standards and credits. Here the result code
                        ' is read from column 11, the credits from column 7 and the level bucket
                        ' from column 6.
                        WDADr.SQL = "Select * from [Placement units] where [Student ID] = " & Dtp.Rows(Stu)(0)
                        WDADr.InitialiseCommand()
                        WDADr.InitialiseDataAdapter()
                        Dtc = New DataTable
                        WDADr.FillDataTable(Dtc)
                        If Dtc.Rows.Count > 0 Then
                            For RoS = 0 To Dtc.Rows.Count - 1
                                'accept only records whose result code is not X
                                If "" & Dtc.Rows(RoS).Item(11) <> "X" Then
                                    ' Validity is checked on the column named Level. Val gives 0
                                    ' for blank or non-numeric text, so those rows are also
                                    ' skipped and counted.
                                    If Val("" & Dtc.Rows(RoS).Item("Level")) < 1 Or Val("" & Dtc.Rows(RoS).Item("Level")) > 5 Then
                                        'invalid Level number
                                        UnitsSkipped = UnitsSkipped + 1
                                    Else
                                        ' Credits come from column 7. Val yields a Double that is
                                        ' rounded when stored in the Integer Res, and non-numeric
                                        ' text gives 0, so such a unit still counts as a standard
                                        ' but adds no credits.
                                        Res = Val("" & Dtc.Rows(RoS).Item(7))
                                        ' Valid Level and record so do the accumulation for the item
                                        addin(4, 1) 'count the standards taken

                                        iCC(iYear, 0, 0) = iCC(iYear, 0, 0) + 1 'count the standards
                                        ' Only the codes A, M and E count as achieved. Any other
                                        ' code that is not X still counts as taken, which lowers
                                        ' the percentage.
                                        If "" & Dtc.Rows(RoS).Item(11) = "A" Or "" & Dtc.Rows(RoS).Item(11) = "M" Or "" & Dtc.Rows(RoS).Item(11) = "E" Then addin(5, 1) : iCC(iYear, 0, 1) = iCC(iYear, 0, 1) + 1
                                        ' The credit bucket is chosen from the value at column
                                        ' index 6, not from the Level column checked above. If
                                        ' that value is outside 1-5, no branch runs, but the
                                        ' standard and the total credits are still counted.
                                        If Val("" & Dtc.Rows(RoS).Item(6)) = 1 Then
                                            addin(7, Res) 'add the credits
                                            iCC(iYear, 1, 0) = iCC(iYear, 1, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(11) = "A" Or "" & Dtc.Rows(RoS).Item(11) = "M" Or "" & Dtc.Rows(RoS).Item(11) = "E" Then addin(8, Res) : iCC(iYear, 1, 1) = iCC(iYear, 1, 1) + Res
                                        ElseIf Val("" & Dtc.Rows(RoS).Item(6)) = 2 Then
                                            addin(10, Res)
                                            iCC(iYear, 2, 0) = iCC(iYear, 2, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(11) = "A" Or "" & Dtc.Rows(RoS).Item(11) = "M" Or "" & Dtc.Rows(RoS).Item(11) = "E" Then addin(11, Res) : iCC(iYear, 2, 1) = iCC(iYear, 2, 1) + Res
                                        ElseIf Val("" & Dtc.Rows(RoS).Item(6)) = 3 Then
                                            addin(13, Res)
                                            iCC(iYear, 3, 0) = iCC(iYear, 3, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(11) = "A" Or "" & Dtc.Rows(RoS).Item(11) = "M" Or "" & Dtc.Rows(RoS).Item(11) = "E" Then addin(14, Res) : iCC(iYear, 3, 1) = iCC(iYear, 3, 1) + Res
                                        ElseIf Val("" & Dtc.Rows(RoS).Item(6)) = 4 Then
                                            addin(16, Res)
                                            iCC(iYear, 4, 0) = iCC(iYear, 4, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(11) = "A" Or "" & Dtc.Rows(RoS).Item(11) = "M" Or "" & Dtc.Rows(RoS).Item(11) = "E" Then addin(17, Res) : iCC(iYear, 4, 1) = iCC(iYear, 4, 1) + Res
                                        ElseIf Val("" & Dtc.Rows(RoS).Item(6)) = 5 Then
                                            addin(19, Res)
                                            iCC(iYear, 5, 0) = iCC(iYear, 5, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(11) = "A" Or "" & Dtc.Rows(RoS).Item(11) = "M" Or "" & Dtc.Rows(RoS).Item(11) = "E" Then addin(20, Res) : iCC(iYear, 5, 1) = iCC(iYear, 5, 1) + Res
                                        End If
                                        'add to the total credits
                                        addin(22, Res)
                                        iCC(iYear, 6, 0) = iCC(iYear, 6, 0) + Res
                                        If "" & Dtc.Rows(RoS).Item(11) = "A" Or "" & Dtc.Rows(RoS).Item(11) = "M" Or "" & Dtc.Rows(RoS).Item(11) = "E" Then addin(23, Res) : iCC(iYear, 6, 1) = iCC(iYear, 6, 1) + Res
                                    End If
                                End If
                            Next RoS
                        End If
                        ' Each query has its own WDABase and table, disposed before the next query
                        ' is built.
                        Dtc.Dispose()
                        WDADr.Dispose()

                        WDADr = New WDABase
                        WDADr.OpenConnection("")
                        ' Course unit rows use the same offsets and rules as placement units, but
                        ' here the result code is at column 8 instead of 11.
                        WDADr.SQL = "Select * from [Student course units] where [Student ID] = " & Dtp.Rows(Stu)(0)
                        WDADr.InitialiseCommand()
                        WDADr.InitialiseDataAdapter()
                        Dtc = New DataTable
                        WDADr.FillDataTable(Dtc)
                        If Dtc.Rows.Count > 0 Then
                            For RoS = 0 To Dtc.Rows.Count - 1
                                'accept only records whose result code is not X
                                If "" & Dtc.Rows(RoS).Item(8) <> "X" Then
                                    If Val("" & Dtc.Rows(RoS).Item("Level")) < 1 Or Val("" & Dtc.Rows(RoS).Item("Level")) > 5 Then
                                        'invalid Level number
                                        UnitsSkipped = UnitsSkipped + 1
                                    Else
                                        ' Valid Level and record so do the accumulation for the item
                                        addin(4, 1) 'count the standards taken
                                        iCC(iYear, 0, 0) = iCC(iYear, 0, 0) + 1 'count the standards
                                        ' Res is read after the standard is counted, but before it
                                        ' is used for any credit total, so the order within this
                                        ' block does not change the sums.
                                        Res = Val("" & Dtc.Rows(RoS).Item(7))
                                        If "" & Dtc.Rows(RoS).Item(8) = "A" Or "" & Dtc.Rows(RoS).Item(8) = "M" Or "" & Dtc.Rows(RoS).Item(8) = "E" Then addin(5, 1) : iCC(iYear, 0, 1) = iCC(iYear, 0, 1) + 1
                                        If Val("" & Dtc.Rows(RoS).Item(6)) = 1 Then
                                            addin(7, Res) 'add the credits
                                            iCC(iYear, 1, 0) = iCC(iYear, 1, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(8) = "A" Or "" & Dtc.Rows(RoS).Item(8) = "M" Or "" & Dtc.Rows(RoS).Item(8) = "E" Then addin(8, Res) : iCC(iYear, 1, 1) = iCC(iYear, 1, 1) + Res
                                        ElseIf Val("" & Dtc.Rows(RoS).Item(6)) = 2 Then
                                            addin(10, Res)
                                            iCC(iYear, 2, 0) = iCC(iYear, 2, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(8) = "A" Or "" & Dtc.Rows(RoS).Item(8) = "M" Or "" & Dtc.Rows(RoS).Item(8) = "E" Then addin(11, Res) : iCC(iYear, 2, 1) = iCC(iYear, 2, 1) + Res
                                        ElseIf Val("" & Dtc.Rows(RoS).Item(6)) = 3 Then
                                            addin(13, Res)
                                            iCC(iYear, 3, 0) = iCC(iYear, 3, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(8) = "A" Or "" & Dtc.Rows(RoS).Item(8) = "M" Or "" & Dtc.Rows(RoS).Item(8) = "E" Then addin(14, Res) : iCC(iYear, 3, 1) = iCC(iYear, 3, 1) + Res
                                        ElseIf Val("" & Dtc.Rows(RoS).Item(6)) = 4 Then
                                            addin(16, Res)
                                            iCC(iYear, 4, 0) = iCC(iYear, 4, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(8) = "A" Or "" & Dtc.Rows(RoS).Item(8) = "M" Or "" & Dtc.Rows(RoS).Item(8) = "E" Then addin(17, Res) : iCC(iYear, 4, 1) = iCC(iYear, 4, 1) + Res
                                        ElseIf Val("" & Dtc.Rows(RoS).Item(6)) = 5 Then
                                            addin(19, Res)
                                            iCC(iYear, 5, 0) = iCC(iYear, 5, 0) + Res
                                            If "" & Dtc.Rows(RoS).Item(8) = "A" Or "" & Dtc.Rows(RoS).Item(8) = "M" Or "" & Dtc.Rows(RoS).Item(8) = "E" Then addin(20, Res) : iCC(iYear, 5, 1) = iCC(iYear, 5, 1) + Res
                                        End If
                                        'add to the total credits
                                        addin(22, Res)
                                        iCC(iYear, 6, 0) = iCC(iYear, 6, 0) + Res
                                        If "" & Dtc.Rows(RoS).Item(8) = "A" Or "" & Dtc.Rows(RoS).Item(8) = "M" Or "" & Dtc.Rows(RoS).Item(8) = "E" Then addin(23, Res) : iCC(iYear, 6, 1) = iCC(iYear, 6, 1) + Res
                                    End If
                                End If
                            Next RoS
                        End If
                        Dtc.Dispose()
                        WDADr.Dispose()

                        ' Now do the others
                        iCC = Nothing
                        iCC = New Integer(3, 6, 2) {}

                        WDADr = New WDABase
                        WDADr.OpenConnection("")
                        ' Other assessments have no level or X filter: each row is one item taken.
                        WDADr.SQL = "Select * from [Student course others] where [Student ID] = " & Dtp.Rows(Stu)(0)
                        WDADr.InitialiseCommand()
                        WDADr.InitialiseDataAdapter()
                        Dtc = New DataTable
                        WDADr.FillDataTable(Dtc)
                        If Dtc.Rows.Count > 0 Then
                            For RoS = 0 To Dtc.Rows.Count - 1
                                ' Offset 25 is "Number of other assessments taken". Offset 26
                                ' below is the achieved count, which counts only when column 5
                                ' holds exactly "P".
                                addin(25, 1)
                                iCC(iYear, 0, 0) = iCC(iYear, 0, 0) + 1
                                If "" & Dtc.Rows(RoS).Item(5) = "P" Then addin(26, 1) : iCC(iYear, 0, 1) = iCC(iYear, 0, 1) + 1
                            Next RoS
                        End If
                        Dtc.Dispose()
                        WDADr.Dispose()

                    End If
                Next Stu
            End If
            ' All per-student queries are finished by this point, so only the grid holds the
            ' accumulated results.
            Dtp.Dispose()
            WDAp.Dispose()

            ' Emplace the percentages
            ' Each block of 27 lines has its first percentage on line 7 and its last on line 28.
            ' The achieved count is on the line before each percentage and the taken count
            ' on the line before that.
            For Yr = 1 To 4
                For I = 7 To 28 Step 3
                    ' Converts the block and item to a grid row. For example, Yr 2 and I 7 give
                    ' row 34, "Percentages of standards achieved" in the Year 12 block.
                    RoS = (Yr - 1) * 27 + I
                    ' Res is reused here as the grid column, covering every Male, Female and Total
                    ' column of all six groups.
                    For Res = 1 To 18
                        ' If we have credits achieved
                        If Val(grdHold.Cell(RoS - 1, Res).Text) > 0 Then
                            ' Rounds to the nearest whole percent. For example, 2 achieved of 3
                            ' taken gives 66.67 + 0.5000001, and Int of that is 67, shown as
                            ' "67%". The tiny extra above 0.5 pushes a half that floating-point
                            ' arithmetic stores just below .5 upward.
                            grdHold.Cell(RoS, Res).Text = "" & Int(100 * Val(grdHold.Cell(RoS - 1, Res).Text) / Val(grdHold.Cell(RoS - 2, Res).Text) + 0.5000001) & "%"
                        End If
                    Next Res
                Next I
            Next Yr
        End With

        ' The class flag is set before any content is rendered into cpd2.
        bPrintstarted = True
        'for year 11 headings
        With cpd2
            .RenderBlockText("Year 11" & vbCr & vbCr, lDocstyleA14B)
            ' The item column is 2.4 wide, and each heading is 1.27 wide, which equals the 0.42 +
            ' 0.43 + 0.42 of its three gender columns, so the group headings line up over their
            ' Male, Female and Total cells.
            sFmtHead = "<2.4|^1.27|^1.27|^1.27|^1.27|^1.27|^1.27|"
            tHead = "Analysis item|European|Maori|Pasifika|Asian|Other|Totals|"
            rendertable(cpd2, sFmtHead, tHead, 9, True, System.Drawing.Color.PaleGoldenrod, 0, "", False)
            sFmtGender = "<2.4|^0.42|^0.43|^0.42|^0.42|^0.43|^0.42|^0.42|^0.43|^0.42|^0.42|^0.43|^0.42|^0.42|^0.43|^0.42|^0.42|^0.43|^0.42|"
            ' The leading "|" leaves the item column blank so that the gender labels start under
            ' the first group.
            tGender = "|" & "Male" & "|" & "Female" & "|" & "Total" & "|" & "Male" & "|" & "Female" & "|" & "Total" & "|" & "Male" & "|" & "Female" & "|" & "Total" & "|" & "Male" & "|" & "Female" & "|" & "Total" & "|" & "Male" & "|" & "Female" & "|" & "Total" & "|" & "Male" & "|" & "Female" & "|" & "Total" & "|"
            rendertable(cpd2, sFmtGender, tGender, 7, False, System.Drawing.Color.PaleGoldenrod, 0, "", False)
            ' Uses the same widths as the gender row so the numbers sit under their labels. The
            ' header rows use "^" and the data rows ">" as the prefix.
            sFmtRow = "<2.4|>0.42|>0.43|>0.42|>0.42|>0.43|>0.42|>0.42|>0.43|>0.42|>0.42|>0.43|>0.42|>0.42|>0.43|>0.42|>0.42|>0.43|>0.42|"
            ' Yr is reused here as a grid row index, covering the Year 11 block, rows 2-28. Each
            ' row joins all 19 cells with a trailing "|", giving one cell for each of the 19
            ' entries in sFmtRow.
            For Yr = 2 To 28
                tRow = ""
                For I = 0 To 18
                    tRow = tRow & grdHold.Cell(Yr, I).Text & "|"
                Next I
                rendertable(cpd2, sFmtRow, tRow, 8, False, System.Drawing.Color.White, 0, "", False)
            Next Yr

            ' Each year block starts on its own page, with the same two heading rows repeated.
            .NewPage()
            '- for year 12 headings
            .RenderBlockText("Year 12" & vbCr & vbCr, lDocstyleA14B)
            rendertable(cpd2, sFmtHead, tHead, 9, True, System.Drawing.Color.PaleGoldenrod, 0, "", False)
            rendertable(cpd2, sFmtGender, tGender, 7, False, System.Drawing.Color.PaleGoldenrod, 0, "", False)
            ' Year 12 block, grid rows 29-55.
            For Yr = 29 To 55
                tRow = ""
                For I = 0 To 18
                    tRow = tRow & grdHold.Cell(Yr, I).Text & "|"
                Next I
                rendertable(cpd2, sFmtRow, tRow, 8, False, System.Drawing.Color.White, 0, "", False)
            Next Yr
            .NewPage()
            '- for year 13 headings
            .RenderBlockText("Year 13" & vbCr & vbCr, lDocstyleA14B)
            rendertable(cpd2, sFmtHead, tHead, 9, True, System.Drawing.Color.PaleGoldenrod, 0, "", False)
            rendertable(cpd2, sFmtGender, tGender, 7, False, System.Drawing.Color.PaleGoldenrod, 0, "", False)
            ' Year 13 block, grid rows 56-82.
            For Yr = 56 To 82
                tRow = ""
                For I = 0 To 18
                    tRow = tRow & grdHold.Cell(Yr, I).Text & "|"
                Next I
                rendertable(cpd2, sFmtRow, tRow, 8, False, System.Drawing.Color.White, 0, "", False)
            Next Yr
            .NewPage()
            '- cross tabulation
            .RenderBlockText("Totals for All Years" & vbCr & vbCr, lDocstyleA14B)
            rendertable(cpd2, sFmtHead, tHead, 9, True, System.Drawing.Color.PaleGoldenrod, 0, "", False)
            rendertable(cpd2, sFmtGender, tGender, 7, False, System.Drawing.Color.PaleGoldenrod, 0, "", False)
            ' All-years block, grid rows 83-109.
            For Yr = 83 To 109
                tRow = ""
                For I = 0 To 18
                    tRow = tRow & grdHold.Cell(Yr, I).Text & "|"
                Next I
                rendertable(cpd2, sFmtRow, tRow, 8, False, System.Drawing.Color.White, 0, "", False)
            Next Yr

            ' The notes are appended after the totals table, so they land on the last page. The
            ' message box appears first and waits for the user before the notes are rendered.
            If ItemsSkipped > 0 Or UnitsSkipped > 0 Then
                MsgBox("See the final page for details of omitted student and/or units")
                If ItemsSkipped > 0 Then
                    ' Reports only students whose year text was not 11, 12 or 13. Their units and
                    ' other assessments were never read.
                    .RenderBlockText(vbCr & "A total of " & ItemsSkipped & " student(s) were omitted from the analysis as their year fell outside the range 11 - 13", lDocstyleA14R)
                End If
                If UnitsSkipped > 0 Then
                    ' Covers invalid-level rows from both unit tables together. Rows coded X and
                    ' other-assessment rows are never included in this count.
                    .RenderBlockText(vbCr & "A total of " & UnitsSkipped & " unit results were omitted from the analysis as their level fell outside the range 1 - 5" & vbCr, lDocstyleA14R)
                End If
            End If
        End With

    End Sub
End Class
End Namespace
