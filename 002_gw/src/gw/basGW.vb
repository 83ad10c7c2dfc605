Imports System.Windows.Forms
Imports C1.C1PrintDocument
Imports System.Text
Imports System.Drawing

Namespace gw
Partial Module basGW

    '=========================
    ' Cashest
    '=========================
    Public sCash As String = "#####0.00"
    '--------------------------
    Public iCoursedetails As Integer = 48
    ''' <summary>
    ''' VB array declarations give the upper bound, not the length, so each array here has one more
    ''' slot than the number shown: sDocDetails(11) has indexes 0 to 11, and sPlacementunits(100,
    ''' 20) is 101 by 21.
    ''' </summary>
    Public sDetails(100) As String ' Used to pick up course name and number from courses
    Public sDocDetails(11) As String
    Public sUDetails(12) As String
    Public sSDetails(45) As String
    Public sRDetails(6) As String
    Public sPDetails(12) As String
    Public sODetails(5) As String
    Public sPlacementunits(100, 20) As String
    Public sUserdets(5) As String
    Public sCosts(12) As String
    Public sSitename As String
    Public sApppath As String
    Public sYear As String
    ''' <summary>
    ''' Path of the Access database. update_multischool and test_for_structests_table put it
    ''' straight into their Jet connection strings, and test_structure swaps it for the duration of
    ''' a run.
    ''' </summary>
    Public dbname As String
    Public sDefault_year As String
    Public bFirst_entry As Boolean
    Public sLogon As String
    Public sUsername As String
    Public lteacherID As Long
    Public staropen As Integer
    Public bKamar As Boolean
    Public sCMPath As String
    Public sRights As String
    Public sSchoolnumber As String
    Public ivpcount As Integer
    Public bNumeracy As Boolean
    Public bLiteracy As Boolean
    Public bLevel2 As Boolean
    Public iLasttabselected As Integer
    Public bMulti As Boolean
    Public sSchool As String
    Public bLoadnewstandards As Boolean

    ''' <summary>
    ''' These three sets of connection, command and adapter fields are shared module state.
    ''' update_multischool declares locals with the same names, which hide these fields inside that
    ''' sub.
    ''' </summary>
    Public sMUSACSQL As String
    Public MUSACConnection As System.Data.OleDb.OleDbConnection
    Public MUSACCommand As System.Data.OleDb.OleDbCommand
    Public MUSACDataAdapter As System.Data.OleDb.OleDbDataAdapter

    Public sMainfile As String
    Public sSQL2 As String
    Public MUSACConnection2 As System.Data.OleDb.OleDbConnection
    Public MUSACCommand2 As System.Data.OleDb.OleDbCommand
    Public MUSACDataAdapter2 As System.Data.OleDb.OleDbDataAdapter

    Public sSQL3 As String
    Public MUSACConnection3 As System.Data.OleDb.OleDbConnection
    Public MUSACCommand3 As System.Data.OleDb.OleDbCommand
    Public MUSACDataAdapter3 As System.Data.OleDb.OleDbDataAdapter

    Public sMainfile2 As String
    Public sStudentyear As String
    Public sRTFs() As String
    Public iRtfcount As Integer
    Public printbits As Long
    Public lButtonfore As Color
    Public lButtonback As Color
    Public f0 As Integer
    Public sNo As String
    Public bPrinterstarted As Boolean
    Public sHeadertext As String
    Public bOrientation As Boolean
    Public sf As Single
    Public hf As Single
    Public vps(1, 1) As String
    Public iPaths(6, 1) As Integer
    Public iAchieved(6, 1) As Integer
    Public iCounts(12) As Integer
    Public widefactor As Single
    Public sFontnameA As String
    Public sFontnameF As String
    Public sFontsize As Single
    Public sfont1 As Font
    Public sfont2 As Font
    Public sfont2W As Font
    Public sfont3 As Font
    Public sfont4 As Font
    Public sfont5 As Font
    Public sfont6 As Font
    Public sfont7 As Font
    Public sfont7A As Font
    Public sfont8 As Font
    Public sfont8B As Font
    Public sfont10 As Font
    Public sfont11 As Font
    Public sfont12 As Font
    Public sfont13 As Font
    Public lDocstyleA48B As C1DocStyle
    Public lDocstyleA32B As C1DocStyle
    Public lDocstyleA20B As C1DocStyle
    Public lDocstyleA20R As C1DocStyle
    Public lDocstyleA14R As C1DocStyle
    Public lDocstyleA14B As C1DocStyle
    Public lDocstyleA16R As C1DocStyle
    Public lDocstyleA16B As C1DocStyle
    Public lDocstyleA12R As C1DocStyle
    Public lDocstyleA12B As C1DocStyle
    Public lDocstyleA14BRot As C1DocStyle
    Public lDocstyleA8R As C1DocStyle
    Public lDocstyleA5R As C1DocStyle
    Public lDocstyleA26R As C1DocStyle
    Public lDocstyleA26B As C1DocStyle
    Public lDocstyleF48B As C1DocStyle
    Public lDocstyleF32B As C1DocStyle
    Public lDocstyleF20B As C1DocStyle
    Public lDocstyleF20R As C1DocStyle
    Public lDocstyleF14R As C1DocStyle
    Public lDocstyleF14B As C1DocStyle
    Public lDocstyleF16B As C1DocStyle
    Public lDocstyleF12R As C1DocStyle
    Public lDocstyleF14BRot As C1DocStyle
    Public lDocstyleF8R As C1DocStyle
    Public lDocstyleF26R As C1DocStyle
    Public lDocstyleF26B As C1DocStyle
    Public lBlocksolid As C1DocStyle
    Public lBlocksolid2 As C1DocStyle
    Public sfont20TB As Font
    Public sfont20TR As Font
    Public sfont16TB As Font
    Public sfont16TR As Font
    Public sfont16TW As Font
    Public lDocstyle20TB As C1DocStyle
    Public lDocstyle20TR As C1DocStyle
    Public lDocstyle16TB As C1DocStyle
    Public lDocstyle16TR As C1DocStyle
    Public lDocstyle1 As C1DocStyle
    Public lDocstyle2 As C1DocStyle
    Public lDocstyle3 As C1DocStyle
    Public lDocstyle4 As C1DocStyle
    Public lDocstyle5 As C1DocStyle
    Public lDocstylemauve As C1DocStyle
    Public lDocstyle32TBW As C1DocStyle
    Public bFoot As Boolean
    Public sAppDesktop As String
    Public bMemorised As Boolean
    Public bgSetting As Boolean
    Public cmbAreaText As String
    Public txtpathwaytext As String
    Public txtStartdateText As String
    Public txtEndDateText As String
    Public txtDurationText As String
    Public txtTimesnotesText As String
    Public txtDatewithdrawnText As String
    Public txtTECDateText As String
    Public chkWithdrawnValue As String
    Public txtPlacementText As String
    Public cmbDayText As String
    Public txtClothesText As String
    Public txtCommentText As String
    Public rtbPlanText As String
    Public cmbTransport0Text As String
    Public cmbTransport1Text As String
    Public txtTransportText As String
    Public txtOutcomeText As String
    Public txtTimesText As String
    Public lEmpmem As Long
    Public lStudidhold As Long
    Public lEmployer As Long
    ''' <summary>
    ''' Custom .NET number formats: Style1 renders 1234.5 as "1234.50", style2 renders 0.5 as
    ''' "0.50", and Style3 puts a literal dollar sign before the same pattern.
    ''' </summary>
    Public Style1 As String = "####0.00"
    Public style2 As String = "0.00"
    Public Style3 As String = "$######0.00"
    Public sEmail(6) As String


    
    ''' <summary>
    ''' Returns the last iLen characters, clamped on both sides: a length of zero or less gives "",
    ''' and a length at or beyond the string returns it whole. For example, sRight("ABCDE", 2) takes
    ''' Mid from position 5 - 2 + 1 = 4, which gives "DE".
    ''' </summary>
    Function sRight(ByVal sTemp As String, ByVal iLen As Integer) As String

        If iLen <= 0 Then
            sRight = ""
        ElseIf Len(sTemp) <= iLen Then
            sRight = sTemp
        Else
            sRight = Mid(sTemp, Len(sTemp) - iLen + 1, iLen)
        End If
    End Function

    ''' <summary>
    ''' Mirror of sRight for the start of a string. sLeft("ABCDE", 3) gives "ABC", and "AB" with
    ''' iLen 5 comes back unchanged.
    ''' </summary>
    Function sLeft(ByVal sTemp As String, ByVal iLen As Integer) As String
        ' Get the first characters of a field
        If iLen <= 0 Then
            sLeft = ""
        ElseIf Len(sTemp) <= iLen Then
            sLeft = sTemp
        Else
            sLeft = Mid(sTemp, 1, iLen)
        End If
    End Function
    ''' <summary>
    ''' Reverses a per-character encoding: each character's code is complemented bit by bit, its 8
    ''' bits are reversed, and three times its 1-based position is subtracted. Spaces pass through
    ''' unchanged, and underscores become spaces afterwards.
    ''' </summary>
    Function decode_password(ByVal passin As String) As String

        ' Each character in the original string is "coded" 

        Dim i, j, tempnum, remnum, char_num, total As Integer
        Dim temploop As Integer
        Dim bin_string As String
        Dim string_out As String = ""
        char_num = Len(passin)

        ' Characters past the tenth are ignored, so a longer input decodes only its first ten.
        If char_num > 10 Then char_num = 10 ' Up to 10 characters allowed

        For temploop = 1 To char_num
            ' Dispose of any single spaces

            total = 0
            ' Asc gives the character code. A code of 32 skips the bit work and appends a space
            ' directly.
            tempnum = Asc(Mid$(passin, temploop, 1)) ' Which ASCII number
            If tempnum = 32 Then  ' Password number = space
                string_out = string_out & " "
            Else

                bin_string = ""

                ' Builds an 8-character string of the low 8 bits, least significant first, with
                ' each bit inverted (j is 1 for an even value, 0 for an odd one). For code 65
                ' (binary 01000001) the string is "01111101".
                For i = 1 To 8
                    ' Binary representation
                    remnum = tempnum \ 2
                    ' corrects if necessary
                    j = 1 - (tempnum - 2 * remnum)
                    ' Saved string
                    bin_string = bin_string + RTrim(LTrim(Str(j)))
                    tempnum = remnum
                Next i

                'Reverse the number
                For i = 1 To 8
                    ' Reads that string back with the first character weighted 128, which reverses
                    ' the bit order. "01111101" gives 64+32+16+8+4+1 = 125.
                    total = total + Val(Mid(bin_string, i, 1)) * 2 ^ (8 - i)
                Next i
                ' Subtracts 3 per position, so the trace above gives Chr(122) in position 1 and
                ' Chr(119) in position 2. A total smaller than 3 times the position gives a
                ' negative argument, and Chr throws for that.
                string_out = string_out + Chr(total - 3 * temploop)

            End If
            ' temploop
        Next temploop

        'Restore spaces from underscores used to fill in gaps
        For i = 1 To 10
            ' any spaces

            If (Mid$(string_out, i, 1) = "_") Then
                ' The Mid statement overwrites in place. The loop scans positions 1 to 10, and
                ' Mid$ past the end of a shorter result returns "", so nothing matches there.
                Mid(string_out, i, 1) = " "
            End If
        Next i

        ' Trim drops leading and trailing spaces, including ones that came from spaces or
        ' underscores at the ends.
        decode_password = Trim(string_out)

    End Function
    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a '...' SQL literal. For example, it's
    ''' becomes it''s. Every SQL builder below wraps values with it, but not table or field names.
    ''' </summary>
    Function twinapostrophes(ByVal sText As String) As String

        twinapostrophes = Replace(sText, "'", "''")

    End Function
    ''' <summary>
    ''' Applies one-off schema and data updates to the database at dname. Each named step runs only
    ''' if check_done finds no Structests row with that title, and add_check then records it, so a
    ''' step runs once per database. New steps must be added with a title not used before.
    ''' </summary>
    Sub test_structure(ByVal dname As String)
        ' Run updates to structure checking if done

        Dim hold_db As String

        ' Look for update records and add if necessary
        ' Add record of run if necessary

        ' Remember passed db
        hold_db = dbname
        ' The global is replaced rather than passed down because update_multischool and
        ' test_for_structests_table build their connections from dbname. The Finally block puts
        ' the caller's value back even if a step throws.
        dbname = dname
        Try

        ' Check for structests table
        Try
            ' Must come first, since check_done and add_check read and write Structests. Failures
            ' are swallowed, so a database without the table still reaches the steps below.
            test_for_structests_table()
        Catch

        End Try

        ' If check_done fails (for example, the table is missing), it returns False, so the step
        ' runs again, and the add_check after it may then throw.
        If Not check_done("add_pathway") Then
            ' New pathways
            add_pathway()
            ' Add line to show that sub has run
            add_check("add_pathway")
        End If

        If Not check_done("add_comments") Then
            add_comments()
            add_check("add_comments")
        End If

        If Not check_done("add_VP") Then
            add_vp()
            add_check("add_VP")
        End If

        If Not check_done("add_standards_table") Then
            add_standards_table()
            add_check("add_standards_table")
        End If

        If Not check_done("adjust_categories") Then
            adjust_categories()
            add_check("adjust_categories")
        End If

        If Not check_done("add_iwi") Then
            add_iwi()
            add_check("add_iwi")
        End If

        If Not check_done("update_standards") Then
            Update_standards()
            add_check("update_standards")
        End If

        ' Service_Industries runs on every call without a Structests guard, as does
        ' remove_null_courses further down.
        Service_Industries()
        If Not check_done("Oct_2015_for_TEC") Then
            Oct_2015_for_TEC()
            add_check("Oct_2015_for_TEC")
        End If
        If Not check_done("add_doc_details") Then
            add_doc_details()
            add_check("add_doc_details")
        End If
        If Not check_done("add_doc_type") Then
            add_doc_type()
            add_check("add_doc_type")
        End If
        If Not check_done("check_student_costs") Then

            check_student_costs()
            add_check("check_student_costs")
        End If
        If Not check_done("add_Print13") Then

            add_Print13()
            add_check("add_Print13")
        End If
        If Not check_done("add_textstart") Then
            add_textstart()
            add_check("add_textstart")
        End If
        If Not check_done("add_2_docs") Then
            add_2_docs()
            add_check("add_2_docs")
        End If
        If Not check_done("add_Employer_list") Then
            add_Employer_list()
            add_check("add_Employer_list")
        End If
        If Not check_done("update_placement_agreement") Then
            update_placement_agreement()
            add_check("update_placement_agreement")
        End If
        ' Sits between update_placement_agreement and Change_to_passed; it is not recorded, so it
        ' repeats on every run.
        remove_null_courses()
        If Not check_done("Change_to_passed") Then
            Change_to_passed()
            add_check("Change_to_passed")
        End If
        If Not check_done("extend_photo") Then
            extend_photo()
            add_check("extend_photo")
        End If

        If Not check_done("change_aligns") Then
            change_aligns()
            add_check("change_aligns")
        End If
        If Not check_done("add_paid_to_course") Then
            add_paid_to_course()
            add_check("add_paid_to_course")
        End If
        If Not check_done("update_document") Then
            update_document()
            add_check("update_document")
        End If
        If Not check_done("update_multischool") Then
            update_multischool()
            add_check("update_multischool")
        End If
        If Not check_done("update_empgreet") Then
            update_empgreet()
            add_check("update_empgreet")
        End If
        If Not check_done("add_iwi2") Then
            add_iwi2()
            add_check("add_iwi2")
        End If

        Finally
            ' Restores the database path saved on entry.
            dbname = hold_db
        End Try

    End Sub
    ''' <summary>
    ''' Adds a School column to Students when it is missing, using probing instead of schema
    ''' metadata.
    ''' </summary>
    Sub update_multischool()
        ' Add school field for multischool studies
        Dim MUSACConnection2 As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=DB_PASSWORD;")
        MUSACConnection2.Open()


        Dim iret As Integer
        Dim MUSACCommand As System.Data.OleDb.OleDbCommand
        Dim sSQL As String

        ' Check if already done
        On Error GoTo add
        ' A SELECT of the column doubles as an existence test: if [School] is missing, Jet raises
        ' an error and On Error jumps to the add label.
        sSQL = "Select [School] from [Students]"
        MUSACCommand = New System.Data.OleDb.OleDbCommand(sSQL, MUSACConnection2)
        ' ExecuteNonQuery is used only for its error. The return value in iret is not read.
        iret = MUSACCommand.ExecuteNonQuery()
        MUSACCommand.Dispose()
        MUSACConnection2.Close()
        MUSACConnection2.Dispose()
        Exit Sub
' Reached only through the error handler, with the connection still open from the probe.
add:
        ' The column is added as 25-character text with an empty-string default.
        sSQL = "ALTER TABLE [Students] ADD [School] varchar(25) DEFAULT ''"
        MUSACCommand = New System.Data.OleDb.OleDbCommand(sSQL, MUSACConnection2)
        MUSACCommand.ExecuteNonQuery()
        MUSACCommand.Dispose()
        MUSACConnection2.Close()
        MUSACConnection2.Dispose()
    End Sub


    ''' <summary>
    ''' Reports whether a Structests row with this title exists. Any error, including a missing
    ''' table, leaves the result at False.
    ''' </summary>
    Function check_done(ByVal sTest As String) As Boolean
        ' Check if structure test has been run
        Dim WT As WDABase
        Dim Sponcy As DataTable

        check_done = False
        WT = New WDABase

        Try
            WT.OpenConnection("")
            WT.SQL = "Select * from [Structests] where [Title] = '" & twinapostrophes(sTest) & "'"
            WT.InitialiseCommand()
            WT.InitialiseDataAdapter()
            Sponcy = New DataTable
            WT.FillDataTable(Sponcy)
            If Sponcy.Rows.Count > 0 Then
                check_done = True
            End If
            WT.Dispose()
        Catch
            WT.Dispose()
            ' Exit Function keeps check_done at the False set on entry.
            Exit Function
        End Try


    End Function
    ''' <summary>
    ''' Records a finished structure step so test_structure skips it later. The re-check through
    ''' check_done keeps a second call from inserting a duplicate title.
    ''' </summary>
    Sub add_check(ByVal sTest As String)
        ' Mark structure test as done so that it doesn't get done again
        Dim iReta As Integer
        Dim WT As WDABase
        Dim myException As System.Data.OleDb.OleDbException

        WT = New WDABase

        WT.OpenConnection("")
        ' Check if done
        WT.SQL = "Select * from [Structests] where [Title] = '" & twinapostrophes(sTest) & "'"
        WT.InitialiseCommand()
        iReta = WT.Command.ExecuteNonQuery()
        WT.Dispose()
        ' check_done opens its own connection, so this runs after the first WDABase has been
        ' disposed.
        If Not check_done(sTest) Then
            Try
                ' new record
                WT = New WDABase
                WT.OpenConnection("")
                ' Every row gets ID 999. The date is written as dd/MM/yyyy text into the Date
                ' column that test_for_structests_table adds.
                WT.SQL = "Insert Into [Structests] ([ID], [Title], [Date]) Values ('999' , '" & twinapostrophes(sTest) & "','" & Format(Today, "dd/MM/yyyy") & "')"
                WT.InitialiseCommand()
                iReta = WT.Command.ExecuteNonQuery()
                WT.Dispose()

            Catch myException

                ' The caller receives a plain Exception carrying the OleDbException's message and
                ' its inner exception, not the OleDbException itself. Errors from the first query
                ' above are not caught here at all.
                Throw New Exception(myException.Message, myException.InnerException)

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Makes sure Structests exists with ID, Title and Date columns. Each DDL statement is
    ''' attempted, and its failure is ignored.
    ''' </summary>
    Sub test_for_structests_table()
        ' Add table so that if it does not exist, can add entries to record what changes to structure have been made
        Dim bstruct As Boolean
        Dim Sponcy As DataTable
        Dim WT As WDABase

        WT = New WDABase
        bstruct = False
        Try
            WT.OpenConnection("")
            WT.SQL = "Select * from [Structests]"
            WT.InitialiseCommand()
            WT.InitialiseDataAdapter()
            Sponcy = New DataTable
            WT.FillDataTable(Sponcy)
            ' An empty table is treated like a missing one. CREATE TABLE then fails because the
            ' table exists, and the empty Catch below swallows that.
            If Sponcy.Rows.Count = 0 Then
                bstruct = True
            End If
            Sponcy.Dispose()
            WT.Dispose()
        Catch
            WT.Dispose()
            bstruct = True
        End Try
        If bstruct Then
            Try

                Dim Command As System.Data.OleDb.OleDbCommand
                Dim Connection As System.Data.OleDb.OleDbConnection
                Dim tt As String
                ' The table is created without a Date column; the ALTER below adds it.
                tt = "CREATE TABLE Structests (ID int NOT NULL,Title varchar(50))"
                Connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=DB_PASSWORD;")
                Connection.Open()
                Command = New System.Data.OleDb.OleDbCommand(tt, Connection)
                Try
                    Command.ExecuteNonQuery()
                Finally
                    Command.Dispose()
                    Connection.Close()
                    Connection.Dispose()
                End Try

            Catch

            End Try
        End If
        ' Runs on every call. Once the Date column exists, the ALTER fails and the error is
        ' ignored, so repeated calls are harmless.
        Try

            Dim Command As System.Data.OleDb.OleDbCommand
            Dim Connection As System.Data.OleDb.OleDbConnection
            Dim tt As String

            Connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=DB_PASSWORD;")
            Connection.Open()
            tt = "Alter Table [Structests] ADD [Date] DateTime"
            Command = New System.Data.OleDb.OleDbCommand(tt, Connection)
            Try
                Command.ExecuteNonQuery()
            Finally
                Command.Dispose()
                Connection.Close()
                Connection.Dispose()
            End Try
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Looks up a value in Defaults by its Description. It returns "" when no row matches, and only
    ''' the first row is used if there are several.
    ''' </summary>
    Function get_default(ByVal sWhich As String) As String
        ' Get default sheet
        Dim WT As WDABase
        Dim Sponcy As DataTable
        Dim Fred As DataRow

        get_default = ""

        WT = New WDABase
        Try
            WT.OpenConnection("")
            WT.SQL = "Select [Value] from [Defaults] where [Description] = '" & twinapostrophes(sWhich) & "'"
            WT.InitialiseCommand()
            WT.InitialiseDataAdapter()
            Sponcy = New DataTable
            WT.FillDataTable(Sponcy)
            If Sponcy.Rows.Count > 0 Then
                Fred = Sponcy.Rows(0)
                ' Concatenating with "" turns a DBNull Value into an empty string instead of
                ' throwing.
                get_default = "" & Fred(0)
            End If
            WT.Dispose()
        Catch myException As System.Data.OleDb.OleDbException
            Throw New Exception(myException.Message, myException.InnerException)
        End Try


    End Function
    ''' <summary>
    ''' Update-then-insert: the UPDATE changes every row with this Description, and a new row is
    ''' inserted only when none matched.
    ''' </summary>
    Sub save_default(ByVal sWhich As String, ByVal sOput As String)
        ' Save default change
        Dim WT As WDABase
        Dim iReta As Integer
        Dim myException As System.Data.OleDb.OleDbException

        WT = New WDABase
        WT.OpenConnection("")

        WT.SQL = "Update [Defaults] Set [Value] = '" & twinapostrophes(sOput) & "' where [Description] = '" & twinapostrophes(sWhich) & "'"
        WT.InitialiseCommand()
        iReta = WT.Command.ExecuteNonQuery()
        WT.Dispose()
        ' iReta is the number of rows the UPDATE affected. Exceptions from the UPDATE itself are
        ' not caught here and reach the caller unwrapped.
        If iReta = 0 Then
            Try

                ' Create a new record
                WT = New WDABase
                WT.OpenConnection("")

                WT.SQL = "Insert Into [Defaults] ([Description], [Value]) Values ('" & twinapostrophes(sWhich) & "' , '" & twinapostrophes(sOput) & "')"
                WT.InitialiseCommand()
                iReta = WT.Command.ExecuteNonQuery()
                WT.Dispose()

            Catch myException

                ' Same rewrapping as in add_check: message and inner exception are kept, and the
                ' OleDbException type is lost.
                Throw New Exception(myException.Message, myException.InnerException)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes every row whose field equals the given value, compared as a quoted text literal. The
    ''' table and field names go into the SQL inside brackets as given.
    ''' </summary>
    Sub Delete_row(ByVal sTablename As String, ByVal sFieldname As String, ByVal sFieldentry As String)
        ' Delete matching rows
        Dim WT As WDABase
        Dim iReta As Integer

        Dim myException As System.Data.OleDb.OleDbException

        WT = New WDABase
        WT.OpenConnection("")

        WT.SQL = "Delete * from [" & sTablename & "] where [" & sFieldname & "] = '" & twinapostrophes(sFieldentry) & "'"
        WT.InitialiseCommand()
        iReta = WT.Command.ExecuteNonQuery()
        WT.Dispose()
        If iReta = 0 Then
            Try

                WT = New WDABase
                WT.OpenConnection("")

                WT.SQL = "Delete * from [" & sTablename & "] where [" & sFieldname & "] = '" & twinapostrophes(sFieldentry) & "'"
                WT.InitialiseCommand()
                iReta = WT.Command.ExecuteNonQuery()
                WT.Dispose()

            Catch myException

                Throw New Exception(myException.Message, myException.InnerException)

            End Try
        End If
    End Sub
 
    ''' <summary>
    ''' Generic form of save_default for any table. It sets sFieldname on all rows where sTestfield
    ''' equals sTestvalue, both compared and written as text.
    ''' </summary>
    Sub save_field(ByVal sTablename As String, ByVal sTestfield As String, ByVal sTestvalue As String, ByVal sFieldname As String, ByVal sFieldentry As String)
        ' Save entry in table

        Dim WT As WDABase
        Dim iReta As Integer

        Dim myException As System.Data.OleDb.OleDbException

        WT = New WDABase
        WT.OpenConnection("")

        WT.SQL = "Update [" & sTablename & "] set [" & sFieldname & "] = '" & twinapostrophes(sFieldentry) & "' where [" & sTestfield & "] = '" & twinapostrophes(sTestvalue) & "'"

        WT.InitialiseCommand()
        iReta = WT.Command.ExecuteNonQuery()
        WT.Dispose()
        ' When no row matches, a row is inserted with only the test field and the new value filled
        ' in. The table's other columns get their defaults.
        If iReta = 0 Then
            Try

                WT = New WDABase
                WT.OpenConnection("")

                WT.SQL = "Insert Into [" & sTablename & "] ([" & sTestfield & "], [" & sFieldname & "]) Values ('" & twinapostrophes(sTestvalue) & "' , '" & twinapostrophes(sFieldentry) & "')"
                WT.InitialiseCommand()
                iReta = WT.Command.ExecuteNonQuery()
                WT.Dispose()

            Catch myException

                Throw New Exception(myException.Message, myException.InnerException)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the first column of the first matching row as a string, or "" when nothing matches.
    ''' A DBNull becomes "" through the same concatenation as in get_default.
    ''' </summary>
    Function retrieve_field(ByVal sTablename As String, ByVal sFieldtoget As String, ByVal sTestfield As String, ByVal sTestentry As String) As String

        'Get field from table
        Dim sReturn As String
        Dim WT As WDABase
        Dim Sponcy As DataTable
        Dim Fred As DataRow
        sReturn = ""

        WT = New WDABase

        Try
            WT.OpenConnection("")
            ' Only a test field named exactly "ID" is compared as a number; any other name is
            ' compared as quoted text.
            If sTestfield = "ID" Then
                ' Val reads the leading number and gives 0 for non-numeric text, and Trim removes
                ' the leading space Str adds. For example, "12abc" becomes "12", and "abc" becomes
                ' "0".
                WT.SQL = "Select [" & sFieldtoget & "] from [" & sTablename & "] where [" & sTestfield & "] = " & Trim(Str(Val(sTestentry)))
            Else
                WT.SQL = "Select [" & sFieldtoget & "] from [" & sTablename & "] where [" & sTestfield & "] = '" & twinapostrophes(sTestentry) & "'"
            End If
            WT.InitialiseCommand()
            WT.InitialiseDataAdapter()
            Sponcy = New DataTable
            WT.FillDataTable(Sponcy)

            If Sponcy.Rows.Count > 0 Then
                Fred = Sponcy.Rows(0)
                sReturn = "" & Fred(0)
            End If
            WT.Dispose()
        Catch myException As System.Data.OleDb.OleDbException
            Throw New Exception(myException.Message, myException.InnerException)
        End Try

        ' On an OleDbException the function exits through the rethrow above, so this line runs
        ' only after a query succeeds.
        retrieve_field = sReturn
    End Function
End Module
End Namespace
