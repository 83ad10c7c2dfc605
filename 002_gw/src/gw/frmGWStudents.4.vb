' Sets up the student form and its student picker for the gw namespace. The Load handler fills a
' picker grid from the Students table, fills the lookup lists and combos, and prepares the other
' grids. It then applies the user's rights and the stored photo sizes. Two flags, bSetting and
' bCSetting, are held True through these steps and cleared only at the end. A clickable strip
' slides the picker panel open and shut. Two buttons refill the picker from one of two sources,
' and bWhichkids and the panel colour record which source is showing.
Namespace gw
Partial Public Class frmGWStudents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the employer panel and its control before anything loads. The order of calls matters:
    ''' the setup and load routines run while bSetting and bCSetting are True, and both are reset
    ''' together as the last two statements.
    ''' </summary>
    Private Sub frmGWStudents_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pnlEmployers.Visible = False
        UcEmployers1.Visible = False
        Button2.Visible = False

        ' The picker panel starts collapsed at 26 pixels. The PictureBox1 handlers later widen it
        ' to 326 on click or 286 on mouse-over, and bSlidepos records that it is open.
        pnlSelect.Width = 26
        ' Val gives 0 for text that is not a number. So only a stored value of 1 turns on
        ' mouse-over opening, and any other value leaves click-only behaviour.
        If Val(get_default("Mouse over or click")) = 1 Then
            bMouseover = True
        Else
            bMouseover = False
        End If
        bSlidepos = False
        bWhichkids = False
        bCSetting = True
        Me.Refresh()
        ' Fills the picker with existing students. bStudentsloaded is forced False afterwards,
        ' both here and inside the routine.
        load_existing_students()
        bStudentsloaded = False
        load_employers("")
        load_areas()
        load_Transport()
        load_relationships()
        load_categories()
        load_days()
        ' Dir returns an empty string when the file is absent. The label text therefore tells
        ' apart "file missing" from "file present but no matches".
        If Dir(sApppath & "\vps.txt") <> "" Then
            lblNonefound.Text = "No linked standards found"
        Else
            lblNonefound.Text = "File of VP links not found"
        End If

        ' The school selector and its label are shown only when bMulti is set.
        If bMulti Then
            cmbSchool.Visible = True
            Label64.Visible = True
        Else
            cmbSchool.Visible = False
            Label64.Visible = False
        End If

        lblPath1.Visible = False
        lblPath2.Visible = False
        lblPath3.Visible = False
        lblPath4.Visible = False
        lblPath5.Visible = False
        lblPath6.Visible = False

        load_vps()
        load_outcomes()
        vsiPlacement.SelectedIndex = 0
        bSetting = True
        clear_student()

        ' With bKamar set, the SMS button is captioned from sCMPath ("The Edge" or otherwise
        ' "Kamar") and the class button is shown.
        If bKamar Then
            If sCMPath = "The Edge" Then
                cmdSMS.Text = "The Edge"
            Else
                cmdSMS.Text = "Kamar"
            End If
            cmdClass.Visible = True
        Else
            ' This branch runs only when bKamar is False. The class button then depends only on
            ' sCMPath being neither empty nor "Not using CM". Otherwise both buttons are hidden;
            ' in the shown case cmdSMS keeps whatever visibility it already had.
            If Not bKamar And sCMPath <> "" And sCMPath <> "Not using CM" Then
                cmdClass.Visible = True
            Else
                cmdClass.Visible = False
                cmdSMS.Visible = False
            End If
        End If
        SplitContainer1.SplitterDistance = 286
        load_combos()

        setup_grdPlacements()
        setup_grdStudentunits()
        setup_learning_plan()
        clear_course()
        ' Set True again after clear_course, so the flag is True for the remaining grid setup
        ' whatever the earlier calls left in it.
        bCSetting = True

        setup_vsfsummary()
        setup_vsfcostsummary()

        setup_grdCourses()
        load_current_courses()

        load_Doctors()
        ' When sLeft of sRights gives "01", every editing panel, the personal-detail fields and
        ' the add, delete and print buttons are disabled. The form becomes view-only for that
        ' rights level.
        If sLeft(sRights, 2) = "01" Then
            Panel3.Enabled = False
            picPhoto.Enabled = False
            Button9.Enabled = False
            Panel4.Enabled = False
            Panel5.Enabled = False
            Panel6.Enabled = False
            Panel8.Enabled = False
            Panel9.Enabled = False
            Panel10.Enabled = False

            txtFamilyname.Enabled = False
            txtFirstnames.Enabled = False
            txtPreferred.Enabled = False
            txtYear.Enabled = False
            txtNSID.Enabled = False
            txtAddress1.Enabled = False
            txtAddress2.Enabled = False
            txtAddress3.Enabled = False
            txtAddress4.Enabled = False
            txtAddress5.Enabled = False
            txtPostcode.Enabled = False
            txtHomephone.Enabled = False
            txtCellphone.Enabled = False
            txtEmail.Enabled = False
            txtDateofbirth.Enabled = False
            cmbEthnicity.Enabled = False
            cmbIwi.Enabled = False
            cmbIwi2.Enabled = False
            optMale.Enabled = False
            optFemale.Enabled = False
            optDiverse.Enabled = False
            chkPass.Enabled = False
            chkVPS.Enabled = False
            cmbLicense.Enabled = False
            cmbSchool.Enabled = False

            cmdAddnewstudent.Enabled = False
            cmdDeletestudent.Enabled = False
            cmdPrintadocument.Enabled = False

        End If

        vsiStudent.SelectedIndex = 0
        bWhichkids = False
        Dim sSizes As String
        ' A stored size above 1000 is scaled by 0.7 and divided by 10: for example 1500 gives
        ' CInt(0.7 * 1500 / 10) = 105 pixels, while 300 is used as 300. Zero, negative or
        ' non-numeric text leaves the designer size unchanged.
        sSizes = get_default("Picheight")
        If Val(sSizes) > 0 Then
            If Val(sSizes) > 1000 Then
                picPhoto.Height = CInt(0.7 * Val(sSizes) / 10)
            Else
                picPhoto.Height = CInt(Val(sSizes))
            End If
        End If
        sSizes = get_default("Picwidth")
        If Val(sSizes) > 0 Then
            If Val(sSizes) > 1000 Then
                picPhoto.Width = CInt(0.7 * Val(sSizes) / 10)
            Else
                picPhoto.Width = CInt(Val(sSizes))
            End If
        End If

        Dim WDAB As New WDABase
        ' Every load removes student course unit rows filed under course Id -999.
        WDAB.update("Delete * from [Student course units] where [Course Id] = -999")
        WDAB.Dispose()
        ' Panel20 closes to PictureBox5's strip: its width and its height.
        Panel20.Width = PictureBox5.Width
        Panel20.Height = PictureBox5.Height

        ' Both setup flags are cleared only here, after all loading and the rights changes are
        ' done.
        bSetting = False
        bCSetting = False
    End Sub

    ''' <summary>
    ''' Fills the ethnicity, iwi and the two TEC combos with fixed text. Each list's item positions
    ''' follow the order of the Add calls.
    ''' </summary>
    Private Sub load_combos()
        Dim i As Integer
        Dim s As String
        With cmbEthnicity
            .Items.Clear()
            .Items.Add("New Zealand European")
            .Items.Add("Maori")
            .Items.Add("Samoan")
            .Items.Add("Cook Islands Maori")
            .Items.Add("Tongan")
            .Items.Add("Niuean")
            .Items.Add("Tokelauan")
            .Items.Add("Fijian")
            .Items.Add("Other Pacific Peoples")
            .Items.Add("Sri Lankan")
            .Items.Add("Indian")
            .Items.Add("Chinese")
            .Items.Add("Japanese")
            .Items.Add("Korean")
            .Items.Add("Other Asian")
            .Items.Add("Filipino")
            .Items.Add("Cambodian")
            .Items.Add("Vietnamese")
            .Items.Add("Other Southeast Asian")
            .Items.Add("British and Irish")
            .Items.Add("Dutch")
            .Items.Add("Greek")
            .Items.Add("Polish")
            .Items.Add("South Slav")
            .Items.Add("Italian")
            .Items.Add("German")
            .Items.Add("Australian")
            .Items.Add("Other European")
            .Items.Add("Middle Eastern")
            .Items.Add("Latin American")
            .Items.Add("African")
            .Items.Add("Other Ethnicity")
            .Items.Add("Not Stated")
        End With
        s = "Hapū Affiliated to More Than One Iwi|Not Stated|Aotea, iwi not named|Hauraki / Pare Hauraki, iwi not named|Hauraki Region, Iwi not named|Horouta, iwi not named|Kāti Māmoe|Kurahaupō, iwi not named|Mahuru, iwi not named|Māmari, iwi not named|Manawatū/Horowhenua/Te Whanganui-a-Tara Region, Iwi not named|Mātaatua, iwi not named|Maungaharuru Tangitū|Mōkai Pātea, iwi not named|Moriori|Muaūpoko|Muriwhenua, iwi not named|Ngā Pōtiki ā Tamapahore|Ngā Rauru|Ngā Ruahine|Ngāi Tahu / Kāi Tahu|Ngāi Tahu / Kāi Tahu|Ngāi Tai ki Tāmaki|Ngāi Tai, region not known|Ngāi Takoto|Ngāi Tāmanuhiri|Ngāi Te Ohuake (Rangitīkei)|Ngāi Te Rangi|Ngāpuhi|Ngāpuhi ki Whaingaroa-Ngāti Kahu ki Whaingaroa|Ngāti Apa (Rangitīkei)|Ngāti Apa ki Te Rā Tō|Ngāti Apa, region not known|Ngāti Awa|Ngāti Hako|Ngāti Haua (Taumarunui)|Ngāti Haua (Waikato)|Ngāti Haua, region not known|Ngāti Hauiti (Rangitīkei)|Ngāti Hei|Ngāti Hīkairo|Ngāti Hine (Te Tai Tokerau)|Ngāti Hineuru|Ngāti Kahu|Ngāti Kahungunu ki Heretaunga|Ngāti Kahungunu ki Tamakinui a Rua|Ngāti Kahungunu ki Tamatea|Ngāti Kahungunu ki Te Wairoa|Ngāti Kahungunu ki Te Whanganui-a-Orotu|Ngāti Kahungunu ki Wairarapa|Ngāti Kahungunu, region not known|Ngāti Kauwhata|Ngāti Kearoa / Ngāti Tuarā|Ngāti Koata|Ngāti Korokī Kahukura|Ngāti Kuia|Ngāti Kurī|Ngāti Mākino|Ngāti Manawa|Ngāti Maniapoto|Ngāti Manuhiri|Ngāti Maru (Hauraki)|Ngāti Maru (Taranaki)|Ngāti Maru, region not known|Ngāti Mutunga (Taranaki)|Ngāti Mutunga (Wharekauri/Chatham Islands)|Ngāti Mutunga, region not known|Ngāti Pāhauwera|Ngāti Paoa|Ngāti Pikiao (Te Arawa)|Ngāti Porou|Ngāti Porou ki Harataunga ki Mataora|Ngāti Pūkenga|Ngāti Pūkenga ki Waiau|Ngāti Rāhiri Tumutumu|Ngāti Rākaipaaka|Ngāti Rangi (Ruapehu, Whanganui)|Ngāti Ranginui|Ngāti Rangiteaorere (Te Arawa)|Ngāti Rangitihi (Te Arawa)|Ngāti Rangiwewehi (Te Arawa)|Ngāti Rārua|Ngāti Raukawa (Horowhenua/Manawatū)|Ngāti Raukawa, region not known|Ngāti Rēhua|Ngāti Rongomai (Te Arawa)|Ngāti Ruanui|Ngāti Ruapani ki Waikaremoana|Ngāti Tahu-Ngāti Whaoa (Te Arawa)|Ngāti Tama (Taranaki)|Ngāti Tama (Te Waipounamu/South Island)|Ngāti Tama ki Te Upoko o Te Ika (Te Whanganui-a-Tara/Wellington)|Ngāti Tama, region not known|Ngāti Tamakōpiri (Rangitīkei)|Ngāti Tamaoho|Ngāti Tamaterā|Ngāti Tara Tokanui|Ngāti Tarāwhai (Te Arawa)|Ngāti Te Ata|Ngāti Tipa|Ngāti Toa, region not known|Ngāti Toarangatira (Te Waipounamu/South Island)|Ngāti Toarangatira (Te Whanganui-a-Tara/Wellington)|Ngāti Tukorehe|Ngāti Tūwharetoa (ki Taupō)|Ngāti Tūwharetoa ki Kawerau|Ngāti Tūwharetoa, region not known|Ngāti Wai|Ngāti Whakaue (Te Arawa)|Ngāti Whanaunga|Ngāti Whare|Ngāti Whātua (not Ōrākei or Kaipara)|Ngāti Whātua o Kaipara|Ngāti Whātua o Ōrākei|Ngāti Whitikaupeka (Rangitīkei)|Ngātokimatawhaorua, iwi not named|Nukutere, iwi not named|Pakakohi|Patukirikiri|Rangitāne (Manawatū)|Rangitāne (Te Matau-a-Māui/Hawke's Bay/Wairarapa)|Rangitāne (Te Waipounamu/South Island)|Rangitāne o Tamaki nui ā Rua|Rangitāne, region not known|Raukawa (Waikato)|Rereahu|Rongomaiwahine(Te Māhia)|Rongowhakaata|Tainui, iwi not named|Tākitimu, iwi not named|Tamahaki (Ruapehu, Waimarino)|Tamakana (Ruapehu, Waimarino)|Tangāhoe|Tapuika (Te Arawa)|Taranaki|Taranaki Region, Iwi not named|Tauranga Moana, iwi not named|Tauranga Moana/Mātaatua Region, Iwi not named|Te Aitanga ā Hauiti|Te Aitanga-a-Māhaki|Te Ākitai-Waiohua|Te Arawa, iwi not named|Te Arawa/Taupō Region, Iwi not named|Te Ati Haunui-a-Pāpārangi|Te Atiawa (Taranaki)|Te Atiawa (Te Waipounamu/South Island)|Te Atiawa (Te Whanganui-a-Tara/Wellington)|Te Atiawa ki Whakarongotai|Te Atiawa, region not known|Te Aupōuri|Te Hika o Pāpāuma|Te Kawerau ā Maki|Te Matau-a-Māui/Wairarapa Region, Iwi not named|Te Paatu|Te Rarawa|Te Roroa|Te Tai Rāwhiti Region, Iwi not named|Te Tai Tokerau/Tāmaki-makaurau Region, Iwi not named|Te Tauihu o Te Waka a Māui, iwi not named|Te Upokorehe|Te Uri-o-Hau|Te Waipounamu/Wharekauri Region, Iwi not named|Te Whānau-ā-Apanui|Tokomaru, iwi not named|Tūhoe|Tūhourangi (Te Arawa)|Tūranganui a Kiwa, iwi not named|Uenuku (Ruapehu, Waimarino)|Uenuku-Kōpako (Te Arawa)|Waikato|Waikato/Te Rohe Pōtae Region, Iwi not named|Waitaha (Te Arawa)|Waitaha (Te Waipounamu/South Island)|Waitaha, region not known|Whakatōhea|Whanganui/Rangitīkei Region, Iwi not named|"
        With cmbIwi
            .Items.Clear()
            cmbIwi2.Items.Clear()
            ' Splits the pipe-delimited list. InStr returns the 1-based position i of the next
            ' pipe, or 0 when none is left, which ends the loop. The counts i - 1 and Len(s) - i
            ' leave out the pipe itself. For "A|BC|", i is 2, so 1 character is added and 3 are
            ' kept. Only text followed by a pipe is added, which is why the list ends with one.
            ' Each name goes into both cmbIwi and cmbIwi2, so the two lists match item for item,
            ' repeats included.
            i = InStr(s, "|")
            While i > 0
                .Items.Add(sLeft(s, i - 1))
                cmbIwi2.Items.Add(sLeft(s, i - 1))
                s = sRight(s, Len(s) - i)
                i = InStr(s, "|")
            End While
        End With
        With cmbTEC0
            .Items.Clear()
            .Items.Add("Apprenticeship/industry training")
            .Items.Add("Full-Time Employment ")
            .Items.Add("Not in employment, education or training (NEET)")
            .Items.Add("Part-Time Employment")
            .Items.Add("Not known")
            .Items.Add("Not applicable")
        End With
        With cmbTEC1
            .Items.Clear()
            .Items.Add("Not in employment, education or training (NEET)")
            .Items.Add("Polytechnic")
            .Items.Add("Private training establishment")
            .Items.Add("School – full-time")
            .Items.Add("School – Gateway")
            .Items.Add("School – Secondary Tertiary Programme")
            .Items.Add("University")
            .Items.Add("Wananga")
            .Items.Add("Not known")
            .Items.Add("Not applicable")
        End With
    End Sub

    ''' <summary>
    ''' Each click toggles the panel. Closing sets it to the strip's own width rather than the 26
    ''' used at load.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles PictureBox1.Click
        If Not bSlidepos Then
            pnlSelect.Width = 326
            bSlidepos = True
        Else
            pnlSelect.Width = PictureBox1.Width
            bSlidepos = False
        End If
    End Sub

    ''' <summary>
    ''' Mouse-over can only open the panel, to 286, and only in mouse-over mode. Closing still needs
    ''' a click, because this handler never sets bSlidepos back to False.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If Not bSlidepos And bMouseover Then
            pnlSelect.Width = 286
            bSlidepos = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the picker from scratch: setup_grdPickkids leaves only the header row, and one grid
    ''' row is appended per Students record. A progress bar shows while this runs and is hidden
    ''' again at the end.
    ''' </summary>
    Private Sub load_existing_students()
        Dim i As Integer
        Dim i2 As Integer
        pb1.Value = 0
        pb1.Visible = True
        pb1.Refresh()
        setup_grdPickkids()
        With grdPickkids
            Dim WDAb As New WDABase
            WDAb.OpenConnection("")
            ' Rows come back sorted by family name, then first names. The four fields map to grid
            ' columns 0 to 3, and column 0 holds the ID, which is hidden.
            WDAb.SQL = "Select [ID],[Family name],[First names],[Year] from [Students] order by [Family Name], [First names]"
            WDAb.InitialiseCommand()
            WDAb.InitialiseDataAdapter()
            Dim Dt As New DataTable
            WDAb.FillDataTable(Dt)
            If Dt.Rows.Count > 0 Then
                i2 = Dt.Rows.Count
                For i = 0 To Dt.Rows.Count - 1
                    .Rows = .Rows + 1
                    ' Joining "" to each field turns a database null into an empty string instead
                    ' of failing.
                    .Cell(.Rows - 1, 0).Text = "" & Dt.Rows(i).Item(0)
                    .Cell(.Rows - 1, 1).Text = "" & Dt.Rows(i).Item(1)
                    .Cell(.Rows - 1, 2).Text = "" & Dt.Rows(i).Item(2)
                    .Cell(.Rows - 1, 3).Text = "" & Dt.Rows(i).Item(3)
                    ' The test is true only when i is a multiple of 5, since / is true division
                    ' and \ is whole-number division. With 50 rows the bar reads 10% at i = 5 and
                    ' last reaches 90% at i = 45, before being reset to 0.
                    If i / 5 = i \ 5 Then
                        pb1.Value = CInt((100 * i) / i2)
                    End If
                Next
            End If
            Dt.Dispose()
            WDAb.Dispose()

        End With
        count_kids()
        bStudentsloaded = False
        pb1.Value = 0
        pb1.Visible = False
    End Sub

    ''' <summary>
    ''' Clears all cells and sets 8 columns. Column 0 and columns 4 to 7 have zero width, so only
    ''' family name, first names and year are visible. Rows = 1 keeps just the header row for
    ''' load_existing_students to append to.
    ''' </summary>
    Private Sub setup_grdPickkids()
        With grdPickkids
            .Range(0, 0, .Rows - 1, .Cols - 1).ClearAll()
            .Cols = 8

            .Cell(0, 1).Text = "Family name"
            .Cell(0, 2).Text = "First names"
            .Cell(0, 3).Text = "Year"
            .Column(0).Width = 0

            .Column(1).Width = 80
            .Column(2).Width = 120
            .Column(3).Width = 30
            .Column(4).Width = 0
            .Column(5).Width = 0
            .Column(6).Width = 0
            .Column(7).Width = 0

            .Rows = 1

        End With
    End Sub

    ''' <summary>
    ''' Switches the picker back to existing students. bWhichkids False and the PowderBlue colour
    ''' mark that source, and focus moves to the search box.
    ''' </summary>
    Private Sub cmdGateway_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGateway.Click
        load_existing_students()
        bStudentsloaded = False
        bWhichkids = False
        Me.pnlSelect.BackColor = Color.PowderBlue
        txtSearch.Focus()
    End Sub
    ''' <summary>
    ''' Fills the picker through load_possible_kids instead. bWhichkids True and the PaleGreen
    ''' colour mark this source.
    ''' </summary>
    Private Sub cmdSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSMS.Click
        load_possible_kids()
        bWhichkids = True
        Me.pnlSelect.BackColor = Color.PaleGreen
        txtSearch.Focus()
    End Sub

End Class
End Namespace
