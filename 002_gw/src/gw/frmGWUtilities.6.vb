' Holds several utility actions for the form: searching employer records across per-year database
' files, printing those results, showing the database size before compacting, checking stored
' credits against the Units table, saving the TLA choice and clearing the unit entry fields. The
' year search and the year grid share state through cell colour: the mouse handlers paint chosen
' rows of grdYears Aqua, and Button4_Click searches only Aqua rows. The search fills grdResults,
' which Button6_Click prints line by line. During the search, gw.dbname is pointed at each year's
' file in turn and then set back, and iRow1/iRow2 carry the pressed row from MouseDown to MouseUp.
Option Strict Off
Option Explicit On

Namespace gw
Partial Public Class frmGWUtilities
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one WHERE clause from the filled-in employer fields, joined with "and". It then runs
    ''' the clause against the Employers table of every Aqua year file and writes several indented
    ''' text lines per match into column 1 of grdResults. When chkShowkids is ticked, it also writes
    ''' the students placed with that employer.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim s As String = ""
        Dim dbname As String
        Dim iTable As Integer
        Dim iRec As Integer
        Dim iCol As Integer
        Dim sResult As String
        ' At least one criterion is required, because with all fields empty the query would end in
        ' a bare "where ".
        If txtEmpName.Text = "" And _
            txtEmpContact.Text = "" And _
            txtEmpCategory.Text = "" And _
            txtEmpAddress.Text = "" And _
            txtEmpPhone.Text = "" Then
            MsgBox("No search criteria specified")
            Exit Sub
        End If
        'Which year databases
        Dim bRange As Boolean = False
        ' Row 0 is the hidden header row set up by load_years, so year rows start at 1. Any Aqua
        ' cell is enough to go on.
        For iTable = 1 To grdYears.Rows - 1
            If grdYears.Cell(iTable, 1).BackColor = Color.Aqua Then
                bRange = True
            End If
        Next
        If bRange = False Then
            MsgBox("No year(s) selected")
            Exit Sub
        End If
        'Build the SQL 
        If txtEmpName.Text <> "" Then
            ' Each criterion is a case-insensitive substring match, with apostrophes doubled. For
            ' example, O'Brien becomes " lcase([Employer]) like '%o''brien%'".
            s = " lcase([Employer]) like '%" + LCase(Replace(txtEmpName.Text, "'", "''")) + "%'"
        End If
        If txtEmpContact.Text <> "" Then
            If s <> "" Then
                s = s + " and "
            End If
            s = s + " lcase([Contact]) like '%" + LCase(Replace(txtEmpContact.Text, "'", "''")) + "%'"
        End If
        If txtEmpCategory.Text <> "" Then
            If s <> "" Then
                s = s + " and "
            End If
            s = s + " lcase([Category]) like '%" + LCase(Replace(txtEmpCategory.Text, "'", "''")) + "%'"
        End If
        If txtEmpPhone.Text <> "" Then
            If s <> "" Then
                s = s + " and "
            End If
            s = s + " lcase([Phone]) like '%" + LCase(Replace(txtEmpPhone.Text, "'", "''")) + "%'"
        End If
        If txtEmpAddress.Text <> "" Then
            If s <> "" Then
                s = s + " and "
            End If
            ' The address text matches if any of the eight address columns contains it. The OR
            ' group is wrapped in its own brackets so it combines correctly with the AND terms
            ' before it.
            s = s + " ((lcase([Address1]) like '%" + LCase(Replace(txtEmpAddress.Text, "'", "''")) + "%') or " _
                + " (lcase([Address2]) like '%" + LCase(Replace(txtEmpAddress.Text, "'", "''")) + "%') or " _
                + " (lcase([Address3]) like '%" + LCase(Replace(txtEmpAddress.Text, "'", "''")) + "%') or " _
                + " (lcase([Address4]) like '%" + LCase(Replace(txtEmpAddress.Text, "'", "''")) + "%') or " _
                + " (lcase([Address21]) like '%" + LCase(Replace(txtEmpAddress.Text, "'", "''")) + "%') or " _
                + " (lcase([Address22]) like '%" + LCase(Replace(txtEmpAddress.Text, "'", "''")) + "%') or " _
                + " (lcase([Address23]) like '%" + LCase(Replace(txtEmpAddress.Text, "'", "''")) + "%') or " _
                + " (lcase([Address24]) like '%" + LCase(Replace(txtEmpAddress.Text, "'", "''")) + "%'))"
        End If
        s = "Select * from [Employers] where " + s
        ' Keeps the current database name so it can be put back after the loop, which overwrites
        ' gw.dbname for each year.
        dbname = gw.dbname
        setup_grdResults()
        For iTable = 1 To grdYears.Rows - 1
            If grdYears.Cell(iTable, 1).BackColor = Color.Aqua Then
                Dim sYear As String
                sYear = grdYears.Cell(iTable, 1).Text
                ' A year cell of "2021" gives sApppath + "\gw2021.mdb", the same naming that
                ' load_years scans for.
                gw.dbname = gw.sApppath + "\gw" + sYear + ".mdb"
                ' These are declared before the Try so the Catch can dispose of whichever ones
                ' were created when an error happened.
                Dim adc As WDABase = Nothing
                Dim adself As WDABase = Nothing
                Dim adscd As WDABase = Nothing
                Try
                    adc = New WDABase
                    adc.OpenConnection("")
                    adc.SQL = s
                    adc.InitialiseCommand()

                    adc.InitialiseDataAdapter()
                    Dim dt As New DataTable
                    adc.FillDataTable(dt)
                    If dt.Rows.Count > 0 Then
                        For iRec = 0 To dt.Rows.Count - 1
                            grdResults.Rows = grdResults.Rows + 1
                            ' Fields are read by column position: 0 is the ID used as [Employer
                            ' ID] below, 1 is the employer, 2 the contact and 17 the category.
                            ' Changing the Employers column order would change this output.
                            grdResults.Cell(grdResults.Rows - 1, 1).Text = "Employer : " & dt.Rows(iRec).Item(1) & " (" & sYear & ")  Contact : " & dt.Rows(iRec).Item(2) & "  Category : " & dt.Rows(iRec).Item(17)

                            ' The postal address joins columns 3–6, and a later part gets a ", "
                            ' only if it is not empty. For example, "12 High St", "", "Northtown"
                            ' gives "12 High St, Northtown".
                            sResult = "" & dt.Rows(iRec).Item(3)
                            If "" & dt.Rows(iRec).Item(4) <> "" Then
                                sResult = sResult & ", " & dt.Rows(iRec).Item(4)
                            End If
                            If "" & dt.Rows(iRec).Item(5) <> "" Then
                                sResult = sResult & ", " & dt.Rows(iRec).Item(5)
                            End If
                            If "" & dt.Rows(iRec).Item(6) <> "" Then
                                sResult = sResult & ", " & dt.Rows(iRec).Item(6)
                            End If
                            grdResults.Rows = grdResults.Rows + 1
                            grdResults.Cell(grdResults.Rows - 1, 1).Text = "    Postal Address : " + sResult

                            ' The physical address is built the same way from columns 11–14.
                            sResult = "" & dt.Rows(iRec).Item(11)
                            If "" & dt.Rows(iRec).Item(12) <> "" Then
                                sResult = sResult & ", " & dt.Rows(iRec).Item(12)
                            End If
                            If "" & dt.Rows(iRec).Item(13) <> "" Then
                                sResult = sResult & ", " & dt.Rows(iRec).Item(13)
                            End If
                            If "" & dt.Rows(iRec).Item(14) <> "" Then
                                sResult = sResult & ", " & dt.Rows(iRec).Item(14)
                            End If
                            grdResults.Rows = grdResults.Rows + 1
                            grdResults.Cell(grdResults.Rows - 1, 1).Text = "    Physical Address : " + sResult

                            grdResults.Rows = grdResults.Rows + 1
                            grdResults.Cell(grdResults.Rows - 1, 1).Text = "    Phone : " & dt.Rows(iRec).Item(7) & "   Cell : " & dt.Rows(iRec).Item(8) &
                            "  Email : " & dt.Rows(iRec).Item(9)

                            ' Each placement for this employer is looked up in the same year file.
                            ' Its student is found from placement column 1, and each placement
                            ' that has a matching student adds two lines. A placement whose
                            ' student ID is not found adds nothing.
                            If chkShowkids.Checked = True Then
                                'See if students placed
                                adself = New WDABase
                                adself.OpenConnection("")
                                adself.SQL = "Select * from [Placements] where [Employer ID] = " & dt.Rows(iRec).Item(0)
                                adself.InitialiseCommand()

                                adself.InitialiseDataAdapter()
                                Dim dt1 As New DataTable
                                adself.FillDataTable(dt1)
                                If dt1.Rows.Count > 0 Then
                                    For iCol = 0 To dt1.Rows.Count - 1
                                        adscd = New WDABase
                                        adscd.OpenConnection("")
                                        adscd.SQL = "Select * from [Students] where [ID] = " & dt1.Rows(iCol).Item(1)
                                        adscd.InitialiseCommand()

                                        adscd.InitialiseDataAdapter()
                                        Dim dt2 As New DataTable
                                        adscd.FillDataTable(dt2)
                                        If dt2.Rows.Count > 0 Then
                                            grdResults.Rows = grdResults.Rows + 1
                                            ' Name and year come from student columns 1, 2 and 4.
                                            ' Pathway, placement, start and end come from
                                            ' placement columns 42, 3, 5 and 6.
                                            grdResults.Cell(grdResults.Rows - 1, 1).Text = "          Student : " & dt2.Rows(0).Item(1) & ", " & dt2.Rows(0).Item(2) &
                                            "   Year : " & dt2.Rows(0).Item(4) & "   Pathway : " & dt1.Rows(iCol).Item(42)
                                            grdResults.Rows = grdResults.Rows + 1
                                            grdResults.Cell(grdResults.Rows - 1, 1).Text = "          Placement : " & dt1.Rows(iCol).Item(3) &
                                          "   Start : " & dt1.Rows(iCol).Item(5) & "   End : " & dt1.Rows(iCol).Item(6)
                                        End If
                                        dt2.Dispose()
                                        adscd.Dispose()
                                        adscd = Nothing
                                    Next
                                End If
                                dt1.Dispose()
                                adself.Dispose()
                                adself = Nothing
                            End If

                            ' A blank line separates one employer's block from the next.
                            grdResults.Rows = grdResults.Rows + 1
                            grdResults.Cell(grdResults.Rows - 1, 1).Text = " "
                        Next
                    End If
                    dt.Dispose()
                    adc.Dispose()
                    adc = Nothing
                Catch ex As Exception
                    If adscd IsNot Nothing Then adscd.Dispose()
                    If adself IsNot Nothing Then adself.Dispose()
                    If adc IsNot Nothing Then adc.Dispose()
                    ' A failure in one year is reported and the loop goes on to the next selected
                    ' year. Lines already added for the failed year stay in grdResults.
                    MsgBox("Woops, an error occured in the search for " + sYear)
                End Try
            End If
        Next
        ' Runs after every year has been tried, because errors are caught inside the loop, so the
        ' rest of the form goes back to the original database.
        gw.dbname = dbname
    End Sub
    ''' <summary>
    ''' Lists the per-year database files in grdYears. The grid is reset to one zero-height header
    ''' row, with column 0 hidden so column 1 fills the width. The grid and its two labels are
    ''' hidden when no year files are found.
    ''' </summary>
    Private Sub load_years()
        Dim s As String
        With grdYears
            With .Range(0, 0, .Rows - 1, .Cols - 1)
                .ClearAll()
            End With
            .Cols = 2
            .Rows = 1
            .ExtendLastCol = True
            .Column(0).Width = 0
            .Row(0).Height = 0
        End With
        ' The pattern picks up gw????.mdb. gwbase.mdb is then excluded, and a "." must be the
        ' seventh character so only four characters sit between "gw" and the extension. For
        ' example, gw2021.mdb adds the row "2021".
        s = Dir(sApppath + "\gw????.mdb", FileAttribute.Normal)
        Do While s <> ""
            If s <> "gwbase.mdb" And Mid(s, 7, 1) = "." Then
                With grdYears
                    .Rows = .Rows + 1
                    .Cell(.Rows - 1, 1).Text = Mid(s, 3, 4)
                End With

            End If
            ' Calling Dir with no arguments continues the previous search and returns "" when no
            ' names are left, which ends the loop.
            s = Dir()
        Loop
        With grdYears
            If .Rows = 1 Then
                DirectCast(grdYears, Control).Visible = False
                Label29.Visible = False
                Label30.Visible = False
            Else
                DirectCast(grdYears, Control).Visible = True
                Label29.Visible = True
                Label30.Visible = True
            End If
        End With
    End Sub
    Private Sub grdYears_MouseDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdYears.MouseDown
        ' Stores the row where the press began, which MouseUp compares with the release row.
        iRow1 = grdYears.MouseRow
    End Sub

    ''' <summary>
    ''' Releasing on the same row toggles that row between Aqua and White. A drag sets every row in
    ''' the range to the opposite of the start row's colour, in either direction. For example,
    ''' pressing on white row 5 and releasing on row 2 makes rows 2–5 Aqua.
    ''' </summary>
    Private Sub grdYears_MouseUp(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdYears.MouseUp
        Dim iRow As Integer
        iRow2 = grdYears.MouseRow
        If iRow1 = iRow2 Then
            If grdYears.Cell(iRow1, 1).BackColor = Color.Aqua Then
                grdYears.Cell(iRow1, 1).BackColor = Color.White
            Else
                grdYears.Cell(iRow1, 1).BackColor = Color.Aqua
            End If
        Else
            If grdYears.Cell(iRow1, 1).BackColor = Color.Aqua Then
                For iRow = Math.Min(iRow1, iRow2) To Math.Max(iRow1, iRow2)
                    grdYears.Cell(iRow, 1).BackColor = Color.White
                Next
            Else
                For iRow = Math.Min(iRow1, iRow2) To Math.Max(iRow1, iRow2)
                    grdYears.Cell(iRow, 1).BackColor = Color.Aqua
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' The local iRow1 hides the form-level one, so printing does not disturb the row stored by the
    ''' grid mouse handlers.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim iRow1 As Integer
        ' The header uses the site name unless multi mode is on with a specific school chosen, in
        ' which case it uses the school name.
        If bMulti = False Or (bMulti = True And sSchool = "All students") Then
            sHeadertext = sSitename + "   Date : " + Format(Today, "dd/MM/yyyy")
        Else
            sHeadertext = sSchool + "   Date : " + Format(Today, "dd/MM/yyyy")
        End If
        bOrientation = False
        cpd1.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Point
        setup_printer(cpd1, 0, sHeadertext, True, bOrientation, True)
        cpd1.DefaultUnit = C1.C1PrintDocument.UnitTypeEnum.Point
        cpd1.StartDoc()
        cpd1.RenderBlockText("Search Results" & vbCr & vbCr, lDocstyleA16B)
        cpd1.RenderBlockText(vbCr)
        ' Writes each grdResults row from 1 onward as its own text block, in grid order, so the
        ' printout follows the on-screen layout line for line.
        For iRow1 = 1 To grdResults.Rows - 1
            cpd1.RenderBlockText(grdResults.Cell(iRow1, 1).Text + vbCr)
        Next
        cpd1.EndDoc()

        cpd1.Print(False)
        MsgBox("Search results printed")
    End Sub

    Private Sub cmdCompact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompact.Click
        clear_buttons()
        cmdCompact.BackColor = Color.Moccasin
        cmdCompact.ForeColor = Color.Black
        TabControl1.SelectedIndex = 13
        Dim lNumber As Long
        ' Shows the size of the dbname file in millions of bytes. Because lNumber is a Long, the
        ' quotient is rounded to a whole number, so 2,600,000 bytes shows as 3.
        lNumber = FileLen(dbname)
        lNumber = lNumber / 1000000
        Label110.Text = Format(lNumber, Style1) + "Meg"

        'label96-104

        Label96.Visible = False
        Label97.Visible = False
        Label98.Visible = False
        Label99.Visible = False
        Label100.Visible = False
        Label102.Visible = False
        Label104.Visible = False

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        iCompact = 1
        compact()
    End Sub

    ''' <summary>
    ''' Makes three passes, over Course units, Placement units and Student course units. Each row's
    ''' Unit and Version are looked up in Units. Where the credits differ, the row is updated to the
    ''' Units value; otherwise it is logged as correct. Rows with no matching unit are neither
    ''' changed nor logged.
    ''' </summary>
    Private Sub cmdCheckcreds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckcreds.Click
        lstCredits.Items.Clear()

        Dim i As Integer
        Dim ad As New WDABase
        ad.SQL = "Select [ID], [Course ID], [Unit], [Version], [Credits] from [Course units]"
        ad.InitialiseCommand()

        ad.InitialiseDataAdapter()
        Dim dtf As New DataTable
        ad.FillDataTable(dtf)
        If dtf.Rows.Count > 0 Then
            For i = 0 To dtf.Rows.Count - 1
                Dim adcrg As New WDABase
                ' The code is quoted with apostrophes doubled. The version is inserted unquoted,
                ' as a numeric literal.
                adcrg.SQL = "Select [Credits] from [Units] where [Code] = '" & Replace("" & dtf.Rows(i).Item(2), "'", "''") & "' and [Version] = " & dtf.Rows(i).Item(3)
                adcrg.InitialiseCommand()

                adcrg.InitialiseDataAdapter()
                Dim dt4 As New DataTable
                adcrg.FillDataTable(dt4)
                If dt4.Rows.Count > 0 Then
                    ' Both sides are compared as strings, so an empty Credits value differs from
                    ' any non-empty Units value and gets overwritten.
                    If "" & dtf.Rows(i).Item(4) <> "" & dt4.Rows(0).Item(0) Then
                        Dim ade As New WDABase
                        ade.update("Update [Course units] Set [Credits] = '" & Replace("" & dt4.Rows(0).Item(0), "'", "''") & "' where [ID] = " & dtf.Rows(i).Item(0))
                        ade.Dispose()
                        lstCredits.Items.Add("Course standard " & dtf.Rows(i).Item(2) & " corrected to " & dt4.Rows(0).Item(0) & " credits")
                    Else
                        lstCredits.Items.Add("Course standard " & dtf.Rows(i).Item(2) & " has correct credits")
                    End If
                End If
                dt4.Dispose()
                adcrg.Dispose()
                ' Once there are more than 15 entries, the list scrolls to show the newest 15 and
                ' is repainted during the loop. For example, 20 items sets TopIndex to 5.
                If lstCredits.Items.Count > 15 Then
                    lstCredits.TopIndex = lstCredits.Items.Count - 15
                    lstCredits.Refresh()
                End If
            Next
        End If
        dtf.Dispose()
        ad.Dispose()

        Dim ada As New WDABase
        ' Placement units has no Course ID column, so Unit, Version and Credits are at positions
        ' 1, 2 and 3 here rather than 2, 3 and 4.
        ada.SQL = "Select [ID], [Unit], [Version], [Credits] from [Placement units]"
        ada.InitialiseCommand()

        ada.InitialiseDataAdapter()
        Dim dtc As New DataTable
        ada.FillDataTable(dtc)
        If dtc.Rows.Count > 0 Then
            For i = 0 To dtc.Rows.Count - 1
                Dim adcrfg As New WDABase
                adcrfg.SQL = "Select [Credits] from [Units] where [Code] = '" & Replace("" & dtc.Rows(i).Item(1), "'", "''") & "' and [Version] = " & dtc.Rows(i).Item(2)
                adcrfg.InitialiseCommand()

                adcrfg.InitialiseDataAdapter()
                Dim dt4 As New DataTable
                adcrfg.FillDataTable(dt4)
                If dt4.Rows.Count > 0 Then
                    If "" & dtc.Rows(i).Item(3) <> "" & dt4.Rows(0).Item(0) Then
                        Dim ade As New WDABase
                        ade.update("Update [Placement units] Set [Credits] = '" & Replace("" & dt4.Rows(0).Item(0), "'", "''") & "' where [ID] = " & dtc.Rows(i).Item(0))
                        ade.Dispose()
                        lstCredits.Items.Add("Standard " & dtc.Rows(i).Item(1) & " corrected to " & dt4.Rows(0).Item(0) & " credits")
                    Else
                        lstCredits.Items.Add("Standard " & dtc.Rows(i).Item(1) & " has correct credits")
                    End If
                End If
                dt4.Dispose()
                adcrfg.Dispose()
                If lstCredits.Items.Count > 15 Then
                    lstCredits.TopIndex = lstCredits.Items.Count - 15
                    lstCredits.Refresh()
                End If
            Next
        End If
        dtc.Dispose()
        ada.Dispose()

        Dim adb As New WDABase
        ' This third pass uses the same column layout as the Placement units pass.
        adb.SQL = "Select [ID], [Unit], [Version], [Credits] from [Student course units]"
        adb.InitialiseCommand()

        adb.InitialiseDataAdapter()
        Dim dtb As New DataTable
        adb.FillDataTable(dtb)
        If dtb.Rows.Count > 0 Then
            For i = 0 To dtb.Rows.Count - 1
                Dim adcrfe As New WDABase
                adcrfe.SQL = "Select [Credits] from [Units] where [Code] = '" & Replace("" & dtb.Rows(i).Item(1), "'", "''") & "' and [Version] = " & dtb.Rows(i).Item(2)
                adcrfe.InitialiseCommand()

                adcrfe.InitialiseDataAdapter()
                Dim dt4 As New DataTable
                adcrfe.FillDataTable(dt4)
                If dt4.Rows.Count > 0 Then
                    If "" & dtb.Rows(i).Item(3) <> "" & dt4.Rows(0).Item(0) Then
                        Dim ade As New WDABase
                        ade.update("Update [Student course units] Set [Credits] = '" & Replace("" & dt4.Rows(0).Item(0), "'", "''") & "' where [ID] = " & dtb.Rows(i).Item(0))
                        ade.Dispose()
                        lstCredits.Items.Add("Standard " & dtb.Rows(i).Item(1) & " corrected to " & dt4.Rows(0).Item(0) & " credits")
                    Else
                        lstCredits.Items.Add("Standard " & dtb.Rows(i).Item(1) & " has correct credits")
                    End If
                End If
                dt4.Dispose()
                adcrfe.Dispose()
                If lstCredits.Items.Count > 15 Then
                    lstCredits.TopIndex = lstCredits.Items.Count - 15
                    lstCredits.Refresh()
                End If
            Next
        End If
        dtb.Dispose()
        adb.Dispose()

    End Sub

    Private Sub cmbTLA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTLA.SelectedIndexChanged
        ' The choice is saved only while bSetting is False, so changes made while it is set are
        ' not written.
        If bSetting = False Then
            save_default("TLA", cmbTLA.SelectedItem)
        End If

    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Empties every unit entry field and puts the cursor in the code box, ready for the next
        ' unit to be typed.
        txtCode.Text = ""
        txtLevel.Text = ""
        txtCredits.Text = ""
        txtVersion.Text = ""
        txtTitle.Text = ""
        txtDomain.Text = ""
        txtCode.Focus()
    End Sub
End Class
End Namespace
