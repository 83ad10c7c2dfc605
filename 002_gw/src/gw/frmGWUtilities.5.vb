' Two Gateway utility actions plus the tab switch that sets up one of them. The first prints the
' general notes grid as a C1 document: a bold heading row, then one three-column table per filled
' note row. The second reconciles every student's Placement units and Student course units against
' standards codes read from the MUSAC Jet database cm.mdb. Codes that match nothing are recorded
' in Missing_Standards. The update button's handler opens the matching tab and restores the option
' buttons from the defaults that cmdMusac1_Click saves.
Imports System.Data.OleDb
Imports C1.C1PrintDocument

Namespace gw
Partial Public Class frmGWUtilities
    Inherits System.Windows.Forms.Form

    Private Sub cmdPrintnotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintnotes.Click

        Dim i As Integer
        Dim notetable As RenderTable

        ' The site name heads the page unless bMulti is set and a single school is chosen in
        ' sSchool, in which case that school's name is used instead.
        If bMulti = False Or (bMulti = True And sSchool = "All students") Then
            sHeadertext = sSitename + "   Date : " + Format(Today, "dd/MM/yyyy")
        Else
            sHeadertext = sSchool + "   Date : " + Format(Today, "dd/MM/yyyy")
        End If

        bOrientation = False                ' Print in portrait mode

        cpd1.DefaultUnit = UnitTypeEnum.Cm       ' Set the default type to cm
        ' Orientation and header must be passed to setup_printer before StartDoc, because the page
        ' setup is fixed when the document begins.
        setup_printer(cpd1, 0, sHeadertext, bOrientation, 0, True)

        cpd1.DefaultUnit = UnitTypeEnum.Cm
        cpd1.StartDoc()

        cpd1.RenderBlockText("General Notes from Gateway" + vbCr + vbCr, lDocstyleA16B)   ' Display heading
        cpd1.RenderBlockText(vbCr)

        ' The heading is its own one-row table. Every note row below uses the same three widths
        ' (2.8, 12.0 and 2.8 cm, 17.6 cm in all), so the columns line up down the page.
        Dim mytable As New RenderTable(cpd1)        ' Start table 

        mytable.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Bold)
        mytable.Columns.AddSome(3)              'Number of columns in table
        mytable.Body.Rows.AddSome(1)            ' Number of rows in table
        mytable.Columns(0).WidthStr = ("2.8cm")     ' Column 1 width
        mytable.Columns(1).WidthStr = ("12.0cm")    ' Column 2 width
        mytable.Columns(2).WidthStr = ("2.8cm")    ' Column 3 width

        mytable.StyleTableCell.BackColor = Color.Goldenrod

        mytable.Body.Cell(0, 0).RenderText.Text = "Date"      ' Table heading
        mytable.Body.Cell(0, 1).RenderText.Text = "Detail"
        mytable.Body.Cell(0, 2).RenderText.Text = "Completed"

        ' The table is copied into the document when it is rendered, so it can be disposed
        ' straight away.
        cpd1.RenderBlock(mytable)
        mytable.Dispose()

        ' Grid row 0 is skipped and rows 1 to Rows-1 are printed.
        For i = 1 To grdNotes.Rows - 1

            ' Only rows with text in the detail column (grid column 2) are printed; rows with a
            ' blank detail are left out even if they have a date.
            If grdNotes.Cell(i, 2).Text <> "" Then

                ' Each note gets a fresh one-row table rather than one large table, so each note
                ' is placed as a separate block in the document.
                notetable = New RenderTable(cpd1)

                notetable.Body.StyleTableCell.Font = New Font("Tahoma", 10, FontStyle.Regular)
                notetable.Columns.AddSome(3)      'Number of columns in table
                notetable.Body.Rows.AddSome(1)    ' Number of rows in table
                notetable.Columns(0).WidthStr = ("2.8cm")    ' Column 1 width
                notetable.Columns(1).WidthStr = ("12.0cm")    ' Column 2 width
                notetable.Columns(2).WidthStr = ("2.8cm")    ' Column 3 width

                notetable.StyleTableCell.BackColor = Color.White
                ' Note : potential prob with C1 with this line if text fills more than one whole page
                '        problems start occuring when >80 lines

                notetable.Body.Cell(0, 0).RenderText.Text = "" + grdNotes.Cell(i, 1).Text
                notetable.Body.Cell(0, 1).RenderText.Text = "" + grdNotes.Cell(i, 2).Text
                notetable.Body.Cell(0, 2).RenderText.Text = "" + grdNotes.Cell(i, 3).Text


                cpd1.RenderBlock(notetable)
                notetable.Dispose()
            End If
        Next

        ' The document must be ended before Print, otherwise the rendered blocks are not laid out
        ' into pages.
        cpd1.EndDoc()
        cpd1.Print(False)

        MsgBox("Notes printed")

    End Sub

    Private Sub cmdMusac1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMusac1.Click

        Dim i As Boolean
        Dim cc, x, z, p, kk As Integer
        Dim g, h, mResult, songoalfile, yeargroup As String
        Dim mtable1, saveNSN As Long
        Dim ptable As System.Data.DataTable
        Dim Course As WDABase
        Dim cc1 As WDABase
        Dim rcc1 As WDABase
        Dim songoal As WDABase
        Dim songoal1 As WDABase
        Dim dsubjectlevel As System.Data.DataTable


        ' ############### Update the full Course Completion grid ##############################

        yeargroup = sRight(My.Forms.frmGWMain.lblYear.Text, 4)

        lstChanges.Items.Clear()

        If optAll.Checked = True Then
            save_default("optAll", "1")
        Else
            save_default("optAll", "0")
        End If

        If optChanges.Checked = True Then
            save_default("optChanges", "1")
        Else
            save_default("optChanges", "0")
        End If

        ' Every student in Gateway is loaded ordered by name. Columns used below are 0 ID, 1
        ' family name, 2 first names and 3 NSN.
        Course = New WDABase
        Course.OpenConnection("")
        Course.SQL = "Select [ID], [Family name], [First names], [NSN] from [Students] order by [Family name], [First names]"
        Course.InitialiseCommand()
        Course.InitialiseDataAdapter()
        ptable = New System.Data.DataTable  ' Table to contain results
        Course.FillDataTable(ptable)

        If ptable.Rows.Count > 0 Then
            For cc = 0 To ptable.Rows.Count - 1

                Dim row As DataRow
                row = ptable.Rows(cc)

                lstChanges.Items.Add("Checking " & ptable.Rows(cc)(1) & ", " & ptable.Rows(cc)(2) & " : " & ptable.Rows(cc)(3))

                If optAll.Checked Then
                    ' Keeps the last 20 entries in view; the same scroll step is repeated after
                    ' each line written to the list.
                    If lstChanges.Items.Count > 20 Then
                        lstChanges.TopIndex = lstChanges.Items.Count - 20
                    End If
                    lstChanges.Refresh()
                End If

                lblWho.Text = "" & ptable.Rows(cc)(1) & ", " & ptable.Rows(cc)(2)   ' Display name
                lblWho.Refresh()
                ' The student's ID (column 0) is kept here and used below as the [Student ID] key
                ' in both unit tables.
                saveNSN = ptable.Rows(cc)(0)

                ' The NSN is the value looked up in MUSAC's Cells5 table.
                songoalfile = "" & ptable.Rows(cc)(3)     ' Get NSN

                ' Per-student state is reset, so a student without a MUSAC record cannot reuse the
                ' previous student's codes. With p = 0, every loop over sStandards is skipped.
                sStandards = Nothing    ' Initialise subject standards table
                p = 0
                mtable1 = 0

                ' ###################   Create songoalm table ############################

                sMainfile = sCMPath & "\cm.mdb"

                ' now read relevent goals to check against
                MUSACConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD")

                ' The NSN is bound as a parameter, so quotes in it need no escaping here, unlike
                ' the later Gateway queries.
                sMUSACSQL = "SELECT [Row] from [Cells5] where [Col] = 120001 and [Data] = ?"    ' Col 120001 = NSN

                Try
                    MUSACCommand = New OleDbCommand(sMUSACSQL, MUSACConnection)
                    MUSACCommand.CommandType = CommandType.Text
                    MUSACCommand.Parameters.AddWithValue("@Data", songoalfile)
                Catch x2 As OleDb.OleDbException
                    ' Callers see a plain Exception carrying the OleDb error's message and its
                    ' inner exception.
                    Throw New Exception(x2.Message, x2.InnerException)
                End Try

                Try
                    MUSACDataAdapter = New System.Data.OleDb.OleDbDataAdapter
                    MUSACDataAdapter.SelectCommand = MUSACCommand
                Catch x2 As OleDb.OleDbException
                    Throw New Exception(x2.Message, x2.InnerException)
                End Try

                Dim basetable As New DataTable

                ' Fill opens the closed connection itself and closes it again afterwards.
                MUSACDataAdapter.Fill(basetable)

                If basetable.Rows.Count > 0 Then
                    ' Only the first matching row is used. Val turns a non-numeric or empty Row
                    ' into 0, which skips the student below.
                    mtable1 = Val("" & basetable.Rows(0)(0))   ' This is the song goal ID in songoalm
                End If

                basetable.Dispose()         ' Close and remove data adapter and command
                MUSACDataAdapter.Dispose()
                MUSACCommand.Dispose()
                MUSACConnection.Close()     ' Close the select connection if it exists
                MUSACConnection.Dispose()

                If mtable1 > 0 Then

                    ' ###########################   Create sub-goal table
                    ' mtable1 is now the SongoalsID for this student

                    ' now read relevent goals to check against
                    MUSACConnection2 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
                    ' mtable1 is a Long, so concatenating it into the SQL yields a plain number.
                    sMUSACSQL = "SELECT [Code],[Achievement] from [Cells9] where [Row] = " & mtable1

                    Try
                        MUSACCommand2 = New OleDbCommand(sMUSACSQL, MUSACConnection2)
                        MUSACCommand2.CommandType = CommandType.Text
                    Catch x2 As OleDb.OleDbException
                        Throw New Exception(x2.Message, x2.InnerException)
                    End Try

                    Try
                        MUSACDataAdapter2 = New System.Data.OleDb.OleDbDataAdapter
                        MUSACDataAdapter2.SelectCommand = MUSACCommand2
                    Catch x2 As OleDb.OleDbException
                        Throw New Exception(x2.Message, x2.InnerException)
                    End Try

                    Dim dsub1 As System.Data.DataTable
                    dsub1 = New System.Data.DataTable

                    MUSACDataAdapter2.Fill(dsub1)

                    If dsub1.Rows.Count > 0 Then
                        p = dsub1.Rows.Count
                        ' Codes are stored from index 1 to p, leaving index 0 unused. Column 0
                        ' holds the Code and column 1 the Achievement, which is empty when MUSAC
                        ' has no result.
                        ReDim sStandards(p + 1, 2)   ' Resize array

                        For kk = 0 To dsub1.Rows.Count - 1
                            sStandards(kk + 1, 0) = "" & dsub1.Rows(kk)(0)
                            sStandards(kk + 1, 1) = "" & dsub1.Rows(kk)(1)
                        Next
                    End If

                    dsub1.Dispose()         ' Close and remove data adapter and command
                    MUSACDataAdapter2.Dispose()
                    MUSACCommand2.Dispose()
                    MUSACConnection2.Close()     ' Close the select connection if it exists
                    MUSACConnection2.Dispose()

                    ' ##################################  Create sub-goalcompm table

                    ' Placement units table

                    Dim PUcourse As System.Data.DataTable
                    Dim SCUcourse As System.Data.DataTable
                    Dim PU As WDABase   ' PU = PLacement Unit
                    Dim SCU As WDABase
                    Dim PUupdate As WDABase
                    Dim SCUupdate As WDABase


                    PU = New WDABase
                    PU.OpenConnection("")
                    ' Placement unit columns used: 0 ID, 2 the achieved date, 3 standard number, 4
                    ' version, 11 the Gateway result.
                    PU.SQL = "Select * from [Placement units] where [Student ID] = " + saveNSN.ToString
                    PU.InitialiseCommand()
                    PU.InitialiseDataAdapter()
                    PUcourse = New System.Data.DataTable
                    PU.FillDataTable(PUcourse)

                    If PUcourse.Rows.Count > 0 Then       ' Student has some placement units
                        For x = 0 To PUcourse.Rows.Count - 1

                            If optAll.Checked Then
                                lstChanges.Items.Add("   Checking standard " & PUcourse.Rows(x)(3) & " ver " & PUcourse.Rows(x)(4))
                                If lstChanges.Items.Count > 20 Then
                                    lstChanges.TopIndex = lstChanges.Items.Count - 20
                                End If
                                lstChanges.Refresh()
                            End If

                            h = "" & PUcourse.Rows(x)(11)       ' The Result of standard

                            ' Builds the key compared with MUSAC's Code. The standard is
                            ' space-padded to five characters, followed by a two-digit zero-padded
                            ' version and "E". If sLeft and sRight take leftmost and rightmost
                            ' characters, standard 901 version 3 gives "901  03E".
                            g = sLeft(PUcourse.Rows(x)(3) & "     ", 5) + sRight("00" & PUcourse.Rows(x)(4), 2) + "E"

                            mResult = ""
                            ' Scans the codes in order and stops at the first one equal to g. A
                            ' code is renamed "Matched" once used, so it can pair with at most one
                            ' unit across both tables.
                            For z = 1 To p
                                If sStandards(z, 0) = g Then
                                    mResult = sStandards(z, 1)            ' Result from MUSAC
                                    ' An empty MUSAC result, or a Gateway result of "X", leaves
                                    ' the unit untouched, but the code still counts as matched.
                                    If mResult <> "" AndAlso h <> "X" Then   ' If achieved (or NAME) and not set to X in Gateway
                                        ' ' Dont set to X at this time
                                        i = False
                                        ' Updates when Gateway has no result yet, or when MUSAC
                                        ' ranks higher by position in "NAME" (N=1, A=2, M=3, E=4).
                                        ' For example h = "A" and mResult = "M" gives 3 > 2, so it
                                        ' updates. A value not found in "NAME" ranks 0 and never
                                        ' wins. A missing achieved date forces the write even when
                                        ' the result is unchanged.
                                        If h = "" And mResult <> "" Then       ' If not already achieved then
                                            i = True
                                        ElseIf InStr("NAME", mResult) > InStr("NAME", h) And h <> "" Then
                                            i = True
                                        ElseIf "" & PUcourse.Rows(x)(2) = "" Then
                                            i = True                 ' Achieved date missing
                                        End If
                                        If i = True Then
                                            PUupdate = New WDABase
                                            ' The result is written with single quotes doubled so
                                            ' it stays inside the SQL string literal.
                                            PUupdate.update("Update [Placement units] set [Result] = '" + Replace(mResult, "'", "''") + "' where [ID] = " + PUcourse.Rows(x)(0).ToString)
                                            PUupdate.Dispose()

                                            ' A change is logged only when the value actually
                                            ' differs, so a rewrite caused by a missing date stays
                                            ' silent.
                                            If h <> mResult Then         ' Result in Gateway <> Result from MUSAC
                                                ' In changes-only mode the student and standard
                                                ' lines were not written earlier, so they are added
                                                ' here just before the change line.
                                                If Not optAll.Checked Then
                                                    lstChanges.Items.Add(("Checking " & ptable.Rows(cc)(1) & ", " & ptable.Rows(cc)(2)))
                                                    lstChanges.Items.Add("   Checking standard " & PUcourse.Rows(x)(3) & " ver " & PUcourse.Rows(x)(4))
                                                End If
                                                lstChanges.Items.Add("        Result changed from " + h + " to " + mResult)
                                                If lstChanges.Items.Count > 20 Then
                                                    lstChanges.TopIndex = lstChanges.Items.Count - 20
                                                End If
                                                lstChanges.Refresh()

                                            End If

                                        End If
                                    End If
                                    ' Marking the code stops it from being matched again by the
                                    ' course-unit loop and from being listed as unmatched below.
                                    sStandards(z, 0) = "Matched"      ' This subskill has now been connected
                                    Exit For
                                End If

                            Next
                        Next
                    End If

                    PUcourse.Dispose()
                    PU.Dispose()

                    SCU = New WDABase
                    SCU.OpenConnection("")
                    ' Course unit columns used: 0 ID, 2 the achieved date, 3 standard number, 4
                    ' version, 8 the Gateway result.
                    SCU.SQL = "Select * from [Student course units] where [Student ID] = " + saveNSN.ToString
                    SCU.InitialiseCommand()
                    SCU.InitialiseDataAdapter()
                    SCUcourse = New System.Data.DataTable
                    SCU.FillDataTable(SCUcourse)

                    If SCUcourse.Rows.Count > 0 Then
                        For x = 0 To SCUcourse.Rows.Count - 1

                            If optAll.Checked Then
                                lstChanges.Items.Add("   Checking standard " & SCUcourse.Rows(x)(3) & " ver " & SCUcourse.Rows(x)(4))
                                If lstChanges.Items.Count > 20 Then
                                    lstChanges.TopIndex = lstChanges.Items.Count - 20
                                End If
                                lstChanges.Refresh()
                            End If

                            h = "" & SCUcourse.Rows(x)(8)       ' The Result of subskill

                            ' Same key format as for placement units, so a code can match a unit
                            ' in either table, whichever is scanned first.
                            g = sLeft(SCUcourse.Rows(x)(3) & "     ", 5) + sRight("00" & SCUcourse.Rows(x)(4), 2) + "E"
                            mResult = ""
                            For z = 1 To p
                                If sStandards(z, 0) = g Then
                                    mResult = sStandards(z, 1)         ' Result from MUSAC

                                    ' Same decision rules as for placement units, applied to the
                                    ' course unit's result and date.
                                    If mResult <> "" AndAlso h <> "X" Then   ' If achieved (or NAME) and not set to X in Gateway
                                        ' ' Dont set to X at this time
                                        i = False
                                        If h = "" And mResult <> "" Then       ' If not already achieved then
                                            i = True
                                        ElseIf InStr("NAME", mResult) > InStr("NAME", h) And h <> "" Then
                                            i = True
                                        ElseIf "" & SCUcourse.Rows(x)(2) = "" Then
                                            i = True                 ' Achieved date missing
                                        End If
                                        If i = True Then
                                            SCUupdate = New WDABase
                                            SCUupdate.update("Update [Student course units] set [Result] = '" + Replace(mResult, "'", "''") + "' where [ID] = " + SCUcourse.Rows(x)(0).ToString)
                                            SCUupdate.Dispose()

                                            If h <> mResult Then         ' Result in Gateway <> Result from MUSAC
                                                If Not optAll.Checked Then
                                                    lstChanges.Items.Add(("Checking " & ptable.Rows(cc)(1) & ", " & ptable.Rows(cc)(2)))
                                                    lstChanges.Items.Add("   Checking standard " & SCUcourse.Rows(x)(3) & " ver " & SCUcourse.Rows(x)(4))
                                                End If
                                                lstChanges.Items.Add("        Result changed from " + h + " to " + mResult)
                                                If lstChanges.Items.Count > 20 Then
                                                    lstChanges.TopIndex = lstChanges.Items.Count - 20
                                                End If
                                                lstChanges.Refresh()

                                            End If

                                        End If
                                    End If
                                    ' Even a code whose result was not written is marked, so it
                                    ' does not count as missing.
                                    sStandards(z, 0) = "Matched"      ' This subskill has now been connected
                                    Exit For
                                End If

                            Next
                        Next
                    End If

                    SCUcourse.Dispose()
                    SCU.Dispose()

                    ' Now check if the sub-skills in songoal do not exist in musac 

                    For z = 1 To p
                        ' Any code still not marked exists in MUSAC but has no Gateway unit with
                        ' the same standard and version for this student.
                        If sStandards(z, 0) <> "Matched" Then
                            lstChanges.Items.Add("Unmatched : " + sStandards(z, 0))

                            cc1 = New WDABase               ' Does Missing_Standards row exists?
                            cc1.OpenConnection("")
                            ' The code is split back into its parts: Val of the first five
                            ' characters gives the standard, and Val of characters 6 to 7 gives
                            ' the version. For example "901  03E" gives 901 and 3, which are
                            ' stored as text.
                            cc1.SQL = "Select * from [Missing_Standards] where [StudentNSN] = '" & Replace(songoalfile, "'", "''") & "' and [Standard] = '" & Val(sLeft(sStandards(z, 0), 5)).ToString & "' and [Version] = '" & Val(Mid(sStandards(z, 0), 6, 2)).ToString & "'"
                            cc1.InitialiseCommand()
                            cc1.InitialiseDataAdapter()
                            dsubjectlevel = New System.Data.DataTable
                            cc1.FillDataTable(dsubjectlevel)

                            If dsubjectlevel.Rows.Count > 0 Then   ' Row  exists
                                ' Do not update if already manually ticked from Gateway
                                If "" & dsubjectlevel.Rows(0)(6) <> "X" Then
                                    rcc1 = New WDABase
                                    rcc1.update("Update [Missing_Standards] set [Result] = '" & Replace(sStandards(z, 1), "'", "''") & "' where [StudentNSN] = '" & Replace(songoalfile, "'", "''") & "' and [Standard] = '" & Val(sLeft(sStandards(z, 0), 5)).ToString & "' and [Version] = '" & Val(Mid(sStandards(z, 0), 6, 2)).ToString & "'")
                                    rcc1.Dispose()
                                End If
                            Else
                                ' With no MUSAC result the row is inserted without a Result, so
                                ' that column takes whatever the table gives it by default.
                                If "" & sStandards(z, 1) = "" Then       ' Default to "Achieved" as no date in Musac
                                    songoal = New WDABase
                                    songoal.update("Insert into [Missing_Standards] ([StudentNSN],[Standard],[Version]) Values ('" & Replace(songoalfile, "'", "''") & "','" & Val(sLeft(sStandards(z, 0), 5)).ToString & "','" & Val(Mid(sStandards(z, 0), 6, 2)).ToString & "')")
                                    songoal.Dispose()

                                Else   ' ELse use the Result in Musac
                                    songoal1 = New WDABase
                                    songoal1.update("Insert into [Missing_Standards] ([StudentNSN],[Standard],[Version],[Result]) Values ('" & Replace(songoalfile, "'", "''") & "','" & Val(sLeft(sStandards(z, 0), 5)).ToString & "','" & Val(Mid(sStandards(z, 0), 6, 2)).ToString & "','" & Replace(sStandards(z, 1), "'", "''") & "')")
                                    songoal1.Dispose()

                                End If
                                ' Note : This is now an original goal but needs to be included in the semester plan

                            End If
                            dsubjectlevel.Dispose()
                            cc1.Dispose()

                        End If
                    Next

                End If

            Next

        End If

        ' The student table and its connection are released only after every student has been
        ' processed.
        ptable.Dispose()
        Course.Dispose()

        lstChanges.Items.Add("Process complete")
        ' Scrolls back to the top so the run can be read from its first entry.
        lstChanges.TopIndex = 0

        lblWho.Text = "Process complete"
        lblWho.Refresh()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        clear_buttons()
        cmdUpdate.BackColor = Color.Moccasin
        cmdUpdate.ForeColor = Color.Black

        ' The button caption chooses the mode, so changing its text changes which tab opens.
        If cmdUpdate.Text = "Update Data from MUSAC" Then
            ' Tab 7 holds the MUSAC controls and tab 8 the Kamar ones.
            TabControl1.SelectedIndex = 7
            ' Restores the choices saved by cmdMusac1_Click. Any saved value other than "0" for
            ' optAll selects it before optChanges is considered.
            If get_default("optAll") <> "0" Then
                optAll.Checked = True
            ElseIf get_default("optChanges") = "1" Then
                optChanges.Checked = True
            End If

        Else
            TabControl1.SelectedIndex = 8

            ' The Kamar options use their own saved keys, so the two modes keep separate settings.
            If get_default("optAllKamar") <> "0" Then
                optAllKamar.Checked = True
            ElseIf get_default("optChangesKamar") = "1" Then
                optChangesKamar.Checked = True
            End If

        End If

    End Sub

End Class
End Namespace
