' Maps free-text ethnicity values to a few broad groups, generates a certificate abbreviation not
' yet used in the [Course others] table, and hands control to an external updater program. eth5 is
' a single prefix-matching chain. getnewcode loops over database lookups, opening and disposing a
' fresh WDABase connection on each attempt. download writes the current session's user, rights,
' logon and site into usertemp.txt and adds any requested update lines. It then launches
' GWUpdater.exe and ends this application, so the updater reads that file after this program has
' exited.
Namespace gw
Partial Module basGW

    ''' <summary>
    ''' Tests are tried in order and the first matching leading-text test decides the group, so
    ''' "Samoan/Tongan" gives "Polynesian" from the "Samoan" test. Any input matching no test,
    ''' including an empty string, falls through to "Other".
    ''' </summary>
    Public Function eth5(Ethin As String) As String
        eth5 = Ethin

        If sLeft(Ethin, 5) = "Maori" Then
            eth5 = "Maori"
        ElseIf sLeft(Ethin, 18) = "NZ European/Pakeha" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 8) = "Filipino" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 7) = "African" Then
            eth5 = "Other"
        ElseIf sLeft(Ethin, 5) = "Latin" Then
            eth5 = "Other"
        ElseIf sLeft(Ethin, 8) = "Japanese" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 10) = "Australian" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 7) = "British" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 9) = "Cambodian" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 7) = "Chinese" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 13) = "British/Irish" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 4) = "Cook" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 6) = "Fijian" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 5) = "Dutch" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 6) = "German" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 5) = "Greek" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 6) = "Indian" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 7) = "Italian" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 6) = "Korean" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 14) = "Middle Eastern" Then
            eth5 = "Other"
        ElseIf sLeft(Ethin, 20) = "New Zealand European" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 6) = "Niuean" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 10) = "Not Stated" Then
            eth5 = "Other"
        ElseIf sLeft(Ethin, 11) = "Other Asian" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 15) = "Other Ethnicity" Then
            eth5 = "Other"
        ElseIf sLeft(Ethin, 14) = "Other European" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 22) = "Other Pacific Peoples" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 22) = "Other South East Asian" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 6) = "Polish" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 6) = "Samoan" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 10) = "South Slav" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 10) = "Sri Lankan" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 9) = "Tokelauan" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 6) = "Tongan" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 7) = "Unknown" Then
            eth5 = "Unknown"
        ElseIf sLeft(Ethin, 10) = "Vietnamese" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 5) = "Asian" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 8) = "European" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 6) = "Khymer" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 5) = "MELAA" Then
            eth5 = "Other"
        ElseIf sLeft(Ethin, 27) = "New Zealand European/Pakeha" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 4) = "Niue" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 13) = "Other Pacific" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 7) = "Pacific" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 8) = "Polynesian" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 10) = "Polynesian" Then
            eth5 = "Polynesian"
        ElseIf sLeft(Ethin, 14) = "SE Asian Other" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 14) = "South Slav Gps" Then
            eth5 = "European"
        ElseIf sLeft(Ethin, 14) = "Sth East Asian" Then
            eth5 = "Asian"
        ElseIf sLeft(Ethin, 9) = "Taiwanese" Then
            eth5 = "Asian"
        Else
            eth5 = "Other"
        End If
    End Function
    ''' <summary>
    ''' Returns a String in an Object, built as an uppercased three-character stem plus a two-digit
    ''' counter, e.g. "abc" gives "ABC01", then "ABC02" and so on while each candidate is found in
    ''' the table.
    ''' </summary>
    Function getnewcode(sCodein As String) As Object
        'this function will read the current certificates until it comes 
        'a code which is not currently used
        Dim bFound As Boolean
        Dim myData As System.Data.DataTable
        Dim bFinished As Boolean

        Dim myStudwMarks As WDABase
        Dim i As Integer
        Dim iuse As Integer
        Dim stemp As String
        Dim sWork As String
        Dim sCode3 As String

        bFinished = False
        iuse = 0
        getnewcode = ""

        ' Padding with spaces before taking three characters and trimming afterwards lets short
        ' input work: "a" becomes stem "A" and first candidate "A01".
        sWork = Trim(sCodein)
        stemp = ""
        For i = 1 To Len(sWork)
            If Mid(sWork, i, 1) <> "" Then stemp = stemp & Mid(sWork, i, 1)
        Next i
        sWork = Trim(sLeft(stemp & "   ", 3))
        sCode3 = UCase(sWork)
        sWork = sCode3 & "01"
        iuse = 1

        ' The loop only exits when a candidate has no matching row, so it keeps querying until a
        ' free code appears.
        Do While bFinished = False
            bFound = False

            myStudwMarks = New WDABase
            myStudwMarks.OpenConnection("")

            ' The candidate is passed through twinapostrophes before being placed inside the
            ' quoted SQL literal.
            myStudwMarks.SQL = "Select [Certificate] from [Course others] where [Abbreviation] = '" & _
                 twinapostrophes(sWork) & "'"
            myStudwMarks.InitialiseCommand()
            myStudwMarks.InitialiseDataAdapter()

            myData = New System.Data.DataTable
            myStudwMarks.FillDataTable(myData)
            ' Any row at all marks the candidate as taken; the certificate values themselves are
            ' not used.
            If myData.Rows.Count > 0 Then
                bFound = True
            End If
            myData.Dispose()

            myStudwMarks.Dispose()
            If bFound = False Then
                getnewcode = sWork
                bFinished = True
            Else
                iuse = iuse + 1
                ' Below 10 only the last digit is replaced ("ABC01" to "ABC02"). From 10 on, the
                ' last two characters are replaced, so "ABC09" becomes "ABC10" and then "ABC11".
                If iuse < 10 Then
                    sWork = sLeft(sWork, Len(sWork) - 1) & iuse.ToString
                Else
                    sWork = sLeft(sWork, Len(sWork) - 2) & iuse.ToString
                End If
            End If
        Loop
    End Function


    ''' <summary>
    ''' Nothing is written and the program keeps running if the updater executable is missing from
    ''' sApppath.
    ''' </summary>
    Public Sub download(bNewstar As Boolean, bNewstandards As Boolean)
        If Dir(sApppath & "\GWUpdater.exe") = "" Then
            MsgBox("Unable to find the program " & sApppath & "\GWUpdater.exe" & vbCr & "Please seek assistance from Northwind Traders")
            Exit Sub
        End If

        Dim iFile As Integer

        iFile = FreeFile()

        ' The updater's input file is rewritten each time. Lines go in a fixed order: user name,
        ' rights, logon, site or school, then optional update requests.
        FileOpen(iFile, sApppath & "\usertemp.txt", OpenMode.Output, OpenAccess.Write, OpenShare.Shared)

        Print(iFile, sUsername & vbCrLf)
        Print(iFile, sRights & vbCrLf)
        Print(iFile, sLogon & vbCrLf)
        ' Single-site setups, and multi-site ones viewing "All students", send the site name;
        ' otherwise the selected school is sent.
        If bMulti = False Or (bMulti = True And sSchool = "All students") Then
            Print(iFile, sSitename & vbCrLf)
        Else
            Print(iFile, sSchool & vbCrLf)
        End If

        If bNewstar = True Then Print(iFile, "Update gw.exe" & vbCrLf)
        If bNewstandards = True Then Print(iFile, "Update standards.txt" & vbCrLf)
        ' The file is closed before Shell so its contents are fully written before the updater
        ' starts.
        FileClose(iFile)

        ' Shell starts the updater without waiting, and the End that follows terminates this
        ' program straight away.
        Shell(IO.Path.Combine(sApppath, "GWUpdater.exe"))

        End

    End Sub

End Module
End Namespace
