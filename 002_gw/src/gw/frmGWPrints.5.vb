' Turns numeric field codes into per-student text for printed lists and prints rows from the held
' grid into the print document, with an optional comma-separated export. It also fills the
' placements grid with employers from each selected year database, and swaps the preview picture
' and option panels as list types are chosen. Some fields come straight from a gwspec loaded for
' the student. Others are counted or totalled from the Students, Placements, course and unit
' tables through WDABase queries. cmdRetrieve_Click changes the shared dbname for each selected
' year and sets it back afterwards, so any other database work sees the original name.
#Region "Imports"
Imports system
Imports System.io
Imports C1.C1PrintDocument
Imports System.Drawing.Printing
Imports C1.Win.C1Preview
#End Region

Namespace gw
Partial Public Class frmGWPrints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the printable value for one field code ifield for the student whose ID is lKidrec,
    ''' or "" for a code that no Case handles. Simple codes read gwKid.sPec. Codes 136-154 run their
    ''' own queries against the student's tables and build the text here.
    ''' </summary>
    Private Function sKidata(ByVal ifield As Integer, ByVal objrow As DataRow, ByVal lKidrec As Long) As Object

        Dim dtCntRow As DataTable
        Dim dtCntRow2 As DataTable ''for students
        Dim dtcntrow3 As DataTable
        Dim objDAcntrow2 As WDABase ''for students
        Dim objDAcntrow3 As WDABase
        Dim sData As Object = ""
        Dim n As Integer
        Dim i As Integer
        Dim ii As Integer
        Dim x As Integer
        Dim p As Integer
        Dim iii(6) As Integer
        Dim iiCnt As Integer
        Dim sBit As String
        Dim decPlace As Decimal
        Dim decCourse As Decimal
        Dim sLastContact As String
        Dim sLast As String
        Dim sCourse As String = ""
        Dim tData As String
        Dim yData As String
        Dim gwKid As gwspec
        i = 0
        n = 0
        x = 0
        tData = ""
        sBit = "|"
        gwKid = New gwspec
        ' The gwspec is built and keyed to the student on every call, before the code is known,
        ' even for codes that only query tables.
        gwKid.setID(lKidrec)
        gwKid.setEmployerID(-1)
        Select Case ifield
            ' The sPec indexes do not run in step with the codes. For example, 118 (gender) reads
            ' 20 while 119 reads 17.
            Case 101 ''ID""
                sData = gwKid.sPec(1)
            Case 102 ''last name
                sData = gwKid.sPec(2)
            Case 103 ''full name
                sData = gwKid.sPec(2) & ", " & gwKid.sPec(3)
            Case 104 ''first name
                sData = gwKid.sPec(3)
            Case 105 ''dob
                sData = gwKid.sPec(4)
            Case 106 '' current employer
                sData = gwKid.sPec(5)
            Case 107 '' current start date
                sData = gwKid.sPec(6)
            Case 108 '' current end date
                sData = gwKid.sPec(7)
            Case 109 '' current comments
                sData = gwKid.sPec(8)
            Case 110 '' current staff
                sData = gwKid.sPec(9)
            Case 111 '' address
                sData = gwKid.sPec(10)
            Case 112 '' home phone
                sData = gwKid.sPec(11)
            Case 113 '' work phone
                sData = gwKid.sPec(12)
            Case 114 '' mobile
                sData = gwKid.sPec(13)
            Case 115 '' email
                sData = gwKid.sPec(14)
            Case 116 '' sa id
                sData = gwKid.sPec(15)
            Case 117 '' passport
                sData = gwKid.sPec(16)
            Case 118 '' gender
                sData = gwKid.sPec(20)
            Case 119 '' disability
                sData = gwKid.sPec(17)
            Case 120 '' contact 1 name
                sData = gwKid.sPec(301)
            Case 121 '' contact 1 type
                sData = gwKid.sPec(302)
            Case 122 '' contact 1 email
                sData = gwKid.sPec(303)
            Case 123 '' contact 1 details
                sData = gwKid.sPec(304)
            ' Contact 2 reads indexes 313-316 but contact 3 reads 305-308, so the slots are not in
            ' contact order.
            Case 124 '' contact 2 name
                sData = gwKid.sPec(313)
            Case 125 '' contact 2 type
                sData = gwKid.sPec(314)
            Case 126 '' contact 2 email
                sData = gwKid.sPec(315)
            Case 127 '' contact 2 details
                sData = gwKid.sPec(316)
            Case 128 '' contact 3 name
                sData = gwKid.sPec(305)
            Case 129 '' contact 3 type
                sData = gwKid.sPec(306)
            Case 130 '' contact 3 email
                sData = gwKid.sPec(307)
            Case 131 '' contact 3 details
                sData = gwKid.sPec(308)
            Case 132 '' contact 4 name
                sData = gwKid.sPec(309)
            Case 133 '' contact 4 type
                sData = gwKid.sPec(310)
            Case 134 '' contact 4 email
                sData = gwKid.sPec(311)
            Case 135 '' contact 4 details
                sData = gwKid.sPec(312)
            ' Both codes parse the student's [Loaned] text. 136 returns the first field of every
            ' record, one per line. 137 returns that field only for records whose fourth field is
            ' empty.
            Case 136, 137 '' last contact
                Dim objcntrow As DataTable
                Dim objDAcntrow As WDABase
                objDAcntrow = New WDABase
                objDAcntrow.OpenConnection("")
                objDAcntrow.SQL = "Select [Loaned] from [Students] where [ID] = " & lKidrec
                objDAcntrow.InitialiseCommand()
                objDAcntrow.InitialiseDataAdapter()
                objcntrow = New DataTable
                objDAcntrow.FillDataTable(objcntrow)
                yData = ""
                sLastContact = ""
                ' Only the first returned row is read; with no row, both results stay "".
                If objcntrow.Rows.Count > 0 Then
                    sCourse = "" & objcntrow.Rows(0).Item(0)
                    If sCourse <> "" Then
                        ' Records end in '|', and text after the last '|' is never read because
                        ' the loop stops when no '|' is left in sCourse.
                        x = InStr(sCourse, "|")
                        Do While x > 0
                            ' Padding with "~~~~" makes a record with fewer than four
                            ' '~'-separated fields behave as if the missing fields were empty. For
                            ' example, "Smith" becomes "Smith~~~~" and its fourth field is "".
                            sBit = sLeft(sCourse, x - 1) & "~~~~"
                            sCourse = sRight(sCourse, Len(sCourse) - x)
                            x = InStr(sBit, "~")
                            If x > 0 Then
                                If yData <> "" Then
                                    yData = yData & vbCrLf
                                End If
                                ' yData collects the first field of each record, and sLast keeps
                                ' it for the fourth-field test below.
                                yData = yData & sLeft(sBit, x - 1)
                                sLast = sLeft(sBit, x - 1)
                                sBit = sRight(sBit, Len(sBit) - x)
                            End If
                            ' The second and third fields are stepped over unread.
                            x = InStr(sBit, "~")
                            If x > 0 Then
                                sBit = sRight(sBit, Len(sBit) - x)
                            End If
                            x = InStr(sBit, "~")
                            If x > 0 Then
                                sBit = sRight(sBit, Len(sBit) - x)
                            End If
                            x = InStr(sBit, "~")
                            If x > 0 Then
                                ' A line break is added whenever sLastContact already has text,
                                ' even when this record adds nothing. Trace "Ann~a~b~|Bob~c~d~x|":
                                ' the first record adds "Ann", and the second adds only a line
                                ' break.
                                If sLastContact <> "" Then
                                    sLastContact = sLastContact & vbCrLf
                                End If
                                If sLeft(sBit, x - 1) = "" Then sLastContact = sLastContact & sLast
                                sBit = sRight(sBit, Len(sBit) - x)
                            End If
                            x = InStr(sCourse, "|")
                        Loop
                    End If
                End If
                objcntrow.Dispose()
                objDAcntrow.Dispose()
                ' Both codes share one parse; the code number only picks which collected text is
                ' returned.
                If ifield = 136 Then
                    sData = yData
                Else
                    sData = sLastContact
                End If
            Case 138 '' experience
                sData = gwKid.sPec(22)
            Case 139 '' illness
                sData = gwKid.sPec(319)
            Case 140 '' special
                sData = gwKid.sPec(38)
            Case 141 '' comments
                sData = gwKid.sPec(39)
            ' 142 totals placement costs, 143 totals course costs and 144 totals both. Each total
            ' is returned with two decimals.
            Case 142, 143, 144 '' costs
                Dim objDAcntrow As WDABase
                sCourse = ""
                decPlace = 0
                decCourse = 0
                ' Code 144 passes both tests, so it runs the placement block and then the course
                ' block.
                If ifield = 142 Or ifield = 144 Then
                    '' placements
                    objDAcntrow = New WDABase
                    objDAcntrow.OpenConnection("")
                    objDAcntrow.SQL = "Select [ID], [Costs] from [Placements] where [Student ID] = " & lKidrec
                    objDAcntrow.InitialiseCommand()
                    objDAcntrow.InitialiseDataAdapter()
                    dtCntRow = New DataTable
                    objDAcntrow.FillDataTable(dtCntRow)
                    If dtCntRow.Rows.Count > 0 Then
                        For i = 0 To dtCntRow.Rows.Count - 1
                            sCourse = "" & dtCntRow.Rows(i).Item(1)
                            ' [Costs] holds segments that end in '~'. Inside each segment, the
                            ' text after the second '|' is added. For example, "a|b|12.5~c|d|3~"
                            ' adds 12.5 + 3 = 15.5. A segment with fewer than two '|' adds
                            ' nothing.
                            x = InStr(sCourse, "~")
                            Do While x > 0
                                sBit = sLeft(sCourse, x - 1)
                                sCourse = sRight(sCourse, Len(sCourse) - x)
                                x = InStr(sBit, "|")
                                If x > 0 Then
                                    sBit = sRight(sBit, Len(sBit) - x)
                                    x = InStr(sBit, "|")
                                    If x > 0 Then
                                        ' Val reads only the leading number, so a remainder such
                                        ' as "5|6" adds 5, and text that is not numeric adds 0.
                                        decPlace = decPlace + Val(sRight(sBit, Len(sBit) - x))
                                    End If
                                End If
                                x = InStr(sCourse, "~")
                            Loop
                            ' The [Cost] of each unit row tied to this placement's ID is also
                            ' added to the placement total.
                            objDAcntrow3 = New WDABase
                            objDAcntrow3.OpenConnection("")
                            objDAcntrow3.SQL = "Select [Cost] from [Placement units] where [Student ID] = " & lKidrec
                            objDAcntrow3.SQL = objDAcntrow3.SQL & " and [Placement ID] = " & dtCntRow.Rows(i).Item(0)
                            objDAcntrow3.InitialiseCommand()
                            objDAcntrow3.InitialiseDataAdapter()
                            dtcntrow3 = New DataTable
                            objDAcntrow3.FillDataTable(dtcntrow3)
                            If dtcntrow3.Rows.Count > 0 Then
                                For ii = 0 To dtcntrow3.Rows.Count - 1
                                    decPlace = decPlace + Val("" & dtcntrow3.Rows(ii).Item(0))
                                Next
                            End If
                            dtcntrow3.Dispose()
                            objDAcntrow3.Dispose()
                        Next
                    End If
                    dtCntRow.Dispose()
                    objDAcntrow.Dispose()
                End If
                If ifield = 143 Or ifield = 144 Then
                    '' courses
                    sCourse = ""
                    objDAcntrow = New WDABase
                    objDAcntrow.OpenConnection("")
                    ' Each course row adds its [Course cost], the third column, plus its parsed
                    ' [Costs] text and the costs of its unit and other rows.
                    objDAcntrow.SQL = "Select [ID], [Costs], [Course cost] from [Student courses] where [Student ID] = " & lKidrec
                    objDAcntrow.InitialiseCommand()
                    objDAcntrow.InitialiseDataAdapter()
                    dtCntRow = New DataTable
                    objDAcntrow.FillDataTable(dtCntRow)
                    If dtCntRow.Rows.Count > 0 Then
                        For i = 0 To dtCntRow.Rows.Count - 1
                            decCourse = decCourse + Val("" & dtCntRow.Rows(i).Item(2))
                            sCourse = "" & dtCntRow.Rows(i).Item(1)
                            If sCourse <> "" Then
                                x = InStr(sCourse, "~")
                                Do While x > 0
                                    sBit = sLeft(sCourse, x - 1)
                                    sCourse = sRight(sCourse, Len(sCourse) - x)
                                    x = InStr(sBit, "|")
                                    If x > 0 Then
                                        sBit = sRight(sBit, Len(sBit) - x)
                                        x = InStr(sBit, "|")
                                        If x > 0 Then
                                            decCourse = decCourse + Val(sRight(sBit, Len(sBit) - x))
                                        End If
                                    End If
                                    x = InStr(sCourse, "~")
                                Loop
                            End If
                            ' Unit and other costs are fetched per course ID, so a course with no
                            ' such rows adds only its own cost fields.
                            objDAcntrow3 = New WDABase
                            objDAcntrow3.OpenConnection("")
                            objDAcntrow3.SQL = "Select [Cost] from [Student course units] where [Student ID] = " & lKidrec
                            objDAcntrow3.SQL = objDAcntrow3.SQL & " and [Course ID] = " & dtCntRow.Rows(i).Item(0)
                            objDAcntrow3.InitialiseCommand()
                            objDAcntrow3.InitialiseDataAdapter()
                            dtcntrow3 = New DataTable
                            objDAcntrow3.FillDataTable(dtcntrow3)
                            If dtcntrow3.Rows.Count > 0 Then
                                For ii = 0 To dtcntrow3.Rows.Count - 1
                                    decCourse = decCourse + Val("" & dtcntrow3.Rows(ii).Item(0))
                                Next
                            End If
                            dtcntrow3.Dispose()
                            objDAcntrow3.Dispose()
                            objDAcntrow3 = New WDABase
                            objDAcntrow3.OpenConnection("")
                            objDAcntrow3.SQL = "Select [Cost] from [Student course others] where [Student ID] = " & lKidrec
                            objDAcntrow3.SQL = objDAcntrow3.SQL & " and [Course ID] = " & dtCntRow.Rows(i).Item(0)
                            objDAcntrow3.InitialiseCommand()
                            objDAcntrow3.InitialiseDataAdapter()
                            dtcntrow3 = New DataTable
                            objDAcntrow3.FillDataTable(dtcntrow3)
                            If dtcntrow3.Rows.Count > 0 Then
                                For ii = 0 To dtcntrow3.Rows.Count - 1
                                    decCourse = decCourse + Val("" & dtcntrow3.Rows(ii).Item(0))
                                Next
                            End If
                            dtcntrow3.Dispose()
                            objDAcntrow3.Dispose()
                        Next
                    End If
                    dtCntRow.Dispose()
                    objDAcntrow.Dispose()
                End If
                If ifield = 142 Then
                    ' The "###0.00" format always shows two decimals. For example, a total of 15.5
                    ' prints "15.50" and a total of 0 prints "0.00".
                    sData = Format(decPlace, "###0.00")
                Else
                    If ifield = 143 Then
                        sData = Format(decCourse, "###0.00")
                    Else
                        sData = Format(decPlace + decCourse, "###0.00")
                    End If
                End If
            ' The result is a count of placement rows. 145 counts every placement, 146 those with
            ' a non-empty [Withdrawn date] and 147 those where it equals ''. Rows where the date
            ' is Null match neither SQL comparison, so 146 plus 147 can be less than 145.
            Case 145, 146, 147 '' placements
                Dim dtCntRow4 As DataTable
                Dim objDAcntrow4 As WDABase
                objDAcntrow4 = New WDABase
                objDAcntrow4.OpenConnection("")
                If ifield = 145 Then
                    objDAcntrow4.SQL = "Select [ID] from [Placements] where [Student ID] = " & lKidrec
                ElseIf ifield = 146 Then
                    objDAcntrow4.SQL = "Select [ID] from [Placements] where [Student ID] = " & lKidrec & " and [Withdrawn date] <> ''"
                Else
                    objDAcntrow4.SQL = "Select [ID] from [Placements] where [Student ID] = " & lKidrec & " and [Withdrawn date] = ''"
                End If
                objDAcntrow4.InitialiseCommand()
                objDAcntrow4.InitialiseDataAdapter()
                dtCntRow4 = New DataTable
                objDAcntrow4.FillDataTable(dtCntRow4)
                ' The count is returned as text, so no placements gives "0".
                sData = "" & dtCntRow4.Rows.Count.ToString
                dtCntRow4.Dispose()
                objDAcntrow4.Dispose()
            ' Counts the student's course rows.
            Case 148
                Dim dtCntRow4 As DataTable
                Dim objDAcntrow4 As WDABase
                objDAcntrow4 = New WDABase
                objDAcntrow4.OpenConnection("")
                objDAcntrow4.SQL = "Select [ID] from [Student courses] where [Student ID] = " & lKidrec
                objDAcntrow4.InitialiseCommand()
                objDAcntrow4.InitialiseDataAdapter()
                dtCntRow4 = New DataTable
                objDAcntrow4.FillDataTable(dtCntRow4)
                sData = "" & dtCntRow4.Rows.Count.ToString
                dtCntRow4.Dispose()
                objDAcntrow4.Dispose()
            ' Placement units and course units are pooled into one set of figures. iii(1) is the
            ' number of units, iii(3) their total credits, and iii(2) and iii(4) the same two
            ' figures for results A, M or E.
            Case 149, 150, 151, 152, 153, 154 '' attendance
                ' The counters are cleared on each call, since the array is local and reused
                ' across the codes.
                For n = 1 To 6
                    iii(n) = 0
                Next
                Dim dtCntRow4 As DataTable
                Dim dtCntRow5 As DataTable
                Dim objDAcntrow4 As WDABase
                Dim objDAcntrow5 As WDABase
                objDAcntrow4 = New WDABase
                objDAcntrow4.OpenConnection("")
                objDAcntrow4.SQL = "Select [Result], [Credits] from [Placement units] where [Student ID] = " & lKidrec
                objDAcntrow4.InitialiseCommand()
                objDAcntrow4.InitialiseDataAdapter()
                dtCntRow4 = New DataTable
                objDAcntrow4.FillDataTable(dtCntRow4)
                If dtCntRow4.Rows.Count > 0 Then
                    For i = 0 To dtCntRow4.Rows.Count - 1
                        ' Units with result "X" are left out of every figure, including the
                        ' totals.
                        If "" & dtCntRow4.Rows(i).Item(0) <> "X" Then
                            iii(1) = iii(1) + 1
                            ' Val gives a Double, and adding it to the Integer counter converts
                            ' the sum back to a whole number each time. Fractional credits are
                            ' therefore rounded at every step.
                            iii(3) = iii(3) + Val("" & dtCntRow4.Rows(i).Item(1))
                            If "" & dtCntRow4.Rows(i).Item(0) = "A" Or "" & dtCntRow4.Rows(i).Item(0) = "M" Or "" & dtCntRow4.Rows(i).Item(0) = "E" Then
                                iii(2) = iii(2) + 1
                                iii(4) = iii(4) + Val("" & dtCntRow4.Rows(i).Item(1))
                            End If
                        End If
                    Next
                End If
                dtCntRow4.Dispose()
                objDAcntrow4.Dispose()

                objDAcntrow5 = New WDABase
                objDAcntrow5.OpenConnection("")
                ' The course units feed the same counters, so codes 149-154 describe both tables
                ' together.
                objDAcntrow5.SQL = "Select [Result], [Credits] from [Student course units] where [Student ID] = " & lKidrec
                objDAcntrow5.InitialiseCommand()
                objDAcntrow5.InitialiseDataAdapter()
                dtCntRow5 = New DataTable
                objDAcntrow5.FillDataTable(dtCntRow5)
                If dtCntRow5.Rows.Count > 0 Then
                    For i = 0 To dtCntRow5.Rows.Count - 1
                        If "" & dtCntRow5.Rows(i).Item(0) <> "X" Then
                            iii(1) = iii(1) + 1
                            iii(3) = iii(3) + Val("" & dtCntRow5.Rows(i).Item(1))
                            If "" & dtCntRow5.Rows(i).Item(0) = "A" Or "" & dtCntRow5.Rows(i).Item(0) = "M" Or "" & dtCntRow5.Rows(i).Item(0) = "E" Then
                                iii(2) = iii(2) + 1
                                iii(4) = iii(4) + Val("" & dtCntRow5.Rows(i).Item(1))
                            End If
                        End If
                    Next
                End If
                dtCntRow5.Dispose()
                objDAcntrow5.Dispose()
                If ifield = 149 Then
                    sData = iii(1).ToString
                ElseIf ifield = 150 Then
                    sData = iii(2).ToString
                ElseIf ifield = 152 Then
                    sData = iii(3).ToString
                ElseIf ifield = 153 Then
                    sData = iii(4).ToString
                ElseIf ifield = 151 Then
                    ' The zero guard returns "0" rather than dividing by zero. Otherwise, 3 A/M/E
                    ' units out of 4 gives 100 * 3 / 4 = 75, printed as "75.0".
                    If iii(1) = 0 Then
                        sData = "0"
                    Else
                        sData = Format((100 * iii(2)) / iii(1), "##0.0")
                    End If
                ElseIf ifield = 154 Then
                    ' Same rule by credits. For example, 6 of 8 credits gives "75.0", and no
                    ' credits gives "0".
                    If iii(3) = 0 Then
                        sData = "0"
                    Else
                        sData = Format((100 * iii(4)) / iii(3), "##0.0")
                    End If
                End If
            Case 155
                ' Code 155 always prints an empty value.
                sData = ""
            Case 156
                sData = gwKid.sPec(317)
            Case 157
                sData = gwKid.sPec(318)
            Case 158
                sData = gwKid.sPec(25)
            Case 159
                sData = gwKid.sPec(26)
        End Select

        ' Codes not matched above fall through with sData still "", so the caller gets an empty
        ' string.
        sKidata = sData

    End Function

    ''' <summary>
    ''' Sends rows ifrom to iTo of grdHold to the print document as '|'-joined cells. When iFlag is
    ''' 1, the same cells are also written comma-joined to file number iFexport.
    ''' </summary>
    Private Sub print_shold(ByVal ifrom As Integer, ByVal iTo As Integer, ByVal bSort As Boolean)

        Dim sline As String
        Dim sbold As String
        Dim i As Integer
        Dim n As Integer

        If bSort = True Then
            ' With bSort set, the rows are ordered by the last column before any printing, so
            ' ifrom and iTo refer to positions after the sort.
            grdHold.Column(grdHold.Cols - 1).Sort(FlexCell.SortEnum.Ascending)
        End If

        For n = ifrom To iTo
            sbold = ""
            sline = ""
            ' The number of columns read comes from grdList, not grdHold. Column 0 is skipped.
            For i = 1 To grdList.Cols - 1
                ' Cells "A" and "B" give sline "A|B|", keeping the final '|', and sbold "A,B,".
                sline = sline & grdHold.Cell(n, i).Text & "|"
                sbold = sbold & grdHold.Cell(n, i).Text & ","
            Next i
            ' Each row goes to the shared cpd2 document using the format held in sUDFormat.
            GWPrints.rendertable(cpd2, sUDFormat, sline, 10, False, Color.White, 0.0#, "", False)
            If iFlag = 1 Then
                ' The final comma is dropped and a line break is added, so "A,B," is written as
                ' "A,B" plus CRLF.
                sbold = sLeft(sbold, Len(sbold) - 1) & vbCrLf
                Print(iFexport, sbold)
            End If
        Next n

    End Sub

    ''' <summary>
    ''' Rebuilds grdPlacements from the Employers table of every year marked in grdYears2, with each
    ''' name tagged by its year.
    ''' </summary>
    Private Sub cmdRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRetrieve.Click

        Dim i As Integer
        Dim ii As Integer
        Dim sYear2 As String
        Dim dtEmp As DataTable
        Dim objDAEmp As WDABase
        Dim sDBtemp As String
        ' dbname is saved first because the loop points it at each year's database in turn.
        sDBtemp = dbname

        With grdPlacements
            ' The grid is cleared and cut back to a header row before refilling, so repeated
            ' clicks do not pile up rows.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Rows = 1
            .ExtendLastCol = True
            ' Column 0 holds the employer ID with zero width, and the header row has zero height,
            ' so only the names show.
            .Column(0).Width = 0
            .Row(0).Height = 0
        End With

        For i = 1 To grdYears2.Rows - 1
            ' A year counts as selected only when its cell's back colour is Aqua.
            If grdYears2.Cell(i, 1).BackColor = Color.Aqua Then
                sYear2 = grdYears2.Cell(i, 1).Text
                ' The year text builds the database path, so a year Y opens "gwY.mdb" under
                ' sApppath before the connection is opened.
                dbname = sApppath & "\gw" & sYear2 & ".mdb"
                objDAEmp = New WDABase
                objDAEmp.OpenConnection("")
                ' butall lists every employer; otherwise only rows with [Current] = True are
                ' listed.
                If butall.Checked = True Then
                    objDAEmp.SQL = "Select [ID], [Employer], [Current] from [Employers] order by [Employer]"
                Else
                    objDAEmp.SQL = "Select [ID], [Employer], [Current] from [Employers] where [Current] = True order by [Employer]"
                End If
                objDAEmp.InitialiseCommand()
                objDAEmp.InitialiseDataAdapter()
                dtEmp = New DataTable
                objDAEmp.FillDataTable(dtEmp)
                If dtEmp.Rows.Count > 0 Then
                    For ii = 0 To dtEmp.Rows.Count - 1
                        grdPlacements.Rows = grdPlacements.Rows + 1
                        ' IDs from different year databases can be equal, so the year appears only
                        ' in the displayed name, for example "Name (Y)".
                        grdPlacements.Cell(grdPlacements.Rows - 1, 0).Text = "" & dtEmp.Rows(ii).Item(0).ToString
                        grdPlacements.Cell(grdPlacements.Rows - 1, 1).Text = "" & dtEmp.Rows(ii).Item(1).ToString & " (" & sYear2 & ")"
                    Next
                End If
                dtEmp.Dispose()
                objDAEmp.Dispose()
            End If
        Next
        ' dbname is restored only after every selected year has been read.
        dbname = sDBtemp

        ' Sorting by the name column mixes the years together alphabetically.
        grdPlacements.Column(1).Sort(FlexCell.SortEnum.Ascending)

    End Sub

    ''' <summary>
    ''' Shows the sample picture for list type 1 while that option is checked.
    ''' </summary>
    Private Sub optList1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList1.CheckedChanged

        If optList1.Checked = True Then
            Try
                ' The old image is kept and disposed only after the new one is assigned. If
                ' FromFile throws, the Dispose line is skipped and the old picture stays shown,
                ' because the empty Catch swallows the error.
                Dim imgOld As System.Drawing.Image = picSample.Image
                picSample.Image = System.Drawing.Image.FromFile(sApppath & "\Images\prelists1.jpg")
                If imgOld IsNot Nothing Then imgOld.Dispose()
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Same image swap as optList1, for list type 2.
    ''' </summary>
    Private Sub optList2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList2.CheckedChanged

        If optList2.Checked = True Then
            Try
                Dim imgOld As System.Drawing.Image = picSample.Image
                picSample.Image = System.Drawing.Image.FromFile(sApppath & "\Images\prelists2.jpg")
                If imgOld IsNot Nothing Then imgOld.Dispose()
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Same image swap, for list type 3.
    ''' </summary>
    Private Sub optList3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList3.CheckedChanged

        If optList3.Checked = True Then
            Try
                Dim imgOld As System.Drawing.Image = picSample.Image
                picSample.Image = System.Drawing.Image.FromFile(sApppath & "\Images\prelists3.jpg")
                If imgOld IsNot Nothing Then imgOld.Dispose()
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Swaps in the type 5 sample picture.
    ''' </summary>
    Private Sub optList5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList5.CheckedChanged

        If optList5.Checked = True Then
            Try
                Dim imgOld As System.Drawing.Image = picSample.Image
                picSample.Image = System.Drawing.Image.FromFile(sApppath & "\Images\prelists5.jpg")
                If imgOld IsNot Nothing Then imgOld.Dispose()
            Catch ex As Exception

            End Try
        End If
        ' Panel24 is shown only while optList5 is checked, and is hidden again when it is
        ' unchecked.
        If optList5.Checked = True Then Panel24.Visible = True Else Panel24.Visible = False
    End Sub
    ''' <summary>
    ''' Swaps in the type 22 sample picture and manages the year panel.
    ''' </summary>
    Private Sub optList22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList22.CheckedChanged

        If optList22.Checked = True Then
            Try
                Dim imgOld As System.Drawing.Image = picSample.Image
                picSample.Image = System.Drawing.Image.FromFile(sApppath & "\Images\prelists22.jpg")
                If imgOld IsNot Nothing Then imgOld.Dispose()
            Catch ex As Exception

            End Try
        End If
        ' Checking shows Panel25 and reloads its years through load_years3 each time.
        If optList22.Checked = True Then
            Panel25.Visible = True
            load_years3()
        Else
            Panel25.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Works like optList22 with its own sample picture.
    ''' </summary>
    Private Sub optList23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optList23.CheckedChanged

        If optList23.Checked = True Then
            Try
                Dim imgOld As System.Drawing.Image = picSample.Image
                picSample.Image = System.Drawing.Image.FromFile(sApppath & "\Images\prelists23.jpg")
                If imgOld IsNot Nothing Then imgOld.Dispose()
            Catch ex As Exception

            End Try
        End If

        ' optList22 and optList23 both drive Panel25, so either one's unchecked branch hides the
        ' panel the other uses.
        If optList23.Checked = True Then
            Panel25.Visible = True
            load_years3()
        Else
            Panel25.Visible = False
        End If

    End Sub

End Class
End Namespace
