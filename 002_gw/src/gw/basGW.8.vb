' Keeps a Jet database in line with what the program expects. Some routines check for a column by
' running a SELECT on it. If that SELECT raises an error, they add the column with ALTER TABLE.
' Others overwrite stored RTF document templates, add a sample user list, or repair and normalise
' data rows. Most access goes through WDABase: either its update method for a single statement, or
' OpenConnection, setting SQL, InitialiseCommand, InitialiseDataAdapter and FillDataTable, in that
' order, to read rows. The column checks open their own OleDbConnection on the module-level
' dbname. identify_duplicates is the only routine that hands results back, through its ByRef
' strings.
Option Strict Off
Option Explicit On

Imports vb = Microsoft.VisualBasic
Imports Microsoft.Win32

Namespace gw
Partial Module basGW

    ''' <summary>
    ''' Adds an 'Employer Sample' row to [User lists] when none exists. The handler is set only
    ''' after Open, so a failure to open the connection goes to the caller instead of to trycreate.
    ''' Any error from building or running the count query jumps to trycreate and attempts the
    ''' insert.
    ''' </summary>
    Private Sub add_Employer_list()
        Dim pcomm As OleDb.OleDbCommand
        Dim con1 As OleDb.OleDbConnection
        Dim nrows As Integer
        Dim strsql As String
        Dim wda As WDABase

        con1 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        con1.Open()
        On Error GoTo trycreate
        strsql = "Select Count(*) from [User lists] where [Title] = 'Employer Sample'"
        pcomm = New OleDb.OleDbCommand(strsql, con1)
        ' The count of rows with this title decides whether the sample row is inserted.
        nrows = pcomm.ExecuteScalar()
        ' ExecuteScalar returns an Object, and Option Strict Off lets it convert to Integer here.
        ' The handler is cleared before the jump, so an error during the insert goes to the caller
        ' instead of looping back into trycreate.
        If nrows = 0 Then
            On Error GoTo 0
            GoTo trycreate
        End If
        pcomm.Dispose()
        con1.Close()
        con1.Dispose()
        Exit Sub
' Both the zero-count path and the error path arrive here. The probe command and connection are
' released before WDABase does the insert on its own access.
trycreate:
        pcomm.Dispose()
        con1.Close()
        con1.Dispose()
        wda = New WDABase
        ' Details holds six '|'-terminated entries, each split by '~' into fields whose first is
        ' text such as Contact or Phone. The whole string goes through twinapostrophes before it
        ' is placed between the quotes of the SQL literal.
        wda.SQL = "Insert into [User Lists] ([Title],[Details]) Values ('Employer Sample','" & twinapostrophes("1LandEmployer~<~~201~183|Contact~<~~202~199|Phone~<~~211~127|Cell phone~<~~212~113|Email~<~~213~105|Number of placements~<~Total~218~80|") & "')"
        ' SQL must be set before InitialiseCommand, and the insert is then run through
        ' ExecuteStoredProcedure, not update.
        wda.InitialiseCommand()
        wda.ExecuteStoredProcedure()
        wda.Dispose()
    End Sub
    ''' <summary>
    ''' Overwrites the Contents of the document titled 'Placement Agreement (New)' with a fixed RTF
    ''' agreement. If no row has that title, the update matches nothing and no row is added.
    ''' </summary>
    Private Sub update_placement_agreement()
        Dim rtf As String
        Dim wd As WDABase

        rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang5129{\fonttbl{\f0\fnil\fprq2\fcharset0 InterstateM;}{\f1\fnil\fprq2\fcharset0 InterstateML;}{\f2\fswiss\fprq2\fcharset0 Arial;}{\f3\fnil\fcharset0 Arial;}}"
        rtf = rtf & "{\colortbl ;\red0\green0\blue0;}" & vbCr
        rtf = rtf & "\viewkind4\uc1\pard\ri386\sl288\slmult1\cf1\lang3081\f0\fs36 Gateway Placement Agreement\par" & vbCr
        rtf = rtf & "\pard\ri567\f1\fs24\par" & vbCr
        ' In RTF, \{ and \} are escaped braces, so placeholders such as {Spec.col(401)} come out
        ' as literal text in the document, not as RTF groups.
        rtf = rtf & "Between \{Spec.col(401)\} \tab (School)\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "And \tab     \{Spec.col(104)\} \tab (Employer)\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "And         \{Spec.col(2)\} \{Spec.col(1)\}   (Student)\par" & vbCr
        rtf = rtf & "\pard\sb80\cf0\f2\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "  1.\tab The workplace learning will include the standards listed in the learning plan.\par" & vbCr
        rtf = rtf & "\pard\fi-720\li720\sb80   2.\tab The employer will provide a learning environment that recognises the interests and welfare of the student.\par" & vbCr
        rtf = rtf & "  3.\tab The employer will promptly inform the school of any matters that could affect the delivery of the workplace learning.\par" & vbCr
        ' Apostrophes in the agreement text are written as the \rquote control word, so the prose
        ' itself has no literal single quotes.
        rtf = rtf & "  4.\tab The school may terminate this agreement at any time if the workplace learning is not being delivered to the school\rquote s satisfaction and/or the welfare and interests of the participating student is not being met.\par" & vbCr
        rtf = rtf & "\pard\sb80   5.\tab The employer may terminate this agreement if unable to deliver the learning.\par" & vbCr
        rtf = rtf & "\pard\fi-720\li720\sb80   6.\tab The employer is responsible for meeting all obligations of an employer, or person conducting a business or undertaking (PCBU) under the Health and Safety at Work Act 2015, and all obligations under the Human Rights Act 1993, and any other relevant statute, regulation or bylaw.\par" & vbCr
        rtf = rtf & "\pard\sb80   7.\tab The student agrees to:\par" & vbCr
        rtf = rtf & "\pard\fi709\sb80\tx709 (a)\tab Follow the employer\rquote s reasonable instructions; and\par" & vbCr
        rtf = rtf & "\pard\fi-731\li1440\sb80\tx709 (b)\tab Use all tools, equipment, safety equipment and clothing issued to the student in a safe and responsible manner; and\par" & vbCr
        rtf = rtf & "(c)\tab Behave in such a way that neither the student nor other people are put at risk by the student\rquote s actions.\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\pard\fi-720\li720\ri-534\sb100 Signed on behalf of the school     \tab\tab\cf1\f1\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\cf0\f2\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Signed by the student\cf1\f1   \tab\tab\tab\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\par" & vbCr
        rtf = rtf & "\cf0\f2\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Signed by or on behalf of the employer\cf1\f1  \tab\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Date: \tab\tab\tab\tab\tab\tab\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\'85\par" & vbCr
        rtf = rtf & "\pard\cf0\lang5129\f3\par" & vbCr
        rtf = rtf & "}"

        wd = New WDABase
        ' The whole RTF is embedded as a quoted SQL string and passes through twinapostrophes
        ' first. Only rows whose Title matches exactly are changed.
        wd.update("Update [Documents] set [Contents] = '" & twinapostrophes(rtf) & "' where [Title] = 'Placement Agreement (New)'")
        wd.Dispose()
    End Sub
    ''' <summary>
    ''' Replaces the RTF of 'Student Detail Form' and then sets its Align1, Align2 and Height to
    ''' fixed numbers. It mixes two placeholder forms: \{gw.spec(n)\} for single values and
    ''' \{Spec.Table(n)\} for whole blocks.
    ''' </summary>
    Private Sub update_document()
        Dim rtf As String
        Dim wd1, wd2, wd3, wd4 As WDABase

        rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Arial;}}" & vbCr
        ' RTF tab stops are in twips, so the \tx list gives a stop roughly every 1000 twips (1005,
        ' 1995, 3000, and so on). \fs20 counts in half-points, which gives 10-point text.
        rtf = rtf & "\viewkind4\uc1\pard\tx1005\tx1995\tx3000\tx4005\tx4995\tx6000\tx7005\tx7995\tx9000\tx10005\fs20 School Name : \{gw.spec(401)\} \tab\tab\{Spec.Table(420)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(423)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Name : \{gw.spec(2)\} \{gw.spec(1)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Address : \{gw.spec(6)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{gw.spec(7)\} \{gw.spec(8)\} \{gw.spec(9)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Contact phone number : \{gw.spec(12)\} \tab\tab\tab Mobile : \{gw.spec(13)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Date of Birth : \{gw.spec(20)\} \tab\tab Gender : \{gw.spec(15)\} \tab\tab School year : \{gw.spec(4)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(421)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "What ethnic group do you belong to ?  (you may tick more than one)\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(411)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(424)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "I declare that all of the information in this form is true and correct.\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "I authorise the Tertiary Education Commission to collect from and disclose to other training providers, Work and Income New Zealand, Ministry of Education, New Zealand Qualifications Authority, Workbridge, and employers, information that is required to :\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "1. Verify my eligibility for and record my progress in this and future training or to confirm an \par" & vbCr
        rtf = rtf & "employment outcome.\par" & vbCr
        rtf = rtf & "2. Confirm credits that I have or may achieve in the National Qualifications Framework.\par" & vbCr
        rtf = rtf & "3. Compile information for statistical purposes.\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "I acknowledge receipt of information relating to the collection, use and disclosure of personal information under the Privacy Act 1993.\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "The Tertiary Education Commission or its agents may undertake evaluations of gateway and some students may be invited to take part in interviews as part of these evaluations. If you are invited, standard research ethics procedures will be followed, including protecting your identity and obtaining your informed consent.\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Signed :  __________________  Print Name : _______________  Date : ________\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(414)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(425)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Industry name (refer to Gateway handbook for code names) :  \{gw.spec(103)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Employer : \tab  \{gw.spec(104)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Contact :\tab  \{gw.spec(114)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Phone : \tab  \{gw.spec(119)\}   /  \{gw.spec(120)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Start date : \tab  \{gw.spec(105)\} \tab\tab Proposed Duration of the placement :     \{gw.spec(107)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "Hours of the placement per week :  \{gw.spec(108)\}\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(426)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(422)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\{Spec.Table(427)\} \par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "\par" & vbCr
        rtf = rtf & "}"

        ' Each of the four statements uses its own WDABase and is committed separately. A failure
        ' part way through leaves the earlier updates in place.
        wd1 = New WDABase
        wd1.update("Update [Documents] set [Contents] = '" & twinapostrophes(rtf) & "' where [Title] = 'Student Detail Form'")
        wd1.Dispose()

        wd2 = New WDABase
        wd2.update("Update [Documents] set [Align1] = 43 where [Title] = 'Student Detail Form'")
        wd2.Dispose()
        wd3 = New WDABase
        wd3.update("Update [Documents] set [Align2] = 30 where [Title] = 'Student Detail Form'")
        wd3.Dispose()
        wd4 = New WDABase
        wd4.update("Update [Documents] set [Height] = 61 where [Title] = 'Student Detail Form'")
        wd4.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes [Student courses] rows that have a zero Course ID or Student ID. Then, for each
    ''' [Placement units] row with no usable Credits, copies the Credits from the [Units] row with
    ''' the same code and version.
    ''' </summary>
    Public Sub remove_null_courses()
        Dim wd As WDABase, strsql As String
        Dim dt As DataTable, i As Integer
        Dim w1 As WDABase, w2 As WDABase

        wd = New WDABase
        wd.update("Delete * from [Student courses] where [Course ID] = 0 or [Student ID] = 0")
        wd.Dispose()

        wd = New WDABase
        wd.OpenConnection("")
        ' In Jet, '' & [Credits] turns Null into an empty string, and Val then yields 0. So Null,
        ' empty, '0' and non-numeric text such as 'abc' all select the row.
        strsql = "Select * from [Placement units] where val('' & [Credits]) = 0"
        wd.SQL = strsql
        wd.InitialiseCommand()
        wd.InitialiseDataAdapter()
        dt = New DataTable
        wd.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                w1 = New WDABase
                w1.OpenConnection("")
                ' Code and Version are read by position from SELECT *, columns 3 and 4. Reordering
                ' the table's columns changes what is looked up. Version is appended unquoted, so
                ' it is compared as a number.
                w1.SQL = "Select [Credits] from [Units] where [Code] = '" & twinapostrophes("" & dt.Rows(i)(3)) & "' and [Version] = " & dt.Rows(i)(4)
                w1.InitialiseCommand()
                w1.InitialiseDataAdapter()
                Dim d1 As New DataTable
                w1.FillDataTable(d1)
                ' When no [Units] row matches, the placement unit keeps its old Credits. When
                ' several match, only the first row returned is used.
                If d1.Rows.Count > 0 Then
                    w2 = New WDABase
                    ' The new Credits value is written as quoted text. Column 0 of the placement
                    ' row supplies the ID.
                    w2.update("Update [Placement units] Set [Credits] = '" & twinapostrophes("" & d1.Rows(0)(0)) & "' where [ID] = " & dt.Rows(i)(0))
                    w2.Dispose()
                End If
                d1.Dispose()
                w1.Dispose()
            Next
        End If
        dt.Dispose()
        wd.Dispose()
    End Sub

    ''' <summary>
    ''' Turns every 'Y' result in [Student course others] into 'P'. Running it again finds no 'Y'
    ''' rows and changes nothing.
    ''' </summary>
    Public Sub Change_to_passed()
        Dim wd As New WDABase
        wd.update("Update [Student course others] set [Result]= 'P' where [Result] = 'Y'")
        wd.Dispose()

    End Sub
    ''' <summary>
    ''' Collects unit codes for one student from [Placement units] and [Student course units], then
    ''' sorts them. sStandards receives every code and sDuplicates receives the repeats, each as
    ''' '|'-delimited text. Example: codes B, A, B sort to A, B, B, giving sStandards "|A|B|B|" and
    ''' sDuplicates "|B|". A code seen three times appears twice in sDuplicates. With no rows, both
    ''' strings are just "|".
    ''' </summary>
    Public Sub identify_duplicates(ByRef sDuplicates As String, ByVal lcurrid As Long, Optional ByRef sStandards As String = "")

        Dim i As Integer, j As Integer, cnt As Integer
        Dim w1 As WDABase, w2 As WDABase
        ' sentries is used from index 1 up to cnt. Slot 0 is never filled.
        Dim sentries(0) As String, dt1 As DataTable
        Dim dt2 As DataTable, temps As String

        sDuplicates = "|"
        sStandards = "|"
        cnt = 0
        w1 = New WDABase
        w1.OpenConnection("")
        w1.SQL = "Select * from [Placement units] where [Student ID] = " & lcurrid
        w1.InitialiseCommand()
        w1.InitialiseDataAdapter()
        dt1 = New DataTable
        w1.FillDataTable(dt1)
        If dt1.Rows.Count > 0 Then
            For j = 0 To dt1.Rows.Count - 1
                ' Rows whose column 11 holds "X" are skipped. Column 3 is taken as the code, both
                ' by position.
                If "" & dt1.Rows(j)(11) <> "X" Then
                    cnt = cnt + 1
                    ' The array grows by one slot for each kept row, and Preserve keeps the
                    ' entries already stored.
                    ReDim Preserve sentries(cnt)
                    sentries(cnt) = "" & dt1.Rows(j)(3)
                End If
            Next
        End If
        dt1.Dispose()
        w1.Dispose()

        w2 = New WDABase
        w2.OpenConnection("")
        w2.SQL = "Select * from [Student course units] where [Student ID] = " & lcurrid
        w2.InitialiseCommand()
        w2.InitialiseDataAdapter()
        dt2 = New DataTable
        w2.FillDataTable(dt2)
        If dt2.Rows.Count > 0 Then
            For j = 0 To dt2.Rows.Count - 1
                ' In this table the "X" marker is in column 8, not 11, while the code is still
                ' column 3.
                If "" & dt2.Rows(j)(8) <> "X" Then
                    cnt = cnt + 1
                    ReDim Preserve sentries(cnt)
                    sentries(cnt) = "" & dt2.Rows(j)(3)
                End If
            Next
        End If
        dt2.Dispose()
        w2.Dispose()

        '' sort the list in alpha order
        If cnt > 1 Then
            ' Exchange sort: each pass moves the smallest remaining code into slot i. The >
            ' comparison follows the project's Option Compare setting, so letter case may affect
            ' the order.
            For i = 1 To cnt - 1
                For j = i + 1 To cnt
                    If "" & sentries(i) > "" & sentries(j) Then
                        temps = "" & sentries(i)
                        sentries(i) = sentries(j)
                        sentries(j) = temps
                    End If
                Next
            Next
        End If

        If cnt > 0 Then
            sStandards = sStandards & sentries(1) & "|"
            For i = 2 To cnt
                ' After sorting, equal codes sit next to each other, so comparing each code with
                ' its neighbour finds every repeat.
                If sentries(i) = sentries(i - 1) Then
                    sDuplicates = sDuplicates & sentries(i) & "|"
                End If
                sStandards = sStandards & sentries(i) & "|"
            Next
        End If
    End Sub
    ''' <summary>
    ''' Checks for [Students].[Photo]. If the check errors, adds the column and copies each
    ''' non-empty [Photograph] value into it. The copy happens only on the run that creates the
    ''' column.
    ''' </summary>
    Private Sub extend_photo()
        Dim pcomm As OleDb.OleDbCommand
        Dim con1 As OleDb.OleDbConnection
        Dim nrows As Integer
        Dim strsql As String
        Dim dt As DataTable, i As Integer, wd As WDABase
        Dim wd1 As WDABase


        con1 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        con1.Open()
        On Error GoTo trycreate
        strsql = "Select [Photo] from [Students]"
        pcomm = New OleDb.OleDbCommand(strsql, con1)
        ' ExecuteNonQuery is used only to make Jet reject the query when the column is missing.
        ' Any error here, whatever its cause, leads to the ALTER TABLE.
        nrows = pcomm.ExecuteNonQuery()
        pcomm.Dispose()
        con1.Close()
        con1.Dispose()
        Exit Sub
trycreate:
        ' The ALTER runs on con1, which is still open because the error happened before Close.
        strsql = "ALTER TABLE [Students] ADD [Photo] varchar(120) DEFAULT ''"
        pcomm = New OleDb.OleDbCommand(strsql, con1)
        pcomm.ExecuteNonQuery()
        pcomm.Dispose()
        con1.Close()
        con1.Dispose()
        wd = New WDABase
        wd.OpenConnection("")
        ' Prepending '' makes Null compare as an empty string, so both Null and empty photographs
        ' are excluded.
        wd.SQL = "Select [ID], [Photograph] from [Students] where '' & [Photograph] <> ''"
        wd.InitialiseCommand()
        wd.InitialiseDataAdapter()
        dt = New DataTable
        wd.FillDataTable(dt)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                wd1 = New WDABase

                wd1.update("Update [Students] set [Photo] = '" & twinapostrophes("" & dt.Rows(i)(1)) & "' where [ID] = " & dt.Rows(i)(0))
                wd1.Dispose()
            Next
        End If
        dt.Dispose()
        wd.Dispose()
    End Sub
    ''' <summary>
    ''' Adds [Employers].[Greet] as varchar(20) with an empty default when selecting it fails.
    ''' Otherwise it only closes the probe connection.
    ''' </summary>
    Public Sub update_empgreet()
        Dim pcomm As OleDb.OleDbCommand
        Dim con1 As OleDb.OleDbConnection
        Dim nrows As Integer
        Dim strsql As String

        con1 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        con1.Open()
        On Error GoTo trycreate
        strsql = "Select [Greet] from [Employers]"
        pcomm = New OleDb.OleDbCommand(strsql, con1)
        nrows = pcomm.ExecuteNonQuery()
        pcomm.Dispose()
        con1.Close()
        con1.Dispose()
        Exit Sub
trycreate:
        strsql = "ALTER TABLE [Employers] ADD [Greet] varchar(20) default ''"
        pcomm = New OleDb.OleDbCommand(strsql, con1)
        pcomm.ExecuteNonQuery()
        pcomm.Dispose()
        con1.Close()
        con1.Dispose()

    End Sub
    ''' <summary>
    ''' Same check-then-add pattern for [Student courses].[Paid], added as a BIT column. Unlike the
    ''' other two, it gives no DEFAULT clause.
    ''' </summary>
    Public Sub add_paid_to_course()
        Dim pcomm As OleDb.OleDbCommand
        Dim con1 As OleDb.OleDbConnection
        Dim nrows As Integer
        Dim strsql As String

        con1 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;")
        con1.Open()
        On Error GoTo trycreate
        strsql = "Select [Paid] from [Student courses]"
        pcomm = New OleDb.OleDbCommand(strsql, con1)
        nrows = pcomm.ExecuteNonQuery()
        pcomm.Dispose()
        con1.Close()
        con1.Dispose()
        Exit Sub
trycreate:
        strsql = "ALTER TABLE [Student courses] ADD [Paid] BIT"
        pcomm = New OleDb.OleDbCommand(strsql, con1)
        pcomm.ExecuteNonQuery()
        pcomm.Dispose()
        con1.Close()
        con1.Dispose()
    End Sub

    ''' <summary>
    ''' Recomputes Align1 for every [Documents] row whose column 3 is non-empty, from the align mode
    ''' in column 5 and the left value in column 7, then resets Align2 to 0. Example with left 100:
    ''' mode 1 gives Int((827-100)/2) = 363, and any other non-zero mode gives 827-100 = 727.
    ''' </summary>
    Private Sub change_aligns()
        Dim wd As WDABase
        Dim dt As DataTable, i As Integer
        Dim iselectedalign As Integer, lsize As Long, lleft As Long
        Dim u As WDABase, v As WDABase

        wd = New WDABase
        wd.OpenConnection("")
        wd.SQL = "Select * from [Documents]"
        wd.InitialiseCommand()
        wd.InitialiseDataAdapter()
        dt = New DataTable
        wd.FillDataTable(dt)
        ' 827 is the fixed total that the left value is subtracted from in both formulas.
        lsize = 827
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                If "" & dt.Rows(i)(3) <> "" Then
                    iselectedalign = Val("" & dt.Rows(i)(5))
                    ' Mode 0, which includes an empty or non-numeric column 5 read through Val,
                    ' leads to no update, so those rows keep their stored Align1 and Align2.
                    If iselectedalign = 0 Then
                        iselectedalign = 0
                    Else
                        lleft = Val("" & dt.Rows(i)(7))
                        If iselectedalign = 1 Then
                            ' Int rounds toward negative infinity. A left value above 827, such as
                            ' 900, gives Int(-36.5) = -37.
                            iselectedalign = vb.Int((lsize - lleft) / 2)
                        Else
                            iselectedalign = lsize - lleft
                        End If
                        u = New WDABase
                        u.update("Update [Documents] set [Align1] = " & iselectedalign & " where [ID] = " & dt.Rows(i)(0))
                        u.Dispose()
                        v = New WDABase
                        ' Align2 is cleared in a second, separate statement after Align1 is
                        ' written. The two updates are not applied together.
                        v.update("Update [Documents] set [Align2] = 0 where [ID] = " & dt.Rows(i)(0))
                        v.Dispose()
                    End If
                End If
            Next

        End If
        dt.Dispose()
        wd.Dispose()
    End Sub
End Module
End Namespace
