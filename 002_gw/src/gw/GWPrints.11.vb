' Builds one student's unit grid and per-pathway credit totals by reading results from several
' sources in a fixed order. The first source is either the export file or the CM database; after
' it come the missing-standards table, the student's placement units and the course units of the
' chosen placement. Each result other than X becomes a grid row holding code, version, level,
' result and credits, and the last three sources add only codes not already listed. For units
' above level 1 whose code appears in the module's vps table, the six pathway columns are coloured
' and the module arrays iPaths and iAchieved gather credits. The rows are then sorted by code and
' the grid is passed to calculate_literacy_and_numeracy.
Namespace gw
Partial Module GWPrints

#Region "Subs split into separate files and redeclared here temporarily"

    ''' <summary>
    ''' Fills grdsds for one student and rebuilds iPaths and iAchieved. sFamilyname, sFirstnames and
    ''' sNSID pick the student's block in the export file. sNSID also finds the CM row and the
    ''' missing-standards records, while lCurrid and lPlacementID filter the placement and course
    ''' tables. Grid columns used: 1 code, 2 version, 3 level, 4 to 9 the six pathways, 10 result,
    ''' 11 credits; row 0 is left alone. vps and ivpcount must already be loaded, or no unit gets
    ''' pathway marking.
    ''' </summary>
    Public Sub display_pathways(ByRef grdsds As FlexCell.Grid, ByVal sFamilyname As String, ByVal sFirstnames As String, ByVal sNSID As String, _
    ByVal lCurrid As Long, ByVal lPlacementID As Long)

        Dim strReadLine As String
        Dim intChar As Integer
        Dim intComma As Integer
        ' True only while reading R lines that follow the S line matching this student.
        Dim bChosen As Boolean
        ' Set once the chosen student's block has ended, which stops the read loop early instead
        ' of scanning to end of file.
        Dim bNeedToContinue As Boolean
        ' Reused: first as a format flag while reading the export file, then as "exact code and
        ' version found" for each unit lookup.
        Dim bFound As Boolean
        ' Count of data rows placed so far, which is also the index of the last filled row. It is
        ' shared by every source, so each source appends below the rows of earlier ones and the
        ' duplicate scans check rows 1 to iCount.
        Dim iCount As Integer
        Dim iCount2 As Integer
        Dim iCount3 As Integer
        Dim iCount4 As Integer
        ' Pathway string taken from vps for the current unit. Character n stands for pathway n,
        ' and a space means the unit is not on that pathway.
        Dim sVPs As String
        ' Holds the unit's level, not its result; only a level above 1 lets a unit count toward
        ' pathways.
        Dim iResult As Integer
        Dim sUnitcode As String
        Dim sUnitversion As String
        Dim sResults As String

        Dim wdaUnits As WDABase
        Dim tblUnits As DataTable

        Dim wdaMissing As WDABase
        Dim tblMissing As DataTable
        ' Reused by the missing-standards, placement-unit and course-unit sources, and reset to
        ' False before each candidate unit.
        Dim bMissingStandardAlreadyOnList As Boolean

        Dim wdaPlacement As WDABase
        Dim tblPlacement As DataTable

        Dim wdaPlacementunit As WDABase
        Dim tblPlacementunit As DataTable

        Dim wdaCourse As WDABase
        Dim tblCourse As DataTable
        ' Placement value read from the Placements table; it becomes the text key used to select
        ' the student's courses.
        Dim sPlacement As String

        Dim wdaCourseunit As WDABase
        Dim tblCourseunit As DataTable

        ' Both arrays are rebuilt to zero on every call so totals never carry over from the
        ' previous student. The first index 1 to 6 is the pathway (0 is unused), and the second is
        ' 0 for single-path and 1 for triple-path credits.
        Erase iPaths
        Erase iAchieved
        ReDim iPaths(6, 1)
        ReDim iAchieved(6, 1)

        ' The export file takes priority over the CM database. When neither is set up, only the
        ' sources after them are read.
        If bKamar Then
            'read in Kamar file, find unit code rows
            iCount = 0


            ' The flags start cleared so reading begins outside any student block.
            bFound = False
            bChosen = False
            bNeedToContinue = False

            ' Dir returns an empty string when the file is absent. The method then shows the
            ' message but still goes on to the missing-standards, placement and course sources.
            If Dir(sApppath & "\selbetor.csv", vbNormal) = "" Then
                MsgBox("You have indicated that you are using KAMAR or The Edge as your Student Management System but the export file 'Selbetor.csv' cannot be found.")
            Else
                ' FreeFile supplies an unused file number. Shared access lets the file be read
                ' while another program has it open.
                intChar = FreeFile()
                FileOpen(intChar, sApppath & "\selbetor.csv", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
                ' Reading stops at end of file or as soon as the chosen student's block is over.
                While EOF(intChar) = False And bNeedToContinue = False
                    strReadLine = LineInput(intChar)
                    ' Blank lines are skipped without the format check, so they never trigger the
                    ' old-format message.
                    If Not strReadLine = "" Then
                        strReadLine = sTidy(strReadLine)
                        ' Every non-blank line must begin with one of the five record tags H, S,
                        ' R, M or F. The two padding spaces let a line shorter than two characters
                        ' still be compared by its first two characters.
                        If sLeft((strReadLine & "  "), 2) = "H," Or sLeft((strReadLine & "  "), 2) = "S," Or sLeft((strReadLine & "  "), 2) = "R," Or sLeft((strReadLine & "  "), 2) = "M," Or sLeft((strReadLine & "  "), 2) = "F," Then
                            bFound = True
                        Else
                            ' One line without a valid tag ends the whole method after closing the
                            ' file. No later source is read and the grid is left as far as it had
                            ' been filled.
                            MsgBox("To use this process you must use the new format of the Kamar export file." & vbCr & "You currently have the old format in your Gateway directory.")
                            FileClose(intChar)
                            Exit Sub
                        End If
                        ' The trailing comma marks the end of the last field so the comma search
                        ' can cut it off.
                        strReadLine = strReadLine & ","
                        If sLeft((strReadLine & "  "), 2) = "S," Then
                            ' Each of the three values only needs to appear somewhere in the line.
                            ' Val drops leading zeros from the NSID, so "0123456" is matched as
                            ' "123456".
                            If InStr(strReadLine, sFamilyname) > 0 And InStr(strReadLine, sFirstnames) > 0 And InStr(strReadLine, "" & Val(sNSID)) > 0 Then
                                'this student record
                                bChosen = True
                            Else
                                ' A non-matching S line after the chosen one means that student's
                                ' R lines are finished, so reading stops there.
                                If bChosen Then
                                    'have got check off this record
                                    bChosen = False
                                    bNeedToContinue = True
                                End If
                            End If
                        ElseIf sLeft((strReadLine & "  "), 2) = "R," Then
                            ' R lines outside the chosen student's block are ignored.
                            If bChosen Then
                                'get results for this unit
                                sUnitcode = ""
                                sUnitversion = ""
                                sResults = ""
                                ' A second comma is added so that, once the first five fields are
                                ' cut off, a comma still remains. For "R,1,91234,2,A" the fields
                                ' taken are code 91234, version 2 and result A.
                                strReadLine = strReadLine & ","
                                ' Each pass takes the text up to the next comma as field iCount2
                                ' and keeps only fields 3, 4 and 5.
                                For iCount2 = 1 To 5
                                    intComma = InStr(strReadLine, ",")
                                    If intComma > 0 Then
                                        Select Case iCount2

                                            Case 3
                                                sUnitcode = "" & sLeft(strReadLine, intComma - 1)
                                            Case 4
                                                sUnitversion = "" & sLeft(strReadLine, intComma - 1)
                                            Case 5
                                                'points = BR, competencies = R
                                                sResults = sLeft(strReadLine, intComma - 1)
                                        End Select
                                    End If
                                    ' Cuts off the field just read together with its comma. When
                                    ' no comma remains, intComma is 0 and the whole string is
                                    ' kept, so any later fields stay blank.
                                    strReadLine = sRight(strReadLine, Len(strReadLine) - intComma)
                                Next iCount2
                                'interested in this one
                                If sResults <> "X" Then
                                    iCount = iCount + 1
                                    ' Rows is one more than iCount because row 0 is not a data
                                    ' row.
                                    grdsds.Rows = iCount + 1
                                    grdsds.Cell(iCount, 1).Text = sUnitcode
                                    grdsds.Cell(iCount, 2).Text = sUnitversion
                                    grdsds.Cell(iCount, 10).Text = sResults
                                    'Now get sort out units - figure out credit point value
                                    bFound = False
                                    iResult = 0
                                    wdaUnits = New WDABase
                                    wdaUnits.OpenConnection("")
                                    ' First tries the exact code and version. Val turns a blank or
                                    ' non-numeric version into 0.
                                    wdaUnits.SQL = "Select [Level],[Credits] from [Units] where [Code] = '" & Replace(sUnitcode, "'", "''") & "' and [Version] = " & _
                                                Val(sUnitversion)
                                    wdaUnits.InitialiseCommand()
                                    wdaUnits.InitialiseDataAdapter()

                                    tblUnits = New DataTable
                                    wdaUnits.FillDataTable(tblUnits)
                                    If tblUnits.Rows.Count > 0 Then
                                        grdsds.Cell(iCount, 3).Text = "" & tblUnits.Rows(0).Item(0)
                                        ' Level goes to column 3 and into iResult, and credits go
                                        ' to column 11; only the first matching row is used.
                                        iResult = Val("" & tblUnits.Rows(0).Item(0))
                                        grdsds.Cell(iCount, 11).Text = "" & tblUnits.Rows(0).Item(1)
                                        bFound = True
                                    End If
                                    tblUnits.Dispose()
                                    wdaUnits.Dispose()
                                    ' With no exact match, the first row for the code under any
                                    ' version supplies level and credits. If that also fails,
                                    ' level and credits stay blank and iResult stays 0.
                                    If Not bFound Then
                                        'any version
                                        wdaUnits = New WDABase
                                        wdaUnits.OpenConnection("")

                                        wdaUnits.SQL = "Select [Level],[Credits] from [Units] where [Code] = '" & Replace(sUnitcode, "'", "''") & "'"
                                        wdaUnits.InitialiseCommand()
                                        wdaUnits.InitialiseDataAdapter()

                                        tblUnits = New DataTable
                                        wdaUnits.FillDataTable(tblUnits)
                                        If tblUnits.Rows.Count > 0 Then
                                            grdsds.Cell(iCount, 3).Text = "" & tblUnits.Rows(0).Item(0)
                                            iResult = Val("" & tblUnits.Rows(0).Item(0))
                                            grdsds.Cell(iCount, 11).Text = "" & tblUnits.Rows(0).Item(1)
                                        End If
                                        tblUnits.Dispose()
                                        wdaUnits.Dispose()
                                    End If
                                    'Now get Pathways and work out graphing
                                    sVPs = ""
                                    ' Units at level 1, or with an unknown level (0), are listed
                                    ' but never coloured or counted toward any pathway.
                                    If iResult > 1 Then
                                        If sUnitcode <> "" Then
                                            ' Linear scan of vps entries 1 to ivpcount, where the
                                            ' first entry with the same code wins.
                                            If ivpcount > 0 Then
                                                For iCount3 = 1 To ivpcount
                                                    If vps(0, iCount3) = sUnitcode Then
                                                        sVPs = vps(1, iCount3)
                                                        Exit For
                                                    End If
                                                Next iCount3

                                                If sVPs <> "" Then
                                                    For iCount2 = 1 To 6
                                                        ' Any non-space character puts the unit on that
                                                        ' pathway. For sVPs "1 2   ", pathways 1 and 3 are
                                                        ' marked and pathway 2 is not.
                                                        If Mid(sVPs, iCount2, 1) <> " " Then
                                                            ' Pathway n colours grid column n+3, and each of the
                                                            ' six pathways has its own fixed colour.
                                                            Select Case iCount2

                                                                Case 1
                                                                    grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(246, 147, 29)
                                                                Case 2
                                                                    grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(254, 243, 43)
                                                                Case 3
                                                                    grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(214, 23, 42)
                                                                Case 4
                                                                    grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(142, 197, 64)
                                                                Case 5
                                                                    grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(27, 184, 217)
                                                                Case 6
                                                                    grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(223, 60, 255)
                                                            End Select
                                                            'single path
                                                            iPaths(iCount2, 0) = iPaths(iCount2, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                                            ' Only a digit 2 to 9 passes here, because Val of a
                                                            ' letter is 0. For "1 2   ", pathway 3 gets the S
                                                            ' mark and its credits go into both totals, while
                                                            ' pathway 1 adds to the single total only.
                                                            If Val(Mid(sVPs, iCount2, 1)) > 1 Then
                                                                grdsds.Cell(iCount, iCount2 + 3).Text = "S"
                                                                'triple path
                                                                iPaths(iCount2, 1) = iPaths(iCount2, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                                            End If
                                                            ' Only results A, M and E count as achieved. Any
                                                            ' other non-X result adds to iPaths but not to
                                                            ' iAchieved.
                                                            If grdsds.Cell(iCount, 10).Text = "A" Or grdsds.Cell(iCount, 10).Text = "M" _
                                                            Or grdsds.Cell(iCount, 10).Text = "E" Then
                                                                If Mid(sVPs, iCount2, 1) <> " " Then
                                                                    'single path
                                                                    iAchieved(iCount2, 0) = iAchieved(iCount2, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                                                End If
                                                                If Val(Mid(sVPs, iCount2, 1)) > 1 Then
                                                                    'triple path
                                                                    iAchieved(iCount2, 1) = iAchieved(iCount2, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                                                End If
                                                            End If
                                                        End If
                                                    Next iCount2
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    'do not want to process this one, look for next
                                End If
                            End If
                        End If
                    End If
                End While
                ' The file is closed on this normal path as well as on the early exit above.
                FileClose(intChar)
            End If
        ElseIf sCMPath <> "" And Not sCMPath = "Not using CM" And Not sCMPath = "Neither" Then
            'get all units from MUSAC
            'look for match on NSN
            Dim tempSKamarID As Long
            ' Stays 0 when the NSID has no row in the CM database, and then no CM results are
            ' read.
            tempSKamarID = 0
            sMainfile = sCMPath & "\cm.mdb"
            ' Opens the CM database file under sCMPath through the Jet OLE DB provider.
            MUSACConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER")
            ' Looks up the student's row number by matching the NSID text exactly as passed,
            ' without the Val conversion used for the export file.
            sMUSACSQL = "Select [Row] from [Cells5] where [Col] = 120001 and [Data] = '" & Replace(sNSID, "'", "''") & "'"
            ' Creation errors are rethrown as a plain Exception that carries the provider's
            ' message. Errors from Fill below are not wrapped.
            Try
                MUSACCommand = New OleDb.OleDbCommand(sMUSACSQL, MUSACConnection)
                MUSACCommand.CommandType = CommandType.Text
            Catch excep As OleDb.OleDbException
                Throw New System.Exception(excep.Message, excep.InnerException)
            End Try

            Try
                MUSACDataAdapter = New OleDb.OleDbDataAdapter()
                MUSACDataAdapter.SelectCommand = MUSACCommand
            Catch excep As OleDb.OleDbException
                Throw New System.Exception(excep.Message, excep.InnerException)
            End Try

            Dim MUSACDataTable As New DataTable

            ' Fill opens the connection itself when it is closed and closes it again afterwards,
            ' so no explicit Open is needed.
            MUSACDataAdapter.Fill(MUSACDataTable)

            If MUSACDataTable.Rows.Count > 0 Then
                ' Only the first matching row is used if the NSID appears more than once.
                tempSKamarID = MUSACDataTable.Rows(0).Item(0)
            End If
            ' All first-query objects are released before the second connection is built.
            MUSACDataTable.Dispose()
            MUSACDataAdapter.Dispose()
            MUSACCommand.Dispose()
            MUSACConnection.Close()
            MUSACConnection.Dispose()

            ' A row number of 0 is read as "student not found".
            If tempSKamarID > 0 Then
                'should have recorded Id for student - skamarid

                sMainfile = sCMPath & "\cm.mdb"
                MUSACConnection2 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=PASSWORD_PLACEHOLDER")
                'changed to convert to long
                sMUSACSQL = "SELECT [Code],[Achievement] FROM [Cells9] where [Row] = " & tempSKamarID

                Try
                    MUSACCommand2 = New OleDb.OleDbCommand(sMUSACSQL, MUSACConnection2)
                    MUSACCommand2.CommandType = CommandType.Text
                Catch excep As OleDb.OleDbException
                    Throw New System.Exception(excep.Message, excep.InnerException)
                End Try

                Try
                    MUSACDataAdapter2 = New OleDb.OleDbDataAdapter()
                    MUSACDataAdapter2.SelectCommand = MUSACCommand2
                Catch excep As OleDb.OleDbException
                    Throw New System.Exception(excep.Message, excep.InnerException)
                End Try

                Dim MUSACDataTable2 As New DataTable

                MUSACDataAdapter2.Fill(MUSACDataTable2)

                ' Each Cells9 row for the student is one unit result, handled like an R line from
                ' the export file.
                If MUSACDataTable2.Rows.Count > 0 Then

                    'spaces in unit code are returned as 0
                    For iCount4 = 0 To MUSACDataTable2.Rows.Count - 1
                        ' The first five characters, trimmed, form the unit code. Padding with
                        ' spaces keeps a short value from failing the five-character cut.
                        sUnitcode = Trim(sLeft("" & MUSACDataTable2.Rows(iCount4).Item(0) & _
                        "     ", 5))
                        ' Characters 6 and 7 give the version. For "9123402", the code is "91234"
                        ' and the version is Val("02") = 2.
                        sUnitversion = "" & Val(Mid(MUSACDataTable2.Rows(iCount4).Item(0), 6, 2))
                        sResults = "" & MUSACDataTable2.Rows(iCount4).Item(1)
                        ' Rows from this source are not checked against each other for duplicates.
                        If sResults <> "X" Then
                            'knock out any that are not achieved i.e. Xs

                            iCount += 1
                            ' Rows are appended after any earlier rows.
                            grdsds.Rows = iCount + 1
                            grdsds.Cell(iCount, 1).Text = sUnitcode
                            grdsds.Cell(iCount, 2).Text = sUnitversion
                            grdsds.Cell(iCount, 10).Text = sResults
                            'Now get sort out units - figure out credit point value
                            bFound = False
                            iResult = 0
                            wdaUnits = New WDABase
                            wdaUnits.OpenConnection("")
                            ' The version is already a number produced by Val, so it is inserted
                            ' without quotes.
                            wdaUnits.SQL = "Select [Level],[Credits] from [Units] where [Code] = '" & Replace(sUnitcode, "'", "''") & "' and [Version] = " & _
                                        sUnitversion

                            wdaUnits.InitialiseCommand()
                            wdaUnits.InitialiseDataAdapter()

                            tblUnits = New DataTable
                            wdaUnits.FillDataTable(tblUnits)
                            If tblUnits.Rows.Count > 0 Then
                                grdsds.Cell(iCount, 3).Text = "" & tblUnits.Rows(0).Item(0)
                                iResult = Val("" & tblUnits.Rows(0).Item(0))
                                grdsds.Cell(iCount, 11).Text = "" & tblUnits.Rows(0).Item(1)
                                bFound = True
                            End If
                            tblUnits.Dispose()
                            wdaUnits.Dispose()
                            ' Same any-version fallback as in the export branch.
                            If Not bFound Then
                                'any version
                                wdaUnits = New WDABase
                                wdaUnits.OpenConnection("")

                                wdaUnits.SQL = "Select [Level],[Credits] from [Units] where [Code] = '" & Replace(sUnitcode, "'", "''") & "'"

                                wdaUnits.InitialiseCommand()
                                wdaUnits.InitialiseDataAdapter()

                                tblUnits = New DataTable
                                wdaUnits.FillDataTable(tblUnits)
                                If tblUnits.Rows.Count > 0 Then
                                    grdsds.Cell(iCount, 3).Text = "" & tblUnits.Rows(0).Item(0)
                                    iResult = Val("" & tblUnits.Rows(0).Item(0))
                                    grdsds.Cell(iCount, 11).Text = "" & tblUnits.Rows(0).Item(1)
                                End If
                                tblUnits.Dispose()
                                wdaUnits.Dispose()
                            End If
                            'Now get Pathways and work out graphing
                            sVPs = ""
                            ' Pathway marking and credit totals follow the same rules as in the
                            ' export branch.
                            If iResult > 1 Then
                                If sUnitcode <> "" Then
                                    If ivpcount > 0 Then
                                        For iCount3 = 1 To ivpcount
                                            If vps(0, iCount3) = sUnitcode Then
                                                sVPs = vps(1, iCount3)
                                                Exit For
                                            End If
                                        Next iCount3

                                        If sVPs <> "" Then
                                            For iCount2 = 1 To 6
                                                If Mid(sVPs, iCount2, 1) <> " " Then
                                                    Select Case iCount2

                                                        Case 1
                                                            grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(246, 147, 29)
                                                        Case 2
                                                            grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(254, 243, 43)
                                                        Case 3
                                                            grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(214, 23, 42)
                                                        Case 4
                                                            grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(142, 197, 64)
                                                        Case 5
                                                            grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(27, 184, 217)
                                                        Case 6
                                                            grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(223, 60, 255)
                                                    End Select
                                                    'single path
                                                    iPaths(iCount2, 0) = iPaths(iCount2, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                                    If Val(Mid(sVPs, iCount2, 1)) > 1 Then
                                                        grdsds.Cell(iCount, iCount2 + 3).Text = "S"
                                                        'triple path
                                                        iPaths(iCount2, 1) = iPaths(iCount2, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                                    End If
                                                    If grdsds.Cell(iCount, 10).Text = "A" Or grdsds.Cell(iCount, 10).Text = "M" _
                                                    Or grdsds.Cell(iCount, 10).Text = "E" Then
                                                        If Mid(sVPs, iCount2, 1) <> " " Then
                                                            'single path
                                                            iAchieved(iCount2, 0) = iAchieved(iCount2, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                                        End If
                                                        If Val(Mid(sVPs, iCount2, 1)) > 1 Then
                                                            'triple path
                                                            iAchieved(iCount2, 1) = iAchieved(iCount2, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                                        End If
                                                    End If
                                                End If
                                            Next iCount2
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            'do not want to process this one, look for next
                        End If
                    Next iCount4
                End If
                ' Released whether or not any result rows were found.
                MUSACDataTable2.Dispose()
                MUSACDataAdapter2.Dispose()
                MUSACCommand2.Dispose()
                MUSACConnection2.Close()
                MUSACConnection2.Dispose()

            End If
        End If
        'go into 'Missing Standards' table and get all records - put on record of kamar units
        'get nsn from access for student and specify it in search
        wdaMissing = New WDABase
        wdaMissing.OpenConnection("")
        ' The NSID goes through Val and is then quoted as text, so leading zeros are dropped
        ' before matching StudentNSN.
        wdaMissing.SQL = "Select * from [Missing_Standards] where [StudentNSN] = '" & Val(sNSID) & "'"

        wdaMissing.InitialiseCommand()
        wdaMissing.InitialiseDataAdapter()

        tblMissing = New DataTable
        wdaMissing.FillDataTable(tblMissing)
        ' This source runs whichever first source was used, including when neither was set up.
        If tblMissing.Rows.Count > 0 Then
            For iCount4 = 0 To tblMissing.Rows.Count - 1
                ' Columns are read by position: 2 code, 3 version, 4 level, 5 credits, 6 result.
                sUnitcode = "" & tblMissing.Rows(iCount4).Item(2)
                sUnitversion = "" & tblMissing.Rows(iCount4).Item(3)
                sResults = "" & tblMissing.Rows(iCount4).Item(6)
                If sResults <> "X" Then
                    'knock out any that are not achieved i.e. Xs

                    bMissingStandardAlreadyOnList = False

                    ' Only the code is compared, so a code already listed under another version
                    ' still counts as present and is skipped.
                    If iCount > 0 Then
                        For iCount2 = 1 To iCount
                            If grdsds.Cell(iCount2, 1).Text = sUnitcode Then
                                bMissingStandardAlreadyOnList = True
                                Exit For
                            End If
                        Next iCount2
                    End If

                    ' For a new code, level and credits come from this table directly and are not
                    ' looked up in Units.
                    If Not bMissingStandardAlreadyOnList Then

                        iCount += 1
                        grdsds.Rows = iCount + 1
                        grdsds.Cell(iCount, 1).Text = "" & tblMissing.Rows(iCount4).Item(2)
                        grdsds.Cell(iCount, 2).Text = "" & tblMissing.Rows(iCount4).Item(3)
                        grdsds.Cell(iCount, 3).Text = "" & tblMissing.Rows(iCount4).Item(4)
                        iResult = Val("" & tblMissing.Rows(iCount4).Item(4))
                        grdsds.Cell(iCount, 10).Text = "" & tblMissing.Rows(iCount4).Item(6)
                        grdsds.Cell(iCount, 11).Text = "" & tblMissing.Rows(iCount4).Item(5)
                        'Now get Pathways and work out graphing
                        sVPs = ""
                        ' Same gating as above, combined into one test: a code, a loaded vps
                        ' table, and a level above 1.
                        If Not sUnitcode = "" And ivpcount > 0 And iResult > 1 Then
                            For iCount2 = 1 To ivpcount
                                If vps(0, iCount2) = sUnitcode Then
                                    sVPs = vps(1, iCount2)
                                    Exit For
                                End If
                            Next iCount2

                            If sVPs <> "" Then
                                For iCount2 = 1 To 6
                                    ' Pathway columns and totals are handled exactly as for the
                                    ' first sources.
                                    If Mid(sVPs, iCount2, 1) <> " " Then
                                        Select Case iCount2

                                            Case 1
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(246, 147, 29)
                                            Case 2
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(254, 243, 43)
                                            Case 3
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(214, 23, 42)
                                            Case 4
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(142, 197, 64)
                                            Case 5
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(27, 184, 217)
                                            Case 6
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(223, 60, 255)
                                        End Select
                                        'single path
                                        iPaths(iCount2, 0) = iPaths(iCount2, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                        If Val(Mid(sVPs, iCount2, 1)) > 1 Then
                                            grdsds.Cell(iCount, iCount2 + 3).Text = "S"
                                            'triple path
                                            iPaths(iCount2, 1) = iPaths(iCount2, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                        End If
                                        If grdsds.Cell(iCount, 10).Text = "A" Or grdsds.Cell(iCount, 10).Text = "M" _
                                        Or grdsds.Cell(iCount, 10).Text = "E" Then
                                            If Mid(sVPs, iCount2, 1) <> " " Then
                                                'single path
                                                iAchieved(iCount2, 0) = iAchieved(iCount2, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                            End If
                                            If Val(Mid(sVPs, iCount2, 1)) > 1 Then
                                                'triple path
                                                iAchieved(iCount2, 1) = iAchieved(iCount2, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                            End If
                                        End If
                                    End If
                                Next iCount2
                            End If
                        End If
                    End If
                End If
            Next iCount4
        End If
        ' Missing-standards objects are released before the placement lookup.
        tblMissing.Dispose()
        wdaMissing.Dispose()

        'go into placements table and get placement id with current one entered
        wdaPlacement = New WDABase
        wdaPlacement.OpenConnection("")
        ' Both IDs are numeric and must both match, so a placement of another student is never
        ' picked.
        wdaPlacement.SQL = "Select * from [Placements] where [Student ID] = " & lCurrid & " and [ID] = " & lPlacementID

        wdaPlacement.InitialiseCommand()
        wdaPlacement.InitialiseDataAdapter()

        tblPlacement = New DataTable
        wdaPlacement.FillDataTable(tblPlacement)
        ' Column 3 of the first matching placement becomes the key for the course query further
        ' down.
        If tblPlacement.Rows.Count > 0 Then
            sPlacement = "" & tblPlacement.Rows(0).Item(3)
        Else
            ' This fallback text is still used as the course filter, so courses are selected only
            ' if their Placement ID equals it.
            sPlacement = "No placement selected"
        End If
        tblPlacement.Dispose()
        wdaPlacement.Dispose()

        'go into 'placement units' table and get for student
        wdaPlacementunit = New WDABase
        wdaPlacementunit.OpenConnection("")
        ' Placement units are filtered by the numeric placement ID, not by the placement text used
        ' for courses.
        wdaPlacementunit.SQL = "Select * from [Placement units] where [Student ID] = " & lCurrid & " and [Placement ID] = " & lPlacementID

        wdaPlacementunit.InitialiseCommand()
        wdaPlacementunit.InitialiseDataAdapter()

        tblPlacementunit = New DataTable
        wdaPlacementunit.FillDataTable(tblPlacementunit)
        If tblPlacementunit.Rows.Count > 0 Then
            For iCount4 = 0 To tblPlacementunit.Rows.Count - 1
                ' Columns by position: 3 code, 4 version, 6 level, 7 credits, 11 result.
                sUnitcode = "" & tblPlacementunit.Rows(iCount4).Item(3)
                sUnitversion = "" & tblPlacementunit.Rows(iCount4).Item(4)
                sResults = "" & tblPlacementunit.Rows(iCount4).Item(11)
                If sResults <> "X" Then
                    'knock out any that are not achieved i.e. Xs

                    bMissingStandardAlreadyOnList = False

                    ' Codes already on the grid from any earlier source are skipped.
                    If iCount > 0 Then
                        For iCount2 = 1 To iCount
                            If grdsds.Cell(iCount2, 1).Text = sUnitcode Then
                                bMissingStandardAlreadyOnList = True
                                Exit For
                            End If
                        Next iCount2
                    End If

                    If Not bMissingStandardAlreadyOnList Then

                        iCount += 1
                        grdsds.Rows = iCount + 1
                        grdsds.Cell(iCount, 1).Text = "" & tblPlacementunit.Rows(iCount4).Item(3)
                        grdsds.Cell(iCount, 2).Text = "" & tblPlacementunit.Rows(iCount4).Item(4)
                        ' Level and credits come from this table, and level sets iResult for the
                        ' pathway test.
                        grdsds.Cell(iCount, 3).Text = "" & tblPlacementunit.Rows(iCount4).Item(6)
                        iResult = Val("" & tblPlacementunit.Rows(iCount4).Item(6))
                        grdsds.Cell(iCount, 10).Text = "" & tblPlacementunit.Rows(iCount4).Item(11)
                        grdsds.Cell(iCount, 11).Text = "" & tblPlacementunit.Rows(iCount4).Item(7)
                        'Now get Pathways and work out graphing
                        sVPs = ""
                        ' Same pathway gating and marking as the missing-standards source.
                        If Not sUnitcode = "" And ivpcount > 0 And iResult > 1 Then
                            For iCount2 = 1 To ivpcount
                                If vps(0, iCount2) = sUnitcode Then
                                    sVPs = vps(1, iCount2)
                                    Exit For
                                End If
                            Next iCount2

                            If sVPs <> "" Then
                                For iCount2 = 1 To 6
                                    If Mid(sVPs, iCount2, 1) <> " " Then
                                        Select Case iCount2

                                            Case 1
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(246, 147, 29)
                                            Case 2
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(254, 243, 43)
                                            Case 3
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(214, 23, 42)
                                            Case 4
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(142, 197, 64)
                                            Case 5
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(27, 184, 217)
                                            Case 6
                                                grdsds.Cell(iCount, iCount2 + 3).BackColor = Color.FromArgb(223, 60, 255)
                                        End Select
                                        'single path
                                        iPaths(iCount2, 0) = iPaths(iCount2, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                        If Val(Mid(sVPs, iCount2, 1)) > 1 Then
                                            grdsds.Cell(iCount, iCount2 + 3).Text = "S"
                                            'triple path
                                            iPaths(iCount2, 1) = iPaths(iCount2, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                        End If
                                        If grdsds.Cell(iCount, 10).Text = "A" Or grdsds.Cell(iCount, 10).Text = "M" _
                                        Or grdsds.Cell(iCount, 10).Text = "E" Then
                                            If Mid(sVPs, iCount2, 1) <> " " Then
                                                'single path
                                                iAchieved(iCount2, 0) = iAchieved(iCount2, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                            End If
                                            If Val(Mid(sVPs, iCount2, 1)) > 1 Then
                                                'triple path
                                                iAchieved(iCount2, 1) = iAchieved(iCount2, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                            End If
                                        End If
                                    End If
                                Next iCount2
                            End If
                        End If
                    End If
                End If
            Next iCount4
        End If
        ' Placement-unit objects are released before the course queries.
        tblPlacementunit.Dispose()
        wdaPlacementunit.Dispose()

        'go into courses table and get all courses for that placement name
        'get course units for each based on subject name

        wdaCourse = New WDABase
        wdaCourse.OpenConnection("")
        ' Placement ID is compared here as quoted text against the placement value, unlike the
        ' numeric placement ID used above.
        wdaCourse.SQL = "Select * from [Student courses] where [Student ID] = " & lCurrid & " and [Placement ID] = '" & Replace(sPlacement, "'", "''") & "'"

        wdaCourse.InitialiseCommand()
        wdaCourse.InitialiseDataAdapter()

        tblCourse = New DataTable
        wdaCourse.FillDataTable(tblCourse)
        If tblCourse.Rows.Count > 0 Then
            ' Each course of the student runs its own query for that course's units.
            For iCount4 = 0 To tblCourse.Rows.Count - 1

                wdaCourseunit = New WDABase
                wdaCourseunit.OpenConnection("")
                ' Column 2 of the course row is used as the Course ID, inserted without quotes.
                wdaCourseunit.SQL = "Select * from [Student course units] where [Student ID] = " & lCurrid & " and [Course ID] = " & tblCourse.Rows(iCount4).Item(2)
                wdaCourseunit.InitialiseCommand()
                wdaCourseunit.InitialiseDataAdapter()

                tblCourseunit = New DataTable
                wdaCourseunit.FillDataTable(tblCourseunit)
                If tblCourseunit.Rows.Count > 0 Then
                    For iCount2 = 0 To tblCourseunit.Rows.Count - 1
                        ' Columns by position: 3 code, 4 version, 6 level, 7 credits, 8 result.
                        sUnitcode = "" & tblCourseunit.Rows(iCount2).Item(3)
                        sUnitversion = "" & tblCourseunit.Rows(iCount2).Item(4)
                        sResults = "" & tblCourseunit.Rows(iCount2).Item(8)
                        If sResults <> "X" Then
                            'knock out any that are not achieved i.e. Xs

                            bMissingStandardAlreadyOnList = False

                            If iCount > 0 Then
                                ' iCount3 is used here and in the pathway loops because iCount2 is
                                ' driving the course-unit rows. Reusing iCount2 would lose the
                                ' outer loop's position.
                                For iCount3 = 1 To iCount
                                    If grdsds.Cell(iCount3, 1).Text = sUnitcode Then
                                        bMissingStandardAlreadyOnList = True
                                        Exit For
                                    End If
                                Next iCount3
                            End If

                            If Not bMissingStandardAlreadyOnList Then

                                iCount += 1
                                grdsds.Rows = iCount + 1
                                grdsds.Cell(iCount, 1).Text = "" & tblCourseunit.Rows(iCount2).Item(3)
                                grdsds.Cell(iCount, 2).Text = "" & tblCourseunit.Rows(iCount2).Item(4)
                                grdsds.Cell(iCount, 3).Text = "" & tblCourseunit.Rows(iCount2).Item(6)
                                iResult = Val("" & tblCourseunit.Rows(iCount2).Item(6))
                                grdsds.Cell(iCount, 10).Text = "" & tblCourseunit.Rows(iCount2).Item(8)
                                grdsds.Cell(iCount, 11).Text = "" & tblCourseunit.Rows(iCount2).Item(7)
                                'Now get Pathways and work out graphing
                                sVPs = ""
                                If Not sUnitcode = "" And ivpcount > 0 And iResult > 1 Then
                                    For iCount3 = 1 To ivpcount
                                        If vps(0, iCount3) = sUnitcode Then
                                            sVPs = vps(1, iCount3)
                                            Exit For
                                        End If
                                    Next iCount3

                                    If sVPs <> "" Then
                                        ' Pathway n still maps to grid column n+3 and to row n of
                                        ' the totals.
                                        For iCount3 = 1 To 6
                                            If Mid(sVPs, iCount3, 1) <> " " Then
                                                Select Case iCount3

                                                    Case 1
                                                        grdsds.Cell(iCount, iCount3 + 3).BackColor = Color.FromArgb(246, 147, 29)
                                                    Case 2
                                                        grdsds.Cell(iCount, iCount3 + 3).BackColor = Color.FromArgb(254, 243, 43)
                                                    Case 3
                                                        grdsds.Cell(iCount, iCount3 + 3).BackColor = Color.FromArgb(214, 23, 42)
                                                    Case 4
                                                        grdsds.Cell(iCount, iCount3 + 3).BackColor = Color.FromArgb(142, 197, 64)
                                                    Case 5
                                                        grdsds.Cell(iCount, iCount3 + 3).BackColor = Color.FromArgb(27, 184, 217)
                                                    Case 6
                                                        grdsds.Cell(iCount, iCount3 + 3).BackColor = Color.FromArgb(223, 60, 255)
                                                End Select
                                                'single path
                                                iPaths(iCount3, 0) = iPaths(iCount3, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                                If Val(Mid(sVPs, iCount3, 1)) > 1 Then
                                                    grdsds.Cell(iCount, iCount3 + 3).Text = "S"
                                                    'triple path
                                                    iPaths(iCount3, 1) = iPaths(iCount3, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                                End If
                                                If grdsds.Cell(iCount, 10).Text = "A" Or grdsds.Cell(iCount, 10).Text = "M" _
                                                Or grdsds.Cell(iCount, 10).Text = "E" Then
                                                    If Mid(sVPs, iCount3, 1) <> " " Then
                                                        'single path
                                                        iAchieved(iCount3, 0) = iAchieved(iCount3, 0) + Val(grdsds.Cell(iCount, 11).Text)
                                                    End If
                                                    If Val(Mid(sVPs, iCount3, 1)) > 1 Then
                                                        'triple path
                                                        iAchieved(iCount3, 1) = iAchieved(iCount3, 1) + Val(grdsds.Cell(iCount, 11).Text)
                                                    End If
                                                End If
                                            End If
                                        Next iCount3
                                    End If
                                End If
                            End If
                        End If
                    Next iCount2
                End If
                ' A new adapter and table are made and released for every course.
                tblCourseunit.Dispose()
                wdaCourseunit.Dispose()
            Next iCount4
        End If
        tblCourse.Dispose()
        wdaCourse.Dispose()

        'sort grid
        If iCount > 1 Then
            ' Sorts the data rows by unit code, and runs only when there are at least two to
            ' order.
            grdsds.Column(1).Sort(FlexCell.SortEnum.Ascending)
        End If

        ' Adds one empty row below the last unit row. Rows is only assigned when a unit is added,
        ' so if no unit was found the grid keeps its earlier row count plus this one.
        grdsds.Rows = grdsds.Rows + 1

        ' iPaths and iAchieved are complete at this point. This step is skipped only when the
        ' export file is in the old format.
        calculate_literacy_and_numeracy(grdsds)

    End Sub

#End Region

End Module
End Namespace
