' Configuration-form handlers that read settings through get_default into controls and write user
' changes back through save_default. The shared flag bSetting is set True while a page is being
' filled, so the CheckedChanged, LostFocus and TextChanged handlers skip their saves until it is
' reset to False. The version-check handlers download a text file from My.Settings.DownloadSite
' and parse it into a program version and a standards-file date. They compare these with the
' running assembly version and the stored "Units date". The Classroom Manager path handler
' validates a chosen folder and then derives the shared bKamar and sCMPath values from what it
' saved.
Namespace gw
Partial Public Class frmGWConfiguration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no Handles clause, so it runs only if called or wired elsewhere. The body matches
    ''' cmdVersioncheck_Click_1 except for the file name it downloads and its Catch, which is empty
    ''' here. A failed download therefore leaves sNew empty and bUpdates False, and the method ends
    ''' by showing the "latest versions" message.
    ''' </summary>
    Private Sub cmdVersioncheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sCurrentVersion, sNewVersion, sNew As String
        Dim sDate, sResponse, sDateOnWeb As String
        Dim lPos, lCurrentVal, lNewVal As Integer
        Dim bUpdates As Boolean


        sDate = get_default("Units date")
        Dim bNewVersion As Boolean
        bNewVersion = False

        ' The panel starts collapsed at 46 pixels and is centred on the form; either update label
        ' grows it to 140.
        pnlVersion.Height = 46
        pnlVersion.Left = (Me.Width - pnlVersion.Width) / 2
        pnlVersion.Top = (Me.Height - pnlVersion.Height) / 2
        Application.DoEvents()
        pnlVersion.Visible = True
        Me.Refresh()

        sNewVersion = ""
        sNew = ""

        Try
            Dim wclient As New Net.WebClient

            sResponse = wclient.DownloadString(My.Settings.DownloadSite & "starversion.txt")
            ' Packs the running version as major*10000 + minor*100 + build; version 3.2.15 gives
            ' 30215.
            lCurrentVal = 10000 * Val(My.Application.Info.Version.Major) + 100 * Val(My.Application.Info.Version.Minor) + Val(My.Application.Info.Version.Build)
            sCurrentVersion = sResponse & "."
            lPos = InStr(sResponse, " ")

            ' The response is expected as "<version> <rest>"; with no space nothing is parsed,
            ' sNew stays empty and no update is reported.
            If lPos > 0 Then
                sNewVersion = sLeft(sResponse, lPos - 1)
                sNew = Trim(sRight(sResponse, Len(sResponse) - lPos))
                ' A trailing dot is appended so every part, the last included, ends in a dot that
                ' InStr can find.
                sNewVersion = sNewVersion & "."
                lPos = InStr(sNewVersion, ".")
                lNewVal = 10000 * Val(sLeft(sNewVersion, lPos - 1))
                sNewVersion = sRight(sNewVersion, Len(sNewVersion) - lPos)
                lPos = InStr(sNewVersion, ".")

                If lPos > 0 Then
                    lNewVal = lNewVal + 100 * Val(sLeft(sNewVersion, lPos - 1))
                    sNewVersion = sRight(sNewVersion, Len(sNewVersion) - lPos)
                    lPos = InStr(sNewVersion, ".")

                    ' bNewVersion becomes True only for three dot-separated parts; "3.2" becomes
                    ' "3.2.", leaves an empty remainder after two cuts and stays False.
                    If lPos > 0 Then
                        lNewVal = lNewVal + Val(sNewVersion)
                        bNewVersion = True
                    End If

                End If

            End If

            Me.Refresh()
            bUpdates = False
            lblNewStar.Visible = False
            lblNewStandards.Visible = False

            If bNewVersion And lNewVal > lCurrentVal Then

                ' This recomputes the version text from the raw response; it is safe because
                ' bNewVersion implies a space was found.
                sNewVersion = sLeft(sResponse, InStr(sResponse, " ") - 1)
                lblNewStar.Text = "Gateway version " & sNewVersion & " is available for download"
                lblNewStar.Visible = True
                pnlVersion.Height = 140
                bUpdates = True
            End If

        Catch ex As Exception
        End Try

        If sNew <> "" Then
            ' The last 8 characters of the text after the version are taken as a YYYYMMDD date.
            ' The > test is a string comparison, which orders these correctly only when both
            ' strings have the same digit layout.
            sDateOnWeb = sRight(sNew, 8)

            If sDateOnWeb > sDate Then
                lblNewStandards.Visible = True
                ' Reorders YYYYMMDD to DD/MM/YYYY: the last two characters, then characters 5 and
                ' 6, then the first four.
                sNew = sRight(sNew, 2) & "/" & Mid(sNew, 5, 2) & "/" & sLeft(sNew, 4)
                lblNewStandards.Text = "Standards file " & sNew & " is available for download"
                pnlVersion.Height = 140
                bUpdates = True
            End If

        End If

        ' The panel is hidden only when neither check found anything; otherwise it stays open
        ' showing the labels.
        If bUpdates = False Then
            MsgBox("You have the latest versions of both" & vbCr & "star.exe and the standards file.")
            pnlVersion.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Shows the links tab and maps the stored CMPath to the radio buttons: "KAMAR", "The Edge",
    ''' "Neither", or anything else treated as a folder path.
    ''' </summary>
    Private Sub cmdLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLinks.Click
        Dim sCMPath As String = get_default("CMPath")
        clear_buttons()
        cmdLinks.BackColor = Color.Moccasin
        cmdLinks.ForeColor = Color.Black
        TabControl1.SelectedIndex = 1
        ' Keeps the radio handlers from saving or resetting txtCMPath while the buttons are set
        ' here.
        bSetting = True
        grpEths.Visible = False

        If sCMPath = "KAMAR" Then
            optKamar.Checked = True
            bSetting = True
            grpEths.Visible = True
            ' Only the KAMAR choice shows and loads the ethnicity group; "2" in the stored value
            ' selects optEths2 and any other value selects optEths1.
            load_ethnicities()

            If get_default("Which ethnicities") = "2" Then
                optEths2.Checked = True
            Else
                optEths1.Checked = True
            End If

            bSetting = False

        ElseIf sCMPath = "The Edge" Then
            optEdge.Checked = True
        ElseIf sCMPath = "Neither" Then
            optNeither.Checked = True
        Else
            bKamar = False

            ' optMUSAC is checked only when Dir returns nothing for the stored path.
            If Dir(sCMPath, vbDirectory) = "" Then
                optMUSAC.Checked = True
            End If
        End If

        bSetting = False
    End Sub

    ''' <summary>
    ''' Lets the user pick the Classroom Manager folder and saves the outcome as CMPath. An empty
    ''' selection ends up as "Neither": the save on the next lines is overwritten by the later
    ''' save_default call.
    ''' </summary>
    Private Sub txtCMPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCMPath.Click
        FolderDiag1.SelectedPath = txtCMPath.Text
        FolderDiag1.ShowNewFolderButton = False
        FolderDiag1.Description = "Specify the path where the Classroom Manager database (cm.mdb) is to be found"
        FolderDiag1.ShowDialog()
        Dim sPath, sResponse As String

        If FolderDiag1.SelectedPath = "" Then
            save_default("CMPath", "Not using MUSAC")
        End If

        If FolderDiag1.SelectedPath <> "" Then

            sPath = FolderDiag1.SelectedPath

            If sPath <> "Not using MUSAC" Then
                sResponse = Dir(sPath, vbDirectory)

                If sResponse = "" Then
                    MsgBox("Could not find the path : " & sPath)
                    sPath = "Not using MUSAC"
                    txtCMPath.Text = "Not using MUSAC"
                End If

            End If

            txtCMPath.Text = sPath

            ' The path is kept with a trailing backslash so "cm.mdb" can be appended directly.
            If sRight(txtCMPath.Text, 1) <> "\" Then
                txtCMPath.Text = txtCMPath.Text & "\"
            End If

            sPath = txtCMPath.Text

            If sPath <> "Not using MUSAC" Then

                ' The folder is accepted only if cm.mdb exists in it; otherwise the text box falls
                ' back to "Not using MUSAC".
                If Dir(sPath & "cm.mdb", vbNormal) = "" Then
                    MsgBox("Unable to find the Classroom Manager database at this path : " & sPath & "cm.mdb")
                    sPath = "Not using CM"
                    txtCMPath.Text = "Not using MUSAC"
                Else
                    ' Checking optMUSAC under bSetting stops optMUSAC_CheckedChanged from
                    ' replacing the path just chosen.
                    bSetting = True
                    optMUSAC.Checked = True
                    bSetting = False
                End If

            End If

        Else
            txtCMPath.Text = "Not using MUSAC"
        End If

        sCMPath = txtCMPath.Text

        ' The display text "Not using MUSAC" is stored as "Neither", the value cmdLinks_Click
        ' recognises.
        If txtCMPath.Text = "Not using MUSAC" Then
            sCMPath = "Neither"
        End If

        save_default("CMPath", sCMPath)

        ' sCMPath is not declared in this method, so these lines set state shared with other code.
        ' bKamar is True for "KAMAR" and "The Edge". sCMPath is emptied for "KAMAR", for
        ' "Neither", and for a path that Dir cannot find.
        If sCMPath = "KAMAR" Then
            bKamar = True
            sCMPath = ""
        ElseIf sCMPath = "The Edge" Then
            bKamar = True
            sCMPath = "The Edge"
        ElseIf sCMPath = "Neither" Then
            bKamar = False
            sCMPath = ""
        Else
            bKamar = False

            If Dir(sCMPath, vbDirectory) = "" Then
                sCMPath = ""
            End If
        End If

    End Sub

    Private Sub optMUSAC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMUSAC.CheckedChanged

        ' When the user, not the code, selects this option, the box is reset as a prompt and
        ' focused so a folder can be chosen.
        If bSetting = False Then
            txtCMPath.Text = "Click here to select path"
            txtCMPath.Focus()
            grpEths.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Shows the defaults tab and fills its controls from stored settings with bSetting True, so
    ''' none of their change handlers write back during the load.
    ''' </summary>
    Private Sub CmdDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDefaults.Click
        clear_buttons()
        CmdDefaults.BackColor = Color.Moccasin
        CmdDefaults.ForeColor = Color.Black
        TabControl1.SelectedIndex = 2
        bSetting = True
        set_up_config_combos()
        cmbAutocheck.Text = get_default("Autocheck")
        txtSchoolNo.Text = get_default("Schoolnumber")
        sSchoolnumber = txtSchoolNo.Text
        ' Val turns a missing or non-numeric setting into 0, which selects optVerall.
        Dim iTemp As Integer = Val(get_default("Load versions"))

        If iTemp = 0 Then
            optVerall.Checked = True
        Else
            optVerlatest.Checked = True
        End If

        txtPrognum.Text = get_default("Programme Number")

        ' The boxes are only ever ticked here; a stored 0 leaves a box in whatever state it
        ' already had.
        If Val(get_default("Hide cost columns")) = 1 Then
            chkHide0.Checked = True
        End If

        If Val(get_default("Hide date columns")) = 1 Then
            chkHide1.Checked = True
        End If

        If Val(get_default("Employer address")) = 0 Then
            optPhysical.Checked = True
        Else
            optPostal.Checked = True
        End If

        txtPhotodir.Text = get_default("Picdir")
        cmbPhotoformat.Text = get_default("Picformat")
        Dim sTemp As String = get_default("Email format")

        ' An empty stored value leaves the control's current text unchanged.
        If sTemp <> "" Then
            cmbEmails.Text = sTemp
        End If

        sTemp = get_default("Email extension")

        If sTemp <> "" Then
            txtEmail.Text = sTemp
        End If

        If Val(get_default("Mouse over or click")) = 0 Then
            optSelector0.Checked = True
        Else
            optSelector1.Checked = True
        End If

        bSetting = False
    End Sub

    ''' <summary>
    ''' Rebuilds the photo-format and autocheck lists. The photo format is saved as the item text,
    ''' so editing an item's wording breaks matching with values already stored.
    ''' cmbPhotoformat_SelectedIndexChanged also tests the item's position.
    ''' </summary>
    Private Sub set_up_config_combos()

        With cmbPhotoformat
            .Items.Clear()
            .Items.Add("Local School ID.jpg  eg  '34567.jpg'")
            .Items.Add("Local School ID.bmp  eg  '34567.bmp'")
            .Items.Add("Local School ID.bmp  eg  '34567.png'")
            .Items.Add("NSID.jpg  eg  '135798642.jpg'")
            .Items.Add("NSID.bmp  eg  '135798642.bmp'")
            .Items.Add("NSID.bmp  eg  '135798642.png'")
            .Items.Add("Firstname Local ID.jpg eg 'Basil34567.jpg'")
            .Items.Add("Firstname Local ID.bmp eg 'Basil34567.bmp'")
            .Items.Add("Firstname Local ID.bmp eg 'Basil34567.png'")
            .Items.Add("Firstname Surname.jpg")
            .Items.Add("Firstname Surname.bmp")
            .Items.Add("irstname Surname.png")
            .Items.Add("SurnameInitial eg 'ButlerR'.jpg")
            .Items.Add("SurnameInitial eg 'ButlerR'.bmp")
            .Items.Add("SurnameInitial eg 'ButlerR'.png")
            .Items.Add("surnameinitial eg 'butlerr'.jpg")
            .Items.Add("surnameinitial eg 'butlerr'.bmp")
            .Items.Add("surnameinitial eg 'butlerr'.png")
            .Items.Add("FirstnameSurname Initial eg 'RoryB'.jpg")
            .Items.Add("FirstnameSurname Initial eg 'RoryB'.bmp")
            .Items.Add("FirstnameSurname Initial eg 'RoryB'.png")
            .Items.Add("firstnamesurname initial eg 'roryb'.jpg")
            .Items.Add("firstnamesurname initial eg 'roryb'.bmp")
            .Items.Add("firstnamesurname initial eg 'roryb'.png")
            .Items.Add("firstname surname.jpg")
            .Items.Add("firstname surname.bmp")
            .Items.Add("firstname surname.png")
            .Items.Add("FirstnameSurname.jpg")
            .Items.Add("FirstnameSurname.bmp")
            .Items.Add("FirstnameSurname.png")
            .Items.Add("firstnamesurname.jpg")
            .Items.Add("firstnamesurname.bmp")
            .Items.Add("firstnamesurname.png")
            .Items.Add("Preferredname Surname.jpg")
            .Items.Add("Preferredname Surname.bmp")
            .Items.Add("Preferredname Surname.png")
            .Items.Add("preferredname surname.jpg")
            .Items.Add("preferredname surname.bmp")
            .Items.Add("preferredname surname.png")
            .Items.Add("PreferrednameSurname.jpg")
            .Items.Add("PreferrednameSurname.bmp")
            .Items.Add("PreferrednameSurname.png")
            .Items.Add("preferrednamesurname.jpg")
            .Items.Add("preferrednamesurname.bmp")
            .Items.Add("preferrednamesurname.png")
            .Items.Add("PCLocal School ID.jpg  eg  'PC34567.jpg'")
            .Items.Add("PCLocal School ID.bmp  eg  'PC34567.bmp'")
            .Items.Add("PCLocal School ID.bmp  eg  'PC34567.png'")
            .Items.Add("PCNSID.jpg  eg  'PC135798642.jpg'")
            .Items.Add("PCNSID.bmp  eg  'PC135798642.bmp'")
            .Items.Add("PCNSID.bmp  eg  'PC135798642.png'")

        End With

        ' The autocheck choice is likewise stored and restored by its text through
        ' cmbAutocheck.Text.
        cmbAutocheck.Items.Clear()
        cmbAutocheck.Items.Add("Check every time the program starts")
        cmbAutocheck.Items.Add("Check at the start of each week")
        cmbAutocheck.Items.Add("Check at the start of each month")
        cmbAutocheck.Items.Add("Don't check")

    End Sub

    ''' <summary>
    ''' The setting keeps the raw text, but sSchoolnumber gets only its leading numeric part; "123a"
    ''' gives 123.
    ''' </summary>
    Private Sub txtSchoolNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchoolNo.LostFocus

        If bSetting = False Then
            save_default("Schoolnumber", txtSchoolNo.Text)
            sSchoolnumber = Val(txtSchoolNo.Text)
        End If

    End Sub

    ''' <summary>
    ''' Switching radio buttons raises CheckedChanged on both, so each handler saves only when its
    ''' own button becomes checked.
    ''' </summary>
    Private Sub optVerall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVerall.CheckedChanged

        If bSetting = False Then
            If optVerall.Checked = True Then
                save_default("Load versions", "0")
            End If
        End If

    End Sub

    Private Sub optVerlatest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVerlatest.CheckedChanged

        If bSetting = False Then
            If optVerlatest.Checked = True Then
                save_default("Load versions", "1")
            End If
        End If

    End Sub

    Private Sub txtPrognum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrognum.LostFocus

        If bSetting = False Then
            save_default("Programme Number", txtPrognum.Text)
        End If

    End Sub

    ''' <summary>
    ''' Each check box stores "1" when ticked and "0" when cleared; CmdDefaults_Click reads these
    ''' values back with Val.
    ''' </summary>
    Private Sub chkHide0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide0.CheckedChanged

        If bSetting = False Then

            If chkHide0.Checked Then
                save_default("Hide cost columns", "1")
            Else
                save_default("Hide cost columns", "0")
            End If

        End If

    End Sub

    Private Sub chkHide1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide1.CheckedChanged

        If bSetting = False Then

            If chkHide1.Checked Then
                save_default("Hide date columns", "1")
            Else
                save_default("Hide date columns", "0")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Physical address is stored as "0" and postal as "1", matching the Val test in
    ''' CmdDefaults_Click.
    ''' </summary>
    Private Sub optPhysical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPhysical.CheckedChanged

        If bSetting = False Then
            If optPhysical.Checked Then save_default("Employer address", "0")
        End If

    End Sub

    Private Sub optPostal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPostal.CheckedChanged

        If bSetting = False Then
            If optPostal.Checked Then save_default("Employer address", "1")
        End If

    End Sub

    ''' <summary>
    ''' Handler wired to the version-check button. It downloads gwversion.txt, reports a newer
    ''' program version and a newer standards file, and reports an error instead of a result when
    ''' the check fails.
    ''' </summary>
    Private Sub cmdVersioncheck_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVersioncheck.Click
        Dim sCurrentVersion, sNewVersion, sNew As String
        Dim sDate, sResponse, sDateOnWeb As String
        Dim lPos, lCurrentVal, lNewVal As Integer
        Dim bUpdates As Boolean


        sDate = get_default("Units date")
        Dim bNewVersion As Boolean
        bNewVersion = False

        pnlVersion.Height = 46
        pnlVersion.Left = (Me.Width - pnlVersion.Width) / 2
        pnlVersion.Top = (Me.Height - pnlVersion.Height) / 2
        Application.DoEvents()
        pnlVersion.Visible = True
        Me.Refresh()

        sNewVersion = ""
        sNew = ""

        ' A download or parse failure shows the exception message, hides the panel and leaves
        ' before the standards-date check.
        Try
            Dim wclient As New Net.WebClient

            sResponse = wclient.DownloadString(My.Settings.DownloadSite & "gwversion.txt")
            ' Packs the running version as major*10000 + minor*100 + build, so 1.4.7 gives 10407;
            ' the downloaded version is packed the same way below.
            lCurrentVal = 10000 * Val(My.Application.Info.Version.Major) + 100 * Val(My.Application.Info.Version.Minor) + Val(My.Application.Info.Version.Build)
            sCurrentVersion = sResponse & "."
            lPos = InStr(sResponse, " ")

            If lPos > 0 Then
                sNewVersion = sLeft(sResponse, lPos - 1)
                sNew = Trim(sRight(sResponse, Len(sResponse) - lPos))
                sNewVersion = sNewVersion & "."
                lPos = InStr(sNewVersion, ".")
                lNewVal = 10000 * Val(sLeft(sNewVersion, lPos - 1))
                sNewVersion = sRight(sNewVersion, Len(sNewVersion) - lPos)
                lPos = InStr(sNewVersion, ".")

                If lPos > 0 Then
                    lNewVal = lNewVal + 100 * Val(sLeft(sNewVersion, lPos - 1))
                    sNewVersion = sRight(sNewVersion, Len(sNewVersion) - lPos)
                    lPos = InStr(sNewVersion, ".")

                    ' Reaching here means the version had three parts; for "3.2.15" lNewVal is
                    ' 30000 + 200 + 15 = 30215.
                    If lPos > 0 Then
                        lNewVal = lNewVal + Val(sNewVersion)
                        bNewVersion = True
                    End If

                End If

            End If

            Me.Refresh()
            bUpdates = False
            lblNewStar.Visible = False
            lblNewStandards.Visible = False

            If bNewVersion And lNewVal > lCurrentVal Then

                sNewVersion = sLeft(sResponse, InStr(sResponse, " ") - 1)
                lblNewStar.Text = "Gateway version " & sNewVersion & " is available for download"
                lblNewStar.Visible = True
                pnlVersion.Height = 140
                bUpdates = True
            End If

        Catch ex As Exception
            MsgBox("The check for new versions failed" & vbCr & ex.Message)
            pnlVersion.Visible = False
            Exit Sub
        End Try

        ' sNew is set only when the response contained a space; its last 8 characters are taken as
        ' a YYYYMMDD date and compared as text.
        If sNew <> "" Then
            sDateOnWeb = sRight(sNew, 8)

            If sDateOnWeb > sDate Then
                lblNewStandards.Visible = True
                ' Rewrites YYYYMMDD as DD/MM/YYYY for display, from the last two characters,
                ' characters 5 and 6, and the first four.
                sNew = sRight(sNew, 2) & "/" & Mid(sNew, 5, 2) & "/" & sLeft(sNew, 4)
                lblNewStandards.Text = "Standards file " & sNew & " is available for download"
                pnlVersion.Height = 140
                bUpdates = True
            End If

        End If

        If bUpdates = False Then
            MsgBox("You have the latest versions of both" & vbCr & "gw.exe and the standards file.")
            pnlVersion.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick the photo folder; an empty selection clears the setting and the text box
    ''' and returns at once.
    ''' </summary>
    Private Sub txtPhotodir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhotodir.Click
        FolderDiag1.SelectedPath = txtPhotodir.Text
        FolderDiag1.ShowNewFolderButton = False
        FolderDiag1.Description = "Specify the path where the students' photographs are stored"
        FolderDiag1.ShowDialog()
        Dim sPath, sResponse As String

        If FolderDiag1.SelectedPath = "" Then
            save_default("PicDir", "")
            txtPhotodir.Text = ""
            Exit Sub
        End If

        If FolderDiag1.SelectedPath <> "" Then
            sPath = FolderDiag1.SelectedPath

            If sPath <> "" Then
                sResponse = Dir(sPath, vbDirectory)

                ' A folder that Dir cannot find is reported and saved as an empty path.
                If sResponse = "" Then
                    MsgBox("Could not find the path : " & sPath)
                    sPath = ""
                End If

            End If

            txtPhotodir.Text = sPath

            ' The photo path is stored without a trailing backslash, the opposite of the Classroom
            ' Manager path.
            If sRight(txtPhotodir.Text, 1) = "\" Then
                txtPhotodir.Text = sLeft(txtPhotodir.Text, Len(txtPhotodir.Text) - 1)
            End If

        Else
            txtPhotodir.Text = ""
        End If

        save_default("Picdir", txtPhotodir.Text)

    End Sub

    Private Sub cmbPhotoformat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPhotoformat.SelectedIndexChanged
        If bSetting = False Then
            ' The warning is shown for any item after the first four in set_up_config_combos, so
            ' reordering that list changes which formats trigger it.
            If cmbPhotoformat.SelectedIndex > 3 Then
                MsgBox("Please note that apostrophes will be removed from students' names when preparing the photograph file name")
            End If

            save_default("Picformat", cmbPhotoformat.Text)
        End If

    End Sub

    Private Sub cmbEmails_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmails.SelectedIndexChanged
        If bSetting = False Then
            save_default("Email format", cmbEmails.Text)
        End If
    End Sub

    Private Sub txtEmail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.LostFocus
    End Sub

    ''' <summary>
    ''' Saves on every keystroke, not on leaving the box, so each partial edit is written as it is
    ''' typed.
    ''' </summary>
    Private Sub txtEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged

        If bSetting = False Then
            save_default("Email extension", txtEmail.Text)
        End If

    End Sub

End Class
End Namespace
