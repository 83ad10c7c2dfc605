Namespace gw
Partial Class frmGWConfiguration

    ''' <summary>
    ''' Twelve category names, where category n (1 to 12, as in the box names and Tags) is sCats(n -
    ''' 1); "O" or "W" in front makes the [Costs] Type, e.g. category 3 gives "OAdmin" or "WAdmin".
    ''' </summary>
    Private ReadOnly sCats() As String = {"Coordadmin", "Coord", "Admin", "Transport", "Resources", "Assessment", "Equipment", "Broker", "Promotion", "Capital", "Relief", "Other"}
    ''' <summary>
    ''' Index 0, 1 and 2 match rec_which, rec_grid and rec_boxes; rec_name takes the name column
    ''' from each table name.
    ''' </summary>
    Private ReadOnly sRecTables() As String = {"Providers", "Assessors", "Doctors"}
    ''' <summary>
    ''' The ID of the record shown for each table in sRecTables; -1 means none, so the next name
    ''' typed inserts a new row.
    ''' </summary>
    Private lRecID() As Long = {-1, -1, -1}
    ''' <summary>
    ''' Defaults descriptions of the three lists, indexed as list_which and list_box.
    ''' </summary>
    Private ReadOnly sLists() As String = {"Categories", "Relationships", "Transport"}

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click
        ' Both buttons share this handler; the sender picks which school system the message names.
        MsgBox("Export the students' details and results from " & If(sender Is Button1, "Kamar", "The Edge") & " as the file selbetor.csv" & vbCr & "and place it in the program's folder : " & sApppath)
    End Sub

    Private Sub optKamar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKamar.CheckedChanged, optEdge.CheckedChanged, optNeither.CheckedChanged
        ' Changing the choice fires once for the option being unchecked and once for the one being
        ' checked; only the checked one saves, and nothing saves while bSetting is raised.
        If bSetting Or Not sender.Checked Then Exit Sub
        save_default("CMPath", If(sender Is optKamar, "KAMAR", If(sender Is optEdge, "The Edge", "Neither")))
        txtCMPath.Text = "Not using MUSAC"
        ' bKamar is True for both KAMAR and The Edge, and False only for Neither.
        bKamar = Not sender Is optNeither
        ' sCMPath is "The Edge" only for that option; KAMAR and Neither both leave it empty.
        sCMPath = If(sender Is optEdge, "The Edge", "")
        ' Calls cmdLinks_Click as if its button were pressed.
        cmdLinks_Click(cmdLinks, EventArgs.Empty)
    End Sub

    Private Sub optEths_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optEths1.CheckedChanged, optEths2.CheckedChanged
        ' Stored as "2" for the second ethnicity list and "1" otherwise, and only for the option
        ' being checked.
        If bSetting = False And sender.Checked Then save_default("Which ethnicities", If(sender Is optEths2, "2", "1"))
    End Sub

    Private Sub optSelector_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelector0.CheckedChanged, optSelector1.CheckedChanged
        ' Stored as "1" for the second option and "0" otherwise.
        If bSetting = False And sender.Checked Then save_default("Mouse over or click", If(sender Is optSelector1, "1", "0"))
    End Sub

    Private Sub cmbAutocheck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAutocheck.SelectedIndexChanged
        If bSetting = False Then save_default("Autocheck", cmbAutocheck.Text)
    End Sub

    ''' <summary>
    ''' Drops the "|Happy" tail of every saved margin, so each report asks for its margins again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Picks the Defaults rows whose description starts with "Margins ".
        For Each r As DataRow In get_rows("Select [Description], [Value] from [Defaults] where [Description] like 'Margins %'").Rows
            ' A value without "|Happy" is saved back unchanged.
            save_default(r(0), Replace("" & r(1), "|Happy", ""))
        Next
        MsgBox("Every report will ask for its margins again")
    End Sub

    ''' <summary>
    ''' Gives each student (or only those without one) an address in the chosen format at the
    ''' school's domain, e.g. "bloggs.sally@school.nz".
    ''' </summary>
    Private Sub cmdEmails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmails.Click
        Dim sFamily, sFirst, sName As String
        Dim iCount As Integer
        ' IndexOf rejects a format typed into the combo that is not one of its items; the domain
        ' must not be blank.
        If cmbEmails.Items.IndexOf(cmbEmails.Text) < 0 Or Trim(txtEmail.Text) = "" Then
            MsgBox("Please choose the format of the addresses and enter the school's email domain first")
            Exit Sub
        End If
        For Each r As DataRow In get_rows("Select [ID], [Family name], [First names], [Local ID], [Email] from [Students]").Rows
            ' With chkEmail ticked every student is readdressed; otherwise only students with a
            ' blank email are.
            If chkEmail.Checked Or Trim("" & r(4)) = "" Then
                ' Spaces and apostrophes are removed from the family name, e.g. "O'Brien Smith"
                ' gives "obriensmith".
                sFamily = LCase(Replace(Replace("" & r(1), " ", ""), "'", ""))
                ' The appended space makes Split give at least one piece even for blank first
                ' names; only the first word is kept, e.g. "Sally Ann" gives "sally".
                sFirst = LCase(Replace(Split(Trim("" & r(2)) & " ", " ")(0), "'", ""))
                ' Choose counts from 1, hence the + 1: item 0 uses the Local ID as it stands,
                ' items 1 to 4 join family and first names with or without a dot, and item 5 puts
                ' sLeft(sFirst, 1) and a dot before the family name.
                sName = Choose(cmbEmails.Items.IndexOf(cmbEmails.Text) + 1, "" & r(3), sFamily & "." & sFirst, sFirst & "." & sFamily, sFirst & sFamily, sFamily & sFirst, sLeft(sFirst, 1) & "." & sFamily)
                ' An empty name, such as a student with no Local ID under item 0, is skipped and
                ' left out of the count.
                If sName <> "" Then
                    run_sql("Update [Students] set [Email] = ? where [ID] = ?", sName & "@" & Trim(txtEmail.Text), r(0))
                    iCount += 1
                End If
            End If
        Next
        MsgBox("Email addresses given to " & iCount & " students")
    End Sub

    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        ' Passes whether the two labels are showing as the two flags of download.
        download(lblNewStar.Visible, lblNewStandards.Visible)
    End Sub

    Private Sub cmdSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSkip.Click
        pnlVersion.Visible = False
    End Sub

    Private Sub cmdEmailsettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmailsettings.Click
        clear_buttons()
        cmdEmailsettings.BackColor = Color.Moccasin
        ' Page 3 of TabControl1 holds the email settings.
        TabControl1.SelectedIndex = 3
        ' bSetting stays raised while the boxes are filled, since txtSchoolemail_LostFocus saves
        ' only when it is False.
        bSetting = True
        txtSchoolemail.Text = get_default("School email address")
        txtSchoolprovider.Text = get_default("Provider")
        txtMessage.Text = get_default("Email message")
        bSetting = False
    End Sub

    Private Sub txtSchoolemail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchoolemail.LostFocus, txtSchoolprovider.LostFocus, txtMessage.LostFocus
        ' The sender picks the Defaults description; any box other than the first two is the
        ' message.
        If bSetting = False Then save_default(If(sender Is txtSchoolemail, "School email address", If(sender Is txtSchoolprovider, "Provider", "Email message")), sender.Text)
    End Sub

    Private Sub cmdPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPopups.Click
        clear_buttons()
        cmdPopups.BackColor = Color.Moccasin
        TabControl1.SelectedIndex = 4
        ' Page 0 of TabControl2 is blank; clearing the list selection means choosing any entry,
        ' even the one chosen last time, raises SelectedIndexChanged again.
        TabControl2.SelectedIndex = 0
        lstPopups.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The list's entries are the pages of TabControl2 after its blank first page.
    ''' </summary>
    Private Sub lstPopups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPopups.SelectedIndexChanged
        Dim i As Integer = lstPopups.SelectedIndex
        If i < 0 Then Exit Sub
        TabControl2.SelectedIndex = i + 1
        ' Entry 0 is courses, 1 employers, 2 the first list, 3 to 5 the record tables 0 to 2, and
        ' 6 and 7 the lists 1 and 2 (i - 5), e.g. entry 7 gives the transport list.
        Select Case i
            Case 0
                UcCourses1.load_courses()
                UcCourses1.clear_course()
            Case 1
                UcEmployers1.load_employers()
                UcEmployers1.clear_employer()
                UcEmployers1.load_empcats()
            Case 2
                load_list(0)
            Case 3, 4, 5
                load_records(i - 3)
                clear_record(i - 3)
            Case Else
                load_list(i - 5)
        End Select
    End Sub

    ' Employer categories, relationships and means of transport: Defaults rows of "|"-ended entries.
    Private Function list_which(ByVal o As Control) As Integer
        ' The text box or list box must sit directly on its panel; Panel18 gives 0, Panel13 1 and
        ' Panel15 2, and any other parent gives -1.
        Return Array.IndexOf(New Control() {Panel18, Panel13, Panel15}, o.Parent)
    End Function

    Private Function list_box(ByVal i As Integer) As ListBox
        Return New ListBox() {lstEmpcats, lstRelats, lstTransport}(i)
    End Function

    Private Sub load_list(ByVal i As Integer)
        list_box(i).Items.Clear()
        ' Empty pieces are skipped, so the trailing "|" of a saved list such as "Bus|Car|" adds no
        ' blank entry.
        For Each s As String In Split(get_default(sLists(i)), "|")
            If s <> "" Then list_box(i).Items.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' Writes the list back in its shown order, every entry followed by "|"; an empty list saves
    ''' "".
    ''' </summary>
    Private Sub save_list(ByVal i As Integer)
        Dim s As String = ""
        For Each o As Object In list_box(i).Items
            s = s & o & "|"
        Next
        save_default(sLists(i), s)
    End Sub

    Private Sub txtEmpcat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmpcat.KeyDown, txtRelationship.KeyDown, txtTransport.KeyDown
        Dim i As Integer = list_which(sender)
        Dim s As String = Trim(sender.Text)
        ' Only Enter acts; suppressing the key press keeps the Enter out of the text box.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        If s = "" Then Exit Sub
        ' FindStringExact ignores case, so "bus" is refused when "Bus" is already listed.
        If list_box(i).FindStringExact(s) >= 0 Then
            MsgBox(s & " is already in the list.")
        Else
            list_box(i).Items.Add(s)
            save_list(i)
        End If
        ' The box is emptied whether the entry was added or refused.
        sender.Text = ""
    End Sub

    Private Sub lstEmpcats_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstEmpcats.Click, lstRelats.Click, lstTransport.Click
        ' A click below the last entry leaves no selection, so nothing is offered for deletion.
        If sender.SelectedIndex < 0 Then Exit Sub
        If MsgBox("Are you SURE that you wish to delete " & sender.Text & " from the list?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            sender.Items.RemoveAt(sender.SelectedIndex)
            ' The list box's parent panel decides which Defaults list is saved, so each list must
            ' share its panel with its text box.
            save_list(list_which(sender))
        End If
    End Sub

    ' Providers, assessors and doctors: a grid of the records and one record's fields, each saved on leaving it.
    Private Function rec_which(ByVal o As Control) As Integer
        ' Fields, grids and buttons must sit directly on their table's panel: Panel10 gives
        ' providers, Panel11 assessors, Panel12 doctors.
        Return Array.IndexOf(New Control() {Panel10, Panel11, Panel12}, o.Parent)
    End Function

    Private Function rec_grid(ByVal i As Integer) As FlexCell.Grid
        Return New FlexCell.Grid() {grdProviders, grdAssessors, grdDoctors}(i)
    End Function

    ''' <summary>
    ''' The fields of table i, field n holding column n + 1 (column 1 is the name).
    ''' </summary>
    Private Function rec_boxes(ByVal i As Integer) As Control()
        ' The order of the boxes is the column order: box k shows column k + 1, e.g. txtProvNumber
        ' (box 1) is column 2 of [Providers]; there are 15 provider, 14 assessor and 3 doctor
        ' boxes.
        Select Case i
            Case 0
                Return New Control() {txtProvider, txtProvNumber, txtProvLocation, txtProvContact, txtProvPhone, txtProvCell, txtProvEmail, txtProvAddPostal1, txtProvAddPostal2, txtProvAddPostal3, txtProvAddPostal4, txtProvAddPhysical1, txtProvAddPhysical2, txtProvAddPhysical3, txtProvAddPhysical4}
            Case 1
                Return New Control() {txtAssessor, txtAssNumber, txtAssContact, txtAssPhone, txtAssCell, txtAssEmail, txtAssAddPostal1, txtAssAddPostal2, txtAssAddPostal3, txtAssAddPostal4, txtAssAddPhysical1, txtAssAddPhysical2, txtAssAddPhysical3, txtAssAddPhysical4}
            Case Else
                Return New Control() {txtDoctor, txtDocAddress, txtDocPhone}
        End Select
    End Function

    Private Function rec_name(ByVal i As Integer) As String
        ' Drops the last letter of the table name to give the name column, e.g. "Doctors" gives
        ' "Doctor"; the same word is used in the messages.
        Return sLeft(sRecTables(i), Len(sRecTables(i)) - 1)
    End Function

    Private Sub load_records(ByVal i As Integer)
        Dim c As Integer
        Dim dt As DataTable = get_rows("Select * from [" & sRecTables(i) & "] order by [" & rec_name(i) & "]")
        With rec_grid(i)
            ' Cutting the grid back to its header row removes the rows of the previous load.
            .Rows = 1
            ' Column 0 holds each row's ID at zero width, which grdProviders_EnterRow reads back.
            .Column(0).Width = 0
            ' Header captions come from the table's column names for every grid column after the
            ' first, so the table needs at least as many columns as the grid.
            For c = 1 To .Cols - 1
                .Cell(0, c).Text = dt.Columns(c).ColumnName
            Next
            For Each r As DataRow In dt.Rows
                .Rows = .Rows + 1
                For c = 0 To .Cols - 1
                    .Cell(.Rows - 1, c).Text = "" & r(c)
                Next
            Next
        End With
    End Sub

    Private Sub clear_record(ByVal i As Integer)
        ' bSetting stays raised while the boxes are emptied, so handlers that test it do not save.
        bSetting = True
        ' -1 makes the next name typed insert a new record.
        lRecID(i) = -1
        For Each t As Control In rec_boxes(i)
            t.Text = ""
        Next
        bSetting = False
    End Sub

    Private Sub grdProviders_EnterRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.EnterRowEventArgs) Handles grdProviders.EnterRow, grdAssessors.EnterRow, grdDoctors.EnterRow
        Dim i As Integer = rec_which(Sender)
        Dim k As Integer
        ' Row 0 is the header, which has no record.
        If e.Row <= 0 Then Exit Sub
        ' Reads the row fresh from the table by the ID in the hidden column 0, not from the grid's
        ' text.
        Dim dt As DataTable = get_rows("Select * from [" & sRecTables(i) & "] where [ID] = ?", Val(rec_grid(i).Cell(e.Row, 0).Text))
        If dt.Rows.Count = 0 Then Exit Sub
        bSetting = True
        lRecID(i) = dt.Rows(0).Item(0)
        For k = 0 To rec_boxes(i).Length - 1
            ' Box k gets column k + 1, since column 0 is the ID.
            rec_boxes(i)(k).Text = "" & dt.Rows(0).Item(k + 1)
        Next
        bSetting = False
    End Sub

    Private Sub cmdAddProvider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddProvider.Click, cmdAddAssessor.Click, cmdAddDoctor.Click
        clear_record(rec_which(sender))
        ' Clears the record and puts the cursor in the name box, whose first save will insert the
        ' row.
        rec_boxes(rec_which(sender))(0).Focus()
    End Sub

    Private Sub cmdDeleteProvider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteProvider.Click, cmdDeleteAssessor.Click, cmdDeleteDoctor.Click
        Dim i As Integer = rec_which(sender)
        ' Below 1 means no record is shown, so there is nothing to delete.
        If lRecID(i) < 1 Then Exit Sub
        If MsgBox("Are you SURE that you wish to delete " & rec_boxes(i)(0).Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        run_sql("Delete from [" & sRecTables(i) & "] where [ID] = ?", lRecID(i))
        load_records(i)
        clear_record(i)
    End Sub

    Private Sub txtProvider_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvider.GotFocus, txtAssessor.GotFocus, txtDoctor.GotFocus
        ' sDatain is shared with the income and password boxes; here it keeps the name on entry,
        ' so LostFocus can see whether it changed and restore it when refused.
        sDatain = sender.Text
    End Sub

    ''' <summary>
    ''' The name makes a new record (ID -1) or renames the one shown; any other field needs the
    ''' record first.
    ''' </summary>
    Private Sub txtProvider_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtProvider.LostFocus, txtProvNumber.LostFocus, txtProvLocation.LostFocus, txtProvContact.LostFocus, txtProvPhone.LostFocus, txtProvCell.LostFocus, txtProvEmail.LostFocus, _
        txtProvAddPostal1.LostFocus, txtProvAddPostal2.LostFocus, txtProvAddPostal3.LostFocus, txtProvAddPostal4.LostFocus, txtProvAddPhysical1.LostFocus, txtProvAddPhysical2.LostFocus, txtProvAddPhysical3.LostFocus, txtProvAddPhysical4.LostFocus, _
        txtAssessor.LostFocus, txtAssNumber.LostFocus, txtAssContact.LostFocus, txtAssPhone.LostFocus, txtAssCell.LostFocus, txtAssEmail.LostFocus, _
        txtAssAddPostal1.LostFocus, txtAssAddPostal2.LostFocus, txtAssAddPostal3.LostFocus, txtAssAddPostal4.LostFocus, txtAssAddPhysical1.LostFocus, txtAssAddPhysical2.LostFocus, txtAssAddPhysical3.LostFocus, txtAssAddPhysical4.LostFocus, _
        txtDoctor.LostFocus, txtDocAddress.LostFocus, txtDocPhone.LostFocus
        Dim i As Integer = rec_which(sender)
        Dim k As Integer = Array.IndexOf(rec_boxes(i), sender)
        Dim sTable As String = sRecTables(i)
        ' Changes made while bSetting is raised are loads, not edits, so they are not saved.
        If bSetting Then Exit Sub
        ' k above 0 is a field other than the name.
        If k > 0 Then
            If lRecID(i) > 0 Then
                ' The query's rows are not used; only its column list gives the name of column k +
                ' 1 to update.
                run_sql("Update [" & sTable & "] set [" & get_rows("Select * from [" & sTable & "] where [ID] = 0").Columns(k + 1).ColumnName & "] = ? where [ID] = ?", sender.Text, lRecID(i))
            ElseIf sender.Text <> "" Then
                ' A field typed before the record has a name is refused and emptied, since there
                ' is no row to write it to.
                MsgBox("Please give the " & LCase(rec_name(i)) & " a name first!")
                sender.Text = ""
            End If
            Exit Sub
        End If
        ' Blanking the name or leaving it as it was writes nothing, so a record's name is never
        ' set to empty here.
        If sender.Text = "" Or sender.Text = sDatain Then Exit Sub
        ' The record's own ID is excluded so it does not clash with itself; with ID -1 every row
        ' is checked.
        If get_rows("Select [ID] from [" & sTable & "] where [" & rec_name(i) & "] = ? and [ID] <> ?", sender.Text, lRecID(i)).Rows.Count > 0 Then
            MsgBox("You already have a " & LCase(rec_name(i)) & " of this name.")
            sender.Text = sDatain
            Exit Sub
        End If
        If lRecID(i) < 1 Then
            run_sql("Insert into [" & sTable & "] ([" & rec_name(i) & "]) values (?)", sender.Text)
            ' The new row's ID is taken as the highest ID in the table.
            lRecID(i) = get_rows("Select max([ID]) from [" & sTable & "]").Rows(0).Item(0)
        Else
            run_sql("Update [" & sTable & "] set [" & rec_name(i) & "] = ? where [ID] = ?", sender.Text, lRecID(i))
        End If
        ' Updating sDatain means leaving the box again without a change writes nothing more.
        sDatain = sender.Text
        ' Reloads the grid so the new or renamed record appears in name order.
        load_records(i)
    End Sub

    ''' <summary>
    ''' Enter and Down move to the field below, Up to the one above; leaving a field saves it.
    ''' </summary>
    Private Sub txtProvider_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        txtProvider.KeyDown, txtProvNumber.KeyDown, txtProvLocation.KeyDown, txtProvContact.KeyDown, txtProvPhone.KeyDown, txtProvCell.KeyDown, txtProvEmail.KeyDown, _
        txtProvAddPostal1.KeyDown, txtProvAddPostal2.KeyDown, txtProvAddPostal3.KeyDown, txtProvAddPostal4.KeyDown, txtProvAddPhysical1.KeyDown, txtProvAddPhysical2.KeyDown, txtProvAddPhysical3.KeyDown, txtProvAddPhysical4.KeyDown, _
        txtAssessor.KeyDown, txtAssNumber.KeyDown, txtAssContact.KeyDown, txtAssPhone.KeyDown, txtAssCell.KeyDown, txtAssEmail.KeyDown, _
        txtAssAddPostal1.KeyDown, txtAssAddPostal2.KeyDown, txtAssAddPostal3.KeyDown, txtAssAddPostal4.KeyDown, txtAssAddPhysical1.KeyDown, txtAssAddPhysical2.KeyDown, txtAssAddPhysical3.KeyDown, txtAssAddPhysical4.KeyDown
        ' Boxes are ordered by their Top, so moving follows the screen, not the order of
        ' rec_boxes; the doctor fields are not in the Handles list, so only provider and assessor
        ' fields move this way.
        Dim o As List(Of Control) = rec_boxes(rec_which(sender)).OrderBy(Function(c) c.Top).ToList()
        Dim k As Integer = o.IndexOf(sender)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            k = k + 1
        ElseIf e.KeyCode = Keys.Up Then
            k = k - 1
        Else
            Exit Sub
        End If
        e.SuppressKeyPress = True
        ' At the first box Up, and at the last box Enter or Down, the key is still swallowed but
        ' the focus stays.
        If k >= 0 And k < o.Count Then o(k).Focus()
    End Sub

    ' Financials. [Costs] rows: "Income" and "BForward" hold an amount; "O" (overheads) and "W"
    ' (student bulk) with a category name hold "details|cost~" entries.
    Private Function box(ByVal sName As String) As TextBox
        ' Searches every nested container and returns the first control of that name, since the
        ' financial boxes sit inside panels.
        Return Controls.Find(sName, True)(0)
    End Function

    Private Function cat_label(ByVal i As Integer) As Label
        ' Category numbers run from 1, so category i is label i - 1.
        Return New Label() {Label144, Label138, Label139, Label140, Label132, Label141, Label142, Label143, Label134, Label135, Label136, Label137}(i - 1)
    End Function

    Private Function get_costs(ByVal sType As String) As String
        ' Only the first row of the type is read; with no row the result is "".
        Dim dt As DataTable = get_rows("Select [Details] from [Costs] where [Type] = ?", sType)
        get_costs = ""
        If dt.Rows.Count > 0 Then get_costs = "" & dt.Rows(0).Item(0)
    End Function

    Private Sub save_costs(ByVal sType As String, ByVal sDetails As String)
        ' Deleting before inserting leaves exactly one row per type.
        run_sql("Delete from [Costs] where [Type] = ?", sType)
        run_sql("Insert into [Costs] ([Type], [Details]) values (?, ?)", sType, sDetails)
    End Sub

    ''' <summary>
    ''' Everything before the last "|" of each entry is its details and the rest its cost, e.g.
    ''' "Hire|Bus|120~Fuel|35~" gives details "Hire|Bus; Fuel" and a total of 155.
    ''' </summary>
    Private Function cost_total(ByVal sType As String, ByRef sDetails As String) As Decimal
        sDetails = ""
        For Each s As String In Split(get_costs(sType), "~")
            ' Pieces without "|", such as the empty one after the last "~", are skipped; a cost
            ' that is not a number counts as 0 through Val.
            If InStr(s, "|") > 0 Then
                sDetails = sDetails & If(sDetails = "", "", "; ") & sLeft(s, InStrRev(s, "|") - 1)
                cost_total = cost_total + CDec(Val(Mid(s, InStrRev(s, "|") + 1)))
            End If
        Next
    End Function

    ''' <summary>
    ''' Writes the same amount, formatted with basGW.Style1, into every box given.
    ''' </summary>
    Private Sub show_money(ByVal cAmount As Decimal, ByVal ParamArray t() As TextBox)
        For Each o As TextBox In t
            o.Text = Format(cAmount, basGW.Style1)
        Next
    End Sub

    ''' <summary>
    ''' Adds up the students' own costs of each category (as frmGWStudentCosts lists them) and
    ''' shows the income and expenditure.
    ''' </summary>
    Private Sub cmdExpenditure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpenditure.Click
        Dim i As Integer
        clear_buttons()
        cmdExpenditure.BackColor = Color.Moccasin
        TabControl1.SelectedIndex = 5
        ' Refresh paints the loading notice at once, before the twelve totals are worked out.
        butLoading.Visible = True
        butLoading.Refresh()
        ' cStudcosts runs from 1 to 12 to match the category numbers; element 0 is not used.
        ReDim cStudcosts(12)
        Using f As New frmGWStudentCosts
            For i = 1 To 12
                ' Each category's student total comes from frmGWStudentCosts.total_costs; the
                ' Using block disposes the form afterwards.
                cStudcosts(i) = f.total_costs(i)
            Next
        End Using
        butLoading.Visible = False
        display_financials()
    End Sub

    Private Sub display_financials()
        Dim i As Integer
        Dim sDetails As String = ""
        Dim cO, cW, cIncome As Decimal
        Dim cSum(2) As Decimal
        ' bSetting stays raised while the boxes are filled, so the income boxes do not save what
        ' is only being shown.
        bSetting = True
        For i = 1 To 12
            cO = cost_total("O" & sCats(i - 1), sDetails)
            box("txtDetails" & i).Text = sDetails
            cW = cost_total("W" & sCats(i - 1), sDetails)
            box("txtStudets" & i).Text = sDetails
            show_money(cO, box("txtTotal" & i), box("txtOH" & i))
            show_money(cW, box("txtOvers" & i), box("txtOthers" & i))
            show_money(cStudcosts(i), box("txtStuds" & i))
            ' Each category's grand total is its overheads, student costs and bulk costs added
            ' together.
            show_money(cO + cStudcosts(i) + cW, box("txtGTotal" & i))
            cSum(0) = cSum(0) + cO
            cSum(1) = cSum(1) + cStudcosts(i)
            cSum(2) = cSum(2) + cW
        Next
        show_money(cSum(0), txtTotal, txtOHTotal)
        show_money(cSum(1), txtStuds)
        show_money(cSum(2), txtOvers, txtOthers)
        show_money(cSum(0) + cSum(1) + cSum(2), txtGTotal, txtTotExp)
        show_money(Val(get_costs("Income")), txtIncome)
        show_money(Val(get_costs("BForward")), txtBForward)
        ' The income is read back through Val from the two boxes just filled, not from the [Costs]
        ' rows.
        cIncome = Val(txtIncome.Text) + Val(txtBForward.Text)
        show_money(cIncome, txtTotalIncome, txtNetIncome)
        ' The balance is income and brought forward, less all three kinds of expenditure.
        show_money(cIncome - cSum(0) - cSum(1) - cSum(2), txtBalance)
        bSetting = False
    End Sub

    Private Sub txtIncome_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncome.GotFocus, txtBForward.GotFocus
        sDatain = sender.Text
    End Sub

    Private Sub txtIncome_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncome.LostFocus, txtBForward.LostFocus
        ' Nothing is saved while the page is being filled or when the text is unchanged since the
        ' box was entered.
        If bSetting Or sender.Text = sDatain Then Exit Sub
        ' Val keeps the leading number and Str puts a space before a positive one, which Trim
        ' removes; e.g. "1500" is saved as "1500" and text without a number as "0".
        save_costs(If(sender Is txtIncome, "Income", "BForward"), Trim(Str(Val(sender.Text))))
        ' Redisplays everything so the totals and balance include the new amount.
        display_financials()
    End Sub

    ''' <summary>
    ''' Opens the category's overhead or bulk costs, one "details|cost" a line, for changing.
    ''' </summary>
    Private Sub txtDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDetails1.Click, txtDetails2.Click, txtDetails3.Click, txtDetails4.Click, txtDetails5.Click, txtDetails6.Click, txtDetails7.Click, txtDetails8.Click, txtDetails9.Click, txtDetails10.Click, txtDetails11.Click, txtDetails12.Click, _
        txtTotal1.Click, txtTotal2.Click, txtTotal3.Click, txtTotal4.Click, txtTotal5.Click, txtTotal6.Click, txtTotal7.Click, txtTotal8.Click, txtTotal9.Click, txtTotal10.Click, txtTotal11.Click, txtTotal12.Click, _
        txtStudets1.Click, txtStudets2.Click, txtStudets3.Click, txtStudets4.Click, txtStudets5.Click, txtStudets6.Click, txtStudets7.Click, txtStudets8.Click, txtStudets9.Click, txtStudets10.Click, txtStudets11.Click, txtStudets12.Click, _
        txtOvers1.Click, txtOvers2.Click, txtOvers3.Click, txtOvers4.Click, txtOvers5.Click, txtOvers6.Click, txtOvers7.Click, txtOvers8.Click, txtOvers9.Click, txtOvers10.Click, txtOvers11.Click, txtOvers12.Click
        ' Boxes on Panel8 are overheads ("O"), all others bulk ("W"); the Tag holds the category
        ' number, e.g. Tag 3 on Panel8 gives "OAdmin".
        Dim sType As String = If(sender.Parent Is Panel8, "O", "W") & sCats(Val(sender.Tag) - 1)
        Dim s As String = ""
        Using f As New frmGWComment
            f.Text = cat_label(Val(sender.Tag)).Text & " : one cost a line, as details|cost"
            ' Each "~"-ended entry is shown on its own line.
            f.txtComment.Text = Replace(get_costs(sType), "~", vbCrLf)
            ' If sComment is still "Cancel" after the dialog it is taken as cancelled and nothing
            ' is saved.
            f.sComment = "Cancel"
            f.ShowDialog()
            If f.sComment = "Cancel" Then Exit Sub
            ' Carriage returns are dropped so the text splits cleanly on line feeds.
            For Each sLine As String In Split(Replace(f.sComment, vbCr, ""), vbLf)
                ' Blank lines are dropped and each line is trimmed; a line with no "|" gets one
                ' added, so "Fuel" is saved as "Fuel|~" and counts as a cost of 0.
                If Trim(sLine) <> "" Then s = s & Trim(sLine) & If(InStr(sLine, "|") = 0, "|", "") & "~"
            Next
        End Using
        save_costs(sType, s)
        display_financials()
    End Sub

    Private Sub txtStuds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtStuds1.Click, txtStuds2.Click, txtStuds3.Click, txtStuds4.Click, txtStuds5.Click, txtStuds6.Click, txtStuds7.Click, txtStuds8.Click, txtStuds9.Click, txtStuds10.Click, txtStuds11.Click, txtStuds12.Click
        Using f As New frmGWStudentCosts
            ' The Tag holds the category number, which the form is given to list that category's
            ' student costs.
            f.iWhich = Val(sender.Tag)
            f.Label1.Text = "Cost Category : " & cat_label(f.iWhich).Text
            f.ShowDialog()
        End Using
    End Sub

    Private Sub cmdPrintcosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintcosts.Click
        Dim i, c As Integer
        Dim sRows As New List(Of String())
        ' The site name heads the page unless the program serves several schools and one school,
        ' not "All students", is chosen.
        If bMulti = False Or (bMulti = True And sSchool = "All students") Then
            sHeadertext = sSitename & "   Date : " & Format(Today, "dd/MM/yyyy")
        Else
            sHeadertext = sSchool & "   Date : " & Format(Today, "dd/MM/yyyy")
        End If
        ' A header row, twelve category rows and four total rows, each with five columns.
        sRows.Add(New String() {"Expenditure", "Overheads", "From Students", "Student Costs (Bulk)", "Totals"})
        For i = 1 To 12
            ' The amounts are copied as they stand in the boxes, so they are those of the last
            ' display_financials.
            sRows.Add(New String() {cat_label(i).Text, box("txtOH" & i).Text, box("txtStuds" & i).Text, box("txtOthers" & i).Text, box("txtGTotal" & i).Text})
        Next
        sRows.Add(New String() {Label148.Text, txtOHTotal.Text, txtStuds.Text, txtOthers.Text, txtGTotal.Text})
        sRows.Add(New String() {Label149.Text, "", "", "", txtNetIncome.Text})
        sRows.Add(New String() {Label150.Text, "", "", "", txtTotExp.Text})
        sRows.Add(New String() {Label151.Text, "", "", "", txtBalance.Text})
        setup_printer(cpd1, 40, sHeadertext, False, 117, True)
        cpd1.StartDoc()
        cpd1.RenderBlockText("Income and Expenditure Summary" & vbCr & vbCr, lDocstyleA16B)
        Dim tbl As C1.C1PrintDocument.RenderTable = New C1.C1PrintDocument.RenderTable(cpd1)
        tbl.Body.StyleTableCell.Font = New Font("Tahoma", 9, FontStyle.Regular)
        tbl.Columns.AddSome(5)
        tbl.Body.Rows.AddSome(sRows.Count)
        tbl.Columns(0).WidthStr = "7.0cm"
        For i = 0 To sRows.Count - 1
            For c = 0 To 4
                ' Column widths are set on the first pass only: 7 cm for the names and 2.8 cm for
                ' each amount column.
                If i = 0 And c > 0 Then tbl.Columns(c).WidthStr = "2.8cm"
                tbl.Body.Cell(i, c).RenderText.Text = sRows(i)(c)
            Next
        Next
        cpd1.RenderBlock(tbl)
        tbl.Dispose()
        cpd1.EndDoc()
        cpd1.Print(False)
        MsgBox("Income and expenditure summary printed")
    End Sub

    ' Users: [Users] ([Login], [Password] through encode_password, [Rights] as "010000" in the
    ' order of rights_boxes).
    Private Function rights_boxes() As CheckBox()
        ' Position n of the [Rights] string is box n - 1 here, so the sixth character is the right
        ' to edit users.
        Return New CheckBox() {chkStudents, chkViewonly, chkPrintlists, chkConfig, chkUtilities, chkUsers}
    End Function

    Private Sub cmdUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUsers.Click
        clear_buttons()
        cmdUsers.BackColor = Color.Moccasin
        ' Only a logged-in user whose sixth rights character is "1" may open this section.
        If Mid(sRights, 6, 1) <> "1" Then
            MsgBox("You do not have the right to edit users")
            Exit Sub
        End If
        TabControl1.SelectedIndex = 6
        load_users()
        clear_user()
    End Sub

    Private Sub load_users()
        bSetting = True
        lstUsers.Items.Clear()
        For Each r As DataRow In get_rows("Select [Login] from [Users]").Rows
            lstUsers.Items.Add("" & r(0))
        Next
        ' Selects the login being edited again after the reload; with no match FindStringExact
        ' gives -1 and nothing is selected.
        lstUsers.SelectedIndex = lstUsers.FindStringExact(txtLogin.Text)
        ' bSetting was raised so the reload does not fire lstUsers_SelectedIndexChanged.
        bSetting = False
    End Sub

    Private Sub clear_user()
        bSetting = True
        ' -1 makes the next login typed add a new user.
        lUserID = -1
        sOldname = ""
        txtLogin.Text = ""
        txtPassword.Text = ""
        lblPassword.Visible = False
        lstUsers.SelectedIndex = -1
        For Each o As CheckBox In rights_boxes()
            o.Checked = False
        Next
        bSetting = False
    End Sub

    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUsers.SelectedIndexChanged
        Dim i As Integer
        If bSetting Or lstUsers.SelectedIndex < 0 Then Exit Sub
        Dim dt As DataTable = get_rows("Select * from [Users] where [Login] = ?", lstUsers.Text)
        If dt.Rows.Count = 0 Then Exit Sub
        bSetting = True
        lUserID = dt.Rows(0).Item("ID")
        txtLogin.Text = "" & dt.Rows(0).Item("Login")
        sOldname = txtLogin.Text
        txtPassword.Text = decode_password("" & dt.Rows(0).Item("Password"))
        lblPassword.Visible = False
        For i = 0 To 5
            ' Character i + 1 of the rights string ticks box i; a string shorter than six leaves
            ' the remaining boxes unticked.
            rights_boxes()(i).Checked = Mid("" & dt.Rows(0).Item("Rights"), i + 1, 1) = "1"
        Next
        bSetting = False
    End Sub

    Private Sub cmdAdduser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdduser.Click
        clear_user()
        txtLogin.Focus()
    End Sub

    Private Sub cmdDeluser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeluser.Click
        ' Below 1 means no user is shown.
        If lUserID < 1 Then Exit Sub
        If MsgBox("Are you SURE that you wish to delete the user " & txtLogin.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        run_sql("Delete from [Users] where [ID] = ?", lUserID)
        clear_user()
        load_users()
    End Sub

    Private Sub txtLogin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogin.GotFocus
        sOldname = txtLogin.Text
    End Sub

    ''' <summary>
    ''' A new login adds the user (no password, no rights yet); for a user shown it renames.
    ''' Logins are matched without regard to case, as frmGWMain matches them.
    ''' </summary>
    Private Sub txtLogin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLogin.LostFocus
        ' An empty or unchanged login writes nothing.
        If bSetting Or txtLogin.Text = "" Or txtLogin.Text = sOldname Then Exit Sub
        ' Both sides are lowercased, so "Admin" clashes with "admin"; the user's own ID is
        ' excluded.
        If get_rows("Select [ID] from [Users] where lcase([Login]) = ? and [ID] <> ?", LCase(txtLogin.Text), lUserID).Rows.Count > 0 Then
            MsgBox("You already have a user with this login.")
            txtLogin.Text = sOldname
            Exit Sub
        End If
        If lUserID < 1 Then
            ' Starts the user with an empty password and all six rights off.
            run_sql("Insert into [Users] ([Login], [Password], [Rights]) values (?, '', '000000')", txtLogin.Text)
            ' The new user's ID is taken as the highest ID in [Users].
            lUserID = get_rows("Select max([ID]) from [Users]").Rows(0).Item(0)
        Else
            run_sql("Update [Users] set [Login] = ? where [ID] = ?", txtLogin.Text, lUserID)
        End If
        sOldname = txtLogin.Text
        ' Reloads the list and selects the saved login.
        load_users()
    End Sub

    Private Sub txtPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        sDatain = txtPassword.Text
    End Sub

    ''' <summary>
    ''' Stores the password through encode_password, which keeps up to 10 characters.
    ''' </summary>
    Private Sub txtPassword_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.LostFocus
        Dim sCoded As String = ""
        Dim bBad As Boolean
        If bSetting Or txtPassword.Text = sDatain Then Exit Sub
        ' A password needs a saved user to belong to, so it is refused and emptied until a login
        ' exists.
        If lUserID < 1 Then
            MsgBox("Please give the user a login first!")
            txtPassword.Text = ""
            Exit Sub
        End If
        If Len(txtPassword.Text) <= 10 Then encode_password(txtPassword.Text, sCoded, bBad)
        ' A password that is too long, or that encode_password flags through bBad, is refused and
        ' the previous text restored.
        If Len(txtPassword.Text) > 10 Or bBad Then
            MsgBox("Please choose another password of up to 10 characters")
            txtPassword.Text = sDatain
            Exit Sub
        End If
        ' The coded form, not the typed text, goes to the table.
        run_sql("Update [Users] set [Password] = ? where [ID] = ?", sCoded, lUserID)
        sDatain = txtPassword.Text
    End Sub

    Private Sub cmdViewPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewPassword.Click
        lblPassword.Text = txtPassword.Text
        ' Each click shows the current password in the label or hides it again.
        lblPassword.Visible = Not lblPassword.Visible
    End Sub

    ''' <summary>
    ''' Saves the user's rights; Edit Students and View-only Students exclude each other.
    ''' </summary>
    Private Sub chkStudents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStudents.CheckedChanged, chkViewonly.CheckedChanged, chkPrintlists.CheckedChanged, chkConfig.CheckedChanged, chkUtilities.CheckedChanged, chkUsers.CheckedChanged
        Dim s As String = ""
        If bSetting Then Exit Sub
        ' Raising bSetting stops the programmatic changes below from re-entering this handler and
        ' saving twice.
        bSetting = True
        If lUserID < 1 Then
            MsgBox("Please give the user a login first!")
            ' Unticking here raises the event again, which exits at once because bSetting is
            ' raised.
            sender.Checked = False
        Else
            ' Ticking one of the two student rights unticks the other.
            If sender Is chkStudents And sender.Checked Then chkViewonly.Checked = False
            If sender Is chkViewonly And sender.Checked Then chkStudents.Checked = False
            For Each o As CheckBox In rights_boxes()
                ' Builds the rights string from all six boxes in order, e.g. Edit Students and
                ' Print lists ticked gives "101000".
                s = s & If(o.Checked, "1", "0")
            Next
            run_sql("Update [Users] set [Rights] = ? where [ID] = ?", s, lUserID)
        End If
        bSetting = False
    End Sub

End Class
End Namespace
