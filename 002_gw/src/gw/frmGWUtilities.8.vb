Namespace gw
Partial Public Class frmGWUtilities

    ''' <summary>
    ''' The highlight colours are set after clear_buttons is called, marking this button as the
    ''' selected one; tab 5 then holds the standards import.
    ''' </summary>
    Private Sub cmdNZQA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNZQA.Click
        clear_buttons()
        cmdNZQA.BackColor = Color.Moccasin
        cmdNZQA.ForeColor = Color.Black
        TabControl1.SelectedIndex = 5
        ' Decides whether grpDone shows: it does when standards.txt exists and its date is not
        ' later than the saved "Units date".
        check_latest_file()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        import_standards()
        ' After a successful import, "Units date" equals the file's own date, so this check finds
        ' them equal and shows grpDone. If the file was missing, import_standards returned early
        ' and Dir gives "", so grpDone stays hidden.
        check_latest_file()
    End Sub

    Private Sub cmdNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNotes.Click
        clear_buttons()
        cmdNotes.BackColor = Color.Moccasin
        cmdNotes.ForeColor = Color.Black
        TabControl1.SelectedIndex = 6
        ' The notes are read again each time the tab is chosen, so edits saved elsewhere show up.
        load_notes()
    End Sub

    Private Sub grdNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdNotes.Load
        load_notes()
    End Sub

    ''' <summary>
    ''' grdNotes: 0 ID (hidden), 1 Date, 2 Detail, 3 Completed; the last row is blank for a new note.
    ''' </summary>
    Private Sub load_notes()
        ' fill_grid hides column 0, so each note's ID is kept but not shown; the three headings go
        ' to columns 1 to 3.
        fill_grid(grdNotes, "Select [ID], [Date], [Details], [Completed] from [Notes] order by [ID]", "Date|Detail|Completed")
        ' Widens the detail column beyond the width of 90 that fill_grid gives every column.
        grdNotes.Column(2).Width = 500
        ' The extra row has an empty ID cell, which RowColChange reads as a note not yet saved, so
        ' it inserts rather than updates.
        grdNotes.Rows = grdNotes.Rows + 1
    End Sub

    ''' <summary>
    ''' Entering a note's detail opens frmGWComment on its text; entering Completed stamps or clears
    ''' today's date. A note whose detail is emptied is deleted.
    ''' </summary>
    Private Sub grdNotes_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles grdNotes.RowColChange
        Dim iRow As Integer = e.Row
        ' Row 0 is the heading row and is never edited.
        If iRow < 1 Then Exit Sub
        ' Completed can only be toggled on a saved note. On the blank row, column 3 fails this
        ' test and also the column 2 test, so it falls to Exit Sub and nothing is written.
        If e.Col = 3 And grdNotes.Cell(iRow, 0).Text <> "" Then
            ' Entering the cell flips it: an empty cell gets today's date, and any text is
            ' cleared, so entering it twice restores the original state.
            If grdNotes.Cell(iRow, 3).Text = "" Then
                grdNotes.Cell(iRow, 3).Text = Format(Today, "dd/MM/yyyy")
            Else
                grdNotes.Cell(iRow, 3).Text = ""
            End If
        ElseIf e.Col = 2 Then
            frmGWComment.txtComment.Text = grdNotes.Cell(iRow, 2).Text
            ' sComment is preset to "Cancel", so if the dialog closes without setting it, nothing
            ' is changed or saved.
            frmGWComment.sComment = "Cancel"
            frmGWComment.ShowDialog()
            If frmGWComment.sComment = "Cancel" Then Exit Sub
            grdNotes.Cell(iRow, 2).Text = frmGWComment.sComment
            ' A new note takes today's date; an existing date is kept when the detail is edited.
            If grdNotes.Cell(iRow, 1).Text = "" Then grdNotes.Cell(iRow, 1).Text = Format(Today, "dd/MM/yyyy")
        Else
            Exit Sub
        End If
        ' The save is chosen from the row's state. A blank detail after trimming deletes the row,
        ' an empty ID inserts, and anything else updates by ID.
        If Trim(grdNotes.Cell(iRow, 2).Text) = "" Then
            run_sql("Delete from [Notes] where [ID] = ?", Val(grdNotes.Cell(iRow, 0).Text))
        ElseIf grdNotes.Cell(iRow, 0).Text = "" Then
            run_sql("Insert into [Notes] ([Date], [Details], [Completed]) Values (?, ?, ?)", grdNotes.Cell(iRow, 1).Text, grdNotes.Cell(iRow, 2).Text, grdNotes.Cell(iRow, 3).Text)
        Else
            run_sql("Update [Notes] set [Date] = ?, [Details] = ?, [Completed] = ? where [ID] = ?", grdNotes.Cell(iRow, 1).Text, grdNotes.Cell(iRow, 2).Text, grdNotes.Cell(iRow, 3).Text, Val(grdNotes.Cell(iRow, 0).Text))
        End If
        ' Reloading picks up the ID the database gave a new note and adds a fresh blank row at the
        ' bottom.
        load_notes()
    End Sub

    ''' <summary>A right click on a note offers to delete it.</summary>
    Private Sub grdNotes_MouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles grdNotes.MouseDown
        Dim iRow As Integer = grdNotes.MouseRow
        ' And binds the first two tests, then AndAlso skips the Cell lookup when they are false,
        ' so a row index below 1 is never read. The blank row has no ID and cannot be removed.
        If e.Button = MouseButtons.Right And iRow > 0 AndAlso grdNotes.Cell(iRow, 0).Text <> "" Then
            ' Only Yes deletes; No and Cancel both leave the note.
            If MsgBox("Do you wish to remove this entry?", vbYesNoCancel) = vbYes Then
                run_sql("Delete from [Notes] where [ID] = ?", Val(grdNotes.Cell(iRow, 0).Text))
                load_notes()
            End If
        End If
    End Sub

    Private Sub cmdAudit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAudit.Click
        clear_buttons()
        cmdAudit.BackColor = Color.Moccasin
        cmdAudit.ForeColor = Color.Black
        TabControl1.SelectedIndex = 9
        ' Sorting by ID descending shows the newest audit entries first; the ID column itself is
        ' hidden.
        fill_grid(grdAudit, "Select [ID], [Date], [User], [Details] from [Audit Trail] order by [ID] desc", "Date|User|Details")
    End Sub

    Private Sub cmdEmployers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmployers.Click
        clear_buttons()
        cmdEmployers.BackColor = Color.Moccasin
        cmdEmployers.ForeColor = Color.Black
        TabControl1.SelectedIndex = 12
        load_years()
        ' Clears any earlier search results before a new employer search.
        setup_grdResults()
    End Sub

    ''' <summary>
    ''' Writes the export file txtDestination: the chosen fields' names, then a line for each student
    ''' or employer with the values gwspec gives for the field numbers.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        ' One gwspec instance is reused. setID or setEmployerID points it at each record in turn
        ' before sPec is read.
        Dim gwsp As New gwspec
        Dim sLine As String = ""
        Dim iRow, iFile As Integer
        ' A single row is only the heading, meaning no fields were chosen.
        If grdFields.Rows < 2 Then
            MsgBox("No data fields have been selected")
            Exit Sub
        End If
        If txtDestination.Text = "" Then
            MsgBox("You have not yet specified the destination file")
            Exit Sub
        End If
        ' The last four characters of the main form's year label set the year gwspec works with.
        gwsp.setYear(sRight(frmGWMain.lblYear.Text, 4))
        iFile = FreeFile()
        ' OpenMode.Output creates the file, or overwrites it if it already exists.
        FileOpen(iFile, txtDestination.Text, OpenMode.Output)
        For iRow = 1 To grdFields.Rows - 1
            ' Each name gets a leading comma, and Mid(sLine, 2) drops the first one. For example,
            ' fields A and B build ",A,B", which is written as "A,B".
            sLine = sLine & "," & csv_field(grdFields.Cell(iRow, 2).Text)
        Next
        PrintLine(iFile, Mid(sLine, 2))
        ' optStudents decides both the table read and the order of the lines; only the IDs are
        ' fetched, and gwspec supplies the values.
        For Each r As DataRow In get_rows(IIf(optStudents.Checked, "Select [ID] from [Students] order by [Family name], [First names]", "Select [ID] from [Employers] order by [Employer]")).Rows
            If optStudents.Checked Then gwsp.setID(r(0)) Else gwsp.setEmployerID(r(0))
            sLine = ""
            For iRow = 1 To grdFields.Rows - 1
                ' Column 1 of grdFields holds the field number passed to sPec, and column 2 holds
                ' the heading written above.
                sLine = sLine & "," & csv_field(gwsp.sPec(Val(grdFields.Cell(iRow, 1).Text)))
            Next
            PrintLine(iFile, Mid(sLine, 2))
        Next
        ' The file is closed before it is handed to the system to open, so all lines have been
        ' written.
        FileClose(iFile)
        MsgBox("Export file created : " & txtDestination.Text)
        If chkExcel.Checked Then
            Try
                ' Asks the system to open the file with its associated program; any failure only
                ' shows a message.
                Process.Start(txtDestination.Text)
            Catch
                MsgBox("Unable to open " & txtDestination.Text)
            End Try
        End If
    End Sub

    Private Function csv_field(ByVal s As String) As String
        ' CR and LF each become a space so a value stays on one line. For example, "a" CR LF "b"
        ' becomes "a  b", with two spaces.
        s = Replace(Replace(s, vbCr, " "), vbLf, " ")
        ' When quoting is on, inner quotes are doubled and the value is wrapped. For example, He
        ' said "hi" becomes "He said ""hi""".
        If chkQuotes.Checked Then s = """" & Replace(s, """", """""") & """"
        Return s
    End Function

    ''' <summary>
    ''' Updates each student's names, year and local ID (the MUSAC row) from MUSAC, finding the student
    ''' by NSN; then classes may be attached ("Locals loaded").
    ''' </summary>
    Private Sub cmdMusac2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMusac2.Click
        Dim lRow As Long
        Dim sFamily, sFirst, sYr As String
        lstChanges.Items.Clear()
        ' The MUSAC database must sit in sCMPath; without it nothing is read or changed.
        If Dir(sCMPath & "\cm.mdb") = "" Then
            MsgBox("Unable to find the MUSAC database " & sCMPath & "\cm.mdb")
            Exit Sub
        End If
        For Each r As DataRow In get_rows("Select [ID], [Family name], [First names], [Year], [NSN] from [Students] order by [Family name], [First names]").Rows
            lblWho.Text = r(1) & ", " & r(2)
            lblWho.Refresh()
            ' lRow is reset for each student so a previous match is not reused. Students with no
            ' NSN skip the lookup and are listed as not found.
            lRow = 0
            ' The NSN goes into a quoted SQL literal after twinapostrophes; Val turns an empty
            ' result into 0.
            If "" & r(4) <> "" Then lRow = Val(retrieve_from_MUSAC("SELECT [Row] from [Cells5] where [Col] = 120001 and [Data] = '" & twinapostrophes("" & r(4)) & "'", "cm.mdb"))
            If lRow = 0 Then
                lstChanges.Items.Add("Not found in MUSAC : " & lblWho.Text)
            Else
                ' Local ID is stored for every matched student, even when the names and year are
                ' unchanged.
                run_sql("Update [Students] set [Local ID] = ? where [ID] = ?", "" & lRow, r(0))
                sFamily = retrievexMUSAC(1, 1, lRow, "cm.mdb")
                sFirst = retrievexMUSAC(2, 1, lRow, "cm.mdb")
                sYr = retrievexMUSAC(16, 0, lRow, "cm.mdb")
                ' The three values are compared as one joined string, so any single difference
                ' triggers the update. For example, "Smith|Ann|12" against "Smith|Ann|11" updates.
                ' An empty family name from MUSAC never overwrites.
                If sFamily <> "" And sFamily & "|" & sFirst & "|" & sYr <> r(1) & "|" & r(2) & "|" & r(3) Then
                    run_sql("Update [Students] set [Family name] = ?, [First names] = ?, [Year] = ? where [ID] = ?", sFamily, sFirst, sYr, r(0))
                    lstChanges.Items.Add("Updated " & sFamily & ", " & sFirst & "  Year " & sYr)
                ElseIf optAll.Checked Then
                    lstChanges.Items.Add("Checked " & lblWho.Text)
                End If
            End If
        Next
        ' The flag is set even if some students were not found.
        save_default("Locals loaded", "Y")
        lstChanges.Items.Add("Process complete")
        lblWho.Text = "Process complete"
    End Sub

    Private Sub cmdKamar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKamar1.Click
        kamar_results(sApppath & "\selbetor.csv")
    End Sub

    Private Sub cmdKamar3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKamar3.Click
        ' FileName is reset so the dialog opens empty; only OK starts the import.
        ofd1.FileName = ""
        ofd1.Filter = "CSV file|*.csv"
        If ofd1.ShowDialog() = DialogResult.OK Then kamar_results(ofd1.FileName)
    End Sub

    ''' <summary>
    ''' The R lines (3 code, 4 version, 5 result) under each S line (3 NSN) of a KAMAR / The Edge
    ''' export: a better result goes to the student's units of that standard, as from MUSAC; a
    ''' standard the student has no unit for goes to [Missing_Standards].
    ''' </summary>
    Private Sub kamar_results(ByVal sFile As String)
        Dim sField() As String
        Dim dt As DataTable
        Dim lID As Long
        Dim bFound As Boolean
        Dim sNSN As String = ""
        lstKamar.Items.Clear()
        ' Both option choices are saved before the file check, so they are kept even when the file
        ' is missing.
        save_default("optAllKamar", IIf(optAllKamar.Checked, "1", "0"))
        save_default("optChangesKamar", IIf(optChangesKamar.Checked, "1", "0"))
        If Dir(sFile) = "" Then
            MsgBox("Unable to find the file " & sFile)
            Exit Sub
        End If
        For Each sLine As String In IO.File.ReadAllLines(sFile)
            ' The five added commas guarantee indexes 0 to 5 exist on short lines. For example,
            ' "S" splits into six fields.
            sField = Split(sTidy(sLine) & ",,,,,", ",")
            If sField(0) = "S" Then
                dt = get_rows("Select [ID], [Family name], [First names] from [Students] where [NSN] = ?", sField(2))
                ' lID is reset on every S line, so R lines under an unknown or blank NSN are
                ' skipped by the lID > 0 test.
                lID = 0
                If dt.Rows.Count > 0 And sField(2) <> "" Then
                    lID = dt.Rows(0)(0)
                    Label66.Text = dt.Rows(0)(1) & ", " & dt.Rows(0)(2)
                    Label66.Refresh()
                    If optAllKamar.Checked Then lstKamar.Items.Add("Checking " & Label66.Text & " : " & sField(2))
                End If
                ' sNSN keeps the current S line's NSN for the Missing_Standards rows written under
                ' it.
                sNSN = sField(2)
            ElseIf sField(0) = "R" And lID > 0 And sField(4) <> "" Then
                bFound = False
                ' A standard may be held in both tables; every matching unit in each is checked.
                For Each sTable As String In New String() {"Placement units", "Student course units"}
                    For Each r As DataRow In get_rows("Select [ID], [Result] from [" & sTable & "] where [Student ID] = ? and [Unit] = ? and [Version] = ?", lID, sField(2), Val(sField(3))).Rows
                        bFound = True
                        ' Results rank by their position in "NAME": N 1, A 2, M 3, E 4. For
                        ' example, a stored "A" is replaced by "M" (3 > 2) but not by "N". An
                        ' empty stored result always takes the new value, and "X" is never
                        ' overwritten.
                        If "" & r(1) <> "X" And ("" & r(1) = "" Or InStr("NAME", sField(4)) > InStr("NAME", "" & r(1))) Then
                            run_sql("Update [" & sTable & "] set [Result] = ? where [ID] = ?", sField(4), r(0))
                            lstKamar.Items.Add("   " & Label66.Text & " : standard " & sField(2) & " result changed from " & r(1) & " to " & sField(4))
                        End If
                    Next
                Next
                If Not bFound Then
                    lstKamar.Items.Add("Unmatched : " & sField(2) & " ver " & Val(sField(3)))
                    ' The version is keyed as text of its numeric value. For example, "2" and "02"
                    ' both become "2".
                    dt = get_rows("Select [Result] from [Missing_Standards] where [StudentNSN] = ? and [Standard] = ? and [Version] = ?", sNSN, sField(2), "" & Val(sField(3)))
                    ' The first occurrence inserts; later ones overwrite the result without
                    ' ranking, unless the stored result is "X".
                    If dt.Rows.Count = 0 Then
                        run_sql("Insert into [Missing_Standards] ([StudentNSN],[Standard],[Version],[Result]) Values (?,?,?,?)", sNSN, sField(2), "" & Val(sField(3)), sField(4))
                    ElseIf "" & dt.Rows(0)(0) <> "X" Then
                        run_sql("Update [Missing_Standards] set [Result] = ? where [StudentNSN] = ? and [Standard] = ? and [Version] = ?", sField(4), sNSN, sField(2), "" & Val(sField(3)))
                    End If
                End If
            End If
        Next
        lstKamar.Items.Add("Process complete")
        Label66.Text = "Process complete"
    End Sub

    ''' <summary>
    ''' Updates each student's basic details from the S lines of selbetor.csv, finding the student by
    ''' NSN (fields: 2 local ID, 5 family name, 6/7 preferred, 8/9 first names, 13 year, 14 gender,
    ''' 17 date of birth, 23 phone, 24 email, 25-28 address, 29 postcode); then classes may be attached.
    ''' </summary>
    Private Sub cmdKamar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKamar2.Click
        Dim s() As String
        Dim dt As DataTable
        lstKamar.Items.Clear()
        If Dir(sApppath & "\selbetor.csv") = "" Then
            MsgBox("Unable to find the file " & sApppath & "\selbetor.csv")
            Exit Sub
        End If
        For Each sLine As String In IO.File.ReadAllLines(sApppath & "\selbetor.csv")
            ' Thirty extra commas guarantee the indexes up to 28 used below exist on short lines.
            s = Split(sTidy(sLine) & Replace(Space(30), " ", ","), ",")
            If s(0) = "S" And s(2) <> "" Then
                dt = get_rows("Select [ID] from [Students] where [NSN] = ?", s(2))
                If dt.Rows.Count > 0 Then
                    ' First names fall back from field 8 to field 7. The preferred name falls back
                    ' from 6 to 5, then to the first names, so an empty pair with first name "Ann"
                    ' gives "Ann".
                    If s(8) = "" Then s(8) = s(7)
                    If s(6) = "" Then s(6) = s(5)
                    If s(6) = "" Then s(6) = s(8)
                    ' Only the first letter is kept; anything other than M or F, including empty,
                    ' is stored as D. For example, "Female" becomes "F".
                    s(13) = sLeft(s(13), 1)
                    If s(13) <> "M" And s(13) <> "F" Then s(13) = "D"
                    ' A readable date is rewritten as dd/MM/yyyy; anything else is stored
                    ' unchanged.
                    If IsDate(s(16)) Then s(16) = Format(CDate(s(16)), "dd/MM/yyyy")
                    ' The parameters are positional, so their order must match the ? marks; field
                    ' 1 goes to Local ID and the student's ID comes last.
                    run_sql("Update [Students] set [Family name] = ?, [First names] = ?, [Preferred name] = ?, [Year] = ?, [Gender] = ?, [Date of birth] = ?, [Home phone] = ?, [Email] = ?, [Address1] = ?, [Address2] = ?, [Address3] = ?, [Address4] = ?, [Postcode] = ?, [Local ID] = ? where [ID] = ?", _
                        s(4), s(8), s(6), s(12), s(13), s(16), s(22), s(23), s(24), s(25), s(26), s(27), s(28), s(1), dt.Rows(0)(0))
                    lstKamar.Items.Add("Updated " & s(4) & ", " & s(8))
                End If
            End If
        Next
        save_default("Locals loaded", "Y")
        lstKamar.Items.Add("Process complete")
    End Sub

    Private Sub cmdTEC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTEC1.Click
        clear_buttons()
        cmdTEC1.BackColor = Color.Moccasin
        cmdTEC1.ForeColor = Color.Black
        TabControl1.SelectedIndex = 10
        bSetting = True
        ' The list is filled only once, so later clicks do not duplicate the entries.
        If cmbTLA.Items.Count = 0 Then
            cmbTLA.Items.AddRange(Split("Far North District|Whangarei District|Kaipara District|Auckland|Thames-Coromandel District|Hauraki District|Waikato District|Matamata-Piako District|Hamilton City|Waipa District|Otorohanga District|South Waikato District|Waitomo District|Taupo District|Western Bay of Plenty District|Tauranga City|Rotorua District|Whakatane District|Kawerau District|Opotiki District|Gisborne District|Wairoa District|Hastings District|Napier City|Central Hawke's Bay District|New Plymouth District|Stratford District|South Taranaki District|Ruapehu District|Whanganui District|Rangitikei District|Manawatu District|Palmerston North City|Tararua District|Horowhenua District|Kapiti Coast District|Porirua City|Upper Hutt City|Lower Hutt City|Wellington City|Masterton District|Carterton District|South Wairarapa District|Tasman District|Nelson City|Marlborough District|Kaikoura District|Buller District|Grey District|Westland District|Hurunui District|Waimakariri District|Christchurch City|Selwyn District|Ashburton District|Timaru District|Mackenzie District|Waimate District|Chatham Islands Territory|Waitaki District|Central Otago District|Queenstown-Lakes District|Dunedin City|Clutha District|Southland District|Gore District|Invercargill City", "|"))
        End If
        ' bSetting stays True while the saved TLA is selected and is cleared afterwards.
        cmbTLA.SelectedItem = get_default("TLA")
        bSetting = False
    End Sub

    Private Sub cmdTEC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTEC2.Click
        clear_buttons()
        cmdTEC2.BackColor = Color.Moccasin
        cmdTEC2.ForeColor = Color.Black
        TabControl1.SelectedIndex = 11
    End Sub

    ''' <summary>
    ''' The TEC return's placements: a line a placement (NSN, names, birth date, gender, ethnicity,
    ''' year, placement, area of study, employer, start, end, TLA) copied for pasting into the sheet.
    ''' </summary>
    Private Sub cmdGatherem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGatherem.Click
        ' The chosen TLA is bound to the ? in the select list, so every line ends with it. The
        ' left join keeps placements with no employer, whose employer field is left blank; lstTEC1
        ' shows the placement title from column 7.
        txtSpreadsheet.Text = tec_rows(get_rows("Select s.[NSN], s.[Family name], s.[First names], s.[Date of birth], s.[Gender], s.[Ethnicity], s.[Year], p.[Title], p.[Area of Study], m.[Employer], p.[Start date], p.[End date], ? from ([Placements] p inner join [Students] s on p.[Student ID] = s.[ID]) left join [Employers] m on p.[Employer ID] = m.[ID] order by s.[Family name], s.[First names], p.[ID]", cmbTLA.Text), lstTEC1, 7)
    End Sub

    ''' <summary>
    ''' The TEC results: a line a standard taken (NSN, names, standard, version, credits, result),
    ''' leaving out units marked X and, when chkAchievements is ticked, achievement standards (90000 up).
    ''' </summary>
    Private Sub cmdGatherResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGatherResults.Click
        Dim sSQL As String = ""
        For Each sTable As String In New String() {"Placement units", "Student course units"}
            ' Each table adds a SELECT prefixed with " union all "; each SELECT carries one ? that
            ' switches the 90000 filter.
            sSQL = sSQL & " union all Select s.[NSN], s.[Family name], s.[First names], u.[Unit], u.[Version], u.[Credits], u.[Result] from [" & sTable & "] u inner join [Students] s on u.[Student ID] = s.[ID] where ifnull(u.[Result], '') <> 'X' and (? = 0 or Val(u.[Unit]) < 90000)"
        Next
        ' Mid from 12 drops the first " union all ", which is 11 characters. Two equal parameters
        ' are passed because there are two ? marks; 1 excludes units of 90000 and up. Rows sort by
        ' family name, first names, then unit, and the unit in column 3 is shown in the list.
        tec_rows(get_rows(Mid(sSQL, 12) & " order by 2, 3, 4", IIf(chkAchievements.Checked, 1, 0), IIf(chkAchievements.Checked, 1, 0)), lstTEC2, 3)
    End Sub

    ''' <summary>
    ''' The rows of dt as lines of tab-parted fields, put on the clipboard; lst lists each row's names
    ''' and column iShow.
    ''' </summary>
    Private Function tec_rows(ByVal dt As DataTable, ByVal lst As ListBox, ByVal iShow As Integer) As String
        Dim s As String = ""
        lst.Items.Clear()
        For Each r As DataRow In dt.Rows
            ' Tabs inside values become spaces so columns stay aligned when pasted; null values
            ' become empty fields.
            s = s & String.Join(vbTab, Array.ConvertAll(r.ItemArray, Function(o) Replace("" & o, vbTab, " "))) & vbCrLf
            ' Both callers put family and first names in columns 1 and 2.
            lst.Items.Add(r(1) & ", " & r(2) & " : " & r(iShow))
        Next
        ' When there are no rows the clipboard is left untouched.
        If s = "" Then
            MsgBox("Nothing was found to prepare")
        Else
            Clipboard.Clear()
            Clipboard.SetText(s)
            MsgBox(dt.Rows.Count & " lines have been copied to the clipboard." & vbCr & "Paste them into the top left-hand cell of the TEC spreadsheet.")
        End If
        ' cmdGatherem shows the returned text in txtSpreadsheet; cmdGatherResults ignores it.
        Return s
    End Function

    ''' <summary>
    ''' Fills grd with the rows of sSQL: column 0 (the ID) hidden, the others headed by sHeads ("|" between).
    ''' </summary>
    Private Sub fill_grid(ByVal grd As FlexCell.Grid, ByVal sSQL As String, ByVal sHeads As String)
        Dim dt As DataTable = get_rows(sSQL)
        Dim iRec, iCol As Integer
        With grd
            ' The old contents are cleared before the grid is resized to the new query.
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = dt.Columns.Count
            ' Row 0 is the heading, so the data rows start at 1.
            .Rows = dt.Rows.Count + 1
            .ExtendLastCol = True
            For iCol = 0 To .Cols - 1
                .Column(iCol).Width = IIf(iCol = 0, 0, 90)
                ' sHeads needs a name for each column after the first, in query order.
                If iCol > 0 Then .Cell(0, iCol).Text = Split(sHeads, "|")(iCol - 1)
                For iRec = 0 To dt.Rows.Count - 1
                    ' Null values become empty text.
                    .Cell(iRec + 1, iCol).Text = "" & dt.Rows(iRec)(iCol)
                Next
            Next
        End With
    End Sub

End Class
End Namespace
