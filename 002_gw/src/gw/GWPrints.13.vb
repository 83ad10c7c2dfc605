Namespace gw
Partial Module GWPrints

    ''' <summary>
    ''' Runs a query on the year database with its values bound to the ? marks in order.
    ''' </summary>
    Public Function get_rows(ByVal sSQL As String, ByVal ParamArray oVals() As Object) As DataTable
        get_rows = New DataTable
        With New WDABase
            .SQL = sSQL
            .InitialiseCommand()
            For i As Integer = 0 To oVals.Length - 1
                .Command.Parameters.AddWithValue("@p" & i, oVals(i))
            Next
            .InitialiseDataAdapter()
            .FillDataTable(get_rows)
            .Dispose()
        End With
    End Function

    ''' <summary>
    ''' Runs a statement on the year database with its values bound to the ? marks in order.
    ''' </summary>
    Public Sub run_sql(ByVal sSQL As String, ByVal ParamArray oVals() As Object)
        With New WDABase
            .SQL = sSQL
            .InitialiseCommand()
            For i As Integer = 0 To oVals.Length - 1
                .Command.Parameters.AddWithValue("@p" & i, oVals(i))
            Next
            .Command.ExecuteNonQuery()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' The student's standards as the Achievements grid shows them: standard, version, title,
    ''' level, credits, placement or course, result, credits gained (A, M or E only) and the key
    ''' of the unit row ("PU" placement unit or "CU" course unit, then its ID).
    ''' </summary>
    Public Function summary_rows(ByVal lrec As Long) As List(Of String())
        Dim l As New List(Of String())
        Dim dt As DataTable
        For Each r As DataRow In get_rows("Select [ID], [Title] from [Placements] where [Student ID] = ? order by [ID]", lrec).Rows
            For Each u As DataRow In get_rows("Select * from [Placement units] where [Student ID] = ? and [Placement ID] = ? order by [Unit]", lrec, r(0)).Rows
                l.Add(unit_row(u, 11, "" & r(1), "PU"))
            Next
        Next
        dt = get_rows("Select s.[Course ID], c.[Course] from [Student courses] s left join [Courses] c on s.[Course ID] = c.[ID] where s.[Student ID] = ? order by s.[ID]", lrec)
        For Each r As DataRow In dt.Rows
            For Each u As DataRow In get_rows("Select * from [Student course units] where [Student ID] = ? and [Course ID] = ? order by [Unit]", lrec, r(0)).Rows
                l.Add(unit_row(u, 8, "" & r(1), "CU"))
            Next
        Next
        Return l
    End Function

    ' Unit rows: 3 unit, 4 version, 5 title, 6 level, 7 credits; the result at iRes.
    Private Function unit_row(ByVal u As DataRow, ByVal iRes As Integer, ByVal sFrom As String, ByVal sKey As String) As String()
        Dim sRes As String = "" & u(iRes)
        Return New String() {"" & u(3), "" & u(4), Trim("" & u(5)), "" & u(6), "" & u(7), sFrom, sRes, If(sRes <> "" And InStr("AME", sRes) > 0, "" & u(7), ""), sKey & u(0)}
    End Function

    ''' <summary>
    ''' Other assessments of the student's courses: certificate, abbreviation, course, result.
    ''' </summary>
    Public Function others_rows(ByVal lrec As Long) As List(Of String())
        Dim l As New List(Of String())
        For Each r As DataRow In get_rows("Select o.*, c.[Course] from [Student course others] o left join [Courses] c on o.[Course ID] = c.[ID] where o.[Student ID] = ? order by o.[ID]", lrec).Rows
            l.Add(New String() {"" & r(3), "" & r(4), "" & r("Course"), "" & r(5)})
        Next
        Return l
    End Function

    ''' <summary>
    ''' Credits by level 1 to 5 from summary rows: taken (not X) and achieved, in pairs L1 taken, L1
    ''' achieved, L2 taken ... A standard met twice counts once.
    ''' </summary>
    Public Function level_credits(ByVal l As List(Of String())) As Integer()
        Dim iCr(9) As Integer, iL As Integer
        Dim sTaken As String = "|", sGained As String = "|"
        For Each s As String() In l
            iL = Val(s(3))
            If iL >= 1 And iL <= 5 And s(6) <> "X" Then
                If InStr(sTaken, "|" & s(0) & "|") = 0 Then
                    sTaken = sTaken & s(0) & "|"
                    iCr(2 * iL - 2) += Val(s(4))
                End If
                If s(7) <> "" And InStr(sGained, "|" & s(0) & "|") = 0 Then
                    sGained = sGained & s(0) & "|"
                    iCr(2 * iL - 1) += Val(s(7))
                End If
            End If
        Next
        Return iCr
    End Function

    ''' <summary>
    ''' The student's costs as the Costs tab shows them: date, placement or course, details, type,
    ''' cost. Dated entries come from the Costs memos ("date|item|cost|type|...~"); standards,
    ''' assessments and course fees above zero are added as Assessment costs.
    ''' </summary>
    Public Function cost_rows(ByVal lrec As Long) As List(Of String())
        Dim l As New List(Of String())
        Dim sFrom As String
        For Each r As DataRow In get_rows("Select [ID], [Title], [Costs] from [Placements] where [Student ID] = ? order by [ID]", lrec).Rows
            sFrom = "Placement : " & r(1)
            add_costs(l, "" & r(2), sFrom)
            For Each u As DataRow In get_rows("Select [Unit], [Version], [Cost] from [Placement units] where [Student ID] = ? and [Placement ID] = ?", lrec, r(0)).Rows
                If Val("" & u(2)) > 0 Then l.Add(New String() {"", sFrom, "Standard : " & u(0) & " Ver " & u(1), "Assessment", Format(Val("" & u(2)), sCash)})
            Next
        Next
        For Each r As DataRow In get_rows("Select s.[Course ID], c.[Course], s.[Course cost], s.[Costs] from [Student courses] s left join [Courses] c on s.[Course ID] = c.[ID] where s.[Student ID] = ? order by s.[ID]", lrec).Rows
            sFrom = "Course : " & r(1)
            If Val("" & r(2)) > 0 Then l.Add(New String() {"", sFrom, "Basic cost", "Assessment", Format(Val("" & r(2)), sCash)})
            add_costs(l, "" & r(3), sFrom)
            For Each u As DataRow In get_rows("Select [Unit], [Version], [Cost] from [Student course units] where [Student ID] = ? and [Course ID] = ?", lrec, r(0)).Rows
                If Val("" & u(2)) > 0 Then l.Add(New String() {"", sFrom, "Standard : " & u(0) & " Ver " & u(1), "Assessment", Format(Val("" & u(2)), sCash)})
            Next
            For Each u As DataRow In get_rows("Select [Certificate], [Cost] from [Student course others] where [Student ID] = ? and [Course ID] = ?", lrec, r(0)).Rows
                If Val("" & u(1)) > 0 Then l.Add(New String() {"", sFrom, "Assessment : " & u(0), "Assessment", Format(Val("" & u(1)), sCash)})
            Next
        Next
        Return l
    End Function

    ' Each entry ends with "~"; text after the last "~" is ignored. No type means Equipment.
    Private Sub add_costs(ByVal l As List(Of String()), ByVal sCosts As String, ByVal sFrom As String)
        Dim a() As String = Split(sCosts, "~"), s() As String
        For i As Integer = 0 To UBound(a) - 1
            s = Split(a(i) & "|||", "|")
            If Trim(a(i)) <> "" Then l.Add(New String() {s(0), sFrom, s(1), If(s(3) = "", "Equipment", s(3)), Format(Val(s(2)), sCash)})
        Next
    End Sub

    Private Sub print_iHeading(ByVal lrec As Long, ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal sTitle As String)
        Dim dt As DataTable = get_rows("Select * from [Students] where [ID] = ?", lrec)
        If dt.Rows.Count > 0 Then
            cpd.RenderBlockText(sTitle & dt.Rows(0).Item(2) & " " & dt.Rows(0).Item(1) & vbCr, lDocstyleA26B)
            cpd.RenderBlockText("Year : " & dt.Rows(0).Item(4) & "     NSID : " & dt.Rows(0).Item(5) & "     TEC Training No : " & dt.Rows(0).Item(35) & "       Programme Number : " & get_default("Programme Number") & vbCr & vbCr, lDocstyleA14R)
        End If
    End Sub

    ''' <summary>
    ''' Prints the student's Achievements summary: every standard with its placement or course and
    ''' result, the credits taken and achieved at each level, and the other assessments.
    ''' bPrintstarted and iCombined are not used; bStudentstarted True skips the student heading.
    ''' </summary>
    Public Sub print_iSummary(ByVal lrec As Long, ByVal cpd As C1.C1PrintDocument.C1PrintDocument, _
                              ByVal bPrintstarted As Boolean, ByVal iCombined As Integer, ByVal bStudentstarted As Boolean)
        Dim sFmt As String = "<0.7|<0.4|<2.7|<0.45|<0.5|<1.6|<0.5|<0.6|"
        Dim l As List(Of String()) = summary_rows(lrec)
        Dim iCr() As Integer = level_credits(l)
        If Not bStudentstarted Then print_iHeading(lrec, cpd, "Personal Summary for ")
        rendertable(cpd, sFmt, "Standard|Ver|Title|Level|Creds|Placement/Course|Result|Gained|", 10, True, Color.PaleGoldenrod, 0)
        For Each s As String() In l
            rendertable(cpd, sFmt, String.Join("|", s, 0, 8) & "|", 10, False, Color.White, 0)
        Next
        cpd.RenderBlockText(vbCr & "Standards Progress (in credits)" & vbCr, lDocstyleA16B)
        sFmt = "^0.74|^0.74|^0.74|^0.74|^0.74|^0.74|^0.74|^0.74|^0.74|^0.74|"
        rendertable(cpd, sFmt, "L1 Taken|L1 Achved|L2 Taken|L2 Achved|L3 Taken|L3 Achved|L4 Taken|L4 Achved|L5 Taken|L5 Achved|", 10, True, Color.PaleGoldenrod, 0)
        rendertable(cpd, sFmt, String.Join("|", Array.ConvertAll(iCr, Function(i) i.ToString)) & "|", 10, False, Color.White, 0)
        cpd.RenderBlockText(vbCr & "Other Assessments" & vbCr, lDocstyleA16B)
        sFmt = "<2.6|<0.9|<3.0|<0.9|"
        rendertable(cpd, sFmt, "Outcome|Abbrev|Course|Result|", 10, True, Color.PaleGoldenrod, 0)
        For Each s As String() In others_rows(lrec)
            rendertable(cpd, sFmt, String.Join("|", s) & "|", 10, False, Color.White, 0)
        Next
    End Sub

    ''' <summary>
    ''' Prints the student's costs, one row each, and their total. The arguments are those of
    ''' print_iSummary.
    ''' </summary>
    Public Sub print_iCosts(ByVal lrec As Long, ByVal cpd As C1.C1PrintDocument.C1PrintDocument, _
                            ByVal bPrintstarted As Boolean, ByVal iCombined As Integer, ByVal bStudentstarted As Boolean)
        Dim sFmt As String = "<0.9|<2.3|<2.4|<1.0|>0.8|"
        Dim dTotal As Decimal
        If Not bStudentstarted Then print_iHeading(lrec, cpd, "Costs Summary for ")
        rendertable(cpd, sFmt, "Date|Placement/Course|Details|Type|Cost|", 10, True, Color.PaleGoldenrod, 0)
        For Each s As String() In cost_rows(lrec)
            rendertable(cpd, sFmt, String.Join("|", s) & "|", 10, False, Color.White, 0)
            dTotal += Val(s(4))
        Next
        rendertable(cpd, sFmt, "|Total cost|||" & Format(dTotal, sCash) & "|", 10, True, Color.White, 0)
    End Sub

End Module
End Namespace
