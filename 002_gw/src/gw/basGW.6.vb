' Upgrades an existing database in place by checking for columns and tables and adding any that
' are missing. Most subs open their own connection to dbname and run a SELECT of the column they
' need. If that SELECT succeeds they close and return; if it fails, On Error jumps to a label that
' runs ALTER TABLE on the same open connection. add_standards_table uses WDABase with Try/Catch
' instead, and add_iwi2 also rewrites existing Iwi values once its new column exists, reading the
' Iwi column that add_iwi creates, so add_iwi must already have run.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace gw
Partial Module basGW

	Private a As Integer


    ''' <summary>
    ''' Adds Width, Height, Format and Textstart to Documents, using Width alone as the sign that
    ''' the upgrade has already run.
    ''' </summary>
    Public Sub add_doc_details()
        Dim Connection As OleDb.OleDbConnection
        Dim Command As OleDbCommand
        Dim SQL As String
        Dim reccount As Integer
        ' The connection opens before the error handler is armed, so a bad path or a failed open
        ' goes to the caller instead of the add_doc_fldr label.
        Connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        Connection.Open()
        On Error GoTo add_doc_fldr
        SQL = "Select [Width] from [Documents]"
        Command = New OleDbCommand(SQL, Connection)
        ' The SELECT is only a probe: if Documents has no Width column the provider raises an
        ' error and control jumps to add_doc_fldr, so the returned count plays no part in the
        ' decision.
        reccount = Command.ExecuteNonQuery
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        Exit Sub
' This path assumes Height, Format and Textstart are all missing when Width is. An ALTER for a
' column that already exists raises a new error inside the handler, which goes to the caller and
' leaves the later columns unadded and the connection open.
add_doc_fldr:
        SQL = "ALTER TABLE [Documents] ADD [Width] long"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        SQL = "ALTER TABLE [Documents] ADD [Height] long"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        SQL = "ALTER TABLE [Documents] ADD [Format] long"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        ' Because Textstart is added here as well, a later add_textstart call on the same database
        ' finds the column and returns without changing anything.
        SQL = "ALTER TABLE [Documents] ADD [Textstart] long"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        ' Gives every existing document a Format of 0 so that rows created before the column
        ' existed do not hold Null there.
        SQL = "Update [Documents] set [Format] = 0"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub
    ''' <summary>
    ''' Adds Textstart to Documents on its own, for databases that already have Width and so skipped
    ''' add_doc_details' ALTER block.
    ''' </summary>
    Public Sub add_textstart()
        Dim Connection As OleDb.OleDbConnection
        Dim Command As OleDbCommand
        Dim SQL As String
        Dim reccount As Integer
        Connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        Connection.Open()
        On Error GoTo add_doc_textstart
        SQL = "Select [Textstart] from [Documents]"
        Command = New OleDbCommand(SQL, Connection)
        ' As in the other probes, only whether this raises matters: an error means Textstart is
        ' missing.
        reccount = Command.ExecuteNonQuery
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        Exit Sub
add_doc_textstart:
        SQL = "ALTER TABLE [Documents] ADD [Textstart] long"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub
    ''' <summary>
    ''' Adds a long Type column to Documents when selecting it fails. The label shares the sub's
    ''' name, which Visual Basic allows because labels live in a separate scope.
    ''' </summary>
    Public Sub add_doc_type()
        Dim Connection As OleDb.OleDbConnection
        Dim Command As OleDbCommand
        Dim SQL As String
        Dim reccount As Integer
        Connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        Connection.Open()
        On Error GoTo add_doc_type
        SQL = "Select [Type] from [Documents]"
        Command = New OleDbCommand(SQL, Connection)
        reccount = Command.ExecuteNonQuery
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        Exit Sub
add_doc_type:
        SQL = "ALTER TABLE [Documents] ADD [Type] long"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub
    ''' <summary>
    ''' Adds a Pathway text column of up to 40 characters to Placements when selecting it fails.
    ''' </summary>
    Private Sub add_pathway()
        Dim Connection As OleDb.OleDbConnection
        Dim Command As OleDbCommand
        Dim SQL As String
        Dim reccount As Integer
        Connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        Connection.Open()
        On Error GoTo add_pthwy
        SQL = "Select [Pathway] from [Placements]"
        Command = New OleDbCommand(SQL, Connection)
        reccount = Command.ExecuteNonQuery
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        Exit Sub
add_pthwy:
        SQL = "ALTER TABLE [Placements] ADD [Pathway] varchar(40) DEFAULT ''"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub


    ''' <summary>
    ''' Report_comment alone decides whether both memo columns are added, so a Placements table with
    ''' Employer_comment but no Report_comment makes the second ALTER fail.
    ''' </summary>
    Private Sub add_comments()
        Dim Connection As OleDb.OleDbConnection
        Dim Command, Command2 As OleDbCommand
        Dim SQL As String
        Dim reccount As Integer
        Connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        Connection.Open()
        On Error GoTo add_report_comment
        SQL = "Select [Report_comment] from [Placements]"
        Command = New OleDbCommand(SQL, Connection)
        reccount = Command.ExecuteNonQuery
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        Exit Sub
add_report_comment:
        SQL = "ALTER TABLE [Placements] ADD [Report_comment] memo"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        SQL = "ALTER TABLE [Placements] ADD [Employer_comment] memo"
        ' A second command object is used for the second ALTER, but it runs on the same connection
        ' as the first.
        Command2 = New OleDbCommand(SQL, Connection)
        Command2.ExecuteNonQuery()
        Command2.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub
    ''' <summary>
    ''' Adds a one-character VPathway flag to Students with a default of 'N' when selecting it
    ''' fails.
    ''' </summary>
    Private Sub add_vp()
        Dim Connection As OleDb.OleDbConnection
        Dim Command As OleDbCommand
        Dim SQL As String
        Dim reccount As Integer
        Connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        Connection.Open()
        On Error GoTo add_vp
        SQL = "Select [VPathway] from [Students]"
        Command = New OleDbCommand(SQL, Connection)
        reccount = Command.ExecuteNonQuery
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        Exit Sub
add_vp:
        SQL = "ALTER TABLE [Students] ADD [VPathway] varchar(1) DEFAULT 'N'"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub
    ''' <summary>
    ''' Creates Standards when the SELECT fails or returns no rows. If an empty Standards table
    ''' already exists, CREATE TABLE fails and the Catch below ignores it, so the existing
    ''' table is kept.
    ''' </summary>
    Private Sub add_standards_table()
        Dim snd2 As WDABase
        Dim dt As DataTable
        Dim addingtable As Boolean
        ' WDABase's calls are made in a fixed order here: OpenConnection, set SQL,
        ' InitialiseCommand, InitialiseDataAdapter, then FillDataTable.
        snd2 = New WDABase
        addingtable = False
        Try
            snd2.OpenConnection("")
            snd2.SQL = "Select * from [Standards]"
            snd2.InitialiseCommand()
            snd2.InitialiseDataAdapter()
            dt = New DataTable
            snd2.FillDataTable(dt)
            ' An existing but empty Standards table is handled like a missing one, which is the
            ' case the summary covers.
            If dt.Rows.Count = 0 Then
                addingtable = True
            End If
            dt.Dispose()
            snd2.Dispose()
        Catch
            snd2.Dispose()
            addingtable = True
        End Try
        If addingtable Then
            Dim Connection As System.Data.OleDb.OleDbConnection = Nothing
            Try
                Dim Command As System.Data.OleDb.OleDbCommand
                Dim sSQL As String
                ' The table gets seven columns: ID is the only required one, and every column
                ' except ID is short text sized for its code.
                sSQL = "CREATE TABLE Standards (ID int NOT NULL,StudentNSN varchar(10), Standard varchar(5), Version varchar(2), Level varchar(2), Credits varchar(2), Result varchar(1))"
                Connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
                Connection.Open()
                Command = New System.Data.OleDb.OleDbCommand(sSQL, Connection)
                Command.ExecuteNonQuery()
                Command.Dispose()
                Connection.Close()
                Connection.Dispose()
            Catch
                ' Disposing here covers a failure at any step after the connection was created,
                ' whether at open, command creation or execution.
                If Connection IsNot Nothing Then Connection.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Adds an Iwi text column of up to 90 characters to Students, defaulting to an empty string,
    ''' when selecting it fails.
    ''' </summary>
    Private Sub add_iwi()
        Dim Connection As OleDb.OleDbConnection
        Dim Command As OleDbCommand
        Dim SQL As String
        Dim reccount As Integer
        Connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        Connection.Open()
        On Error GoTo add_iwi
        SQL = "Select [Iwi] from [Students]"
        Command = New OleDbCommand(SQL, Connection)
        reccount = Command.ExecuteNonQuery
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        Exit Sub
add_iwi:
        SQL = "ALTER TABLE [Students] ADD [Iwi] varchar(90) DEFAULT ''"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub
    ''' <summary>
    ''' Adds Iwi2 to Students. Only on that first run does it convert existing Iwi values from the
    ''' plain spellings to the macron spellings, so later calls find Iwi2 and exit before any
    ''' rewriting.
    ''' </summary>
    Private Sub add_iwi2()
        Dim Connection As OleDb.OleDbConnection
        Dim Command As OleDbCommand
        Dim SQL As String
        Dim reccount As Integer
        Dim iwi(), iwi_id() As String
        ' Both arrays run from 0 to 120, but filling starts at index 1, so they can hold at most
        ' 120 pairs.
        ReDim iwi_id(120), iwi(120)
        Connection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        Connection.Open()
        On Error GoTo add_iwi2
        SQL = "Select [Iwi2] from [Students]"
        Command = New OleDbCommand(SQL, Connection)
        reccount = Command.ExecuteNonQuery
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        Exit Sub
add_iwi2:
        SQL = "ALTER TABLE [Students] ADD [Iwi2] varchar(90) DEFAULT ''"
        Command = New OleDbCommand(SQL, Connection)
        Command.ExecuteNonQuery()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
        ' The list is one string. Entries end with '*', and each entry is the stored value, a '|',
        ' then the replacement with macrons. The replacement must hold real Unicode characters, as
        ' the comment below says.
        Dim SQL_iwi As String


        'as to use macrons, these must be real unicode characters - can't be displayed as ?
        SQL_iwi = "Kati Mamoe|Kāti Māmoe*" & _
        "Kurahaupo|Kurahaupō, iwi not named*" & _
        "Mamari|Māmari, iwi not named*" & _
        "Manawatu/Horowhenua/Te Whanganui-a-Tara(Manawatu/Horowhenua/Wellington)Region, nfd|Manawatū/Horowhenua/Te Whanganui-a-Tara Region, Iwi not named*" & _
        "Mataatua|Mātaatua, iwi not named*" & _
        "Muaupoko|Muaūpoko*" & _
        "Nga Rauru|Ngā Rauru*" & _
        "Nga Ruahine|Ngā Ruahine*" & _
        "Ngai Tahu / Kai Tahu|Ngāi Tahu / Kāi Tahu*" & _
        "Ngai Tai (Hauraki)|Ngāi Tai (Hauraki)*" & _
        "Ngai Tai (Tauranga (Moana/Mataatua)|Ngāi Tai (Tauranga Moana/Mātaatua)*" & _
        "Ngai Tai, area unspecified|Ngāi Tai, region not known*" & _
        "Ngai Takoto|Ngāi Takoto*" & _
        "Ngai Tamanuhiri|Ngāi Tāmanuhiri*" & _
        "Ngaiterangi|Ngāi Te Rangi*" & _
        "Ngapuhi|Ngāpuhi*" & _
        "Ngapuhi ki Whaingaroa-Ngati Kahu ki Whaingaroa|Ngāpuhi ki Whaingaroa-Ngāti Kahu ki Whaingaroa*" & _
        "Ngati Apa (Rangitikei)|Ngāti Apa (Rangitīkei)*" & _
        "Ngati Apa ki Te Ra To|Ngāti Apa ki Te Rā Tō*" & _
        "Ngati Apa, area unspecified|Ngāti Apa, region not known*" & _
        "Ngati Awa|Ngāti Awa*" & _
        "Ngati Hako|Ngāti Hako*" & _
        "Ngati Haua (Taumarunui)|Ngāti Haua (Taumarunui)*" & _
        "Ngati Haua (Waikato)|Ngāti Haua (Waikato)*" & _
        "Ngati Haua, region unspecified|Ngāti Haua, region not known*" & _
        "Ngati Hauiti|Ngāti Hauiti (Rangitīkei)*" & _
        "Ngati Hei|Ngāti Hei*" & _
        "Ngati Kahu|Ngāti Kahu*" & _
        "Ngati Kahungunu ki Heretaunga|Ngāti Kahungunu ki Heretaunga*" & _
        "Ngati Kahungunu ki Tamakinui a Rua|Ngāti Kahungunu i Tamakinui a Rua*" & _
        "Ngati Kahungunu ki Tamatea|Ngāti Kahungunu ki Tamatea*" & _
        "Ngati Kahungunu ki Te Wairoa|Ngāti Kahungunu ki Te Wairoa*" & _
        "Ngati Kahungunu ki Te Whanganui-a-Orotu|Ngāti Kahungunu ki Te Whanganui-a-Orotu*" & _
        "Ngati Kahungunu ki Wairarapa|Ngāti Kahungunu ki Wairarapa*" & _
        "Ngati Kahungunu, region unspecified|Ngāti Kahungunu, region not known*" & _
        "Ngati Kauwhata [new in 2011, to align with NZ Stats]|Ngāti Kauwhata*" & _
        "Ngati Koata|Ngāti Koata*" & _
        "Ngati Kuia|Ngāti Kuia*" & _
        "Ngati Kuri|Ngāti Kurī*" & _
        "Ngati Manawa|Ngāti Manawa*" & _
        "Ngati Maniapoto|Ngāti Maniapoto*" & _
        "Ngati Maru (Hauraki)|Ngāti Maru (Hauraki)*" & _
        "Ngati Maru (Taranaki)|Ngāti Maru (Taranaki)*" & _
        "Ngati Maru, region unspecified|Ngāti Maru, region not known*" & _
        "Ngati Mutunga (Taranaki)|Ngāti Mutunga (Taranaki)*" & _
        "Ngati Mutunga (Wharekauri/Chatham Islands)|Ngāti Mutunga (Wharekauri/Chatham Islands)*" & _
        "Ngati Mutunga, region unspecified|Ngāti Mutunga, region not known*" & _
        "Ngati Pahauwera|Ngāti Pāhauwera*" & _
        "Ngati Paoa|Ngāti Paoa*" & _
        "Ngati Pikiao (Te Arawa)|Ngāti Pikiao (Te Arawa)*" & _
        "Ngati Porou|Ngāti Porou*" & _
        "Ngati Porou ki Harataunga ki Mataora|Ngāti Porou ki Harataunga ki Mataora*" & _
        "Ngati Pukenga|Ngāti Pūkenga*" & _
        "Ngati Pukenga ki Waiau|Ngāti Pūkenga ki Waiau*" & _
        "Ngati Rahiri Tumutumu|Ngāti Rāhiri Tumutumu*" & _
        "Ngati Rakaipaaka|Ngāti Rākaipaaka*" & _
        "Ngati Ranginui|Ngāti Ranginui*" & _
        "Ngati Rangiteaorere (Te Arawa)|Ngāti Rangiteaorere (Te Arawa)*" & _
        "Ngati Rangitihi (Te Arawa)|Ngāti Rangitihi (Te Arawa)*" & _
        "Ngati Rangiwewehi Te Arawa)|Ngāti Rangiwewehi (Te Arawa)*" & _
        "Ngati Rarua|Ngāti Rārua*" & _
        "Ngati Raukawa (Horowhenua/Manawatu)|Ngāti Raukawa (Horowhenua/Manawatū)*" & _
        "Ngati Raukawa (Waikato)|Ngāti aukawa (Waikato)*" & _
        "Ngati Raukawa, region unspecified|Ngāti Raukawa, region not known*" & _
        "Ngati Ruanui|Ngāti Ruanui*" & _
        "Ngati Tahu-Ngati Whaoa (Te Arawa)|Ngāti Tahu-Ngāti Whaoa (Te Arawa)*" & _
        "Ngati Tama (Taranaki)|Ngāti Tama (Taranaki)*" & _
        "Ngati Tama (Te Waipounamu/South Island)|Ngāti Tama (Te Waipounamu/South Island)*" & _
        "Ngati Tama ki Te Upoko o Te Ika (Te Whanganui-a-Tara/Wellington)|Ngāti Tama ki Te Upoko o Te Ika (Te Whanganui-a-Tara/Wellington)*" & _
        "Ngati Tama, region unspecified|Ngāti Tama, region not known*" & _
        "Ngati Tamatera|Ngāti Tamaterā*" & _
        "Ngati Tara Tokanui|Ngāti Tara Tokanui*" & _
        "Ngati Toa, region unspecified|Ngāti oa, region not known*" & _
        "Ngati Toarangatira (Te Waipounamu/South Island)|Ngāti Toarangatira (Te Waipounamu/South Island)*" & _
        "Ngati Toarangatira (Te Whanganui-a-Tara/Wellington)|Ngāti Toarangatira (Te Whanganui-a-Tara/Wellington)*" & _
        "Ngati Tuwharetoa|Ngāti Tuwharetoa*" & _
        "Ngati Wai|Ngāti Wai*" & _
        "Ngati Whakaue (Te Arawa)|Ngāti Whakaue (Te rawa)*" & _
        "Ngati Whanaunga|Ngāti Whanaunga*" & _
        "Ngati Whare|Ngāti Whare*" & _
        "Ngati Whatua|Ngāti Whatua*" & _
        "Ngatokimatawhaorua|Ngātokimatawhaorua, iwi not named*" & _
        "Nukutere|Nukutere, iwi not named*" & _
        "Rangitane (Manawatu)|Rangitāne (Manawatū)*" & _
        "Rangitane (Te Matau-a-Maui/Hawke's Bay/Wairarapa)|Rangitāne (Te Matau-a-Māui/Hawke's Bay/Wairarapa)*" & _
        "Rangitane (Te Waipounamu/South Island)|Rangitāne (Te Waipounamu/South Island)*" & _
        "Rangitane, region unspecified|Rangitāne, region not known*" & _
        "Rongomaiwahine (Te Mahia)|ongomaiwahine(Te Māhia)*" & _
        "Takitimu|Tākitimu, iwi not named*" & _
        "Tangahoe|Tangāhoe*" & _
        "Tauranga Moana|Tauranga Moana, iwi not named*" & _
        "Te Aitanga-a-Mahaki|Te Aitanga-a-Māhaki*" & _
        "Te rawa/Taupo (Rotorua/Taupo) Region, not further defined|Te Arawa/Taupō Region, Iwi not named*" & _
        "Te Ati Haunui-a-Paparangi|Te Ati Haunui-a-Pāpārangi*" & _
        "Te Aupouri|Te upōuri*" & _
        "Te Kawerau|Te Kawerau ā Maki*" & _
        "Te Matau-a-Maui/Wairarapa (Hawke's Bay/Wairarapa) Region, not further defined|Te Matau-a-Māui/Wairarapa Region, Iwi not named*" & _
        "Te Tai Rawhiti (East Coast) Region, not further defined|Te Tai Rāwhiti Region, Iwi not named*" & _
        "Te Tai Tokerau/Tamaki-makaurau (Northland/Auckland) Region, not further defined|Te Tai Tokerau/Tāmaki-makaurau Region, Iwi not named*" & _
        "Te Tauihu o Te Waka a Maui|Te Tauihu o Te Waka a Māui, iwi not named*" & _
        "Te Whanau-a-Apanui|Te Whānau-ā-Apanui*" & _
        "Tuhoe|Tūhoe*" & _
        "Tuhourangi (Te Arawa)|Tūhourangi (Te Arawa)*" & _
        "Turanganui a Kiwa|Tūranganui a Kiwa, iwi not named*" & _
        "Uenuku-Kopako (Te Arawa)|Uenuku-Kōpako (Te Arawa)*" & _
        "Waikato/Te Rohe Potae (Waikato/King Country) Region, not urther defined|Waikato/Te Rohe Pōtae Region, Iwi not named*" & _
        "Whakatohea|Whakatōhea*"
        ' iwi_ctr is not assigned before the loop, so it starts at Integer's default of 0 and the
        ' first pair goes to index 1.
        Dim iwi_ctr, strt_ctr, poz, i2, el_ctr As Integer
        Dim tmp_str As String
        Dim wda As WDABase
        Dim dt As DataTable
        strt_ctr = 0
        ' Each pass cuts the text before the next '*' into tmp_str and drops it together with its
        ' '*' from SQL_iwi. Every entry, including the last, ends in '*', so the loop stops when
        ' the string is used up and InStr returns 0.
        poz = InStr(SQL_iwi, "*")
        While poz > 0
            tmp_str = sLeft(SQL_iwi, poz - 1)
            SQL_iwi = sRight(SQL_iwi, Len(SQL_iwi) - poz)
            ' For "Tuhoe|Tūhoe" the '|' is at position 6, so the first 5 characters "Tuhoe" become
            ' the id and the remaining 11 − 6 = 5 characters "Tūhoe" become the replacement.
            i2 = InStr(tmp_str, "|")
            ' An entry without a '|' is skipped and does not use up an array slot.
            If i2 > 0 Then
                iwi_ctr = iwi_ctr + 1
                iwi_id(iwi_ctr) = sLeft(tmp_str, i2 - 1)
                iwi(iwi_ctr) = sRight(tmp_str, Len(tmp_str) - i2)
            End If
            poz = InStr(SQL_iwi, "*")
        End While

        ' Only students with a non-empty Iwi are read. Null values also fail the <> comparison, so
        ' they are never rewritten.
        SQL = "Select [Id],[Iwi] from [Students] where [Iwi] <> ''"

        wda = New WDABase
        wda.OpenConnection("")
        wda.SQL = SQL
        wda.InitialiseCommand()
        wda.InitialiseDataAdapter()
        dt = New DataTable
        wda.FillDataTable(dt)

        ' Each student's Iwi is checked against every id from 1 to iwi_ctr. The match must be
        ' exact, so values not in the list stay as they are.
        If (dt.Rows.Count > 0) Then
            For strt_ctr = 0 To (dt.Rows.Count - 1)
                For el_ctr = 1 To iwi_ctr
                    ' With Option Strict Off, the Object from Item(1) is compared with the String
                    ' through late binding.
                    If (dt.Rows(strt_ctr).Item(1) = iwi_id(el_ctr)) Then
                        Dim wda2 As WDABase
                        wda2 = New WDABase
                        ' Each match runs its own UPDATE through a new WDABase, keyed on the row's
                        ' ID. The replacement passes through twinapostrophes before going inside
                        ' the quoted literal, because names such as the Hawke's Bay entries
                        ' contain an apostrophe.
                        wda2.update("Update [Students] set [Iwi] = '" & twinapostrophes(iwi(el_ctr)) & "' where [ID] = " & dt.Rows(strt_ctr).Item(0))
                        wda2.Dispose()
                        ' Only the inner loop ends, so the sub moves on to the next student after
                        ' the first matching id.
                        Exit For
                    End If
                Next
            Next
        End If
        ' The table and the reading connection are released only after all updates have run, since
        ' the loop reads from dt throughout.
        dt.Dispose()
        wda.Dispose()
    End Sub
End Module
End Namespace
