' Tallies credits from a results grid into the shared iCounts array and sets the bLiteracy,
' bNumeracy and bLevel2 flags from those totals. In each row, column 1 holds a standard code,
' column 3 a level, column 10 a grade and column 11 a credit value. Codes are matched against four
' pipe-delimited lists: two fixed in code and two read from litnum.txt in the application folder.
' Callers must run this routine before they read the flags or counts.
Namespace gw
Partial Module GWPrints

    Sub calculate_literacy_and_numeracy(ByRef grdsds As FlexCell.Grid)
        Dim i As Integer, j As Integer
        Dim a As String, b As String, c As Boolean
        Dim strLines(4) As String
        Dim k As Integer

        ' Flags and counts are reset first, so an early exit for a missing file leaves them false
        ' and zero rather than holding a previous grid's results.
        bLiteracy = False
        bNumeracy = False
        bLevel2 = False
        For i = 1 To 4
            strLines(i) = "|"
        Next i
        For i = 1 To 12
            iCounts(i) = 0
        Next i
        ' Each list starts and ends with "|" so a code is found by searching for "|code|", which
        ' stops a short code from matching inside a longer one.
        strLines(1) = "|26623|26626|26627|"
        strLines(2) = "|"
        strLines(3) = "|26622|26624|26625|"
        strLines(4) = "|"
        If Dir(sApppath & "\litnum.txt", vbNormal) = "" Then
            MsgBox("The file of literacy and numeracy standards is missing" & Chr(13) & "Please contact Selbetor for assistance")
            Exit Sub
        End If
        c = False
        k = FreeFile()
        FileOpen(k, sApppath & "\litnum.txt", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        ' Lines before the "-----" separator go to list 4 and lines after it go to list 2, one
        ' code per line.
        Do While Not EOF(k)
            b = LineInput(k)
            If b = "-----" Then
                c = True
            Else
                If Not c Then
                    strLines(4) = strLines(4) & b & "|"
                Else
                    strLines(2) = strLines(2) & b & "|"
                End If
            End If
        Loop
        FileClose(k)
        ' Row 0 is skipped as the header, and blank cells give Val 0, so they add nothing.
        For i = 1 To grdsds.Rows - 1
            ' Credits above level 1 go into slot 5, and also into slot 10 when the grade is
            ' achieved; level 1 uses slots 11 and 12 in the same way.
            If Val(grdsds.Cell(i, 3).Text) > 1 Then
                iCounts(5) = iCounts(5) + Val(grdsds.Cell(i, 11).Text)
                ' InStr returns 1 for an empty search string, so a blank grade is excluded
                ' explicitly; otherwise A, M, E and substrings such as "AM" count as achieved.
                If grdsds.Cell(i, 10).Text <> "" And InStr("AME", grdsds.Cell(i, 10).Text) > 0 And grdsds.Cell(i, 11).Text <> "" Then
                    iCounts(10) = iCounts(10) + Val(grdsds.Cell(i, 11).Text)
                End If
            ElseIf Val(grdsds.Cell(i, 3).Text) = 1 Then
                iCounts(11) = iCounts(11) + Val(grdsds.Cell(i, 11).Text)
                If grdsds.Cell(i, 10).Text <> "" And InStr("AME", grdsds.Cell(i, 10).Text) > 0 And grdsds.Cell(i, 11).Text <> "" Then
                    iCounts(12) = iCounts(12) + Val(grdsds.Cell(i, 11).Text)
                End If
            End If
            a = "|" & grdsds.Cell(i, 1).Text & "|"
            ' Slots 1 to 4 hold total credits per list and slots 6 to 9 the achieved credits; a
            ' code that appears in several lists counts in each of them.
            If InStr(strLines(1), a) > 0 Then
                iCounts(1) = iCounts(1) + Val(grdsds.Cell(i, 11).Text)
                If grdsds.Cell(i, 10).Text <> "" And InStr("AME", grdsds.Cell(i, 10).Text) > 0 And grdsds.Cell(i, 11).Text <> "" Then
                    iCounts(6) = iCounts(6) + Val(grdsds.Cell(i, 11).Text)
                End If
            End If
            If InStr(strLines(2), a) > 0 Then
                iCounts(2) = iCounts(2) + Val(grdsds.Cell(i, 11).Text)
                If grdsds.Cell(i, 10).Text <> "" And InStr("AME", grdsds.Cell(i, 10).Text) > 0 And grdsds.Cell(i, 11).Text <> "" Then
                    iCounts(7) = iCounts(7) + Val(grdsds.Cell(i, 11).Text)
                End If
            End If
            If InStr(strLines(3), a) > 0 Then
                iCounts(3) = iCounts(3) + Val(grdsds.Cell(i, 11).Text)
                If grdsds.Cell(i, 10).Text <> "" And InStr("AME", grdsds.Cell(i, 10).Text) > 0 And grdsds.Cell(i, 11).Text <> "" Then
                    iCounts(8) = iCounts(8) + Val(grdsds.Cell(i, 11).Text)
                End If
            End If
            If InStr(strLines(4), a) > 0 Then
                iCounts(4) = iCounts(4) + Val(grdsds.Cell(i, 11).Text)
                If grdsds.Cell(i, 10).Text <> "" And InStr("AME", grdsds.Cell(i, 10).Text) > 0 And grdsds.Cell(i, 11).Text <> "" Then
                    iCounts(9) = iCounts(9) + Val(grdsds.Cell(i, 11).Text)
                End If
            End If
        Next i
        ' Literacy needs at least 10 achieved credits from list 1 or list 2, and numeracy needs
        ' the same from list 3 or list 4.
        If iCounts(6) >= 10 Or iCounts(7) >= 10 Then bLiteracy = True
        If iCounts(8) >= 10 Or iCounts(9) >= 10 Then bNumeracy = True
        If iCounts(10) >= 60 Then
            ' Achieved credits above 60 carry over and join the level 1 achieved credits; for
            ' example, 70 and 15 give j = 25, which meets the 20 needed when both flags are set.
            j = iCounts(10) - 60 + iCounts(12)
            If j >= 20 And bLiteracy And bNumeracy Then bLevel2 = True
        End If
    End Sub
End Module
End Namespace
