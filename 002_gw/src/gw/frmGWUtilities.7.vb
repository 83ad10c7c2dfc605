Namespace gw
Partial Public Class frmGWUtilities

    ''' <summary>
    ''' Shows grpDone when standards.txt is no newer than the file last imported ("Units date", yyyyMMdd).
    ''' </summary>
    Private Sub check_latest_file()
        Dim sFile As String = sApppath & "\standards.txt"
        grpDone.Visible = Dir(sFile) <> "" AndAlso Format(FileDateTime(sFile), "yyyyMMdd") <= get_default("Units date")
    End Sub

    ''' <summary>
    ''' Brings standards.txt into [Units]: one standard a line, Code|Version|Level|Credits|Title|Domain.
    ''' A standard already held (same code and version) is updated, any other is added.
    ''' </summary>
    Private Sub import_standards()
        Dim sFile As String = sApppath & "\standards.txt"
        Dim sLines(), sField() As String
        Dim oValues() As Object
        Dim iLine, iCount As Integer
        If Dir(sFile) = "" Then
            MsgBox("Unable to find the file " & sFile)
            Exit Sub
        End If
        sLines = IO.File.ReadAllLines(sFile)
        lstStandards.Items.Clear()
        pgb1.Maximum = sLines.Length + 1
        pgb1.Value = 0
        pgb1.Visible = True
        Me.Cursor = Cursors.WaitCursor
        With New WDABase
            .OpenConnection("")
            For iLine = 0 To sLines.Length - 1
                sField = Split(sLines(iLine) & "|||||", "|")
                ' Blank lines and a heading line have no numeric code and are passed over.
                If Val(sField(0)) > 0 Then
                    iCount = iCount + 1
                    oValues = New Object() {Val(sField(2)), Val(sField(3)), Trim(sField(4)), Trim(sField(5)), Trim(sField(0)), Val(sField(1))}
                    .SQL = "Update [Units] set [Level] = ?, [Credits] = ?, [Title] = ?, [Domain] = ? where [Code] = ? and [Version] = ?"
                    .InitialiseCommand()
                    For Each oValue As Object In oValues
                        .Command.Parameters.AddWithValue("@Data", oValue)
                    Next
                    If .Command.ExecuteNonQuery() = 0 Then
                        .SQL = "Insert into [Units] ([Level],[Credits],[Title],[Domain],[Code],[Version]) Values (?,?,?,?,?,?)"
                        .InitialiseCommand()
                        For Each oValue As Object In oValues
                            .Command.Parameters.AddWithValue("@Data", oValue)
                        Next
                        .Command.ExecuteNonQuery()
                    End If
                    If iCount Mod 50 = 1 Then
                        lstStandards.Items.Add(Trim(sField(0)) & " v" & Trim(sField(1)) & "  " & Trim(sField(4)))
                        lstStandards.Refresh()
                    End If
                End If
                pgb1.Value = iLine + 1
            Next
            .CloseConnection()
            .Dispose()
        End With
        save_default("Units date", Format(FileDateTime(sFile), "yyyyMMdd"))
        bLoadnewstandards = False
        pgb1.Visible = False
        Me.Cursor = Cursors.Arrow
        MsgBox(iCount & " standards imported from " & sFile)
    End Sub

    ''' <summary>
    ''' Empties grdResults for a new employer search: column 1 holds the result lines.
    ''' </summary>
    Private Sub setup_grdResults()
        With grdResults
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 2
            .Rows = 1
            .ExtendLastCol = True
            .Column(0).Width = 0
            .Row(0).Height = 0
        End With
    End Sub

End Class
End Namespace
