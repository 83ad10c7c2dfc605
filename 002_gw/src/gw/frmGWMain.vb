Namespace gw
Public Class frmGWMain

    ''' <summary>
    ''' Load sets the shared globals in a fixed order: the year and dbname are chosen and
    ''' load_databases and gwautobackup run before the [Users] read and before any get_default
    ''' setting is read.
    ''' </summary>
    Private Sub frmGWMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sTemp As String
        Dim iFile As Integer
        Dim bOK As Boolean
        Dim dt As DataTable

        sApppath = My.Application.Info.DirectoryPath
        sAppDesktop = My.Computer.FileSystem.SpecialDirectories.Desktop
        ' The year: the one {prefyear}.cfg names, else the newest year file, else a new one from gwbase.mdb
        sYear = ""
        If Dir(sApppath & "\{prefyear}.cfg") <> "" Then
            iFile = FreeFile()
            FileOpen(iFile, sApppath & "\{prefyear}.cfg", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            If Not EOF(iFile) Then sYear = Trim(LineInput(iFile))
            FileClose(iFile)
            ' A year named in the file whose gw{year}.mdb is missing is dropped, so the folder
            ' search below picks the year instead.
            If sYear = "" OrElse Dir(sApppath & "\gw" & sYear & ".mdb") = "" Then sYear = ""
        End If
        If sYear = "" Then
            sTemp = Dir(sApppath & "\gw????.mdb")
            Do While sTemp <> ""
                ' Mid(sTemp, 3, 4) is the four characters after "gw", compared as strings, and any
                ' year beats the starting "". For example, gw2023.mdb and gw2024.mdb leave sYear
                ' as "2024".
                If LCase(sTemp) <> "gwbase.mdb" And Mid(sTemp, 3, 4) > sYear Then sYear = Mid(sTemp, 3, 4)
                sTemp = Dir()
            Loop
        End If
        If sYear = "" Then
            sYear = Year(Today).ToString
            ' This runs only when no year database exists; a copy of gwbase.mdb becomes this
            ' calendar year's database.
            FileCopy(sApppath & "\gwbase.mdb", sApppath & "\gw" & sYear & ".mdb")
        End If
        sDefault_year = sYear
        lblYear.Text = "Year : " & sYear
        dbname = sApppath & "\gw" & sYear & ".mdb"
        load_databases()
        gwautobackup()

        ' The user: with no user in [Users] yet, the first run has full rights
        sLogon = Environment.UserName
        sUsername = sLogon
        ' Each character of sRights is one flag. Positions 3, 4 and 5 enable Prints, Configuration
        ' and Utilities below, so "101111" enables all three.
        sRights = "101111"
        dt = New DataTable
        With New WDABase
            .OpenConnection("")
            .SQL = "Select * from [Users]"
            .InitialiseCommand()
            .InitialiseDataAdapter()
            .FillDataTable(dt)
            .Dispose()
        End With
        If dt.Rows.Count > 0 Then
            sUsername = InputBox("Login", "Gateway")
            sTemp = InputBox("Password", "Gateway")
            bOK = False
            For Each r As DataRow In dt.Rows
                ' The login is matched without regard to case and the password exactly, after
                ' decode_password. If several rows match, the last one's rights and ID are kept.
                If LCase("" & r("Login")) = LCase(sUsername) And decode_password("" & r("Password")) = sTemp Then
                    sRights = "" & r("Rights")
                    lteacherID = r("ID")
                    bOK = True
                End If
            Next
            If Not bOK Then
                ' A failed login stops the whole application straight after this message.
                MsgBox("Unknown login or password")
                End
            End If
        End If
        cmdPrints.Enabled = Mid(sRights, 3, 1) = "1"
        cmdConfiguration.Enabled = Mid(sRights, 4, 1) = "1"
        cmdUtilities.Enabled = Mid(sRights, 5, 1) = "1"

        sSitename = ""
        bMulti = False
        sSchool = "All students"
        sSchoolnumber = get_default("Schoolnumber")
        ' KAMAR and The Edge read selbetor.csv; a folder is where MUSAC's cm.mdb is
        sCMPath = get_default("CMPath")
        bKamar = (sCMPath = "KAMAR" Or sCMPath = "The Edge")
        ' bKamar is worked out before sCMPath is blanked, so KAMAR still counts once the path is
        ' "". "The Edge" keeps its value.
        If sCMPath = "KAMAR" Or sCMPath = "Neither" Or sCMPath = "Not using MUSAC" Then sCMPath = ""

        ' A standards file newer than the list last imported is brought in by frmGWUtilities as it opens
        sTemp = sApppath & "\standards.txt"
        ' Dates as yyyyMMdd strings sort in date order. An empty "Units date" is less than any
        ' date, so any standards.txt present counts as newer.
        bLoadnewstandards = Dir(sTemp) <> "" AndAlso Format(FileDateTime(sTemp), "yyyyMMdd") > get_default("Units date")
        sTemp = get_default("Backup")
        ' The backup form opens when the saved date is missing or unreadable, or is seven or more
        ' days old.
        If Not IsDate(sTemp) OrElse DateDiff(DateInterval.Day, CDate(sTemp), Today) > 6 Then frmBackup.Show()
        If bLoadnewstandards Then frmGWUtilities.Show()

        ' "Check for updates" (Default Settings): due when the last check (yyyyMMdd) is before this
        ' start, this week (from Monday) or this month. Configuration's own check shows what is
        ' new with Download / Not now; with nothing new the form closes again.
        Select Case get_default("Autocheck")
            ' Tomorrow's date makes any stored check date, today's included, count as earlier, so
            ' a check runs at every start.
            Case "Check every time the program starts" : sTemp = Format(DateAdd(DateInterval.Day, 1, Today), "yyyyMMdd")
            ' With Monday as the first day, Weekday gives 1 for Monday. On a Wednesday (3) this
            ' steps back 2 days to Monday.
            Case "Check at the start of each week" : sTemp = Format(DateAdd(DateInterval.Day, 1 - Weekday(Today, FirstDayOfWeek.Monday), Today), "yyyyMMdd")
            Case "Check at the start of each month" : sTemp = Format(Today, "yyyyMM") & "01"
            ' An empty sTemp means never, because no stored value is less than "".
            Case Else : sTemp = ""
        End Select
        If cmdConfiguration.Enabled And get_default("Last update check") < sTemp Then
            ' Today is recorded before the check runs, so the next start compares against today.
            save_default("Last update check", Format(Today, "yyyyMMdd"))
            frmGWConfiguration.Show()
            ' Defaults is clicked before the version check, and the form closes again when
            ' pnlVersion is not shown.
            frmGWConfiguration.CmdDefaults.PerformClick()
            frmGWConfiguration.cmdVersioncheck.PerformClick()
            If Not frmGWConfiguration.pnlVersion.Visible Then frmGWConfiguration.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lists the year databases under "Change to another year" and brings the open one (dbname) up to date.
    ''' </summary>
    Public Sub load_databases()
        Dim sTemp As String
        mnuYears.DropDownItems.Clear()
        sTemp = Dir(sApppath & "\gw????.mdb")
        Do While sTemp <> ""
            ' Each menu item carries its four-digit year as text, which mnuYear_Click reads back
            ' from the sender.
            If LCase(sTemp) <> "gwbase.mdb" Then mnuYears.DropDownItems.Add(Mid(sTemp, 3, 4), Nothing, AddressOf mnuYear_Click)
            sTemp = Dir()
        Loop
        ' sYear is re-read from the label's last four characters, so after a menu switch it
        ' follows the year chosen.
        sYear = sRight(lblYear.Text, 4)
        test_structure(dbname)
    End Sub

    Private Sub mnuYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Other forms close and the area highlight clears before dbname moves to the chosen year's
        ' database.
        unload_others()
        clear_buttons()
        lblYear.Text = "Year : " & CType(sender, ToolStripItem).Text
        dbname = sApppath & "\gw" & sRight(lblYear.Text, 4) & ".mdb"
        load_databases()
    End Sub

    Public Sub unload_others()
        ' ToArray takes a snapshot first, since closing forms changes OpenForms while the loop
        ' runs.
        For Each f As Form In My.Application.OpenForms.Cast(Of Form)().ToArray()
            If f IsNot Me Then f.Close()
        Next
    End Sub

    Public Sub clear_buttons()
        For Each b As Button In New Button() {cmdStudents, cmdPrints, cmdConfiguration, cmdUtilities, cmdProgress}
            b.BackColor = System.Drawing.Color.White
            b.ForeColor = System.Drawing.Color.Black
        Next
    End Sub

    Private Sub cmdArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStudents.Click, cmdPrints.Click, cmdConfiguration.Click, cmdUtilities.Click, cmdProgress.Click
        clear_buttons()
        ' sender is typed Object, so BackColor is set late-bound. The chosen area is marked
        ' Moccasin after clear_buttons has turned every area white.
        sender.BackColor = System.Drawing.Color.Moccasin
        If sender Is cmdStudents Then frmGWStudents.Show()
        If sender Is cmdPrints Then frmGWPrints.Show()
        If sender Is cmdConfiguration Then frmGWConfiguration.Show()
        If sender Is cmdUtilities Then frmGWUtilities.Show()
        If sender Is cmdProgress Then frmGWProgress.Show()
    End Sub
End Class
End Namespace
