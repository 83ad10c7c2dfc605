' Two utilities live on this form: copying the year's database file between the application folder
' and a chosen backup folder in either direction, and building named export designs kept in the
' Exports table. The database file name is built from the last four characters of the main form's
' year label, giving "gw" plus those characters plus ".mdb". The backup handlers share sBackupdir,
' which the copy tab loads from the saved defaults. An export design is a list of field ids taken
' from the available-fields grid and collected in the chosen-fields grid. Each change is written
' back to the Exports table immediately as a "|"-separated id string ending in "~0" for students
' or "~1" for employers.
Option Strict Off
Imports VB = Microsoft.VisualBasic

Namespace gw
Partial Public Class frmGWUtilities
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Switches to the copy tab and fills the "from" and "to" labels with the file name and
    ''' timestamp of the live database and of its backup.
    ''' </summary>
    Private Sub cmdCopyDatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopyDatabase.Click
        clear_buttons()
        cmdCopyDatabase.BackColor = Color.Moccasin
        cmdCopyDatabase.ForeColor = Color.Black
        Me.TabControl1.SelectedIndex = 3

        lblWarn.Visible = False

        Dim sTemp As String
        Dim start_path As String
        txtBackupdir.Text = get_default("Backupdir")
        ' sBackupdir is taken before the placeholder text replaces an empty value, so it stays ""
        ' when no folder has been saved; the copy handlers test for both "" and the placeholder.
        sBackupdir = txtBackupdir.Text
        If txtBackupdir.Text = "" Then txtBackupdir.Text = "Click here to select"
        lblBackupDate.Text = get_default("Backupdate")
        If lblBackupDate.Text = "" Then lblBackupDate.Text = "Not known"

        start_path = dbname
        ' Dir returns "" when nothing matches, so it serves as an existence test before
        ' FileDateTime, which needs a real file.
        sTemp = Dir(start_path)  ' Retrieve the first entry.
        If sTemp <> "" Then
            lblFrom1.Text = "File : gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb"
            lblFrom2.Text = "Date / Time : " & FileDateTime(start_path)
        Else
            lblFrom1.Text = "File : "
            lblFrom2.Text = "Date / Time : "
        End If

        ' The backup labels are only refreshed when a real folder is set; otherwise they keep
        ' whatever they showed before.
        If txtBackupdir.Text <> "" And txtBackupdir.Text <> "Click here to select" Then

            sTemp = Dir(txtBackupdir.Text & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb")  ' Retrieve the first entry.
            If sTemp <> "" Then
                lblTo1.Text = "File : gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb"
                lblTo2.Text = "Date / Time : " & FileDateTime(txtBackupdir.Text & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb")
            Else
                lblTo1.Text = "File : Backup not found"
                lblTo2.Text = "Date / Time : "
            End If

        End If

    End Sub

    ''' <summary>
    ''' Backs up the database: copies the file from sApppath to the backup folder under the same
    ''' name, replacing any copy already there.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim bFound As Boolean = False

        ' Both the empty value and the placeholder text mean no destination has been chosen yet.
        If sBackupdir = "" Or sBackupdir = "Click here to select" Then
            MsgBox("You have not yet specified the backup destination")
            lblWarn.Visible = True
        Else
            Me.Cursor = Cursors.WaitCursor
            FileCopy(sApppath & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb", sBackupdir & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb")
            ' After a successful copy the backup matches the source, so the "to" labels simply
            ' take the "from" values.
            lblTo1.Text = lblFrom1.Text
            lblTo2.Text = lblFrom2.Text
            lblBackupDate.Text = FileDateTime(sBackupdir & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb")
            Me.Cursor = Cursors.Arrow
            MsgBox("Copy complete")

            ' Storing Now under "Backupdate" is what cmdCopyDatabase_Click shows the next time the
            ' tab is opened.
            save_default("Backupdate", Now)
            lblBackupDate.Text = Now

        End If

    End Sub

    ''' <summary>
    ''' Restores the database: after checking that the backup file exists and getting a Yes, copies
    ''' it over the file in sApppath.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim bFound As Boolean = False
        Dim sTemp As String
        Dim iAns As Integer

        If sBackupdir = "" Or sBackupdir = "Click here to select" Then
            MsgBox("You have not yet specified the backup destination")
            lblWarn.Visible = True
        Else
            sTemp = Dir(sBackupdir & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb") ' Retrieve the first entry.
            If sTemp = "" Then
                MsgBox("Unable to find the database (" & "gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb" & ") in the Backup directory")
            Else
                iAns = MsgBox("ARe you SURE that you wish to do this?" & Chr(13) & "This will overwrite your existing database!", MsgBoxStyle.YesNo)
                ' Any answer other than Yes leaves the live database untouched. Unlike a backup, a
                ' restore does not update the saved "Backupdate" default.
                If iAns = vbYes Then
                    sTemp = Dir(sBackupdir & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb")  ' Retrieve the first entry.
                    Me.Cursor = Cursors.WaitCursor
                    FileCopy(sBackupdir & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb", sApppath & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb")
                    lblFrom1.Text = lblTo1.Text
                    lblFrom2.Text = lblTo2.Text
                    lblBackupDate.Text = FileDateTime(sApppath & "\gw" & sRight(frmGWMain.lblYear.Text, 4) & ".mdb")
                    Me.Cursor = Cursors.Arrow
                    MsgBox("Copy complete")
                    lblBackupDate.Text = Now
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the export tab with the saved designs listed and an empty chosen-fields grid. Setting
    ''' optStudents.Checked only raises its CheckedChanged handler when the value actually changes,
    ''' so an already-checked option leaves the available grid as it was.
    ''' </summary>
    Private Sub cmdDataExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDataExport.Click
        clear_buttons()
        cmdDataExport.BackColor = Color.Moccasin
        cmdDataExport.ForeColor = Color.Black
        Me.TabControl1.SelectedIndex = 4
        load_export_designs()
        optStudents.Checked = True
        setup_grdfields()

    End Sub

    ''' <summary>
    ''' Resets the chosen-fields grid to the layout the rest of the form expects. Column 1 holds the
    ''' field id and column 2 its name, with columns 0 and 1 given zero width so only the name
    ''' shows. Row 0 is a zero-height header, so chosen fields occupy rows 1 onward.
    ''' </summary>
    Private Sub setup_grdfields()
        grdFields.Range(0, 0, grdFields.Rows - 1, grdFields.Cols - 1).ClearAll()
        grdFields.Cols = 3
        grdFields.Column(0).Width = 0
        grdFields.Column(1).Width = 0

        grdFields.ExtendLastCol = True
        grdFields.Row(0).Height = 0
        grdFields.Rows = 1
    End Sub

    ''' <summary>
    ''' Lists every saved design by the second column of its Exports row, ordered by title. Because
    ''' "Select *" is used, the column positions read here and in lstFormats_SelectedIndexChanged
    ''' depend on the table's column order.
    ''' </summary>
    Private Sub load_export_designs()
        Dim dt As DataTable
        Dim iRec As Integer

        lstFormats.Items.Clear()
        Dim db As New WDABase

        db.OpenConnection("")
        db.SQL = "Select * from [Exports] order by [Title]"
        db.InitialiseCommand()
        db.InitialiseDataAdapter()
        dt = New DataTable()
        db.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For iRec = 0 To dt.Rows.Count - 1
                lstFormats.Items.Add("" & dt.Rows(iRec).Item(1))
            Next
        End If
        dt.Dispose()
        db.Dispose()
    End Sub
    ''' <summary>
    ''' Deletes the Exports row whose title equals the text box, then removes the same text from the
    ''' list.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim iAns As Integer
        iAns = MsgBox("Are you sure that you wish to deleted the format : " & txtFormat.Text, MsgBoxStyle.YesNo)
        If iAns = vbYes Then
            Dim db As New WDABase
            db.update("Delete * from [Exports] where [Title] = '" & twinapostrophes(txtFormat.Text) & "'")
            db.Dispose()
            lstFormats.Items.Remove(txtFormat.Text)
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected design. It sets the student or employer option from the stored suffix,
    ''' then rebuilds the chosen grid from the stored id string.
    ''' </summary>
    Private Sub lstFormats_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFormats.SelectedIndexChanged
        Dim iAnd As Integer
        Dim sTemp As String
        Dim dt As DataTable
        Dim iField As Integer
        Dim iRow As Integer
        Dim sField As String

        ' With Option Strict Off, a missing selection compares equal to "", so clearing the
        ' selection loads nothing.
        If lstFormats.SelectedItem <> "" Then
            txtFormat.Text = lstFormats.SelectedItem
            setup_grdfields()
            grdFields.Rows = 1
            Dim db As New WDABase
            db.OpenConnection("")
            db.SQL = "Select * from [Exports] where [Title] = '" & twinapostrophes(lstFormats.SelectedItem) & "'"
            db.InitialiseCommand()
            db.InitialiseDataAdapter()
            dt = New DataTable()
            db.FillDataTable(dt)
            If dt.Rows.Count > 0 Then
                sField = "" & dt.Rows(0).Item(2)
                ' This must run before the id lookup below, because changing the option refills
                ' grdExportfields with that group's fields and ids.
                If sRight(sField, 2) = "~1" Then
                    optEmployers.Checked = True
                Else
                    optStudents.Checked = True
                End If
                ' Example: "1|14|~0" yields id 1 and leaves "14|~0", then id 14 leaves "~0". With
                ' no "|" left the loop stops, so the suffix is never read as an id.
                iAnd = InStr(sField, "|")
                Do While iAnd > 0
                    iField = Val(sLeft(sField, iAnd - 1))
                    sTemp = ""
                    sField = sRight(sField, Len(sField) - iAnd)
                    ' Each id is matched against the available grid to recover its display name.
                    ' An id not found there is dropped without a message.
                    For iRow = 0 To grdExportfields.Rows - 1
                        If Val(grdExportfields.Cell(iRow, 1).Text) = iField Then
                            grdFields.Rows = grdFields.Rows + 1
                            grdFields.Cell(grdFields.Rows - 1, 1).Text = iField.ToString
                            grdFields.Cell(grdFields.Rows - 1, 2).Text = grdExportfields.Cell(iRow, 2).Text
                            Exit For
                        End If
                    Next
                    iAnd = InStr(sField, "|")
                Loop

            End If
            dt.Dispose()
            db.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new design with an empty name and no chosen fields. Nothing is written until
    ''' txtFormat loses focus with text in it.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        txtFormat.Text = ""
        setup_grdfields()
        optStudents.Checked = True
        txtFormat.Focus()
    End Sub

    ''' <summary>
    ''' Fills the available grid with the student fields. Row 0 is the hidden header and rows 1 to
    ''' 19 hold ids 1 to 19 in the hidden column 1.
    ''' </summary>
    Private Sub optStudents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStudents.CheckedChanged
        If optStudents.Checked = True Then
            grdExportfields.Range(0, 0, grdExportfields.Rows - 1, grdExportfields.Cols - 1).ClearAll()
            grdExportfields.Cols = 3
            grdExportfields.Column(0).Width = 0
            grdExportfields.Column(1).Width = 0
            grdExportfields.Row(0).Height = 0
            grdExportfields.ExtendLastCol = True
            ' Twenty rows are the header plus the nineteen fields set below.
            grdExportfields.Rows = 20
            grdExportfields.Cell(1, 1).Text = "1"
            grdExportfields.Cell(1, 2).Text = "Family name"
            grdExportfields.Cell(2, 2).Text = "First names"
            grdExportfields.Cell(2, 1).Text = "2"
            grdExportfields.Cell(3, 2).Text = "Preferred name"
            grdExportfields.Cell(3, 1).Text = "3"
            grdExportfields.Cell(4, 2).Text = "Year"
            grdExportfields.Cell(4, 1).Text = "4"
            grdExportfields.Cell(5, 2).Text = "NSID"
            grdExportfields.Cell(5, 1).Text = "5"
            grdExportfields.Cell(6, 2).Text = "Address 1"
            grdExportfields.Cell(6, 1).Text = "6"
            grdExportfields.Cell(7, 2).Text = "Address 2"
            grdExportfields.Cell(7, 1).Text = "7"
            grdExportfields.Cell(8, 2).Text = "Address 3"
            grdExportfields.Cell(8, 1).Text = "8"
            grdExportfields.Cell(9, 2).Text = "Address 4"
            grdExportfields.Cell(9, 1).Text = "9"
            grdExportfields.Cell(10, 2).Text = "Address 5"
            grdExportfields.Cell(10, 1).Text = "10"
            grdExportfields.Cell(11, 2).Text = "Post code"
            grdExportfields.Cell(11, 1).Text = "11"
            grdExportfields.Cell(12, 2).Text = "Home phone"
            grdExportfields.Cell(12, 1).Text = "12"
            grdExportfields.Cell(13, 2).Text = "Cell phone"
            grdExportfields.Cell(13, 1).Text = "13"
            grdExportfields.Cell(14, 2).Text = "Email"
            grdExportfields.Cell(14, 1).Text = "14"
            grdExportfields.Cell(15, 2).Text = "Gender"
            grdExportfields.Cell(15, 1).Text = "15"
            grdExportfields.Cell(16, 2).Text = "Ethnicity"
            grdExportfields.Cell(16, 1).Text = "16"
            grdExportfields.Cell(17, 2).Text = "Notes"
            grdExportfields.Cell(17, 1).Text = "17"
            grdExportfields.Cell(18, 2).Text = "Number of placements"
            grdExportfields.Cell(18, 1).Text = "18"
            grdExportfields.Cell(19, 2).Text = "Number of courses"
            grdExportfields.Cell(19, 1).Text = "19"


        End If

    End Sub
    ''' <summary>
    ''' Fills the available grid with the employer fields. Their ids run from 104 to 160 with gaps
    ''' and are not in display order, e.g. Year is 159 but comes before Website at 156. Saved
    ''' designs store these ids, so changing one makes older designs lose that field.
    ''' </summary>
    Private Sub optEmployers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEmployers.CheckedChanged
        If optEmployers.Checked = True Then
            grdExportfields.Range(0, 0, grdExportfields.Rows - 1, grdExportfields.Cols - 1).ClearAll()
            grdExportfields.Cols = 3
            grdExportfields.Column(0).Width = 0
            grdExportfields.Column(1).Width = 0

            grdExportfields.ExtendLastCol = True
            grdExportfields.Row(0).Height = 0
            grdExportfields.Rows = 20
            grdExportfields.Cell(1, 2).Text = "Employer"
            grdExportfields.Cell(1, 1).Text = "104"
            grdExportfields.Cell(2, 2).Text = "Contact"
            grdExportfields.Cell(2, 1).Text = "114"
            grdExportfields.Cell(3, 2).Text = "Postal Address 1"
            grdExportfields.Cell(3, 1).Text = "115"
            grdExportfields.Cell(4, 2).Text = "Postal Address 2"
            grdExportfields.Cell(4, 1).Text = "116"
            grdExportfields.Cell(5, 2).Text = "Postal Address 3"
            grdExportfields.Cell(5, 1).Text = "117"
            grdExportfields.Cell(6, 2).Text = "Postal Address 4"
            grdExportfields.Cell(6, 1).Text = "118"
            grdExportfields.Cell(7, 2).Text = "Phone"
            grdExportfields.Cell(7, 1).Text = "119"
            grdExportfields.Cell(8, 2).Text = "Cell phone"
            grdExportfields.Cell(8, 1).Text = "120"
            grdExportfields.Cell(9, 2).Text = "Email"
            grdExportfields.Cell(9, 1).Text = "121"
            grdExportfields.Cell(10, 2).Text = "Physical Address 1"
            grdExportfields.Cell(10, 1).Text = "128"
            grdExportfields.Cell(11, 2).Text = "Physical Address 2"
            grdExportfields.Cell(11, 1).Text = "129"
            grdExportfields.Cell(12, 2).Text = "Physical Address 3"
            grdExportfields.Cell(12, 1).Text = "130"
            grdExportfields.Cell(13, 2).Text = "Physical Address 4"
            grdExportfields.Cell(13, 1).Text = "131"
            grdExportfields.Cell(14, 2).Text = "Year"
            grdExportfields.Cell(14, 1).Text = "159"
            grdExportfields.Cell(15, 2).Text = "Website"
            grdExportfields.Cell(15, 1).Text = "156"
            grdExportfields.Cell(16, 2).Text = "Category"
            grdExportfields.Cell(16, 1).Text = "153"
            grdExportfields.Cell(17, 2).Text = "Number of students"
            grdExportfields.Cell(17, 1).Text = "157"
            grdExportfields.Cell(18, 2).Text = "Number of placements"
            grdExportfields.Cell(18, 1).Text = "158"
            grdExportfields.Cell(19, 2).Text = "Current?"
            grdExportfields.Cell(19, 1).Text = "160"
        End If


    End Sub
    ''' <summary>
    ''' Writes the current design under the title in txtFormat, updating the row with that title or
    ''' inserting a new one.
    ''' </summary>
    Private Sub Save_export()
        Dim sFields As String
        Dim iRec As Integer
        Dim dt As DataTable

        sFields = ""
        ' Example: with Family name and Email chosen under students, the rows give "1|" and "14|",
        ' and the suffix makes "1|14|~0". Rows with an empty name are skipped.
        For iRec = 1 To grdFields.Rows - 1
            If "" & grdFields.Cell(iRec, 2).Text <> "" Then sFields = sFields & grdFields.Cell(iRec, 1).Text & "|"
        Next
        If optStudents.Checked = True Then
            sFields = sFields & "~0"
        Else
            sFields = sFields & "~1"
        End If

        Dim db As New WDABase

        db.OpenConnection("")
        db.SQL = "Select * from [Exports] where [Title] = '" & twinapostrophes(txtFormat.Text) & "'"
        db.InitialiseCommand()
        db.InitialiseDataAdapter()
        dt = New DataTable()
        db.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            Dim dbu As New WDABase
            dbu.update("Update [Exports] set [Fields] = '" & sFields & "' where [Title] = '" & _
            twinapostrophes(txtFormat.Text) & "'")
            dbu.Dispose()
        Else
            Dim sSQL As String = "INSERT INTO [Exports] ([Title],[Fields]) VALUES ('" & _
            twinapostrophes(txtFormat.Text) & "','" & sFields & "')"
            Dim dbi As New WDABase
            dbi.update(sSQL)
            dbi.Dispose()

            ' The list only needs reloading after an insert, since an update leaves the set of
            ' titles unchanged.
            load_export_designs()
        End If
        dt.Dispose()
        db.Dispose()

    End Sub

    ''' <summary>
    ''' Saves under whatever title the box holds when it loses focus. Editing the title of a loaded
    ''' design and leaving the box therefore inserts a new design and leaves the old one in place.
    ''' </summary>
    Private Sub txtFormat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormat.LostFocus
        If txtFormat.Text <> "" Then

            Save_export()

        End If
    End Sub
    ''' <summary>
    ''' Clicking an available field adds it to the chosen grid or, after confirmation, removes it,
    ''' and saves the design after either change.
    ''' </summary>
    Private Sub grdExportfields_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles grdExportfields.Click
        Dim iRow As Integer
        Dim bExists As Boolean
        Dim iFound As Integer
        iRow = grdExportfields.MouseRow
        ' Row 0 is the hidden header and blank rows carry no field, so clicks on them are ignored.
        If iRow > 0 And grdExportfields.Cell(iRow, 2).Text <> "" Then
            bExists = False
            For iFound = 1 To grdFields.Rows - 1
                ' A field counts as already chosen when its id matches, not its name.
                If grdFields.Cell(iFound, 1).Text = grdExportfields.Cell(iRow, 1).Text Then
                    Dim iAns As Integer
                    iAns = MsgBox("That field (" & grdExportfields.Cell(iRow, 2).Text & ") has already been selected. Do you wish to de-select it?", MsgBoxStyle.YesNo)
                    If iAns = vbYes Then
                        ' RemoveItem shifts the rows below up by one, which keeps the chosen
                        ' fields contiguous from row 1 as Save_export expects.
                        grdFields.RemoveItem(iFound)
                        Save_export()
                    End If
                    ' A field already chosen is never added a second time, whether or not the user
                    ' removes it.
                    bExists = True
                    Exit For
                End If
            Next
            ' New fields go at the end, so the saved order, and the order read back when the
            ' design is loaded, is the order in which they were clicked.
            If bExists = False Then
                grdFields.Rows = grdFields.Rows + 1
                grdFields.Cell(grdFields.Rows - 1, 1).Text = grdExportfields.Cell(iRow, 1).Text
                grdFields.Cell(grdFields.Rows - 1, 2).Text = grdExportfields.Cell(iRow, 2).Text
                Save_export()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Picks the CSV destination file with the save dialog and forces a ".csv" extension on the
    ''' chosen name.
    ''' </summary>
    Private Sub txtDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDestination.Click
        Dim sFile As String
        Dim iAns As Integer
        sfd1.Filter = "CSV file|*.csv"
        sfd1.ShowDialog()
        ' An empty file name clears the destination box.
        If sfd1.FileName = "" Then
            txtDestination.Text = ""
        Else
            sFile = sfd1.FileName
            ' UCase makes the test case-insensitive, so "LIST.Csv" is kept as it is.
            If sRight(UCase(sFile), 4) <> ".CSV" Then
                ' The name is cut at the first dot in the file name, e.g. "list.old.txt"
                ' becomes "list.csv".
                iAns = InStr(InStrRev(sFile, IO.Path.DirectorySeparatorChar) + 1, sFile, ".")
                ' The search starts after the last directory separator, so dots in folder names
                ' are ignored. For example, "C:\my.data\list" has no dot in its file name and
                ' becomes "C:\my.data\list.csv".
                If iAns > 0 Then sFile = sLeft(sFile, iAns - 1) & ".csv" Else sFile = sFile & ".csv"
            End If
            txtDestination.Text = sFile
        End If

    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

End Class
End Namespace
