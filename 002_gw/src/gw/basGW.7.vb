' Applies data and schema changes to the placement database: it remaps Area of Study values onto a
' fixed category list, renames a table, normalises a Pathway value, adds missing Placements
' columns, prunes cost detail entries and seeds two template documents. Most routines open a
' WDABase for a single query or update and dispose it straight after. The column checks instead
' open their own OleDb connection, probe for a column, and alter the table only when the probe
' throws. The area remap depends on order: the unmatched ID list is built first, each remap block
' strikes its IDs from that list, and only the IDs left over are cleared and counted. add_2_docs
' fills the module-level sDocDetails array completely before each save_document call.
Namespace gw
Partial Module basGW
    Private b As Integer

    ''' <summary>
    ''' Remaps old Area of Study values onto the category list saved below. It then clears the area
    ''' of every placement that none of the remaps touched and whose area is not already in that
    ''' list, and reports how many were cleared.
    ''' </summary>
    Public Sub adjust_categories()
        Dim s As String
        Dim oColData As DataTable
        Dim i As Integer
        Dim adj As DataTable
        Dim adj1 As DataTable
        Dim adj2 As DataTable
        Dim adj3 As DataTable
        Dim adj4 As DataTable
        Dim adj5 As DataTable
        Dim adj6 As DataTable
        Dim pos As Integer
        Dim sid As String
        Dim oWDA As WDABase
        Dim oWDA1 As WDABase
        Dim oWDA2 As WDABase
        Dim oWDA3 As WDABase
        Dim oWDA4 As WDABase
        Dim oWDA5 As WDABase
        Dim oWDA6 As WDABase
        Dim oWDA7 As WDABase
        Dim oWDA8 As WDABase
        Dim oWDA9 As WDABase
        Dim count As Integer
        Dim Str As String
        Dim areas As String
        ' s starts as a lone separator and every ID is appended followed by "|", so each ID sits
        ' between two separators (for example "|12|34|"). A search for "|3|" then cannot match
        ' inside "|34|".
        s = "|"
        count = 0
        ' The list ends with "|" so that the last name, like every other, is followed by a
        ' separator for the whole-name lookup below. The same string is later saved as the default
        ' list.
        areas = "Mining|Manufacturing|Electricity, Gas, Water and Waste Services|Construction|Wholesale Trade|Retail Trade and Accommodation|Transport, Postal and Warehousing|Information Media and Telecommunications|Financial and Insurance Services|Rental, Hiring and Real Estate Services|Professional, Scientific, Technical, Administrative and Support Services|Public Administration and Safety|Education and Training|Health Care and Social Assistance|Arts, Recreation and Other Services|"

        'Get all the 'Areas of Study' and save them in a delimited string
        oWDA = New WDABase
        oWDA.OpenConnection("")
        ' The ID list must be read before any remap. IDs are struck from it as they are
        ' remapped, and whatever remains is cleared at the end.
        oWDA.SQL = "Select [ID], [Area of Study] from [Placements]"
        oWDA.InitialiseCommand()
        oWDA.InitialiseDataAdapter()
        oColData = New DataTable
        oWDA.FillDataTable(oColData)
        If oColData.Rows.Count > 0 Then
            For i = 0 To oColData.Rows.Count - 1
                ' Wrapping both sides in separators makes this a whole-name match. "Retail"
                ' becomes "|Retail|", which is not found even though "Retail Trade and
                ' Accommodation" is in the list, so that placement's ID is recorded. A placement
                ' whose area is already an empty string gives "||", which never occurs in the
                ' list, so it is recorded too.
                If InStr("|" & areas, "|" & oColData.Rows(i).Item(1) & "|") = 0 Then
                    ' Only IDs whose current area is outside the new list are kept. Placements
                    ' already on a valid category never enter s and are left untouched by the
                    ' clearing step at the end.
                    s = s & oColData.Rows(i).Item(0) & "|"
                End If
            Next
        End If
        oColData.Dispose()
        oWDA.Dispose()

        'Set up the default 'Areas of Study' values
        save_default("Areas of Study", areas)

        'Check the new 'Areas of Study' against the old values and if there are placements with values in the old list which are not in the new list, combine them together into one of the new list

        'Agriculture, Forestry and Fishing
        oWDA1 = New WDABase
        oWDA1.OpenConnection("")
        ' Each block from here follows the same pattern. It selects the IDs holding any of the
        ' listed old names, updates each row by ID to one new category, and strikes that ID from s
        ' so the final pass does not clear it.
        oWDA1.SQL = "Select [ID] from [Placements] where [Area of Study] = 'Agriculture' or [Area of Study] = 'Forestry' or [Area of Study] = 'Fishing' or [Area of Study] = 'Horticulture'"
        oWDA1.InitialiseCommand()
        oWDA1.InitialiseDataAdapter()
        adj = New DataTable
        oWDA1.FillDataTable(adj)
        If adj.Rows.Count > 0 Then
            For i = 0 To adj.Rows.Count - 1
                ' The ID is concatenated without quotes, so the statement expects a numeric ID
                ' value.
                Str = "Update [Placements] set [Area of Study] = 'Agriculture, Forestry and Fishing' where [ID] = " & adj.Rows(i).Item(0)
                oWDA = New WDABase
                ' Each row update uses its own WDABase, created and disposed around the single
                ' statement, separate from the WDABase that is reading the selected IDs.
                oWDA.update(Str)
                oWDA.Dispose()
                ' The search includes both separators, so only the exact ID is found, never a
                ' longer ID that contains it.
                pos = InStr(s, "|" & adj.Rows(i).Item(0) & "|")
                If pos > 0 Then
                    ' The first pos-1 characters are kept, together with the last
                    ' Len(s)-pos-Len(id) characters, which drops the leading "|" plus the ID and
                    ' keeps the following separator. For example, with s "|12|34|" and ID 12, pos
                    ' is 1, 7-1-2 = 4 characters are kept from the end, and s becomes "|34|".
                    s = sLeft(s, pos - 1) & sRight(s, Len(s) - pos - Len(adj.Rows(i).Item(0)))
                End If
            Next
        End If
        adj.Dispose()
        oWDA1.Dispose()


        'Financial and Insurance Services
        oWDA2 = New WDABase
        oWDA2.OpenConnection("")
        oWDA2.SQL = "Select [ID] from [Placements] where [Area of Study] = 'Banking'"
        oWDA2.InitialiseCommand()
        oWDA2.InitialiseDataAdapter()
        adj1 = New DataTable
        oWDA2.FillDataTable(adj1)
        If adj1.Rows.Count > 0 Then
            For i = 0 To adj1.Rows.Count - 1
                Str = "Update [Placements] set [Area of Study] = 'Financial and Insurance Services' where [ID] = " & adj1.Rows(i).Item(0)
                oWDA = New WDABase
                oWDA.update(Str)
                oWDA.Dispose()
                pos = InStr(s, "|" & adj1.Rows(i).Item(0) & "|")
                If pos > 0 Then
                    s = sLeft(s, pos - 1) & sRight(s, Len(s) - pos - Len(adj1.Rows(i).Item(0)))
                End If
            Next
        End If
        adj1.Dispose()
        oWDA2.Dispose()

        'Construction
        oWDA3 = New WDABase
        oWDA3.OpenConnection("")
        oWDA3.SQL = "Select [ID] from [Placements] where [Area of Study] = 'Building' or  [Area of Study] = 'Building and Construction'"
        oWDA3.InitialiseCommand()
        oWDA3.InitialiseDataAdapter()
        adj2 = New DataTable
        oWDA3.FillDataTable(adj2)
        If adj2.Rows.Count > 0 Then
            For i = 0 To adj2.Rows.Count - 1
                Str = "Update [Placements] set [Area of Study] = 'Construction' where [ID] = " & adj2.Rows(i).Item(0)
                oWDA = New WDABase
                oWDA.update(Str)
                oWDA.Dispose()
                pos = InStr(s, "|" & adj2.Rows(i).Item(0) & "|")
                If pos > 0 Then
                    s = sLeft(s, pos - 1) & sRight(s, Len(s) - pos - Len(adj2.Rows(i).Item(0)))
                End If
            Next
        End If
        adj2.Dispose()
        oWDA3.Dispose()

        'Information Media and Telecommunications
        oWDA4 = New WDABase
        oWDA4.OpenConnection("")
        oWDA4.SQL = "Select [ID] from [Placements] where [Area of Study] = 'Computing'"
        oWDA4.InitialiseCommand()
        oWDA4.InitialiseDataAdapter()
        adj3 = New DataTable
        oWDA4.FillDataTable(adj3)
        If adj3.Rows.Count > 0 Then
            For i = 0 To adj3.Rows.Count - 1
                Str = "Update [Placements] set [Area of Study] = 'Information Media and Telecommunications' where [ID] = " & adj3.Rows(i).Item(0)
                oWDA = New WDABase
                oWDA.update(Str)
                oWDA.Dispose()
                pos = InStr(s, "|" & adj3.Rows(i).Item(0) & "|")
                If pos > 0 Then
                    s = sLeft(s, pos - 1) & sRight(s, Len(s) - pos - Len(adj3.Rows(i).Item(0)))
                End If
            Next
        End If
        adj3.Dispose()
        oWDA4.Dispose()

        'Education and Training
        oWDA5 = New WDABase
        oWDA5.OpenConnection("")
        oWDA5.SQL = "Select [ID] from [Placements] where [Area of Study] = 'Early Childhood Education' or [Area of Study] = 'Education'"
        oWDA5.InitialiseCommand()
        oWDA5.InitialiseDataAdapter()
        adj4 = New DataTable
        oWDA5.FillDataTable(adj4)
        If adj4.Rows.Count > 0 Then
            For i = 0 To adj4.Rows.Count - 1
                Str = "Update [Placements] set [Area of Study] = 'Education and Training' where [ID] = " & adj4.Rows(i).Item(0)
                oWDA = New WDABase
                oWDA.update(Str)
                oWDA.Dispose()
                pos = InStr(s, "|" & adj4.Rows(i).Item(0) & "|")
                If pos > 0 Then
                    s = sLeft(s, pos - 1) & sRight(s, Len(s) - pos - Len(adj4.Rows(i).Item(0)))
                End If
            Next
        End If
        adj4.Dispose()
        oWDA5.Dispose()

        'Health Care and Social Assistance
        oWDA6 = New WDABase
        oWDA6.OpenConnection("")
        oWDA6.SQL = "Select [ID] from [Placements] where [Area of Study] = 'Health and Fitness' or [Area of Study] = 'Healthcare'"
        oWDA6.InitialiseCommand()
        oWDA6.InitialiseDataAdapter()
        adj5 = New DataTable
        oWDA6.FillDataTable(adj5)
        If adj5.Rows.Count > 0 Then
            For i = 0 To adj5.Rows.Count - 1
                Str = "Update [Placements] set [Area of Study] = 'Health Care and Social Assistance' where [ID] = " & adj5.Rows(i).Item(0)
                oWDA = New WDABase
                oWDA.update(Str)
                oWDA.Dispose()
                pos = InStr(s, "|" & adj5.Rows(i).Item(0) & "|")
                If pos > 0 Then
                    s = sLeft(s, pos - 1) & sRight(s, Len(s) - pos - Len(adj5.Rows(i).Item(0)))
                End If
            Next
        End If
        adj5.Dispose()
        oWDA6.Dispose()

        'Information Media and Telecommunications
        oWDA7 = New WDABase
        oWDA7.OpenConnection("")
        ' This is a second group of old names that map to the same category as the Computing block
        ' above. Its IDs are struck from s in the same way.
        oWDA7.SQL = "Select [ID] from [Placements] where [Area of Study] = 'IT' or [Area of Study] = 'Radio'"
        oWDA7.InitialiseCommand()
        oWDA7.InitialiseDataAdapter()
        adj6 = New DataTable
        oWDA7.FillDataTable(adj6)
        If adj6.Rows.Count > 0 Then
            For i = 0 To adj6.Rows.Count - 1
                Str = "Update [Placements] set [Area of Study] = 'Information Media and Telecommunications' where [ID] = " & adj6.Rows(i).Item(0)
                oWDA = New WDABase
                oWDA.update(Str)
                oWDA.Dispose()
                pos = InStr(s, "|" & adj6.Rows(i).Item(0) & "|")
                If pos > 0 Then
                    s = sLeft(s, pos - 1) & sRight(s, Len(s) - pos - Len(adj6.Rows(i).Item(0)))
                End If
            Next
        End If
        adj6.Dispose()
        oWDA7.Dispose()

        'Retail Trade and Accommodation
        oWDA8 = New WDABase
        oWDA8.OpenConnection("")
        oWDA8.SQL = "Select [ID] from [Placements] where [Area of Study] = 'Retail'"
        oWDA8.InitialiseCommand()
        oWDA8.InitialiseDataAdapter()
        ' adj6 is reused here after being disposed above. A fresh DataTable is assigned, so no
        ' rows from the previous block carry over.
        adj6 = New DataTable
        oWDA8.FillDataTable(adj6)
        If adj6.Rows.Count > 0 Then
            For i = 0 To adj6.Rows.Count - 1
                Str = "Update [Placements] set [Area of Study] = 'Retail Trade and Accommodation' where [ID] = " & adj6.Rows(i).Item(0)
                oWDA = New WDABase
                oWDA.update(Str)
                oWDA.Dispose()
                pos = InStr(s, "|" & adj6.Rows(i).Item(0) & "|")
                If pos > 0 Then
                    s = sLeft(s, pos - 1) & sRight(s, Len(s) - pos - Len(adj6.Rows(i).Item(0)))
                End If
            Next
        End If
        adj6.Dispose()
        oWDA8.Dispose()

        'Check for missing catergories
        If sLeft(s, 1) = "|" Then s = sRight(s, Len(s) - 1)  'Remove leading separator if it exists
        pos = InStr(s, "|")
        While pos > 0
            ' For example, with s "34|56|" the first pass takes sid "34" and leaves "56|". The
            ' second pass takes "56" and leaves "", so count ends at 2.
            sid = sLeft(s, pos - 1)
            s = sRight(s, Len(s) - pos)
            oWDA9 = New WDABase
            oWDA9.update("Update [Placements] Set [Area of Study] = '' where [Id] = " & sid)
            oWDA9.Dispose()
            pos = InStr(s, "|")
            ' count gives the number of placements cleared here, not the number of distinct old
            ' area names, and it is shown to the user below.
            count = count + 1
        End While
        Dim ss As String
        ' vbCr separates the sentences of the message box. The unmatched sentence is added only
        ' when at least one placement was cleared.
        ss = "The 'Area of Study' options have been replaced with those specified by the TEC." & vbCr
        If count > 0 Then
            ss = ss & count & " of your 'Areas of Study' were unable to be matched and" & " have been removed from your placements." & vbCr & "Please visit each of your placements to respecify any " & "missing 'Area of Study' entries."
        End If
        ss = ss & vbCr & "This change has been made to simplify the completion of the new TEC Report spreadsheet."
        MsgBox(ss)
    End Sub
    ''' <summary>
    ''' Renames the Standards table to Missing_Standards. Any error from the rename is caught and
    ''' ignored, and the WDABase is disposed on both the success and the failure path.
    ''' </summary>
    Public Sub Update_standards()
        Dim O As WDABase
        O = New WDABase
        Try
            O.update("Rename Table [Standards] to [Missing_Standards]")
            O.Dispose()
        Catch
            O.Dispose()
        End Try
    End Sub
    Private Sub Service_Industries()
        Dim O As WDABase
        O = New WDABase
        ' The Where clause selects only the lower-case "industries" spelling and rewrites it to
        ' the capitalised form used elsewhere.
        O.update("Update [Placements] set [Pathway] = 'Service Industries' where [Pathway] = 'Service industries'")
        O.Dispose()
    End Sub
    ''' <summary>
    ''' Adds the Outcome-Employment, Outcome-Education and TPF columns to Placements when a probe
    ''' query on Outcome-Employment fails. When the probe succeeds the routine returns early with no
    ''' schema change.
    ''' </summary>
    Private Sub Oct_2015_for_TEC()
        Dim oConn As OleDb.OleDbConnection
        Dim str As String
        Dim ocmd As OleDb.OleDbCommand
        Dim outcome_employment As Integer
        ' A dedicated OleDb connection to the database file named by dbname is used here, because
        ' the ALTER TABLE statements run directly on it rather than through WDABase.
        oConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        oConn.Open()
        Try
            str = "Select [Outcome-Employment] from [Placements]"
            ocmd = New OleDb.OleDbCommand(str, oConn)
            ' The probe relies only on whether the Select throws. The value returned by
            ' ExecuteNonQuery is not used to decide anything.
            outcome_employment = ocmd.ExecuteNonQuery
            ocmd.Dispose()
            oConn.Close()
            oConn.Dispose()
            ' On the success path the connection is closed here, so the close at the end of the
            ' routine is reached only after the Catch branch finishes without rethrowing.
            Exit Sub
        Catch ex As Exception
            Try
                str = "ALTER TABLE [Placements] ADD [Outcome-Employment] varchar(50)"
                ocmd = New OleDb.OleDbCommand(str, oConn)
                ocmd.ExecuteNonQuery()
                ocmd.Dispose()
            Catch ex2 As Exception
                ' A failure to add Outcome-Employment is only shown to the user. It does not stop
                ' the attempt to add the other two columns.
                MsgBox("Error : " & ex2.Message)
            End Try
            ' Errors from this and the next ALTER close the connection and then pass to the
            ' caller.
            Try
                str = "ALTER TABLE [Placements] ADD [Outcome-Education] varchar(50)"
                ocmd = New OleDb.OleDbCommand(str, oConn)
                ocmd.ExecuteNonQuery()
                ocmd.Dispose()
                ' TPF is a one-character column whose default is 'N', so that default value
                ' applies to rows that do not set the column.
                str = "ALTER TABLE [Placements] ADD [TPF] varchar(1) DEFAULT 'N'"
                ocmd = New OleDb.OleDbCommand(str, oConn)
                ocmd.ExecuteNonQuery()
                ocmd.Dispose()
            Catch ex3 As Exception
                oConn.Close()
                oConn.Dispose()
                Throw
            End Try
        End Try
        oConn.Close()
        oConn.Dispose()
    End Sub

    Private Sub check_student_costs()
        Dim s As String
        Dim t As String
        Dim p As String
        Dim ti As String
        Dim i As Integer
        Dim pos As Integer
        Dim oColData As DataTable
        Dim oWDA As WDABase
        Dim cost1 As Decimal
        t = ""
        ' Walks a fixed set of twelve cost Type codes. Each pass selects the code, reads the
        ' Details of the first matching Costs row, and rewrites it without entries containing
        ' parentheses.
        For i = 1 To 12
            Select Case i
                Case 1
                    ti = "WCoordadmin"
                Case 2
                    ti = "WCoord"
                Case 3
                    ti = "WAdmin"
                Case 4
                    ti = "WTransport"
                Case 5
                    ti = "WResources"
                Case 6
                    ti = "WAssessment"
                Case 7
                    ti = "WEquipment"
                Case 8
                    ti = "WBroker"
                Case 9
                    ti = "WPromotion"
                Case 10
                    ti = "WCapital"
                Case 11
                    ti = "WRelief"
                Case 12
                    ti = "WOther"
            End Select
            'Load the data from the costs matching this type
            oWDA = New WDABase
            oWDA.OpenConnection("")
            oWDA.SQL = "Select [Details] from [Costs] where [Type] = '" & ti & "'"
            oWDA.InitialiseCommand()
            oWDA.InitialiseDataAdapter()
            oColData = New DataTable
            oWDA.FillDataTable(oColData)
            If oColData.Rows.Count > 0 Then
                ' Prefixing "" turns a null Details value into an empty string before Trim. A null
                ' therefore takes the same path as an empty field.
                t = Trim("" & oColData.Rows(0).Item(0))
                p = ""
                ' A trailing "~" is added when missing, so the last entry is terminated like the
                ' others. For example, "A~B (x)" becomes "A~B (x)~" and the loop sees two entries.
                If sRight(t, 1) = "~" = False Then
                    t = t & "~"
                End If
                pos = InStr(t, "~")
                cost1 = 0
                While pos > 0
                    s = sLeft(t, pos - 1)
                    'Check that this is not a foreign student placement
                    If InStr(s, "(") = 0 And InStr(s, ")") = 0 And s <> "" Then
                        p = p & s & "~"
                    End If
                    t = sRight(t, Len(t) - pos)
                    pos = InStr(t, "~")
                End While
                ' p is compared with the untrimmed original. A Details value that lacked its
                ' trailing "~" therefore always differs from p, and it is written back even when
                ' no entry was removed. For an empty original, t becomes "~" and p stays "", so no
                ' update is made.
                If p <> ("" & oColData.Rows(0).Item(0)) Then
                    ' A single space is written instead of an empty string when every entry was
                    ' removed.
                    If p = "" Or p = "~" Then p = " "
                    Dim oWDA1 As WDABase
                    oWDA1 = New WDABase
                    ' The update matches on Type only, so every Costs row of this type receives
                    ' the rebuilt text, although only the first row was read.
                    oWDA1.update("Update [Costs] set [Details] = '" & twinapostrophes(p) & "' WHERE [Type] = '" & ti & "'")
                    oWDA1.Dispose()
                End If
            End If

            oColData.Dispose()
            ' The reading WDABase is closed and disposed on every pass, whether or not any row was
            ' found.
            oWDA.CloseConnection()
            oWDA.Dispose()
        Next
    End Sub
    ''' <summary>
    ''' Adds a BIT column named Print 13 to Placements if a probe Select on that column raises an
    ''' error.
    ''' </summary>
    Private Sub add_Print13()
        Dim ocmd As OleDb.OleDbCommand
        Dim str As String
        Dim signed As Integer
        Dim oConn As OleDb.OleDbConnection
        oConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        oConn.Open()
        ' From here any runtime error jumps to L0. A failed probe therefore skips the early Exit
        ' Sub and goes on to add the column.
        On Error GoTo L0
        str = "Select [Print 13] from [Placements]"
        ocmd = New OleDb.OleDbCommand(str, oConn)
        ' As in the column check above, only whether this Select throws matters. The value
        ' assigned to signed is not used afterwards.
        signed = ocmd.ExecuteNonQuery
        ocmd.Dispose()
        oConn.Close()
        oConn.Dispose()
        Exit Sub
L0:
        str = "ALTER TABLE [Placements] ADD [Print 13] BIT"
        ocmd = New OleDb.OleDbCommand(str, oConn)
        ' An error raised while the handler is active is not caught again by On Error GoTo L0. It
        ' passes to the caller, and the connection is left open in that case.
        ocmd.ExecuteNonQuery()
        ocmd.Dispose()
        oConn.Close()
        oConn.Dispose()
    End Sub
    ''' <summary>
    ''' Inserts two template documents, a placement agreement and an employer letter. Both are
    ''' inserted only when no document titled "Placement Agreement (New)" exists yet.
    ''' </summary>
    Private Sub add_2_docs()
        Dim oColData As DataTable
        Dim oWDA As WDABase
        Dim exists As Boolean
        'Add a couple of docs to the database - if they don't exist
        oWDA = New WDABase
        oWDA.OpenConnection("")
        oWDA.SQL = "Select [Title] from [Documents] where [Title] = 'Placement Agreement (New)'"
        oWDA.InitialiseCommand()
        oWDA.InitialiseDataAdapter()
        oColData = New DataTable
        oWDA.FillDataTable(oColData)
        ' Only the agreement's title is checked. When it is missing, the employer letter is
        ' inserted as well, whether or not a letter with that title already exists.
        exists = True
        If oColData.Rows.Count = 0 Then
            exists = False
        End If
        oColData.Dispose()
        oWDA.Dispose()
        If exists = False Then
            ' sDocDetails is reset and resized to indices 0 to 10. Slots 1 to 10 are filled before
            ' save_document is called, and slot 0 is left unset.
            sDocDetails = Nothing
            ReDim sDocDetails(10)
            sDocDetails(1) = "Placement Agreement (New)"
            sDocDetails(2) = "0"
            ' Slot 3 holds the full RTF body, built one line at a time with vbCr between lines.
            ' The escaped braces in \{Spec.col(n)\} make each token appear as literal text in the
            ' document rather than as an RTF group.
            sDocDetails(3) = "{\rtf1\fbidis\ansi\ansicpg1252\deff0\deflang5129{\fonttbl{\f0\fnil\fprq2\fcharset0 InterstateM;}{\f1\fnil\fprq2\fcharset0 InterstateML;}{\f2\fswiss\fprq2\fcharset0 Arial;}{\f3\fnil\fcharset0 Arial;}}" & vbCr
            sDocDetails(3) = sDocDetails(3) & "{\colortbl ;\red0\green0\blue0;}" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\viewkind4\uc1\pard\ltrpar\ri386\sl288\slmult1\cf1\lang3081\f0\fs36 Gateway Placement Agreement\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\ri567\f1\fs24\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Between  ........................................................................................\tab (School)\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "And \tab\{Spec.col(104)\} \tab\tab\tab\tab\tab\tab (Employer)\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "And\tab\{Spec.col(2)\} \{Spec.col(1)\} \tab\tab\tab\tab\tab (Student)\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\sb80\cf0\f2\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "  1.\tab The workplace learning will include the standards listed in the learning plan.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\fi-720\li720\sb80   2.\tab The employer will provide a learning environment that recognises the interests and welfare of the student.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "  3.\tab The employer will promptly inform the school of any matters that could affect the delivery of the workplace learning.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "  4.\tab The school may terminate this agreement at any time if the workplace learning is not being delivered to the school\rquote s satisfaction and/or the welfare and interests of the participating student is not being met.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\sb80   5.\tab The employer may terminate this agreement if unable to deliver the learning.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\fi-720\li720\sb80   6.\tab The employer is responsible for meeting all obligations of an employer, or person conducting a business or undertaking (PCBU) under the Health and Safety at Work Act 2015, and all obligations under the Human Rights Act 1993, and any other relevant statute, regulation or bylaw.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\sb80   7.\tab The student agrees to:\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\fi709\sb80\tx709 (a)\tab Follow the employer\rquote s reasonable instructions; and\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\fi-731\li1440\sb80\tx709 (b)\tab Use all tools, equipment, safety equipment and clothing issued to the student in a safe and responsible manner; and\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "(c)\tab Behave in such a way that neither the student nor other people are put at risk by the student\rquote s actions.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\fi-720\li720\ri-534\sb100 Signed on behalf of the school     \tab\tab\cf1\f1\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\cf0\f2\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Signed by the student\cf1\f1   \tab\tab\tab\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\cf0\f2\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Signed by or on behalf of the employer\cf1\f1  \tab\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Date: \tab\tab\tab\tab\tab\tab\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\pard\ltrpar\cf0\lang5129\f3\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "}"

            ' Slot 4 names an image file. The numeric strings in the slots that follow are stored
            ' exactly as given.
            sDocDetails(4) = "GWBW.jpg"
            sDocDetails(5) = "2"
            sDocDetails(6) = "193"
            sDocDetails(7) = "200"
            sDocDetails(8) = "0"
            sDocDetails(9) = "1"
            sDocDetails(10) = "0"
            oWDA = New WDABase
            ' save_document is called with -999 and an empty string. The document content is
            ' placed in sDocDetails beforehand rather than passed as arguments.
            oWDA.save_document(-999, "")
            oWDA.Dispose()


            'Sample Employer Letter
            sDocDetails = Nothing
            ReDim sDocDetails(10)
            sDocDetails(1) = "Employer Sample Letter"
            sDocDetails(2) = "1"
            sDocDetails(3) = "{\rtf1\ansi\ansicpg1252\deff0\deflang5129{\fonttbl{\f0\fnil\fcharset0 Arial;}}" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\viewkind4\uc1\pard\fs24\{Spec.col(417)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\{Spec.col(614)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\{Spec.col(604)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\{Spec.col(615)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\{Spec.col(616)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\{Spec.col(617)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\{Spec.col(618)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Dear  \{Spec.col(661)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "This letter is to acknowledge the wonderful contribution which you and your business have made to our Gateway Programme during this year, and to ask whether or not you would be happy to continue the same contribution next year.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Your placement(s) this year have been :\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\{Spec.Table(655)\} \par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Please contact me at your earliest convenience.  You can either email me at coordinator@school.example or by telephone at 00 000 0000.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "I look forward to hearing from you.\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Yours sincerely\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Pat Example\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "Gateway Coordinator\par" & vbCr
            sDocDetails(3) = sDocDetails(3) & "}"

            sDocDetails(4) = "samplelogo.jpg"
            sDocDetails(5) = "1"
            sDocDetails(6) = "700"
            sDocDetails(7) = "122"
            sDocDetails(8) = "0"
            sDocDetails(9) = "0"
            sDocDetails(10) = "0"
            oWDA = New WDABase
            ' The second save uses the same arguments as the first. The two documents differ only
            ' in the contents of sDocDetails.
            oWDA.save_document(-999, "")
            oWDA.Dispose()

        End If

    End Sub
End Module
End Namespace
