' Rolls the yearly database forward, builds e-mail lists and sets the backup folder for the
' utilities form. A rollover works on gwNNNN.mdb and the file for the next year. If bAlreadycopied
' is not set, it copies the file and empties the copy's student-related tables. If it is set, it
' refreshes the existing file's defaults, employers, providers, assessors and doctors from the
' current year. The global dbname is switched between the two files to aim each data access at one
' of them. Compaction then runs as a chain of one-shot timers: compact makes backup.mdb, Timer2
' compacts it into test.mdb, Timer3 deletes the file named by dbname, and Timer4 renames test.mdb
' into its place.
Namespace gw
Partial Public Class frmGWUtilities
    Inherits System.Windows.Forms.Form

    Private Sub cmdRollover_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRollover.Click
        cmdRollover.Text = "Copying...."
        cmdRollover.Enabled = False
        cmdRollover.BackColor = Color.FromArgb(255, 192, 128)
        ' DoEvents lets the changed button repaint before the long file copy blocks the UI thread.
        Application.DoEvents()
        ' Takes the last four characters of the main form's year label, so that label must end
        ' with the four-digit year.
        sYear = sRight(frmGWMain.lblYear.Text, 4)


        If Not bAlreadycopied Then
            gbox2.Visible = False
            ' The + binds tighter than the &, so the year is added numerically before
            ' concatenation, giving gw followed by the next year and .mdb.
            FileCopy(sApppath & "\gw" & sYear & ".mdb", sApppath & "\gw" & Val(sYear) + 1 & ".mdb")
            Application.DoEvents()
        Else
            gbox2.Visible = True
        End If
        ' Both variables keep the current year's path. sHoldData is used to swap back within this
        ' handler, and End_of_Process restores dbnamehold if the user declines the switch.
        Dim sHoldData As String = dbname
        dbnamehold = dbname
        dbname = sApppath & "\gw" & Val(sYear) + 1 & ".mdb"
        Dim sNewdb As String = dbname
        If Not bAlreadycopied Then
            Dim Wdab As New WDABase
            ' With dbname now naming the new file, these deletes empty only the copy and leave the
            ' current year's data intact.
            Wdab.update("Delete * from [Students]")
            Wdab.Dispose()
            Wdab = New WDABase
            Wdab.update("Delete * from [Placements]")
            Wdab.Dispose()
            Wdab = New WDABase
            Wdab.update("Delete * from [Student course units]")
            Wdab.Dispose()
            Wdab = New WDABase
            Wdab.update("Delete * from [Student courses]")
            Wdab.Dispose()
            Wdab = New WDABase
            Wdab.update("Delete * from [Student course others]")
            Wdab.Dispose()
            Wdab = New WDABase
            Wdab.update("Delete * from [Placement units]")
            Wdab.Dispose()


            Wdab = New WDABase
            Wdab.update("Delete * from [Costs]")
            Wdab.Dispose()

            Wdab = New WDABase
            Wdab.update("Delete * from [Notes]")
            Wdab.Dispose()

            Wdab = New WDABase
            Wdab.update("Delete * from [Audit Trail]")
            Wdab.Dispose()


            ' Option 2 marks every employer current and option 3 marks none. With neither checked,
            ' the flags stay as copied.
            If optEmp2.Checked = True Then

                Wdab = New WDABase
                Wdab.update("Update [Employers] set [Current] = True")
                Wdab.Dispose()

            ElseIf optEmp3.Checked = True Then
                Wdab = New WDABase
                Wdab.update("Update [Employers] set [Current] = False")
                Wdab.Dispose()

            End If

        Else
            Dim i As Integer
            Dim j As Integer
            Dim k As Integer
            Dim l As Integer
            Dim m As Integer
            Dim Wdab As WDABase
            Dim dt As System.Data.DataTable
            ' Existing-file path: the tables below are rebuilt one by one. For each table, rows
            ' are deleted in the new file, read from the old file, then re-saved into the new
            ' file.
            dbname = sNewdb

            Wdab = New WDABase
            ' The new file's Defaults are emptied first so save_default writes into a clean table
            ' instead of adding to old entries.
            Wdab.update("Delete * from [Defaults]")
            Wdab.Dispose()


            lblProg1.BackColor = Color.PaleGreen
            Application.DoEvents()
            Erase sHold


            dbname = sHoldData

            Wdab = New WDABase
            Wdab.OpenConnection("")
            Wdab.SQL = "Select * from [Defaults]"
            Wdab.InitialiseCommand()
            Wdab.InitialiseDataAdapter()
            dt = New System.Data.DataTable
            Wdab.FillDataTable(dt)
            k = 0
            If dt.Rows.Count > 0 Then
                ' Rows are stored at indexes 1 to k, leaving index 0 and the extra top row unused.
                ' For example, three defaults give k = 3 in an array sized 5 by 3.
                ReDim sHold(dt.Rows.Count + 1, 2)
                For i = 0 To dt.Rows.Count - 1
                    k = k + 1
                    sHold(k, 1) = "" & dt.Rows.Item(i).Item(1)
                    sHold(k, 2) = "" & dt.Rows.Item(i).Item(2)
                Next i
            End If
            dt.Dispose()
            Wdab.Dispose()
            dbname = sNewdb
            ' dbname is switched to the new file before saving, because each step is aimed at a
            ' file by the value of dbname when the WDABase is created and used.
            For i = 1 To k
                save_default(sHold(i, 1), sHold(i, 2))
            Next i

            lblProg1.BackColor = Color.FromArgb(235, 241, 255)
            lblProg2.BackColor = Color.PaleGreen
            gbox2.Refresh()
            Application.DoEvents()


            ''''''''''''''employers
            dbname = sNewdb
            Wdab = New WDABase
            Wdab.update("Delete * from [Employers]")
            Wdab.Dispose()
            Erase sPDetails

            dbname = sHoldData

            Wdab = New WDABase
            Wdab.OpenConnection("")
            Wdab.SQL = "Select * from [Employers]"
            Wdab.InitialiseCommand()
            Wdab.InitialiseDataAdapter()
            dt = New System.Data.DataTable
            Wdab.FillDataTable(dt)
            k = 0
            If dt.Rows.Count > 0 Then
                ' Column 0 of each row is skipped and columns 1 to 17 are copied, so the Employers
                ' table must have at least 18 columns or Item(j) throws.
                ReDim sHold(dt.Rows.Count + 1, 18)
                For i = 0 To dt.Rows.Count - 1
                    k = k + 1
                    For j = 1 To 17
                        sHold(k, j) = "" & dt.Rows.Item(i).Item(j)
                    Next j
                Next i
            End If
            dt.Dispose()
            Wdab.Dispose()
            dbname = sNewdb
            For i = 1 To k
                Wdab = New WDABase
                Erase sPDetails
                ' sPDetails is rebuilt for every row so save_employer sees only this row's values
                ' and none from the previous row.
                ReDim sPDetails(18)
                For j = 1 To 17
                    sPDetails(j) = sHold(i, j)
                Next j
                Wdab.save_employer()
                Wdab.Dispose()

            Next i
            ' Applied after the copy, so the chosen option overrides the Current values just
            ' copied from the old year.
            If optEmp2.Checked = True Then

                Wdab = New WDABase
                Wdab.update("Update [Employers] set [Current] = True")
                Wdab.Dispose()

            ElseIf optEmp3.Checked = True Then
                Wdab = New WDABase
                Wdab.update("Update [Employers] set [Current] = False")
                Wdab.Dispose()

            End If

            lblProg2.BackColor = Color.FromArgb(235, 241, 255)
            lblProg3.BackColor = Color.PaleGreen
            gbox2.Refresh()
            Application.DoEvents()
            ''''''''''''''providers
            dbname = sNewdb
            Wdab = New WDABase
            Wdab.update("Delete * from [Providers]")
            Wdab.Dispose()
            Erase sPDetails

            dbname = sHoldData

            Wdab = New WDABase
            Wdab.OpenConnection("")
            Wdab.SQL = "Select * from [Providers]"
            Wdab.InitialiseCommand()
            Wdab.InitialiseDataAdapter()
            dt = New System.Data.DataTable
            Wdab.FillDataTable(dt)
            k = 0
            If dt.Rows.Count > 0 Then
                ReDim sHold(dt.Rows.Count + 1, 18)
                For i = 0 To dt.Rows.Count - 1
                    k = k + 1
                    ' Providers copy columns 1 to 15 into the same 18-column layout, and the
                    ' unused slots stay Nothing.
                    For j = 1 To 15
                        sHold(k, j) = "" & dt.Rows.Item(i).Item(j)
                    Next j
                Next i
            End If
            dt.Dispose()
            Wdab.Dispose()
            dbname = sNewdb
            For i = 1 To k
                Wdab = New WDABase
                Erase sPDetails
                ReDim sPDetails(18)
                For j = 1 To 15
                    sPDetails(j) = sHold(i, j)
                Next j
                Wdab.save_provider(-999)
                Wdab.Dispose()

            Next i
            lblProg3.BackColor = Color.FromArgb(235, 241, 255)
            lblProg4.BackColor = Color.PaleGreen
            gbox2.Refresh()
            Application.DoEvents()
            ''''''''''''''assessors
            dbname = sNewdb
            Wdab = New WDABase
            Wdab.update("Delete * from [Assessors]")
            Wdab.Dispose()
            Erase sPDetails

            dbname = sHoldData

            Wdab = New WDABase
            Wdab.OpenConnection("")
            Wdab.SQL = "Select * from [Assessors]"
            Wdab.InitialiseCommand()
            Wdab.InitialiseDataAdapter()
            dt = New System.Data.DataTable
            Wdab.FillDataTable(dt)
            k = 0
            If dt.Rows.Count > 0 Then
                ReDim sHold(dt.Rows.Count + 1, 18)
                For i = 0 To dt.Rows.Count - 1
                    k = k + 1
                    ' Assessors copy columns 1 to 14.
                    For j = 1 To 14
                        sHold(k, j) = "" & dt.Rows.Item(i).Item(j)
                    Next j
                Next i
            End If
            dt.Dispose()
            Wdab.Dispose()
            dbname = sNewdb
            For i = 1 To k
                Wdab = New WDABase
                Erase sPDetails
                ReDim sPDetails(18)
                For j = 1 To 14
                    sPDetails(j) = sHold(i, j)
                Next j
                Wdab.save_assessor()
                Wdab.Dispose()

            Next i
            lblProg4.BackColor = Color.FromArgb(235, 241, 255)
            lblProg5.BackColor = Color.PaleGreen
            gbox2.Refresh()
            Application.DoEvents()
            ''''''''''''''doctors
            dbname = sNewdb
            Wdab = New WDABase
            Wdab.update("Delete * from [Doctors]")
            Wdab.Dispose()
            Erase sPDetails

            dbname = sHoldData

            Wdab = New WDABase
            Wdab.OpenConnection("")
            Wdab.SQL = "Select * from [Doctors]"
            Wdab.InitialiseCommand()
            Wdab.InitialiseDataAdapter()
            dt = New System.Data.DataTable
            Wdab.FillDataTable(dt)
            k = 0
            If dt.Rows.Count > 0 Then
                ReDim sHold(dt.Rows.Count + 1, 18)
                For i = 0 To dt.Rows.Count - 1
                    k = k + 1
                    ' Doctors copy only columns 1 to 3, so sPDetails is sized to 5 below instead
                    ' of 18.
                    For j = 1 To 3
                        sHold(k, j) = "" & dt.Rows.Item(i).Item(j)
                    Next j
                Next i
            End If
            dt.Dispose()
            Wdab.Dispose()
            dbname = sNewdb
            For i = 1 To k
                Wdab = New WDABase
                Erase sPDetails
                ReDim sPDetails(5)
                For j = 1 To 3
                    sPDetails(j) = sHold(i, j)
                Next j
                Wdab.save_doctor()
                Wdab.Dispose()

            Next i
            lblProg5.BackColor = Color.FromArgb(235, 241, 255)
            gbox2.Refresh()
            Application.DoEvents()

            ' dbname returns to the current year so that declining the switch leaves the program
            ' on its existing database.
            dbname = sHoldData
            m = MsgBox("All done!" & Chr(13) & "The database for " & Val(sYear) + 1 & " has been updated and may be accessed via the 'Change to another year' menu" & Chr(13) & "Would you like to switch to the " & (Val(sYear) + 1).ToString & " database now?", MsgBoxStyle.YesNo)

            ' 6 is the value MsgBox returns for Yes.
            If m = 6 Then
                frmGWMain.lblYear.Text = "Year : " & (Val(sYear) + 1).ToString
                frmGWMain.lblYear.Visible = True
                m = MsgBox("Does to wish to make the new database your default each time you enter the package?" & Chr(13) & "(You can always switch back and forth between the two years)", MsgBoxStyle.YesNo)
                If m = 6 Then
                    l = FreeFile()

                    ' Output mode replaces the file's contents, so the config holds only the
                    ' chosen year.
                    FileOpen(l, sApppath & "\{prefyear}.cfg", OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
                    Print(l, (Val(sYear) + 1).ToString)
                    FileClose(l)
                End If
                frmGWMain.unload_others()
                frmGWMain.clear_buttons()
                ' dbname must name the new file before load_databases runs so the main form opens
                ' the new year.
                dbname = sNewdb
                frmGWMain.load_databases()
            End If

        End If
        ' With iCompact at 0, Timer4 finishes by calling End_of_Process to offer the switch to the
        ' new year. When the file already existed, that offer was made above, so it is not repeated.
        iCompact = If(bAlreadycopied, 1, 0)
        ' compact works on whatever dbname holds now. After a fresh copy that is the new file.
        ' After a refresh, it is the new file only if the user chose to switch, and otherwise it
        ' is the current year's file.
        compact()
        ' compact only starts Timer2, so this reload and the button reset run before the
        ' compaction itself, which continues on later timer ticks.
        frmGWMain.load_databases()
        cmdRollover.BackColor = Color.FromArgb(192, 255, 192)
        cmdRollover.Enabled = True
    End Sub

    ''' <summary>
    ''' Step one of the compaction chain: it copies the database to backup.mdb, reports the copy's
    ''' size and starts Timer2.
    ''' </summary>
    Private Sub compact()
        Label31.Visible = True
        Label32.Visible = True
        Label38.Visible = True
        Label39.Visible = True
        Try
            FileCopy(dbname, sApppath & "\backup.mdb")

        Catch
            MsgBox("Copying original database failed. Process terminated")
            Label48.Visible = True
            Label96.Visible = True
            Exit Sub
        Finally
            Label47.Visible = True
            Label97.Visible = True
            Label43.Visible = True

        End Try

        Dim fLen As Single
        fLen = FileLen(sApppath & "\backup.mdb")
        ' Converts bytes to decimal megabytes. For example, 12,500,000 bytes becomes 12.5 before
        ' Style1 formatting.
        fLen = fLen / 1000000
        Label41.Text = Format(fLen, Style1) & "Meg"
        Label41.Visible = True
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each timer disables itself first so it fires exactly once per run.
        Timer2.Enabled = False
        Try
            Dim p, sConn As String
            p = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sApppath & "\backup.mdb;Jet OLEDB:Database Password="
            sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sApppath & "\test.mdb;Jet OLEDB:Database Password="
            Dim objJE As New JRO.JetEngine
            ' JRO compacts the backup copy into a new test.mdb. The live database is not touched
            ' in this step.
            objJE.CompactDatabase(p, sConn)


        Catch
            MsgBox("Compact and Repair process failed. Process terminated")
            Try
                Kill(sApppath & "\backup.mdb")

            Catch

            End Try
            Try
                Kill(sApppath & "\test.mdb")

            Catch

            End Try

            Label48.Visible = True
            Exit Sub
        Finally
            Label42.Visible = True
            Label102.Visible = True
            ' Timer3 is enabled even after a failure. It then stops the chain itself when it finds
            ' no test.mdb.
            Timer3.Enabled = True
        End Try

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
        ' Dir returns an empty string when the file does not exist, which is how a failed
        ' compaction ends the chain here.
        If Dir(sApppath & "\test.mdb") = "" Then
            Exit Sub
        End If
        Try
            ' The original is deleted so test.mdb can take its name. From here, backup.mdb is the
            ' only other copy of the pre-compaction data.
            Kill(dbname)
            Application.DoEvents()
        Catch
            MsgBox("Could not delete the old database. Process terminated")
            Try
                Kill(sApppath & "\backup.mdb")

            Catch

            End Try
            Try
                Kill(sApppath & "\test.mdb")

            Catch

            End Try

            Label48.Visible = True
            Exit Sub
        Finally
            Label45.Visible = True
            Label99.Visible = True

        End Try
        ' Reached only on success, because the Catch exits the Sub before this line.
        Timer4.Enabled = True
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False

        Try
            ' The compacted file replaces the deleted original under the same path.
            Rename(sApppath & "\test.mdb", dbname)


        Catch
            ' If the rename fails, the backup is renamed into the original's place so the database
            ' path still holds the data.
            Rename(sApppath & "\backup.mdb", dbname)
            MsgBox("Could not rename the compacted database back to the original name." & Chr(13) & "Process terminated." & Chr(13) & "A backup of the original will be copied back" & Chr(13) & "Please contact Selbetor Software for assistance" & Chr(13) & "The original database : " & sApppath & "\backup.mdb  needs to be" & Chr(13) & "renamed back to " & dbname)


            Label48.Visible = True


        Finally
            Label46.Visible = True
            Label98.Visible = True

            Label44.Visible = True
            Label100.Visible = True


            Dim fLen As Single

            ' Measures the file now at dbname for the after-compaction size shown in both labels.
            fLen = FileLen(dbname)
            fLen = fLen / 1000000
            Label40.Text = Format(fLen, Style1) & "Meg"
            Label40.Visible = True
            Label104.Text = Format(fLen, Style1) & "Meg"
            Label104.Visible = True
            '=======================================================
            If iCompact = 0 Then

                End_of_Process()
            End If


        End Try
    End Sub
    ''' <summary>
    ''' Final prompt after compacting a freshly copied database. Yes writes the optional default
    ''' year and reloads the main form, and No points dbname back at the current year.
    ''' </summary>
    Private Sub End_of_Process()
        Dim t As Integer
        Dim u As Integer

        t = MsgBox("All done!" & Chr(13) & "The database for " & Val(sYear) + 1 & " has been created and may be accessed via the 'Change to another year' menu" & Chr(13) & "Would you like to switch to the " & (Val(sYear) + 1).ToString & " database now?", MsgBoxStyle.YesNo)


        If t = 6 Then
            frmGWMain.lblYear.Text = "Year : " & (Val(sYear) + 1).ToString
            frmGWMain.lblYear.Visible = True
            t = MsgBox("Do to wish to make the new database your default each time you enter the package?" & Chr(13) & "(You can always switch back and forth between the two years)", MsgBoxStyle.YesNo)
            If t = 6 Then
                u = FreeFile()

                FileOpen(u, sApppath & "\{prefyear}.cfg", OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
                Print(u, (Val(sYear) + 1).ToString)
                FileClose(u)
            End If

            ' dbname still names the new file here, set by the rollover handler, so the reload
            ' opens the new year.
            frmGWMain.load_databases()

            frmGWMain.unload_others()
            frmGWMain.clear_buttons()
        Else
            ' Declining returns to the path saved before the rollover switched dbname to the new
            ' file.
            dbname = dbnamehold
        End If
    End Sub
    ''' <summary>
    ''' this is an emailer that does all the things needed and saves having to use cutting with large data sets
    ''' </summary>
    Private Sub cmdStudentemails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEmployeremails.Click, CmdCurrentemps.Click, cmdCaregiver1.Click, cmdCaregiver2.Click, cmdCaregiverall.Click, cmdStudentemails.Click
        ' One handler serves six buttons, and each button's Tag selects the query: 1 students, 2
        ' all employers, 3 current employers, 4 and 5 one caregiver column, 6 both caregiver
        ' columns.
        Dim m As Button = sender 'this is the button that was used
        Dim sString As String = ""
        If m.Tag = 1 Then  'student emails
            sString = "Select [Email] from [Students]"
        ElseIf m.Tag = 2 Then 'employers
            sString = "Select [Email] from [Employers]"
        ElseIf m.Tag = 3 Then 'employers current
            sString = "Select [Email] from [Employers] where [Current] = True"

        ElseIf m.Tag = 4 Then 'caregiver1
            sString = "Select [CG1Email] from [Students]"
        ElseIf m.Tag = 5 Then 'caregiver2
            sString = "Select [CG2Email] from [Students]"
        ElseIf m.Tag = 6 Then 'caregiver all
            sString = "Select [CG1Email],[CG2Email] from [Students]"
        End If
        Dim Wdab As New WDABase
        Wdab.OpenConnection("")
        Wdab.SQL = sString
        Wdab.InitialiseCommand()
        Wdab.InitialiseDataAdapter()
        Dim i, j, k, l As Integer
        Dim sValue As String
        i = 0
        l = 0
        Dim sEmail As String = ""
        Dim dt As System.Data.DataTable
        dt = New System.Data.DataTable
        Wdab.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For j = 0 To dt.Rows.Count - 1
                ' Blank or null fields are skipped. The "" & prefix turns a DBNull into an empty
                ' string before Trim.
                If Trim("" & dt.Rows.Item(j).Item(0)) <> "" Then
                    sValue = Trim("" & dt.Rows.Item(j).Item(0))
                    k = InStr(sValue, ",")
                    Do Until k = 0
                        i = i + 1
                        Mid(sValue, k, 1) = ";"
                        k = InStr(sValue, ",")
                    Loop
                    i = i + 1
                    sEmail = sEmail & sValue & ";"

                End If
                ' Only Tag 6 selects a second column, so only then is column 1 read.
                If m.Tag = 6 Then
                    If Trim("" & dt.Rows.Item(j).Item(1)) <> "" Then
                        sValue = Trim("" & dt.Rows.Item(j).Item(1))
                        k = InStr(sValue, ",")
                        Do Until k = 0
                            i = i + 1
                            Mid(sValue, k, 1) = ";"
                            k = InStr(sValue, ",")
                        Loop
                        i = i + 1
                        sEmail = sEmail & sValue & ";"

                    End If
                End If
                ' l counts every row read, including rows with no address, while i counts
                ' addresses.
                l = l + 1
            Next j
        End If
        dt.Dispose()
        Wdab.Dispose()

        If m.Tag = 1 Then  'student emails
            Label12.Text = "" & i & " student emails found (from " & l & " students)"
        ElseIf m.Tag < 4 Then 'employers
            Label12.Text = "" & i & " employer emails found (from " & l & " employers)"
        Else
            Label12.Text = "" & i & " caregiver emails found (from " & l & " students)"
        End If
        txtEmails.Text = sEmail
        Label12.Visible = True
        Label11.Visible = True
        ' The clipboard is replaced only when addresses were found, so an empty result leaves it
        ' unchanged.
        If Trim(txtEmails.Text) <> "" Then
            Clipboard.Clear()
            Clipboard.SetText(txtEmails.Text)
        End If
    End Sub
    Private Sub cmdEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmails.Click
        clear_buttons()
        cmdEmails.BackColor = Color.Moccasin
        cmdEmails.ForeColor = Color.Black
        ' Index 2 is the third tab, which holds the e-mail controls.
        TabControl1.SelectedIndex = 2
        'can email the different cats to the clipboard etc..
        Label12.Visible = True
        Label11.Visible = True
    End Sub


    Private Sub txtBackupdir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBackupdir.Click
        If txtBackupdir.Text <> "" Then
            ' An existing folder in the text box becomes the dialog's starting selection.
            If Dir(txtBackupdir.Text, FileAttribute.Directory) <> "" Then
                'default selective path
                fbd1.SelectedPath = txtBackupdir.Text
            End If
        End If
        ' The dialog's result is not checked. Cancelling keeps SelectedPath at its preset value,
        ' so that path is stored and saved again.
        fbd1.ShowDialog()
        If fbd1.SelectedPath <> "" Then
            'choose what you want
            txtBackupdir.Text = fbd1.SelectedPath
            ' A trailing backslash is ensured so callers can append a file name directly to
            ' sBackupdir.
            If sRight(txtBackupdir.Text, 1) <> "\" Then
                txtBackupdir.Text = txtBackupdir.Text & "\"
            End If
            sBackupdir = txtBackupdir.Text
            'user sets the directory so auto save it
            save_default("Backupdir", sBackupdir)
            lblWarn.Visible = False
        End If
    End Sub

End Class
End Namespace
