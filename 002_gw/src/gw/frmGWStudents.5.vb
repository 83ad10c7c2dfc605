' Loads one student record into the student form by ID and fills the personal, caregiver, medical,
' flag and photo controls from it. Placements, courses, loaned items and notes are handed to their
' own display methods. If no stored photo file is found, a file name is built from the configured
' picture folder and naming format, and a short found path is written back to the Students row.
' The tab that was open before the load is restored, and that tab's content is rebuilt. Both
' setting flags are held True for the whole load.
Namespace gw
Partial Public Class frmGWStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If no Students row matches lcurrid, the form stays cleared, but the tab-specific refresh at
    ''' the end still runs with whatever the text boxes then hold.
    ''' </summary>
    Public Sub display_student(ByVal lcurrid As Long)
        Dim w As WDABase
        Dim dt As DataTable
        Dim i As Integer
        Dim sSex As String
        Dim sEthc As String, sPhf As String
        Dim sNotes As String
        Dim sPhoto As String, sDir As String, sName As String
        Dim w2 As WDABase
        Dim dt2 As DataTable


        ' Both flags stay True from here until the last lines, so any code that checks them can
        ' tell the controls are being filled by this load and not by the user.
        bSetting = True
        bPsetting = True
        ' The ID is stored on the form before the clear and display calls, so methods that read
        ' Me.lCurrid see the new student.
        Me.lCurrid = lcurrid

        clear_student()
        clear_placement()
        clear_course()
        ' Clearing can change the selected tab, so the tab index held in iTabheld is put back
        ' before anything is filled.
        vsiStudent.SelectedIndex = iTabheld

        i = 0
        w = New WDABase
        w.OpenConnection("")
        ' Columns are read below by ordinal position, not by name, so the column order of Students
        ' must match these indexes; only the first returned row (i = 0) is used.
        w.SQL = "Select * from [Students] where [Id] = " & lcurrid.ToString
        w.InitialiseCommand()
        w.InitialiseDataAdapter()
        dt = New DataTable
        w.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            ' Concatenating with "" makes a DBNull column show as an empty string instead of
            ' raising a conversion error.
            txtFamilyname.Text = "" & dt.Rows(i).Item(1)
            txtFirstnames.Text = "" & dt.Rows(i).Item(2)
            txtPreferred.Text = "" & dt.Rows(i).Item(3)
            txtYear.Text = "" & dt.Rows(i).Item(4)
            txtNSID.Text = "" & dt.Rows(i).Item(5)
            txtAddress1.Text = "" & dt.Rows(i).Item(6)
            txtAddress2.Text = "" & dt.Rows(i).Item(7)
            txtAddress3.Text = "" & dt.Rows(i).Item(8)
            txtAddress4.Text = "" & dt.Rows(i).Item(9)
            txtAddress5.Text = "" & dt.Rows(i).Item(10)
            txtPostcode.Text = "" & dt.Rows(i).Item(11)
            txtHomephone.Text = "" & dt.Rows(i).Item(12)
            txtCellphone.Text = "" & dt.Rows(i).Item(13)
            ' The second pair of phone boxes shows the same columns 12 and 13 as the first pair.
            txtHomePhone2.Text = "" & dt.Rows(i).Item(12)
            txtCellPhone2.Text = "" & dt.Rows(i).Item(13)
            txtEmail.Text = "" & dt.Rows(i).Item(14)
            txtTechtrainingno.Text = "" & dt.Rows(i).Item(35)

            ' The trailing space means an empty sex column still gives one character, a space,
            ' which falls to optDiverse; for example "Female" gives "F" and "Male" gives "M".
            sSex = sLeft("" & dt.Rows(i).Item(15) & " ", 1)
            If sSex = "M" Then
                optMale.Checked = True
            ElseIf sSex = "F" Then
                optFemale.Checked = True
            Else
                optDiverse.Checked = True
            End If

            sEthc = "" & dt.Rows(i).Item(16)
            ' Older stored ethnicity values are mapped to the combo's current wording, so
            ' "European" becomes "NZ European/Pakeha". Any value not listed passes through
            ' unchanged.
            Select Case sEthc
                Case "European", "NZ European"
                    sEthc = "NZ European/Pakeha"
                Case "Maori"
                    sEthc = "Maori"
                Case "Pasifika", "Polynesian"
                    sEthc = "Other Pacific Peoples"
                Case "Asian"
                    sEthc = "Other Asian"
                Case "Other"
                    sEthc = "Other Ethnicity"
            End Select
            cmbEthnicity.Text = sEthc

            lblLocalschoolid.Text = "" & dt.Rows(i).Item(17)
            ' Column 17 is the local school ID, which both labels display and which the photo
            ' formats below also use.
            lblID.Text = "" & dt.Rows(i).Item(17)
            txtDateofbirth.Text = "" & dt.Rows(i).Item(29)

            cmbLicense.Text = "" & dt.Rows(i).Item(38)
            cmbSchool.Text = "" & dt.Rows(i).Item(46)
            cmbIwi.Text = "" & dt.Rows(i).Item(44)
            cmbIwi2.Text = "" & dt.Rows(i).Item(47)

            ' Selecting everything before setting Font applies Arial 11 to the whole content of
            ' rtb1, not just to the caret position.
            rtb1.SelectAll()
            rtb1.Font = New Font("Arial", 11, FontStyle.Regular)

            txtCG1Name.Text = "" & dt.Rows(i).Item(19)
            cmbCG1Relat.Text = "" & dt.Rows(i).Item(20)
            txtCG1Phone.Text = "" & dt.Rows(i).Item(21)
            txtCG1Cell.Text = "" & dt.Rows(i).Item(22)
            txtCG1Email.Text = "" & dt.Rows(i).Item(41)
            txtSalutation.Text = "" & dt.Rows(i).Item(36)

            txtCG2Name.Text = "" & dt.Rows(i).Item(31)
            cmbCG2Relat.Text = "" & dt.Rows(i).Item(32)
            txtCG2Phone.Text = "" & dt.Rows(i).Item(33)
            txtCG2Cell.Text = "" & dt.Rows(i).Item(34)
            txtCG2Email.Text = "" & dt.Rows(i).Item(42)

            ' Val gives 0 for an empty or non-numeric doctor ID, so the doctor lookup runs only
            ' for a positive ID; otherwise the doctor controls keep their cleared state.
            If Val("" & dt.Rows(i).Item(23)) > 0 Then
                w2 = New WDABase
                w2.OpenConnection("")
                w2.SQL = "Select * from [Doctors] where [Id] = " & dt.Rows(i).Item(23)
                w2.InitialiseCommand()
                w2.InitialiseDataAdapter()
                dt2 = New DataTable
                w2.FillDataTable(dt2)
                ' A positive ID with no matching Doctors row resets the address and phone labels
                ' and sets the combo text back to "Select".
                If dt2.Rows.Count > 0 Then
                    cmbDoctors.Text = "" & dt2.Rows(0).Item(1)
                    Label106.Text = "Address :          " & dt2.Rows(0).Item(2)
                    Label107.Text = "Phone : " & dt2.Rows(0).Item(3)
                Else
                    Label106.Text = "Address : "
                    Label107.Text = "Phone : "
                    cmbDoctors.Text = "Select"
                End If
                dt2.Dispose()
                w2.Dispose()
            End If

            txtMedical.Text = "" & dt.Rows(i).Item(24)
            txtMedications.Text = "" & dt.Rows(i).Item(25)

            ' The empty check comes first because converting "" to Boolean raises
            ' InvalidCastException; AndAlso short-circuits so the comparison only runs on a
            ' non-empty value.
            If ("" & dt.Rows(i).Item(26)) <> "" AndAlso ("" & dt.Rows(i).Item(26)) = True Then
                optTetYes.Checked = True
                optTetNo.Checked = False
            Else
                optTetNo.Checked = True
                optTetYes.Checked = False
            End If

            txtTetanus.Text = "" & dt.Rows(i).Item(27)
            txtMedother.Text = "" & dt.Rows(i).Item(28)
            ' display_placements runs first, and lPlacementID is then reset to -1 so no placement
            ' is treated as selected; the pathways call below receives that -1.
            display_placements()
            lPlacementID = -1

            display_courses()

            ' sNotes is reused: column 30 goes to the loaned-items display and column 18 to the
            ' notes display.
            sNotes = "" & dt.Rows(i).Item(30)
            display_loaned_items(sNotes)

            sNotes = "" & dt.Rows(i).Item(18)
            display_notes(sNotes)

            ' The same guard as the tetanus flag applies here: an empty pass column leaves the box
            ' unchecked without trying a Boolean conversion.
            If ("" & dt.Rows(i).Item(39)) <> "" AndAlso ("" & dt.Rows(i).Item(39)) = True Then
                chkPass.Checked = True
            Else
                chkPass.Checked = False
            End If

            ' The VPS box is unchecked only for an exact "N"; an empty, null or any other value
            ' checks it.
            If "" & dt.Rows(i).Item(43) <> "N" Then
                chkVPS.Checked = True
            Else
                chkVPS.Checked = False
            End If

            'Photo
            sPhoto = "" & dt.Rows(i).Item(45)
            ' The stored photo path is used only when it is non-empty and Dir finds a matching
            ' file; otherwise a file name is built from the default folder and naming format.
            If Not sPhoto = "" And Not Dir(sPhoto) = "" Then
                picPhoto.Image = System.Drawing.Image.FromFile(IO.Path.GetFullPath(sPhoto))
            Else

                sDir = get_default("Picdir")
                sPhf = get_default("Picformat")

                ' Both the Picdir and Picformat defaults must be set, or no derived photo is
                ' looked for.
                If Not sDir = "" And Not sPhf = "" Then
                    sName = sDir

                    ' The format text chooses which columns make up the file name. For example,
                    ' Picdir "C:\Pics" with "Local School ID.jpg  eg  '34567.jpg'" and local ID
                    ' 34567 gives "C:\Pics\34567.jpg". Lower-case variants apply LCase to the name
                    ' parts. When two Case lines share a string, the first match wins.
                    Select Case sPhf
                        Case "Firstname Local ID.jpg eg 'Basil34567.jpg'"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & dt.Rows(i).Item(17) & ".jpg"

                        Case "Firstname Local ID.jpg eg 'Basil34567.bmp'"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & dt.Rows(i).Item(17) & ".bmp"

                        Case "Firstname Local ID.jpg eg 'Basil34567.png'"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & dt.Rows(i).Item(17) & ".png"


                        Case "firstnamesurname.bmp(apostrophes removed)", "firstnamesurname.bmp"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & LCase(dt.Rows(i).Item(1)) & ".bmp"

                        Case "firstnamesurname.jpg(apostrophes removed)", "firstnamesurname.jpg"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & LCase(dt.Rows(i).Item(1)) & ".jpg"

                        Case "firstnamesurname.jpg(apostrophes removed)", "firstnamesurname.png"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & LCase(dt.Rows(i).Item(1)) & ".png"


                        Case "FirstnameSurname.bmp(apostrophes removed)", "FirstnameSurname.bmp"
                            sName = sName & "\" & dt.Rows(i).Item(2) & dt.Rows(i).Item(1) & ".bmp"

                        Case "FirstnameSurname.jpg(apostrophes removed)", "FirstnameSurname.jpg"
                            sName = sName & "\" & dt.Rows(i).Item(2) & dt.Rows(i).Item(1) & ".jpg"

                        Case "FirstnameSurname.jpg(apostrophes removed)", "FirstnameSurname.png"
                            sName = sName & "\" & dt.Rows(i).Item(2) & dt.Rows(i).Item(1) & ".png"

                        Case "firstname surname.bmp(apostrophes removed)", "firstname surname.bmp"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & " " & LCase(dt.Rows(i).Item(1)) & ".bmp"

                        Case "firstname surname.jpg(apostrophes removed)", "firstname surname.jpg"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & " " & LCase(dt.Rows(i).Item(1)) & ".jpg"

                        Case "firstname surname.jpg(apostrophes removed)", "firstname surname.png"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(2)) & " " & LCase(dt.Rows(i).Item(1)) & ".png"


                        Case "Firstname Surname.bmp(apostrophes removed)", "Firstname Surname.bmp"
                            sName = sName & "\" & dt.Rows(i).Item(2) & " " & dt.Rows(i).Item(1) & ".bmp"

                        Case "Firstname Surname.jpg(apostrophes removed)", "Firstname Surname.jpg"
                            sName = sName & "\" & dt.Rows(i).Item(2) & " " & dt.Rows(i).Item(1) & ".jpg"

                        Case "Firstname Surname.jpg(apostrophes removed)", "Firstname Surname.png"
                            sName = sName & "\" & dt.Rows(i).Item(2) & " " & dt.Rows(i).Item(1) & ".png"


                        Case "Local School ID.bmp  eg  '34567.bmp'"
                            sName = sName & "\" & dt.Rows(i).Item(17) & ".bmp"

                        Case "Local School ID.jpg  eg  '34567.jpg'"
                            sName = sName & "\" & dt.Rows(i).Item(17) & ".jpg"

                        Case "Local School ID.jpg  eg  '34567.png'"
                            sName = sName & "\" & dt.Rows(i).Item(17) & ".png"


                        Case "NSID.bmp  eg  '135798642.bmp'"
                            sName = sName & "\" & dt.Rows(i).Item(5) & ".bmp"

                        Case "NSID.jpg  eg  '135798642.jpg'"
                            sName = sName & "\" & dt.Rows(i).Item(5) & ".jpg"

                        Case "NSID.jpg  eg  '135798642.png'"
                            sName = sName & "\" & dt.Rows(i).Item(5) & ".png"


                        Case "PCLocal School ID.bmp  eg  'PC34567.bmp'"
                            sName = sName & "\PC" & dt.Rows(i).Item(17) & ".bmp"

                        Case "PCLocal School ID.jpg  eg  'PC34567.jpg'"
                            sName = sName & "\PC" & dt.Rows(i).Item(17) & ".jpg"

                        Case "PCLocal School ID.jpg  eg  'PC34567.png'"
                            sName = sName & "\PC" & dt.Rows(i).Item(17) & ".png"


                        Case "PCNSID.bmp  eg  'PC135798642.bmp'"
                            sName = sName & "\PC" & dt.Rows(i).Item(5) & ".bmp"

                        Case "PCNSID.jpg  eg  'PC135798642.jpg'"
                            sName = sName & "\PC" & dt.Rows(i).Item(5) & ".jpg"

                        Case "PCNSID.jpg  eg  'PC135798642.png'"
                            sName = sName & "\PC" & dt.Rows(i).Item(5) & ".png"


                        Case "preferredname surname.jpg(apostrophes removed)", "preferredname surname.jpg"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3)) & " " & LCase(dt.Rows(i).Item(1)) & ".jpg"

                        Case "preferredname surname.bmp(apostrophes removed)", "preferredname surname.bmp"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3)) & " " & LCase(dt.Rows(i).Item(1)) & ".bmp"

                        Case "preferredname surname.bmp(apostrophes removed)", "preferredname surname.png"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3)) & " " & LCase(dt.Rows(i).Item(1)) & ".png"

                        Case "Preferredname Surname.jpg(apostrophes removed)", "Preferredname Surname.jpg"
                            sName = sName & "\" & dt.Rows(i).Item(3) & " " & dt.Rows(i).Item(1) & ".jpg"

                        Case "Preferredname Surname.bmp(apostrophes removed)", "Preferredname Surname.bmp"
                            sName = sName & "\" & dt.Rows(i).Item(3) & " " & dt.Rows(i).Item(1) & ".bmp"

                        Case "Preferredname Surname.bmp(apostrophes removed)", "Preferredname Surname.png"
                            sName = sName & "\" & dt.Rows(i).Item(3) & " " & dt.Rows(i).Item(1) & ".png"


                        Case "preferrednamesurname.jpg(apostrophes removed)", "preferrednamesurname.jpg"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3)) & LCase(dt.Rows(i).Item(1)) & ".jpg"

                        Case "preferrednamesurname.bmp(apostrophes removed)", "preferrednamesurname.bmp"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3)) & LCase(dt.Rows(i).Item(1)) & ".bmp"

                        Case "preferrednamesurname.bmp(apostrophes removed)", "preferrednamesurname.png"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3)) & LCase(dt.Rows(i).Item(1)) & ".png"

                        Case "PreferrednameSurname.jpg(apostrophes removed)", "PreferrednameSurname.jpg"
                            sName = sName & "\" & dt.Rows(i).Item(3) & dt.Rows(i).Item(1) & ".jpg"

                        Case "PreferrednameSurname.bmp(apostrophes removed)", "PreferrednameSurname.bmp"
                            sName = sName & "\" & dt.Rows(i).Item(3) & dt.Rows(i).Item(1) & ".bmp"

                        Case "PreferrednameSurname.bmp(apostrophes removed)", "PreferrednameSurname.png"
                            sName = sName & "\" & dt.Rows(i).Item(3) & dt.Rows(i).Item(1) & ".png"


                        Case "SurnameInitial eg 'ButlerR'.jpg"
                            ' Surname followed by the first character of column 3: surname
                            ' "Butler" with preferred name "Rory" gives "ButlerR.jpg". The added
                            ' space keeps the argument non-empty when the name is missing.
                            sName = sName & "\" & dt.Rows(i).Item(1) & sLeft(dt.Rows(i).Item(3) & " ", 1) & ".jpg"

                        Case "SurnameInitial eg 'ButlerR'.bmp"
                            sName = sName & "\" & dt.Rows(i).Item(1) & sLeft(dt.Rows(i).Item(3) & " ", 1) & ".bmp"

                        Case "SurnameInitial eg 'ButlerR'.png"
                            sName = sName & "\" & dt.Rows(i).Item(1) & sLeft(dt.Rows(i).Item(3) & " ", 1) & ".png"


                        Case "surnameinitial eg 'butlerr'.jpg"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(1) & sLeft(dt.Rows(i).Item(3) & " ", 1)) & ".jpg"

                        Case "surnameinitial eg 'butlerr'.bmp"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(1) & sLeft(dt.Rows(i).Item(3) & " ", 1)) & ".bmp"

                        Case "surnameinitial eg 'butlerr'.png"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(1) & sLeft(dt.Rows(i).Item(3) & " ", 1)) & ".png"


                        Case "FirstnameSurname Initial eg 'RoryB'.jpg"
                            ' Column 3 followed by the first character of the surname, so "Rory"
                            ' and "Butler" give "RoryB.jpg".
                            sName = sName & "\" & dt.Rows(i).Item(3) & sLeft(dt.Rows(i).Item(1) & " ", 1) & ".jpg"

                        Case "FirstnameSurname Initial eg 'RoryB'.bmp"
                            sName = sName & "\" & dt.Rows(i).Item(3) & sLeft(dt.Rows(i).Item(1) & " ", 1) & ".bmp"

                        Case "FirstnameSurname Initial eg 'RoryB'.png"
                            sName = sName & "\" & dt.Rows(i).Item(3) & sLeft(dt.Rows(i).Item(1) & " ", 1) & ".png"


                        Case "firstnamesurname initial eg 'roryb'.jpg"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3) & sLeft(dt.Rows(i).Item(1) & " ", 1)) & ".jpg"

                        Case "firstnamesurname initial eg 'roryb'.bmp"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3) & sLeft(dt.Rows(i).Item(1) & " ", 1)) & ".bmp"

                        Case "firstnamesurname initial eg 'roryb'.png"
                            sName = sName & "\" & LCase(dt.Rows(i).Item(3) & sLeft(dt.Rows(i).Item(1) & " ", 1)) & ".png"

                        ' An unrecognised format leaves sName empty, so the existence check below
                        ' skips loading.
                        Case Else
                            sName = ""
                    End Select

                    ' Every apostrophe is removed from the built path, not only in the formats
                    ' labelled "(apostrophes removed)". For example, "seano'neil.jpg" becomes
                    ' "seanoneil.jpg". Each pass removes the first apostrophe found, and the loop
                    ' repeats until none remain.
                    Do While InStr(sName, "'") > 0
                        sName = sLeft(sName, InStr(sName, "'") - 1) & sRight(sName, Len(sName) - InStr(sName, "'"))
                    Loop

                    ' A derived name is used only when Dir finds the file; sPhoto then holds the
                    ' path that was loaded.
                    If Not sName = "" AndAlso Not Dir(sName) = "" Then
                        sPhoto = sName
                        picPhoto.Image = System.Drawing.Image.FromFile(IO.Path.GetFullPath(sName))
                        ' The derived path is written back to the Photo column only when it is 50
                        ' characters or fewer, so the next load can use the stored-path branch
                        ' directly. Longer paths are derived again on each load.
                        If Len(sName) <= 50 Then
                            w2 = New WDABase
                            w2.update("Update [Students] set [Photo] = '" & twinapostrophes(sName) & "' where [ID] = " & lcurrid.ToString)
                            w2.Dispose()
                        End If
                    End If
                End If
            End If
        End If

        Do While InStr(sPhoto, "'") > 0
            sPhoto = sLeft(sPhoto, InStr(sPhoto, "'") - 1) & sRight(sPhoto, Len(sPhoto) - InStr(sPhoto, "'"))
        Loop


        ' Tab indexes map as follows: 5 is pathways, 8 is missing standards, 3 is units and
        ' certificates, and 4 is costs. Tabs 5 and 8 are skipped when no family name was loaded.
        If vsiStudent.SelectedIndex = 5 Then
            ' The pathways work runs only when a family name was loaded, and the wait cursor
            ' covers it.
            If Not txtFamilyname.Text = "" Then
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                ' The order matters here: the grid is set up, then filled with the student's
                ' pathways, and only then passed to the literacy and numeracy calculation, which
                ' works on that filled grid; cpd2 is generated last.
                setup_grdSds()
                GWPrints.display_pathways(grdSds, txtFamilyname.Text, txtFirstnames.Text, txtNSID.Text, lcurrid, lPlacementID)
                GWPrints.calculate_literacy_and_numeracy(grdSds)
                GWPrints.generate_pathways(cpd2, txtFamilyname.Text, txtPreferred.Text)
                Me.Cursor = Windows.Forms.Cursors.Arrow
            End If
        ElseIf vsiStudent.SelectedIndex = 8 Then
            If Not txtFamilyname.Text = "" Then
                display_missing()
            End If
        ElseIf vsiStudent.SelectedIndex = 3 Then
            ' The units-and-certificates and costs tabs are refreshed without the family-name
            ' check that the pathways and missing tabs use.
            display_units_and_certs()
        ElseIf vsiStudent.SelectedIndex = 4 Then
            display_costs()
        End If


        ' The table and data access object are disposed only here, after every column read,
        ' including the photo-name columns used above.
        dt.Dispose()
        w.Dispose()

        ' The flags are cleared only after the tab refresh, so work done by those display methods
        ' also runs while a load is marked in progress.
        bSetting = False
        bPsetting = False


    End Sub

End Class
End Namespace
