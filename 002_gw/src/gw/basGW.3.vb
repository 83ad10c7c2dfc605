' Reads single values from a password-protected Jet (Access) database file under sCMPath, and
' normalises free-text ethnicity labels into fixed group names. Both readers build a fresh
' connection on each call, fill a DataTable and return the first column of the first row as a
' String, or an empty string when no row comes back. retrieve_from_MUSAC runs SQL supplied by the
' caller through connection, command and adapter objects it keeps in shared module fields, while
' retrievexMUSAC builds its own single-cell query and uses locals. eth maps whole trimmed labels,
' and ethcheck maps by leading text, falling back to "Other".
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports flexcell.grid

Namespace gw
Partial Module basGW

    ''' <summary>
    ''' sSql should select the wanted value in its first column, because every other column and row
    ''' is discarded. sDbase is a file name relative to sCMPath.
    ''' </summary>
    Public Function retrieve_from_MUSAC(ByVal sSql As String, ByVal sDbase As String) As String
        'executes a SQL string passed into it and returns the result
        Dim MUSACDataTable As DataTable
        retrieve_from_MUSAC = ""
        ' sMainfile is shared module state, so each call here also overwrites it for any other
        ' code that reads it.
        sMainfile = sCMPath & "\" & sDbase
        ' The connection is never opened explicitly, because Fill opens a closed connection itself
        ' and closes it again afterwards.
        MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD")

        sMUSACSQL = sSql
        ' An OleDbException raised while building the command is rethrown as a plain Exception
        ' that keeps the same message and inner exception.
        Try
            MUSACCommand = New System.Data.OleDb.OleDbCommand(sMUSACSQL, MUSACConnection)
            MUSACCommand.CommandType = CommandType.Text
        Catch myException As OleDbException
            Throw New Exception(myException.Message, myException.InnerException)

        End Try

        Try
            MUSACDataAdapter = New OleDbDataAdapter
            MUSACDataAdapter.SelectCommand = MUSACCommand
        Catch myException As OleDbException
            Throw New Exception(myException.Message, myException.InnerException)

        End Try
        MUSACDataTable = New DataTable
        'add data from data adapter to datatable
        MUSACDataAdapter.Fill(MUSACDataTable)

        ' With zero rows the result stays the empty string set at the start, so an empty string
        ' means either no match or an empty first cell.
        If MUSACDataTable.Rows.Count > 0 Then
            ' Concatenating onto "" turns the first cell of the first row into a String, whatever
            ' its column type.
            retrieve_from_MUSAC = "" & MUSACDataTable.Rows(0).Item(0)
        End If
        ' The table, adapter and command are released here, after the value has been copied out as
        ' a String.
        MUSACDataTable.Dispose()
        MUSACDataAdapter.Dispose()
        MUSACCommand.Dispose()
        MUSACConnection.Close()
    End Function
    ''' <summary>
    ''' lRecid is used as the Row value and lCol as the Col value, and iWhich picks the Cells table
    ''' to search. Example: lCol 5, iWhich 2 and lRecid 17 give "SELECT Data FROM [Cells2] where
    ''' [Col] = 5 and [Row] = 17".
    ''' </summary>
    Public Function retrievexMUSAC(ByVal lCol As Long, ByVal iWhich As Integer, ByVal lRecid As Long, ByVal sDbase As String) As String
        'builds and executes a SQL string for one cell and returns the result
        Dim MUSACDataTable As DataTable
        ' These locals share their names with the fields that retrieve_from_MUSAC assigns, so they
        ' hide those fields and this function leaves them untouched, apart from sMainfile.
        Dim MUSACCommand As OleDbCommand
        Dim MUSACConnection As OleDbConnection
        Dim MUSACDataAdapter As OleDbDataAdapter
        Dim sSql As String
        Dim sResult As String
        sMainfile = sCMPath & "\" & sDbase
        MUSACConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
        sResult = ""
        ' For every iWhich except 4, the number is pasted straight into the table name, so the
        ' matching Cells table must exist or Fill fails.
        If iWhich <> 4 Then
            sSql = "SELECT Data FROM [Cells" & iWhich.ToString & "] where [Col] = " & lCol.ToString & " and [Row] = " & lRecid.ToString
        Else
            ' Cells4 stores an EnumID rather than text, so the join to Enumerated returns the text
            ' that ID stands for.
            sSql = "SELECT Enumerated.Data " & _
                   "FROM Cells4 INNER JOIN Enumerated ON Cells4.Data = Enumerated.EnumID " & _
                   "WHERE (((Cells4.Col)=" & lCol.ToString & ") AND ((Cells4.Row)=" & lRecid.ToString & "))"

        End If
        MUSACCommand = New OleDbCommand(sSql, MUSACConnection)
        MUSACCommand.CommandType = CommandType.Text
        MUSACDataAdapter = New OleDbDataAdapter
        MUSACDataAdapter.SelectCommand = MUSACCommand
        MUSACDataTable = New DataTable
        'add data from data adapter to datatable
        MUSACDataAdapter.Fill(MUSACDataTable)

        If MUSACDataTable.Rows.Count > 0 Then
            sResult = "" & MUSACDataTable.Rows(0).Item(0)
        End If
        MUSACDataTable.Dispose()
        MUSACDataAdapter.Dispose()
        MUSACCommand.Dispose()
        MUSACConnection.Close()
        MUSACConnection.Dispose()

        ' The result is returned only after the connection is closed and disposed, and it is an
        ' empty string when no row matched.
        retrievexMUSAC = sResult
    End Function
    ''' <summary>
    ''' Returns a group name for a known label and otherwise hands back the input unchanged,
    ''' untrimmed, because eth is set to Ethin before any matching happens.
    ''' </summary>
    Public Function eth(ByVal Ethin As String) As String
        eth = Ethin
        ' Matching uses the trimmed text, so " Niue " hits the "Niue" case and returns "Niuean". A
        ' label that matches a case with no body, such as "Pasifika", falls through with its
        ' original spacing kept.
        Select Case Trim(Ethin)
            ' A case with an empty body is listed only to mark the label as already acceptable, so
            ' "African" stays "African" while "African origin" becomes "Other Ethnicity".
            Case "African"
            Case "African/African origins"
                eth = "Other Ethnicity"
            Case "African origin"
                eth = "Other Ethnicity"
            Case "Asian"
                eth = "Asian"
            Case "Australian"
            Case "British/Irish", "British and Irish"
                eth = "British and Irish"
            Case "Cambodian"
            Case "Chinese"
            Case "Cook Isl Maori", "Cook Island Maori"
                eth = "Other Pacific Peoples"
            Case "Dutch"
            Case "European"
                eth = "European"
            Case "Fijian"
            Case "Filipino"
            Case "German"
            Case "Greek"
            Case "Indian"
            Case "Italian"
            Case "Japanese"
            Case "Khymer"
                eth = "Other Asian"
            Case "Khmer,Kamp/Cam"
                eth = "Other Asian"
            Case "Khymer/Kampuchean/Cambodian"
                eth = "Other Asian"
            Case "Korean"
            Case "Latin American"
            Case "Latin American/Hispanic"
                eth = "Other Ethnicity"
            Case "Latin Am/Hisp."
                eth = "Other Ethnicity"
            Case "Maori"
            Case "MELAA"
                eth = "Other Ethnicity"
            Case "Middle Eastern"
            Case "New Zealand European"
            Case "New Zealand Maori"
                eth = "Maori"
            Case "New Zealand European/Pakeha"
                eth = "New Zealand European"
            Case "Niuean"
            Case "Niue"
                eth = "Niuean"
            Case "Not Stated"
            Case "NZ European/Pakeha"
                eth = "New Zealand European"
            Case "Other"
                eth = "Other Ethnicity"
            Case "Other Asian"
            Case "Other Ethnic.", "Other Ethnicity"
                eth = "Other Ethnicity"
            Case "Other groups"
                eth = "Other Ethnicity"
            Case "Other Groups"
                eth = "Other Ethnicity"
            Case "Other European"
            Case "Other Pacific", "Other Pacific Peoples"
                eth = "Other Pacific Peoples"
            Case "Other Pacific Island Groups"
                eth = "Other Pacific Peoples"
            Case "Other Pasifika"
                eth = "Other Pacific Peoples"
            Case "Pacific Isl."
                eth = "Other Pacific Peoples"
            Case "Pacific Peoples"
                eth = "Other Pacific Peoples"
            Case "Pasifika"
            Case "Polish"
            Case "Polynesian"
                eth = "Other Pacific Peoples"
            Case "SE Asian Other"
                eth = "Other Asian"
            Case "Other South East Asian"
            Case "Samoan"
            Case "South Slav Gps", "South Slav"
                eth = "South Slav"
            Case "Sri Lankan"
            Case "Sth East Asian"
                eth = "Other Asian"
            Case "Taiwanese"
                eth = "Other Asian"
            Case "Tokelauan"
            Case "Tongan"
            Case "Unknown"
            Case "Vietnamese"
            ' Reached when Ethin is empty or only spaces, because Trim reduces both to "".
            Case ""
                eth = "Not Stated"
        End Select
    End Function

    ''' <summary>
    ''' Compares sLeft(Ethin, n) against each label in turn, and the first test that matches wins,
    ''' so the order of the branches decides the result. Unlike eth, no trimming is done, so a
    ''' leading space makes every test fail and the result is "Other".
    ''' </summary>
    Public Function ethcheck(ByVal Ethin As String) As String
        ethcheck = Ethin
        ' A label that starts with "Maori", for example "Maori (NZ)", becomes exactly "Maori",
        ' because anything after the tested length is ignored.
        If sLeft(Ethin, 5) = "Maori" Then
            ethcheck = "Maori"
        ElseIf sLeft(Ethin, 18) = "NZ European/Pakeha" Then
            ethcheck = "NZ European/Pakeha"
        ElseIf sLeft(Ethin, 8) = "Filipino" Then
            ethcheck = "Filipino"
        ElseIf sLeft(Ethin, 7) = "African" Then
            ethcheck = "African/African Origins"
        ElseIf sLeft(Ethin, 5) = "Latin" Then
            ethcheck = "Latin American/Hispanic"
        ElseIf sLeft(Ethin, 8) = "Japanese" Then
            ethcheck = "Japanese"
        ElseIf sLeft(Ethin, 10) = "Australian" Then
            ethcheck = "Australian"
        ElseIf sLeft(Ethin, 7) = "British" Then
            ethcheck = "British and Irish"
        ElseIf sLeft(Ethin, 9) = "Cambodian" Then
            ethcheck = "Cambodian"
        ElseIf sLeft(Ethin, 7) = "Chinese" Then
            ethcheck = "Chinese"
        ElseIf sLeft(Ethin, 13) = "British/Irish" Then
            ethcheck = "British/Irish"
        ElseIf sLeft(Ethin, 5) = "" Then
            ethcheck = ""
        ElseIf sLeft(Ethin, 4) = ("Cook") Then
            ethcheck = "Cook Island Maori"
        ElseIf sLeft(Ethin, 6) = ("Fijian") Then
            ethcheck = "Fijian"
        ElseIf sLeft(Ethin, 5) = ("Dutch") Then
            ethcheck = "Dutch"
        ElseIf sLeft(Ethin, 6) = ("German") Then
            ethcheck = "German"
        ElseIf sLeft(Ethin, 5) = ("Greek") Then
            ethcheck = "Greek"
        ElseIf sLeft(Ethin, 6) = ("Indian") Then
            ethcheck = "Indian"
        ElseIf sLeft(Ethin, 7) = ("Italian") Then
            ethcheck = "Italian"
        ElseIf sLeft(Ethin, 6) = ("Korean") Then
            ethcheck = "Korean"
        ElseIf sLeft(Ethin, 14) = ("Middle Eastern") Then
            ethcheck = "Middle Eastern"
        ElseIf sLeft(Ethin, 20) = ("New Zealand European") Then
            ethcheck = "NZ European/Pakeha"
        ElseIf sLeft(Ethin, 6) = ("Niuean") Then
            ethcheck = "Niuean"
        ElseIf sLeft(Ethin, 10) = ("Not Stated") Then
            ethcheck = "Not Stated"
        ElseIf sLeft(Ethin, 11) = ("Other Asian") Then
            ethcheck = "Other Asian"
        ElseIf sLeft(Ethin, 15) = ("Other Ethnicity") Then
            ethcheck = "Other"
        ElseIf sLeft(Ethin, 14) = ("Other European") Then
            ethcheck = "Other European"
        ElseIf sLeft(Ethin, 22) = ("Other Pacific Peoples") Then
            ethcheck = "Other Pacific Peoples"
        ElseIf sLeft(Ethin, 22) = ("Other South East Asian") Then
            ethcheck = "Other South East Asian"
        ElseIf sLeft(Ethin, 6) = ("Polish") Then
            ethcheck = "Polish"
        ElseIf sLeft(Ethin, 6) = ("Samoan") Then
            ethcheck = "Samoan"
        ElseIf sLeft(Ethin, 10) = ("South Slav") Then
            ethcheck = "South Slav"
        ElseIf sLeft(Ethin, 10) = ("Sri Lankan") Then
            ethcheck = "Sri Lankan"
        ElseIf sLeft(Ethin, 9) = ("Tokelauan") Then
            ethcheck = "Tokelauan"
        ElseIf sLeft(Ethin, 6) = ("Tongan") Then
            ethcheck = "Tongan"
        ElseIf sLeft(Ethin, 7) = ("Unknown") Then
            ethcheck = "Unknown"
        ElseIf sLeft(Ethin, 10) = ("Vietnamese") Then
            ethcheck = "Vietnamese"
        ElseIf sLeft(Ethin, 5) = ("Asian") Then
            ethcheck = "Other Asian"
        ElseIf sLeft(Ethin, 8) = ("European") Then
            ethcheck = "Other European"
        ElseIf sLeft(Ethin, 6) = ("Khymer") Then
            ethcheck = "Cambodian"
        ElseIf sLeft(Ethin, 5) = ("MELAA") Then
            ethcheck = "MELAA"
        ElseIf sLeft(Ethin, 27) = ("New Zealand European/Pakeha") Then
            ethcheck = "NZ European/Pakeha"
        ElseIf sLeft(Ethin, 4) = ("Niue") Then
            ethcheck = "Niuean"
        ElseIf sLeft(Ethin, 13) = ("Other Pacific") Then
            ethcheck = "Other Pacific Peoples"
        ElseIf sLeft(Ethin, 7) = ("Pacific") Then
            ethcheck = "Other Pacific Peoples"
        ElseIf sLeft(Ethin, 8) = ("Pasifika") Then
            ethcheck = "Other Pacific Peoples"
        ElseIf sLeft(Ethin, 10) = ("Polynesian") Then
            ethcheck = "Other Pacific Peoples"
        ElseIf sLeft(Ethin, 14) = ("SE Asian Other") Then
            ethcheck = "Other Asian"
        ElseIf sLeft(Ethin, 14) = ("South Slav Gps") Then
            ethcheck = "South Slav"
        ElseIf sLeft(Ethin, 14) = ("Sth East Asian") Then
            ethcheck = "Other Asian"
        ElseIf sLeft(Ethin, 9) = ("Taiwanese") Then
            ethcheck = "Taiwanese"
        Else
            ethcheck = "Other"
        End If

    End Function

End Module
End Namespace
