Namespace gw
Partial Module basGW
    ''' <summary>
    ''' iMargin of -1 gives zero margins. Any other value either uses a stored margin string or
    ''' becomes the default offered in the dialog. bOrientation True means landscape. bfeet picks a
    ''' header plus a dated footer; otherwise the global bFoot picks a page-numbered footer.
    ''' </summary>
    Public Sub setup_printer(ByVal cpd As C1.C1PrintDocument.C1PrintDocument, ByVal iMargin As Integer, ByVal sheadertext As String, ByVal bOrientation As Boolean, ByVal iWhich As Integer, Optional ByVal bfeet As Boolean = True)

        ' Discards any document already being generated, so the settings below apply to a fresh
        ' run.
        cpd.KillDoc()
        cpd.PageSettings.Landscape = bOrientation
        Dim spos As String
        Dim smargins As String

        ' -1 is a sentinel that skips both the stored default and the dialog.
        If iMargin = -1 Then
            cpd.PageSettings.Margins.Left = 0
            cpd.PageSettings.Margins.Right = 0
            cpd.PageSettings.Margins.Top = 0
            cpd.PageSettings.Margins.Bottom = 0
        Else
            ' Reads the setting key "Margins " followed by the number, for example "Margins 3"
            ' when iWhich is 3.
            smargins = get_default("Margins " + iWhich.ToString)
            ' Padding with five spaces makes sRight return five characters even for a short or
            ' empty setting. A missing or incomplete value then falls through to the dialog. Only
            ' a value ending in the five-character "Happy" marker is parsed.
            If sRight("     " + smargins, 5) = "Happy" Then
                ' Drops the marker plus the separator before it: "50|50|25|25|Happy" becomes
                ' "50|50|25|25".
                smargins = sLeft(smargins, Len(smargins) - 6)
                ' Trace for "50|50|25|25": InStr gives 3, the two characters to its left give Left
                ' = 50, and sRight keeps the last 8 characters, "50|25|25". The same step gives
                ' Right and then Top. Val turns non-numeric text into 0.
                spos = CStr(InStr(smargins, "|"))
                cpd.PageSettings.Margins.Left = CInt(Val(sLeft(smargins, CInt(CDbl(spos) - 1))))
                smargins = sRight(smargins, CInt(Len(smargins) - CDbl(spos)))
                spos = CStr(InStr(smargins, "|"))
                cpd.PageSettings.Margins.Right = CInt(Val(sLeft(smargins, CInt(CDbl(spos) - 1))))
                smargins = sRight(smargins, CInt(Len(smargins) - CDbl(spos)))
                spos = CStr(InStr(smargins, "|"))
                cpd.PageSettings.Margins.Top = CInt(Val(sLeft(smargins, CInt(CDbl(spos) - 1))))
                smargins = sRight(smargins, CInt(Len(smargins) - CDbl(spos)))
                ' After the third separator only the bottom value remains, so no InStr is needed.
                cpd.PageSettings.Margins.Bottom = CInt(Val(smargins))
            Else
                ' The form gets iWhich and a default "left|right|top|bottom" string with top and
                ' bottom at half of iMargin. iMargin 50 gives "50|50|25|25". Division with "/"
                ' yields a Double, so an odd value such as 25 produces "12.5" for top and bottom.
                My.Forms.frmGWMargins.iWhich = iWhich
                My.Forms.frmGWMargins.sdefaults = iMargin.ToString + "|" + iMargin.ToString + "|" + (iMargin / 2).ToString + "|" + (iMargin / 2).ToString
                ' ShowDialog blocks until the form is dismissed; the chosen margins are read from
                ' its fields afterwards and the form is closed only after that.
                My.Forms.frmGWMargins.ShowDialog()
                cpd.PageSettings.Margins.Left = My.Forms.frmGWMargins.imarginleft
                cpd.PageSettings.Margins.Right = My.Forms.frmGWMargins.imarginright
                cpd.PageSettings.Margins.Top = My.Forms.frmGWMargins.imargintop
                cpd.PageSettings.Margins.Bottom = My.Forms.frmGWMargins.imarginBottom
                My.Forms.frmGWMargins.Close()
            End If
        End If

        ' The Height values assigned below are in whatever unit this enum value selects.
        cpd.DefaultUnit = CType(7, C1.C1PrintDocument.UnitTypeEnum)

        ' There are four layouts: header and footer with the print date, a small centred footer
        ' with page numbers, a header only when header text is given, or no header text. Heights
        ' not set in a branch are left as the document has them.
        If bfeet Then
            cpd.PageHeader.Height = 40
            cpd.PageFooter.Height = 40
            cpd.PageHeader.RenderText.Style.TextAlignVert = C1.C1PrintDocument.AlignVertEnum.Top
            cpd.PageHeader.RenderText.Style.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Left
            ' Not binds tighter than And, and And tighter than Or. This reads as (Not bMulti) Or
            ' (bMulti And sSchool = "All students"), so the site name is used unless multi mode
            ' has a specific school chosen.
            If Not bMulti Or bMulti And sSchool = "All students" Then
                cpd.PageHeader.RenderText.Text = sSitename + "        " + sheadertext
            Else
                cpd.PageHeader.RenderText.Text = sSchool + "        " + sheadertext
            End If
            cpd.PageFooter.RenderText.Style.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Left
            cpd.PageFooter.RenderText.Style.TextAlignVert = C1.C1PrintDocument.AlignVertEnum.Center
            cpd.PageFooter.RenderText.Text = "Date printed : " + Format(Today, "dd MMMM yyyy")
        ElseIf bFoot Then
            cpd.PageFooter.Height = 0.3
            cpd.PageFooter.RenderText.Style.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Center
            cpd.PageFooter.RenderText.Style.TextAlignVert = C1.C1PrintDocument.AlignVertEnum.Center
            cpd.PageFooter.RenderText.Style.Font = New Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The [@@PageNo@@] and [@@PageCount@@] tags are placeholders that the print library
            ' fills with the current page and total pages. The text is followed by 50 spaces and a
            ' full stop.
            cpd.PageFooter.RenderText.Text = "Date printed : " + Format(Today, "dd MMMM yyyy") + "    Page [@@PageNo@@] of [@@PageCount@@]" + Space(50) + "."
        ElseIf sheadertext <> "" Then
            cpd.PageHeader.Height = 10
            cpd.PageHeader.RenderText.Style.TextAlignVert = C1.C1PrintDocument.AlignVertEnum.Top
            cpd.PageHeader.RenderText.Style.TextAlignHorz = C1.C1PrintDocument.AlignHorzEnum.Left
            If Not bMulti Or bMulti And sSchool = "All students" Then
                cpd.PageHeader.RenderText.Text = sSitename + "        " + sheadertext
            Else
                cpd.PageHeader.RenderText.Text = sSchool + "        " + sheadertext
            End If
        Else
            ' Only the text is cleared; header and footer heights are untouched.
            cpd.PageHeader.RenderText.Text = ""
        End If

        sFontnameA = "Arial"
        sFontsize = 48
        sfont1 = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 32
        sfont2 = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 20
        sfont2W = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 20
        sfont3 = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont4 = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 14
        sfont5 = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sfont6 = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 16
        sfont7 = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont7A = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 12
        sfont8 = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sfont8B = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 8
        sfont10 = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 26
        sfont11 = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont12 = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 5
        sfont13 = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)

        ' lDocstyle2 is white bold 20-pixel Arial. lDocstyle3 is white bold 12-pixel Arial turned
        ' 90 degrees with word wrap.
        lDocstyle2 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle2.Font = sfont2W
        lDocstyle2.TextColor = Color.White
        lDocstyle3 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle3.Font = sfont8B
        lDocstyle3.TextColor = Color.White
        lDocstyle3.WordWrap = True
        lDocstyle3.TextAngle = 90
        lDocstyleA48B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA48B.Font = sfont1
        lDocstyleA32B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA32B.Font = sfont2
        lDocstyleA20B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA20B.Font = sfont3
        lDocstyleA20R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA20R.Font = sfont4
        lDocstyleA14R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA14R.Font = sfont5
        lDocstyleA14R.WordWrap = True
        lDocstyleA14B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA14B.Font = sfont6
        lDocstyleA14B.WordWrap = True
        lDocstyleA16R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA16R.Font = sfont7A
        lDocstyleA16B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA16B.Font = sfont7
        lDocstyleA12R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA12R.Font = sfont8
        lDocstyleA12B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA12B.Font = sfont8B
        lDocstyleA14BRot = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA14BRot.Font = sfont6
        lDocstyleA14BRot.WordWrap = True
        lDocstyleA14BRot.TextAngle = 90
        lDocstyleA8R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA8R.Font = sfont10
        lDocstyleA5R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA5R.Font = sfont13
        lDocstyleA26R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA26R.Font = sfont12
        lDocstyleA26B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleA26B.Font = sfont11

        ' Reuses sfont1 to sfont12 for Times New Roman. After this routine those globals hold
        ' Times fonts, while sfont2W, sfont7A, sfont8B and sfont13 still hold Arial.
        sFontnameF = "Times New Roman"
        sFontsize = 48
        sfont1 = New Font(sFontnameF, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 32
        sfont2 = New Font(sFontnameF, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 20
        sfont3 = New Font(sFontnameF, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont4 = New Font(sFontnameF, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 14
        sfont5 = New Font(sFontnameF, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sfont6 = New Font(sFontnameF, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 16
        sfont7 = New Font(sFontnameF, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sFontsize = 12
        sfont8 = New Font(sFontnameF, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 8
        sfont10 = New Font(sFontnameF, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 26
        sfont11 = New Font(sFontnameF, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont12 = New Font(sFontnameF, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)

        lDocstyleF48B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF48B.Font = sfont1
        lDocstyleF32B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF32B.Font = sfont2
        lDocstyleF20B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF20B.Font = sfont3
        lDocstyleF20R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF20R.Font = sfont4
        lDocstyleF14R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF14R.Font = sfont5
        lDocstyleF14R.WordWrap = True
        lDocstyleF14B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF14B.Font = sfont6
        lDocstyleF14B.WordWrap = True
        lDocstyleF16B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF16B.Font = sfont7
        lDocstyleF12R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF12R.Font = sfont8
        lDocstyleF14BRot = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF14BRot.Font = sfont6
        lDocstyleF14BRot.WordWrap = True
        lDocstyleF14BRot.TextAngle = 90
        lDocstyleF8R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF8R.Font = sfont10
        lDocstyleF26B = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF26B.Font = sfont11
        lDocstyleF26R = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyleF26R.Font = sfont12

        ' These styles are created after the reassignment, so lBlocksolid and lBlocksolid2 get
        ' 48-pixel bold Times and lDocstyle32TBW gets 32-pixel bold Times.
        lBlocksolid = New C1.C1PrintDocument.C1DocStyle(cpd)
        lBlocksolid.Font = sfont1
        lBlocksolid.BackColor = Color.Cornsilk
        lBlocksolid2 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lBlocksolid2.Font = sfont1
        lBlocksolid2.BackColor = Color.Khaki
        lBlocksolid2.ShapeLine.WidthPt = 2
        lDocstyle32TBW = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle32TBW.Font = sfont2

        ' Overwrites sFontnameA, so after this routine it holds the Times name rather than Arial.
        sFontnameA = "Times new Roman"
        sFontsize = 20
        sfont20TB = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont20TR = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 16
        sfont16TB = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        sfont16TR = New Font(sFontnameA, sFontsize, FontStyle.Regular, GraphicsUnit.Pixel)
        sFontsize = 28
        ' sfont16TW is 28 pixels bold. It serves the filled styles lDocstyle1 and lDocstyle5
        ' below.
        sfont16TW = New Font(sFontnameA, sFontsize, FontStyle.Bold, GraphicsUnit.Pixel)

        lDocstyle20TB = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle20TB.Font = sfont20TB
        lDocstyle20TR = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle20TR.Font = sfont20TR
        lDocstyle16TB = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle16TB.Font = sfont16TB
        lDocstyle16TR = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle16TR.Font = sfont16TR
        lDocstyle1 = New C1.C1PrintDocument.C1DocStyle(cpd)
        ' lDocstyle1 fills with RGB (0, 88, 165) and white text, and lDocstyle5 with light grey
        ' (230, 230, 230) and black text. lDocstyle4 fills white, and lDocstylemauve fills with
        ' RGB (50, 0, 100).
        lDocstyle1.ShapeFillColor = Color.FromArgb(0, 88, 165)
        lDocstyle1.Font = sfont16TW
        lDocstyle1.TextColor = Color.White
        lDocstyle5 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle5.ShapeFillColor = Color.FromArgb(230, 230, 230)
        lDocstyle5.Font = sfont16TW
        lDocstyle5.TextColor = Color.Black
        lDocstyle4 = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstyle4.ShapeFillColor = Color.White
        lDocstylemauve = New C1.C1PrintDocument.C1DocStyle(cpd)
        lDocstylemauve.ShapeFillColor = Color.FromArgb(50, 0, 100)
        ' Each setup ends by clearing the shared bPrinterstarted flag.
        bPrinterstarted = False

    End Sub

    ''' <summary>
    ''' Maps a list name to a code from 1 to 12 by exact string match. Any other name, including an
    ''' empty string, returns -1.
    ''' </summary>
    Public Function iWhichlist(ByVal sWhich As String) As Integer

        iWhichlist = -1

        Select Case sWhich
            Case "Coordadmin"
                iWhichlist = 1
            Case "Coord"
                iWhichlist = 2
            Case "Admin"
                iWhichlist = 3
            Case "Transport"
                iWhichlist = 4
            Case "Resources"
                iWhichlist = 5
            Case "Assessment"
                iWhichlist = 6
            Case "Equipment"
                iWhichlist = 7
            Case "Broker"
                iWhichlist = 8
            Case "Promotion"
                iWhichlist = 9
            Case "Capital"
                iWhichlist = 10
            Case "Relief"
                iWhichlist = 11
            Case "Other"
                iWhichlist = 12
        End Select

        Exit Function

    End Function

    ''' <summary>
    ''' A copy is made when the stored Autobackupdate is missing, unparsable, or at least 7 days
    ''' old, since DateDiff must exceed 6. It only runs when sApppath starts with a drive letter,
    ''' because the folder sits at that drive's root.
    ''' </summary>
    Public Sub gwautobackup()

        ' copies the database to a folder 'gw_autobackup'
        ' earliest date - as it deletes 1 old file if 3 files already exist.
        ' in the backup dir.

        Dim bcopy As Boolean
        Dim lastbackup As String
        Dim b, backupdate(3) As Integer
        Dim oboulder As Integer
        Dim dbs, dbn As String
        Dim bFname(3) As String

        bcopy = False

        lastbackup = get_default("Autobackupdate")
        If lastbackup = "" Then
            bcopy = True
        Else
            If IsDate(lastbackup) Then
                If DateDiff(DateInterval.Day, CDate(lastbackup), Today) > 6 Then
                    bcopy = True
                End If
            Else
                bcopy = True
            End If
        End If
        ' The backup prefix is the first six of the last ten characters of dbname. For
        ' "C:\gw\gwdata.mdb" the last ten are "gwdata.mdb" and the prefix is "gwdata". Only files
        ' starting with this prefix count as backups.
        dbn = sRight(dbname, 10)
        dbs = sLeft(dbn, 6)
        If Mid(sApppath, 2, 1) = ":" Then
            If bcopy Then
                b = 0
                ' Dir with a pattern starts the listing, and each argument-free Dir() call returns
                ' the next name until an empty string ends the loop.
                dbn = Dir(sLeft(sApppath, 3) + "gw_autobackup\*.*")
                Do While dbn <> ""
                    ' only gw_autobackup files
                    If sLeft(dbn, 6) = dbs Then
                        b += 1
                        lastbackup = FileDateTime(sLeft(sApppath, 3) + "gw_autobackup\" + dbn)
                        ' Age in whole days of the file's last-modified time. The matching name
                        ' goes into the same 1-based slot.
                        backupdate(b) = CInt(DateDiff(DateInterval.Day, CDate(lastbackup), Today))
                        bFname(b) = dbn
                    End If
                    dbn = Dir()
                Loop
                ' With three matches, the largest age is removed and ties keep the lower index.
                ' Ages 14, 7 and 21 give 1, then 1 again, then 3.
                If b > 2 Then
                    oboulder = 1
                    If backupdate(2) > backupdate(1) Then oboulder = 2
                    If backupdate(3) > backupdate(oboulder) Then oboulder = 3
                    'oboulder is the oldest file to KILL!!
                    Kill(sLeft(sApppath, 3) + "gw_autobackup\" + bFname(oboulder))
                End If
                ' The new file name starts with the prefix, so later runs count it among the
                ' backups.
                dbn = dbs + "_autobackup_" + Format(Today, "ddMMyyyy") + ".mdb"
                FileCopy(dbname, sLeft(sApppath, 3) + "gw_autobackup\" + dbn)
                ' The date is saved only after FileCopy returns, so a failed copy leaves the old
                ' date and the next run tries again.
                save_default("Autobackupdate", Format(Today, "dd/MM/yyyy"))
                ' also do backup dir if possible.
                Dim sback As String
                sback = get_default("Backupdir")
                ' A second copy named prefix + ".mdb" goes into the Backupdir folder and is
                ' replaced each time. The path is joined directly, so it needs a trailing
                ' separator. Any error here is swallowed and does not undo the main backup.
                Try
                    If Dir(sback, FileAttribute.Directory) <> "" Then
                        FileCopy(dbname, sback + dbs + ".mdb")
                    End If
                Catch
                End Try
            End If
        End If

        Exit Sub

    End Sub
    ''' <summary>
    ''' Fills vps from vps.txt in the application folder with lines of the form "number*text".
    ''' Entries start at index 1, and ivpcount holds the count. "12*Construction" gives vps(0, n) =
    ''' "12" and vps(1, n) = "Construction". When the file is absent, a message is shown and the
    ''' array stays empty with a count of 0.
    ''' </summary>
    Public Sub load_vps()

        ' set up VPS array.
        Dim l As Integer
        Dim istar As Integer
        Dim sline As String
        vps = Nothing
        ' Starts with a 2 by 1 array. ReDim Preserve can only grow the last dimension, so rows
        ' stay fixed at two and the second index grows.
        vps = New String(1, 0) {}
        ivpcount = 0

        If Dir(sApppath + "\vps.txt") = "" Then
            MsgBox("The small file (vps.txt) of Vocational Pathways links cannot be found." & Chr(13) & "Please contact Selbetor Software for assistance.")
        Else
            ' FreeFile supplies an unused file number; the file is opened for shared read and
            ' closed after the loop.
            l = FreeFile()
            FileOpen(l, sApppath + "\vps.txt", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            Do While Not EOF(l)
                sline = LineInput(l)
                ' Lines without "*" are skipped. Only the first "*" splits the line, so the text
                ' part may contain more. Val keeps only the leading number, so "007*x" stores "7".
                istar = InStr(sline, "*")
                If istar > 0 Then
                    ivpcount += 1
                    ReDim Preserve vps(1, ivpcount)
                    vps(0, ivpcount) = Val(sLeft(sline, istar - 1)).ToString
                    vps(1, ivpcount) = sRight(sline, Len(sline) - istar)
                End If
            Loop
            FileClose(l)
        End If

    End Sub


End Module
End Namespace
