' Renders a student's assessment records into a C1PrintDocument as tables: render_standards lists
' unit standards with credit totals, and render_others lists other assessments with pass counts.
' Each method reads rows through WDABase and copies the chosen ones into the shared module array
' sHoldem. It then sorts that array and emits a header row, one row per entry and a footer through
' rendertable. sHoldem is recreated at the start of each method, so its contents belong only to
' the call that last filled it.
Imports C1.C1PrintDocument

Namespace gw
Partial Module GWPrints

    ''' <summary>
    ''' Working buffer shared by both methods: the first index selects a field (standard, version,
    ''' title, level, credits, result, sort key) and the second selects an entry; rows 0 to 6 are
    ''' used and row 7 stays empty.
    ''' </summary>
    Private sHoldem(,) As String = New String(7, 1) {}

    ''' <summary>
    ''' Rows come from placement units, plus student course units when iWhat is below 2;
    ''' lplacementID narrows the placement query only when iWhat is 2. Column widths
    ''' 0.8+0.4+4.3+0.5+0.6 sum to 6.6, and the extra 0.5 Result column brings them to 7.1, the
    ''' width of the footer cell.
    ''' </summary>
    Public Sub render_standards(ByVal cpd As C1PrintDocument, ByVal lCurrid As Long, ByVal iWhat As Integer, ByVal lplacementID As Long)
        '0 for Standards
        '1 for declaration of standards required
        '2 for placement standards
        Dim iQuantumStandards As Integer, iTransferredStandards As Integer
        Dim bAddStandard As Boolean
        Dim oDS As System.Data.DataTable
        Dim i, j, l, m As Integer
        Dim w As WDABase
        Dim sX As String
        Dim sS As String
        Dim sSwap As String
        Dim t, sz, sTmp As String
        Dim bDup As Boolean
        Dim aC As System.Data.DataTable
        Dim x As WDABase
        Dim sXX As String = "00.0"

        cpd.DefaultUnit = CType(3, UnitTypeEnum)
        bDup = False
        sS = ""
        ' sS is later searched for "|standard|"; a standard found there is rendered with
        ' rendertable's last argument set to True.
        identify_duplicates(sS, lCurrid, "")
        iTransferredStandards = 0
        m = 0
        iQuantumStandards = 0
        ' The iWhat 2 layout has no Result column, so the header and every data row must carry
        ' five cells instead of six.
        If iWhat = 2 Then
            'placement test
            sz = "<0.8|^0.4|<4.3|^0.5|^0.6|"
            t = "Standard|Ver|Title|Level|Credits|"
            rendertable(cpd, sz, t, 8, True, Color.PaleGoldenrod, 0, "", False)
        Else
            sz = "<0.8|^0.4|<4.3|^0.5|^0.6|^0.5|"
            t = "Standard|Ver|Title|Level|Credits|Result|"
            rendertable(cpd, sz, t, 8, True, Color.PaleGoldenrod, 0, "", False)

        End If
        sHoldem = Nothing
        ' Starts with one column; each added entry grows the second dimension one past the count,
        ' so the last column is always spare.
        sHoldem = New String(7, 0) {}

        'read route standards
        w = New WDABase
        w.OpenConnection("")
        If iWhat < 2 Then
            ' Rows with result X are excluded here and again in the loop; concatenating with ''
            ' lets rows whose result is null compare as empty and be kept.
            w.SQL = "Select * from [Placement units] where [Student ID] = " & lCurrid & " and '' & [Result] <> 'X' order by [Unit]"
        Else
            'placement test
            w.SQL = "Select * from [Placement units] where [Student ID] = " & lCurrid & " and [Placement ID] = " & lplacementID & " and '' & [Result] <> 'X' order by [Unit]"
        End If
        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        oDS = New System.Data.DataTable
        w.FillDataTable(oDS)

        sX = ""

        If oDS.Rows.Count > 0 Then
            For i = 0 To oDS.Rows.Count - 1
                ' Fields are read by position (11 is the result), so the table's column order must
                ' stay fixed.
                sTmp = "" & oDS.Rows(i)(11) 'result
                If sTmp <> "X" Then
                    bAddStandard = False
                    ' And binds tighter than Or: iWhat 1 keeps only A, M or E results, while 0 and
                    ' any value above 1 keep every row.
                    If (iWhat = 1) And ((sTmp = "A") Or (sTmp = "M") Or (sTmp = "E")) Or (iWhat = 0) Or (iWhat > 1) Then
                        bAddStandard = True
                    End If
                    ' Blank results become NYA only after the filter, so iWhat 1 never shows NYA
                    ' rows.
                    If sTmp = "" Then
                        sTmp = "NYA"
                    End If
                    '3,4,5, 6,7,8-2,3,4
                    If bAddStandard Then
                        iQuantumStandards = iQuantumStandards + 1
                        ' ReDim Preserve may only change the last dimension, which is why entries
                        ' run along the second index.
                        ReDim Preserve sHoldem(7, iQuantumStandards)
                        sHoldem(0, iQuantumStandards - 1) = "" & oDS.Rows(i).Item(3) 'standard
                        sHoldem(1, iQuantumStandards - 1) = "" & oDS.Rows(i).Item(4) 'version
                        sHoldem(2, iQuantumStandards - 1) = "" & oDS.Rows(i).Item(5) 'unit title
                        sHoldem(3, iQuantumStandards - 1) = "" & oDS.Rows(i).Item(6) 'level
                        sHoldem(4, iQuantumStandards - 1) = "" & oDS.Rows(i).Item(7) 'value
                        sHoldem(5, iQuantumStandards - 1) = sTmp
                        ' Sort key: the standard left-padded with zeros to five characters, so
                        ' string comparison matches numeric order; for example, 123 becomes 00123
                        ' and sorts before 1234 (01234).
                        sHoldem(6, iQuantumStandards - 1) = sRight("00000" & oDS.Rows(i).Item(3), 5)
                        ' Every kept row adds its credits to the available total; only A, M or E
                        ' results also add to the gained total m.
                        iTransferredStandards = iTransferredStandards + Val("" & oDS.Rows(i)(7))
                        ' The empty check guards the test because InStr returns 1 for an empty
                        ' search string.
                        If InStr("AME", sTmp) > 0 And Not sTmp = "" Then
                            m = m + Val("" & oDS.Rows(i)(7))
                        End If
                    End If
                End If
            Next
        End If
        oDS.Dispose()
        w.Dispose()

        If iWhat < 2 Then
            'read student standards
            x = New WDABase
            x.OpenConnection("")
            ' Rows with Course ID -999 are left out; otherwise the same selection and copy rules
            ' as the placement loop apply, without the above-1 case, since this block runs only
            ' for iWhat below 2.
            x.SQL = "Select * from [Student course units] where [Student ID] = " & lCurrid & " and [Course ID] <> -999 and '' & [Result] <> 'X' order by [Unit]"
            x.InitialiseCommand()
            x.InitialiseDataAdapter()
            aC = New System.Data.DataTable
            x.FillDataTable(aC)
            If aC.Rows.Count > 0 Then
                For i = 0 To aC.Rows.Count - 1
                    sTmp = "" & aC.Rows(i)(8) 'result
                    If sTmp <> "X" Then
                        bAddStandard = False
                        If (iWhat = 1) And ((sTmp = "A") Or (sTmp = "M") Or (sTmp = "E")) Or (iWhat = 0) Then
                            bAddStandard = True
                        End If
                        If sTmp = "" Then
                            sTmp = "NYA"
                        End If
                        '3,4,5, 6,7,8-2,3,4
                        If bAddStandard Then
                            iQuantumStandards = iQuantumStandards + 1
                            ReDim Preserve sHoldem(7, iQuantumStandards)
                            sHoldem(0, iQuantumStandards - 1) = "" & aC.Rows(i).Item(3) 'standard
                            sHoldem(1, iQuantumStandards - 1) = "" & aC.Rows(i).Item(4) 'version
                            sHoldem(2, iQuantumStandards - 1) = "" & aC.Rows(i).Item(5) 'unit title
                            sHoldem(3, iQuantumStandards - 1) = "" & aC.Rows(i).Item(6) 'level
                            sHoldem(4, iQuantumStandards - 1) = "" & aC.Rows(i).Item(7) 'value
                            sHoldem(5, iQuantumStandards - 1) = sTmp
                            sHoldem(6, iQuantumStandards - 1) = sRight("00000" & aC.Rows(i).Item(3), 5)
                            iTransferredStandards = iTransferredStandards + Val("" & aC.Rows(i)(7))
                            If InStr("AME", sTmp) > 0 And Not sTmp = "" Then
                                m = m + Val("" & aC.Rows(i)(7))
                            End If
                        End If
                    End If
                Next
            End If
            aC.Dispose()
            x.Dispose()

        End If

        ' Exchange sort, ascending on the key in row 6, swapping fields 0 to 6 together so each
        ' entry stays whole; equal standards end up next to each other.
        If iQuantumStandards > 1 Then
            For i = 0 To iQuantumStandards - 2
                For j = i + 1 To iQuantumStandards - 1
                    If sHoldem(6, i) > sHoldem(6, j) Then
                        'swap
                        For l = 0 To 6
                            sSwap = sHoldem(l, i)
                            sHoldem(l, i) = sHoldem(l, j)
                            sHoldem(l, j) = sSwap
                        Next
                    End If
                Next
            Next
        End If


        ' Only adjacent pairs are compared, which relies on the sort above.
        For i = 0 To iQuantumStandards - 1
            t = ""
            If i < iQuantumStandards - 1 Then
                ' For a duplicated standard, the first copy's credits leave the available total.
                ' Gained credits are reduced only when both copies are A, M or E, and then the
                ' second copy's credits cell shows X. Example: standard 12345 twice at 4 credits,
                ' both A: available 8 becomes 4 and gained 8 becomes 4. With A and N, available
                ' becomes 4 and gained stays 4, since only the A was counted.
                If sHoldem(0, i) = sHoldem(0, i + 1) Then
                    bDup = True
                    iTransferredStandards = iTransferredStandards - Val("" & sHoldem(4, i))
                    If (InStr("AME", sHoldem(5, i)) = 0) And (InStr("AME", sHoldem(5, i + 1)) > 0) Then
                        GoTo next_standard
                    End If
                    If InStr("AME", sHoldem(5, i)) > 0 And InStr("AME", sHoldem(5, i + 1)) = 0 Then
                        GoTo next_standard
                    End If
                    If InStr("AME", sHoldem(5, i)) = 0 And InStr("AME", sHoldem(5, i + 1)) = 0 Then
                        GoTo next_standard
                    End If
                    ' A third copy's credits cell now holds X, and Val of X is 0, so the next
                    ' comparison subtracts nothing more from either total.
                    m = m - Val("" & sHoldem(4, i))
                    sHoldem(4, i + 1) = "X"

                End If
            End If
next_standard:
            For l = 0 To 4
                t = t & sHoldem(l, i) & "|"
            Next
            If Not iWhat = 2 Then
                t = t & sHoldem(5, i) & "|"
            End If
            ' The pipe delimiters stop a standard from matching inside a longer one, such as 123
            ' inside 1234.
            If InStr(sS, "|" & sHoldem(0, i) & "|") = 0 Then
                rendertable(cpd, sz, t, 9, False, Color.White, 0, "", False)
            Else
                rendertable(cpd, sz, t, 9, False, Color.White, 0, "", True)
            End If

        Next

        ' The totals footer and result key appear only when iWhat is below 2 or exactly 4; the
        ' single 7.1 cell spans the six-column layout.
        If iWhat < 2 Or (iWhat = 4) Then
            sz = "^7.1|"
            t = "Available credits : " & iTransferredStandards.ToString & "     Total credits gained : " & m.ToString & "|"
            rendertable(cpd, sz, t, 8, False, Color.White, 0, "", False)
            t = "NYA = Not yet Assessed   N = Not acheived  A = Achieved   M = Merit   E = Excellence   Y = Did not sit|"
            rendertable(cpd, sz, t, 8, False, Color.White, 0, "", False)
        End If

        ' bDup is set by any adjacent duplicate, whatever the results.
        If bDup Then
            cpd.RenderBlockText("Duplicate standards found" & Chr(13))
        End If

    End Sub

    ''' <summary>
    ''' iWhat 1 keeps only results of P and 0 keeps all; lCourseid does not affect the query. Column
    ''' widths 3.0+1.0+1.0 total 5.0, which matches the single footer cell.
    ''' </summary>
    Public Sub render_others(ByVal cpd As C1PrintDocument, ByVal lCurrid As Long, ByVal iWhat As Integer, ByVal lCourseid As Long)
        '0 for all
        '1 for available others only
        Dim iQuantumOthers As Integer
        Dim bAddOther As Boolean
        Dim oDS As System.Data.DataTable
        Dim i, j, k, l, m As Integer
        Dim w As WDABase
        Dim sX As String
        Dim sSwap As String
        Dim t, sz, sTmp As String
        Dim sXX As String = "00.0"

        cpd.DefaultUnit = CType(3, UnitTypeEnum)
        sz = "<3.0|^1.0|^1.0|"
        l = 0
        iQuantumOthers = 0
        m = 0
        t = "Other Assessment|Abbr|Result|"
        rendertable(cpd, sz, t, 8, True, Color.PaleGoldenrod, 0, "", False)

        sHoldem = Nothing
        sHoldem = New String(7, 0) {}

        'read route others
        w = New WDABase
        w.OpenConnection("")
        ' Unlike standards, the result is not re-checked for X in the loop, so this query filter
        ' alone excludes those rows.
        w.SQL = "Select * from [Student course others] where [Student ID] = " & lCurrid & " and '' & [Result] <> 'X' order by [Certificate]"
        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        oDS = New System.Data.DataTable
        w.FillDataTable(oDS)

        sX = ""

        If oDS.Rows.Count > 0 Then
            For i = 0 To oDS.Rows.Count - 1
                ' Column 5 is both the value tested below and the third cell shown, taken raw from
                ' the row.
                sTmp = "" & oDS.Rows(i)(5) 'result
                bAddOther = False
                ' And binds tighter than Or, so this reads as (iWhat 1 and P) or iWhat 0; any
                ' other iWhat adds nothing, and both counts stay 0.
                If (iWhat = 1) And (sTmp = "P") Or (iWhat = 0) Then
                    bAddOther = True
                End If
                If sTmp = "" Then
                    sTmp = "N"
                End If
                '3,4,5, 6,7,8-2,3,4
                If bAddOther Then
                    iQuantumOthers = iQuantumOthers + 1
                    ReDim Preserve sHoldem(7, iQuantumOthers)
                    sHoldem(0, iQuantumOthers - 1) = "" & oDS.Rows(i).Item(3) 'standard
                    sHoldem(1, iQuantumOthers - 1) = "" & oDS.Rows(i).Item(4) 'version
                    sHoldem(2, iQuantumOthers - 1) = "" & oDS.Rows(i).Item(5)
                    ' l counts every entry added, so it always equals iQuantumOthers; m counts
                    ' those with result P.
                    l = l + 1
                    If sTmp = "P" Then
                        m = m + 1
                    End If
                End If
            Next
        End If
        oDS.Dispose()
        w.Dispose()

        ' Sorted on the raw certificate text in field 0 with no zero padding, so the order is
        ' plain string order; for example, 10 sorts before 9.
        If iQuantumOthers > 1 Then
            For i = 0 To iQuantumOthers - 2
                For j = i + 1 To iQuantumOthers - 1
                    If sHoldem(0, i) > sHoldem(0, j) Then
                        'swap
                        For k = 0 To 6
                            sSwap = sHoldem(k, i)
                            sHoldem(k, i) = sHoldem(k, j)
                            sHoldem(k, j) = sSwap
                        Next
                    End If
                Next
            Next
        End If


        For i = 0 To iQuantumOthers - 1
            t = sHoldem(0, i) & "|" & sHoldem(1, i) & "|" & sHoldem(2, i) & "|"
            rendertable(cpd, sz, t, 8, False, Color.White, 0, "", False)
        Next

        ' This footer is written for every iWhat, even when no rows were added.
        sz = "^5.0|"
        t = "Available Assessments : " & l.ToString & "     Assessments Gained : " & m.ToString & "|"
        rendertable(cpd, sz, t, 8, False, Color.White, 0, "", False)
        t = "N = Not Passed  P = Passed|"
        rendertable(cpd, sz, t, 8, False, Color.White, 0, "", False)

    End Sub

End Module
End Namespace
