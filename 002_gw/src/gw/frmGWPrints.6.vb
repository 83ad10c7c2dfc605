' Builds one printed report into the cpd2 print document, chosen by whichever list option is
' checked. The handler first sets the heading, orientation and iPurpose code for the chosen
' option, calls setup_printer and StartDoc, then runs one branch. The branches cover student
' listings with placements, courses, standards or costs; standards credit and progress-date lists,
' with an optional CSV export; medical details; printed-form flags; and a day-by-day list of who
' is out on placement or course. Other reports are handed to helper methods. Each branch reads the
' database through a fresh WDABase per query, builds '|'-terminated cell strings and passes them
' with a column layout string to rendertable, using grdHold as scratch space where standards rows
' are gathered, sorted and checked for repeats before printing. EndDoc closes the document on
' success; on any exception the Catch closes the CSV file, ends the document and shows the
' message.
Option Strict Off
Option Explicit On

Imports C1.C1PrintDocument
Imports C1.Win.C1PrintPreview
Imports Microsoft.Win32
Imports System.IO.Ports
Imports FlexCell
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.IO

Namespace gw
Partial Public Class frmGWPrints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the generate button is clicked. The option buttons are tested twice: the first If
    ''' chain picks the heading, orientation and iPurpose code, and the If chain inside the Try
    ''' picks the report branch, each taking the first checked option in its own order. Shared
    ''' fields such as sHeadertext, bOrientation, iPurpose, sTotals, sUDHeadings and grdHold are
    ''' written here and read by the routines it calls, so they are set before setup_printer and the
    ''' report branches run.
    ''' </summary>
    Private Sub cmdGeneratelist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGeneratelist.Click
        Dim bDuplicates As Boolean
        Dim bJunkfound As Boolean
        ' dStartdate and dEnddate bound the range of days walked by the movements report.
        ' dStartdate1 and dEnddate1 hold the active span of the placement or course currently
        ' being tested against each of those days.
        Dim dStartdate As Date
        Dim dEnddate As Date
        Dim dStartdate1 As Date
        Dim dEnddate1 As Date
        ' Handle returned by FreeFile for the CSV export. It stays 0 unless the export file is
        ' opened, and it is set back to 0 after the normal close, which is how the Catch tells
        ' whether a file is still open.
        Dim iCSVfile As Integer
        Dim sAppline As String
        Dim sHeading As String
        Dim sTitle As String
        Dim sStudentPhone As String
        Dim bCanprint As Boolean
        Dim bEven As Boolean
        Dim bSkillpassprinted As Boolean
        Dim bTransfound As Boolean
        Dim dTotal As Decimal
        Dim dTot1 As Decimal
        Dim dTot4 As Decimal
        Dim dTot As Decimal
        Dim dTot2 As Decimal
        Dim dTot3 As Decimal
        Dim dThedate As Date
        Dim dTest As Date
        ' Run-wide credit totals indexed by level, with indexes 1 to 5 used by the range checks.
        ' Unlike iLeveltots and iCompletetots they are not cleared between students, so they add
        ' up over every student in the run.
        Dim iLevelTotal(5) As Integer
        Dim iCompleteTotal(5) As Integer
        Dim iCount As Integer
        Dim iStudentcount As Integer
        Dim iStandardincount As Integer
        Dim iOutfound As Integer
        Dim iLto As Integer
        Dim iBto As Integer
        Dim iOutofdate As Integer
        Dim iCount2 As Integer
        Dim iCount3 As Integer
        Dim lRows As Long
        Dim iRowref As Integer
        Dim iRepeatplacement As Integer
        Dim iCount4 As Integer
        Dim sDate As String
        Dim sDateholder As String
        Dim sHold As String
        Dim sStatus As String
        Dim sSupplier As String
        ' Holds one column per standard collected for the current student: row 1 is the standard
        ' number and row 2 its credits, filled only when the result is A, M or E and the level is
        ' 1 to 5. Column 0 and rows 0 and 3 are left unused. ReDim Preserve can grow only the last
        ' dimension, which is why the count runs along the columns.
        Dim sStandards(3, 0) As String
        Dim sStudentHeading As String
        Dim sCSVline As String
        Dim sHead As String
        Dim sHours As String
        ' Per-student credit totals by level, handed to print_it after each student. They are
        ' erased and re-created for every student, so each student's figures start at zero.
        Dim iLeveltots(5) As Integer
        Dim iCompletetots(5) As Integer

        ' Each query gets its own WDABase and DataTable pair. Every branch creates, fills and
        ' disposes them inside its loops, so a report opens a fresh connection for each lookup
        ' rather than sharing one.
        Dim ds As DataTable, Wda As WDABase
        Dim T1 As DataTable, wda1 As WDABase
        Dim T2 As DataTable, wda2 As WDABase
        Dim T3 As DataTable, wda3 As WDABase
        Dim T4 As DataTable, wda4 As WDABase
        Dim T5 As DataTable, wda5 As WDABase
        Dim T6 As DataTable, wda6 As WDABase
        Dim T7 As DataTable, wda7 As WDABase
        Dim T8 As DataTable, wda8 As WDABase
        Dim T9 As DataTable, wda9 As WDABase
        Dim T10 As DataTable, wda10 As WDABase
        Dim T13 As DataTable, wda13 As WDABase
        Dim T14 As DataTable, wda14 As WDABase
        Dim T15 As DataTable, wda15 As WDABase
        Dim T16 As DataTable, wda16 As WDABase
        Dim T17 As DataTable, wda17 As WDABase
        Dim T39 As DataTable, Wda39 As WDABase
        Dim T43 As DataTable, wda43 As WDABase
        Dim T51 As DataTable, wda51 As WDABase
        Dim T52 As DataTable, wda52 As WDABase
        Dim T53 As DataTable, wda53 As WDABase
        Dim T54 As DataTable, Wda54 As WDABase
        Dim T55 As DataTable, wda55 As WDABase
        Dim T58 As DataTable, wda58 As WDABase
        Dim T59 As DataTable, wda59 As WDABase
        Dim T60 As DataTable, wda60 As WDABase

        ' Brings the tab at index 10 forward before the report is built.
        TabControl1.SelectedIndex = 10

        ' Shared state left by an earlier run is reset here so this document starts without the
        ' previous run's flags, current student or heading strings.
        bPdfmade = False

        sCurrentkid = ""

        sHeadings = ""

        sUDHeadings = ""

        sUDListheadings = ""

        ' Picks the heading text, orientation and iPurpose code from the first checked option.
        ' Options with no branch here leave the earlier values of these shared fields in place.
        If optList1.Checked Then
            ' simple listing
            sHeadertext = "Basic Student Information"

            ' bOrientation is False for the same transport choice (index 0) that the movements
            ' report below lays out in its portrait column set, and True for the wider layouts.
            bOrientation = True

            iPurpose = 1

        ElseIf optList2.Checked Then
            ' Reports - students with placements
            sHeadertext = "Basic Student Information with Placements and Courses"

            bOrientation = True

            iPurpose = 2

        ElseIf optList3.Checked Then
            ' Reports - students with placements, courses and standards
            sHeadertext = "Basic Student Information with Placements and Courses"

            bOrientation = True

            iPurpose = 3

        ElseIf optList4.Checked Then
            ' Placements with transport details
            sHeadertext = "Placments with Transport Details"

            bOrientation = True

            iPurpose = 4

        ElseIf optList5.Checked Then
            ' student's placement movements in the specified time
            If cmbTransport.SelectedIndex = 0 Then
                bOrientation = False
            Else
                bOrientation = True
            End If

            ' The heading quotes the two date boxes as typed. When either box is blank the heading
            ' shows nothing there, although the report itself then uses the start or end of the
            ' year.
            sHeadertext = "Students out between " & txtDate1.Text & " and " & txtDate2.Text

            iPurpose = 5

        ElseIf optList6.Checked Then
            ' Reports - students' standards credits levels - may be used for EXPORT as CSV
            sHeadertext = "Students' standards credits information"

            bOrientation = True

            iPurpose = 6

            ' Only option 6 can export. Its CSV rows are written in the same loop that prints
            ' option 6's rows, after the grid has been sorted and checked for repeats.
            If chkCSV.Checked Then
                ' output CSV file
                iCSVfile = FreeFile()

                ' FileOpen in Output mode replaces any existing file of that name on the desktop.
                ' The file stays open across the whole report until FileClose further down; the
                ' outer Catch also closes it.
                FileOpen(iCSVfile, sAppDesktop & "\Student Standards.csv", OpenMode.Output, OpenAccess.Write, OpenShare.Shared)

                ' heading
                Print(iCSVfile, "Student,Unit,Version,Title,Level,Credits,Result,Credits gained,Provider,Code" & vbCrLf)

            End If

        ElseIf optList7.Checked Then
            ' Reports - students' standards credits levels
            sHeadertext = "Students' standards credits information"

            bOrientation = True

            iPurpose = 7

        ElseIf optList8.Checked Then
            ' listing of students with standards progress dates
            sHeadertext = "Students' standards progress dates"

            bOrientation = True

            iPurpose = 8

        ElseIf optList9.Checked Then
            ' listing of students with standards progress dates in the next days
            sHeadertext = "Students with Progress Dates in the next 7 days"

            bOrientation = True

            iPurpose = 9

        ElseIf optList10.Checked Then
            ' listing of students with standards that are overdue
            sHeadertext = "Students with overdue standards"

            bOrientation = True

            iPurpose = 10

        ElseIf optList12.Checked Then
            ' medical details report
            sHeadertext = "Medical Details"

            bOrientation = True

            iPurpose = 12

        ElseIf optList13.Checked Then
            ' medical details and emergency contact report
            sHeadertext = "Medical Details and Contacts"

            bOrientation = True

            iPurpose = 13

        ElseIf optList14.Checked Then
            ' loan items report
            sHeadertext = "Loaned Items not yet Returned"

            bOrientation = False

            iPurpose = 14

        ElseIf optList15.Checked Then
            ' placement details report
            sHeadertext = "Placement Details"

            bOrientation = True

            iPurpose = 15

        ElseIf optList16.Checked Then
            ' List of TEC forms printed
            sHeadertext = "List of TEC forms printed"

            bOrientation = True

            iPurpose = 16

        ElseIf optList17.Checked Then
            ' List of Placements Visits
            sHeadertext = "List of Placements Visits"

            bOrientation = True

            iPurpose = 17

        ElseIf optList18.Checked Then
            ' Placement visits in the last x days
            sHeadertext = "Placement Visits in the Last " & txtDays1.Text & " Days"

            bOrientation = True

            iPurpose = 18

        ElseIf optList19.Checked Then
            ' Placement visits in the next x days
            sHeadertext = "Placement Visits in the Next " & txtDays1.Text & " Days"

            bOrientation = True

            iPurpose = 19

        ElseIf optList20.Checked Then
            ' Costs of Placements and Courses
            sHeadertext = "Costs of Placements and Courses"

            bOrientation = True

            iPurpose = 20

        ElseIf optList21.Checked Then
            ' Providers and the Standards
            sHeadertext = "Providers and the Standards"

            bOrientation = False

            iPurpose = 21

        ElseIf optList22.Checked Then
            ' Employers and their Details
            sHeadertext = "Employers and their Details"

            bOrientation = False

            iPurpose = 22

            ' The checkbox states are stored as "1" or "0" under fixed names through save_default,
            ' so the choice can be read back later. chkBycat is stored under the same name for
            ' both employer reports.
            If chkEmps1.Checked Then
                save_default("Check employers 1", "1")
            Else
                save_default("Check employers 1", "0")
            End If

            If chkBycat.Checked Then
                save_default("By category", "1")
            Else
                save_default("By category", "0")
            End If

        ElseIf optList23.Checked Then
            ' Employers and the Clients
            sHeadertext = "Employer Details and Placements"

            bOrientation = False

            iPurpose = 23

            If chkEmps2.Checked Then
                save_default("Check employers 2", "1")
            Else
                save_default("Check employers 2", "0")
            End If

            If chkBycat.Checked Then
                save_default("By category", "1")
            Else
                save_default("By category", "0")
            End If

        ElseIf optList24.Checked Then
            ' Vocation pathways analysis
            sHeadertext = "Gender by Ethnicity Analysis of Vocational Pathway data"

            bOrientation = True

            iPurpose = 24

        ElseIf optList26.Checked Then
            ' Gender by ethnicity analysis
            sHeadertext = "Gender by Ethnicity Analysis"

            bOrientation = True

            iPurpose = 26

        ElseIf optList27.Checked Then
            ' Course lists
            sHeadertext = "Course Lists"

            bOrientation = False

            iPurpose = 27

        End If

        ' Passes the chosen heading and orientation to setup_printer with iPurpose offset by 200;
        ' for example, option 5 passes 205. This runs before StartDoc and outside the Try, so a
        ' failure here is not caught by this handler's Catch.
        Call setup_printer(cpd2, 40, sHeadertext, bOrientation, iPurpose + 200, True)

        ' bListstarted, bCanprint and the counters are cleared because they are shared between
        ' branches and would otherwise start with values from an earlier run or report.
        bListstarted = False

        bCanprint = False

        iStudentcount = 0

        ' sTotals has slots 0 to 40, and all of them are zeroed before any branch runs.
        For iCount = 0 To 40

            sTotals(iCount) = 0

        Next

        ' All four level arrays are zeroed for indexes 0 to 5 before the run, so the first student
        ' starts from nothing.
        For iCount = 0 To 5

            iCompletetots(iCount) = 0
            iLeveltots(iCount) = 0
            iCompleteTotal(iCount) = 0
            iLevelTotal(iCount) = 0

        Next

        ' StartDoc is called before the Try, and everything rendered after it goes into one
        ' document. Both the success path and the Catch call EndDoc on it.
        cpd2.StartDoc()

        ' Every report branch runs inside this Try, so on any exception the Catch can still end
        ' the document and close the CSV file.
        Try

            ' list approach for some reports

            If optList1.Checked Or optList2.Checked Or optList3.Checked Or optList4.Checked Or optList20.Checked Then
                ' standard record with placements or standards or costs etc

                iPurpose = 1

                ' iPurpose has just been set to 1 for all of lists 1, 2, 3, 4 and 20, after
                ' setup_printer already received the original code. bDuplicates records whether
                ' any standard row was marked X*, and it drives the footnote printed after each
                ' student.
                bDuplicates = False

                ' The grid is cleared to 10 columns and a single row 0, so data rows start at 1
                ' and grdHold.Rows - 1 is always the row just added.
                If optList3.Checked Then
                    ' clear sheet for standards
                    grdHold.Range(0, 0, grdHold.Rows - 1, grdHold.Cols - 1).ClearAll()

                    grdHold.Cols = 10
                    grdHold.Rows = 1

                End If

                ' Setting the array to Nothing drops standards left from an earlier run. ReDim
                ' Preserve recreates it when the first standard is collected.
                sStandards = Nothing

                iStandardincount = 0

                ' Students file is needed
                Wda = New WDABase

                ' OpenConnection is given an empty string here, as it is for every query in this
                ' handler.
                Wda.OpenConnection("")

                ' This is the SQL
                If bMulti = False Or (bMulti = True And sSchool = "All students") Then
                    ' With no multi-school setup, or when "All students" is chosen, every student
                    ' is read. Otherwise only students of the chosen school are read, with single
                    ' quotes doubled so that a name containing an apostrophe stays inside the SQL
                    ' string literal. Both queries sort by family name, then first names.
                    Wda.SQL = "Select * from [Students] order by [Family name], [First names]"
                Else
                    Wda.SQL = "Select * from [Students] where [School] = '" & Replace(sSchool, "'", "''") & "' order by [Family name], [First names]"
                End If


                ' Get a list of Students
                Wda.InitialiseCommand()
                ' Every query in this handler follows the same order: set SQL, then
                ' InitialiseCommand, InitialiseDataAdapter and FillDataTable into a new DataTable.
                Wda.InitialiseDataAdapter()

                ds = New DataTable
                Wda.FillDataTable(ds)

                ' Layout for the five-column student block. Each row built below supplies five
                ' '|'-terminated cells to match; the widths 2.0, 2.0, 2.5, 2.0 and 2.5 add up to
                ' 11, the same total as the other detail layouts.
                sHead = "<2.0|<2.0|<2.5|<2.0|<2.5|"
                sHeading = "Name|Details|Address|Phones|Gender/Ethnicity/Vehicles|"

                ' The heading row is rendered with the fifth argument True and a PaleGoldenrod
                ' fill. Data rows below pass False and White.
                Call rendertable(cpd2, sHead, sHeading, 9, True, Color.PaleGoldenrod, 0, "", False)

                cpd2.RenderBlockText(vbCr)

                ' With no students, this branch prints only the heading row, and the entry count
                ' at the end reads 0.
                If ds.Rows.Count > 0 Then

                    ' Students columns are read by position: 0 is the student ID used in every
                    ' child query, 1 and 2 are the family and first names, 4 and 5 are year and
                    ' NSID, and later positions give the address, phones and personal details
                    ' printed below.
                    For iCount = 0 To ds.Rows.Count - 1

                        If optList3.Checked Then
                            ' clear sheet for standards
                            grdHold.Range(0, 0, grdHold.Rows - 1, grdHold.Cols - 1).ClearAll()

                            grdHold.Cols = 10
                            grdHold.Rows = 1

                            iStandardincount = 0

                        End If

                        ' dTot gathers this student's cost total for option 20 across every
                        ' placement and course. It is printed as the "Total costs for" line once
                        ' the student's courses are done.
                        dTot = 0

                        ' This is the only place the handler adds to iStudentcount. The value is
                        ' printed as "Number of entries" at the end and passed to the helper
                        ' reports.
                        iStudentcount = iStudentcount + 1

                        ' Erase followed by ReDim gives fresh zeroed arrays for indexes 0 to 5, so
                        ' each student's level totals start at zero while the run-wide totals keep
                        ' growing.
                        Erase iCompletetots
                        ReDim iCompletetots(5)

                        Erase iLeveltots
                        ReDim iLeveltots(5)

                        With cpd2

                            ' For the costs report, the student's name is rendered as a block of
                            ' text on its own line and the first cell becomes "Personal details".
                            ' The other lists put the name in the first cell.
                            If optList6.Checked Or optList20.Checked Then
                                ' simple record for exports Or costs report, start on a new line
                                sHeading = "" & ds.Rows(iCount)(1) & ", " & ds.Rows(iCount)(2) & vbCr & vbCr

                                .RenderBlockText(sHeading, lDocstyleA20B)

                                sHeading = "Personal details|"
                            Else
                                ' simple record for other reports
                                sHeading = "" & ds.Rows(iCount)(1) & ", " & ds.Rows(iCount)(2) & "|"
                            End If

                            ' Year and NSID
                            sHeading = sHeading & "Year : " & ds.Rows(iCount)(4) & vbCr & "NSID : " & ds.Rows(iCount)(5) & "|"

                            ' Address
                            sHeading = sHeading & "" & ds.Rows(iCount)(6) & vbCr & ds.Rows(iCount)(7)

                            ' Address columns 8 and 9 are added on new lines only when they are
                            ' not blank, and column 10 follows on the same line after a space.
                            ' Blank fields therefore leave no empty lines in the address cell.
                            If "" & ds.Rows(iCount)(8) <> "" Then
                                sHeading = sHeading & vbCr & ds.Rows(iCount)(8)
                            End If

                            If ("" & ds.Rows(iCount)(9) <> "") Then
                                sHeading = sHeading & vbCr & ds.Rows(iCount)(9)
                            End If

                            If "" & ds.Rows(iCount)(10) <> "" Then
                                sHeading = sHeading & " " & ds.Rows(iCount)(10)
                            End If

                            sHeading = sHeading & "|"

                            ' Phone details
                            sHeading = sHeading & "Home : " & ds.Rows(iCount)(12) & vbCr & "Cell : " & ds.Rows(iCount)(13) & vbCr & "Email : " & ds.Rows(iCount)(14) & "|"

                            ' Gender/ethnicity/vehicle/vehicle-pass details
                            sHeading = sHeading & "Gender " & ds.Rows(iCount)(15) & vbCr & "Ethnicity : " & ds.Rows(iCount)(16) & vbCr & "Driver's license : " & ds.Rows(iCount)(38) & vbCr & "Vehicle pass : "
                            ' The field is turned into text and compared with True under Option
                            ' Strict Off, so the text "True" prints Yes and "False" prints No.
                            If "" & ds.Rows(iCount)(39) = True Then
                                sHeading = sHeading & "Yes|"
                            Else
                                sHeading = sHeading & "No|"
                            End If

                            ' The five-column layout is set again because sHead may still hold a
                            ' layout used for the previous student's placements, costs or
                            ' standards.
                            sHead = "<2.0|<2.0|<2.5|<2.0|<2.5|"

                            ' Renders the student's details as one white row under the heading.
                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                            ' Placements are listed for options 2, 3, 4 and 20. Option 1 stops
                            ' after the details row.
                            If optList2.Checked Or optList3.Checked Or optList4.Checked Or optList20.Checked Then

                                wda2 = New WDABase

                                wda2.OpenConnection("")

                                ' The student ID is placed in the SQL unquoted, so it is treated
                                ' as a number.
                                wda2.SQL = "Select * from [Placements] where [Student ID] = " & ds.Rows(iCount).Item(0)

                                wda2.InitialiseCommand()
                                wda2.InitialiseDataAdapter()

                                T2 = New DataTable
                                wda2.FillDataTable(T2)

                                ' A student with no placements goes straight on to the courses
                                ' section.
                                If T2.Rows.Count > 0 Then

                                    For iCount2 = 0 To T2.Rows.Count - 1

                                        ' The costs report skips the placement detail row and
                                        ' prints only its cost summary further down.
                                        If Not optList20.Checked Then

                                            sHeading = "Placement : " & T2.Rows(iCount2)(3) & "|"

                                            sHeading = sHeading & "Area of study : " & vbCr & T2.Rows(iCount2)(4) & "|"


                                            wda13 = New WDABase

                                            wda13.OpenConnection("")

                                            ' Column 2 of the placement row is the employer ID.
                                            ' The employer row supplies both the address cell and
                                            ' the supervisor cell.
                                            wda13.SQL = "Select * from [Employers] where [ID] = " & T2.Rows(iCount2)(2)


                                            wda13.InitialiseCommand()
                                            wda13.InitialiseDataAdapter()

                                            T13 = New DataTable
                                            wda13.FillDataTable(T13)

                                            ' If the employer is not found, both employer cells
                                            ' are left out, so that placement row carries three
                                            ' cells instead of five.
                                            If T13.Rows.Count > 0 Then

                                                ' Employer address
                                                sHeading = sHeading & T13.Rows(0).Item(1) & vbCr & T13.Rows(0).Item(3) & vbCr & T13.Rows(0).Item(4)

                                                If ("" & T13.Rows(0).Item(5) <> "") Then
                                                    sHeading = sHeading & vbCr & T13.Rows(0).Item(5)
                                                End If

                                                If ("" & T13.Rows(0).Item(6) <> "") Then
                                                    sHeading = sHeading & vbCr & T13.Rows(0).Item(6)
                                                End If

                                                sHeading = sHeading & "|"

                                                ' Supervisor details
                                                sHeading = sHeading & T13.Rows(0).Item(2) & vbCr & "Ph : " & T13.Rows(0).Item(7) & vbCr & "Cell : " & T13.Rows(0).Item(8) & "|"

                                            End If

                                            ' The employer table and its WDABase are disposed as
                                            ' soon as the text is built, before the next placement
                                            ' is read.
                                            T13.Dispose()
                                            wda13.Dispose()


                                            sHead = "<2.0|<2.0|<2.5|<2.0|<2.5|"

                                            ' Placement dates
                                            sHeading = sHeading & "Start date : " & T2.Rows(iCount2)(5) & vbCr & "End date : " & T2.Rows(iCount2)(6) & vbCr & "Day : " & T2.Rows(iCount2).Item("Day") & "|"

                                            ' Row cells are placement name, area of study,
                                            ' employer address, supervisor contacts, and the start
                                            ' and end dates with the weekday from the "Day"
                                            ' column.
                                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                        End If

                                        ' Option 3 gathers this placement's unit standards into
                                        ' grdHold here. The block after the If chain then sorts,
                                        ' checks and prints them.
                                        If optList3.Checked Then
                                            ' unit results - we need some grid space here though
                                            If optList3.Checked Then
                                                ' clear sheet for units
                                                grdHold.Range(0, 0, grdHold.Rows - 1, grdHold.Cols - 1).ClearAll()

                                                ' Clearing the grid for each placement means each
                                                ' placement's units are sorted and printed on their
                                                ' own. sStandards, which is not reset here, still
                                                ' holds the standards from this student's earlier
                                                ' placements for the repeat check.
                                                grdHold.Cols = 10
                                                grdHold.Rows = 1

                                            End If
                                            wda3 = New WDABase

                                            wda3.OpenConnection("")

                                            ' Units are filtered by both student and placement ID,
                                            ' so each placement shows only its own units.
                                            wda3.SQL = "Select * from [Placement units] where [Student ID] = " & ds.Rows(iCount).Item(0) & " and [Placement ID] = " & T2.Rows(iCount2).Item(0)

                                            wda3.InitialiseCommand()
                                            wda3.InitialiseDataAdapter()

                                            T3 = New DataTable
                                            wda3.FillDataTable(T3)

                                            If T3.Rows.Count > 0 Then

                                                For iCount3 = 0 To T3.Rows.Count - 1

                                                    ' The standards heading row is printed once per
                                                    ' placement, just before its first unit. A placement
                                                    ' with no units gets no heading.
                                                    If iCount3 = 0 Then
                                                        sHead = "<1.4|<0.6|<3.7|<1.0|<1.0|<1.2|<1.2|<0.9|"
                                                        sHeadings = "Standards|Version|Title|Level|Credits|Result|Credits gained|Prov.Code|"

                                                        Call rendertable(cpd2, sHead, sHeadings, 9, True, Color.PaleGoldenrod, 0, "", False)
                                                    End If

                                                    ' collect standard for the duplicate check
                                                    iStandardincount = iStandardincount + 1

                                                    ' Grows sStandards by one column. The new column's
                                                    ' credits entry stays empty unless the
                                                    ' completed-result check below fills it.
                                                    ReDim Preserve sStandards(3, iStandardincount)

                                                    ' Row 1 stores the standard number from unit column
                                                    ' 3. It is later compared, through Val, with the
                                                    ' number taken back out of each grid row.
                                                    sStandards(1, iStandardincount) = "" & T3.Rows(iCount3)(3)

                                                    ' carry it all
                                                    grdHold.Rows = grdHold.Rows + 1

                                                    ' Grid columns: 1 holds "Standard : n|", 2 version,
                                                    ' 3 title, 4 level, 5 credits, 6 result, 9 provider
                                                    ' code, and 8 a five-character sort key. Every
                                                    ' printed cell ends in '|', so joining the columns
                                                    ' builds the row string. Column 8 has no '|' and is
                                                    ' left out when printing.
                                                    grdHold.Cell(grdHold.Rows - 1, 1).Text = "Standard : " & T3.Rows(iCount3)(3) & "|"
                                                    ' The key pads the standard number on the left with
                                                    ' zeros and keeps the last five characters, so text
                                                    ' order matches number order. For example, 497
                                                    ' becomes "00497" and sorts before "10234". A number
                                                    ' longer than five digits keeps only its last five.
                                                    grdHold.Cell(grdHold.Rows - 1, 8).Text = sRight("00000" & T3.Rows(iCount3)(3), 5)

                                                    grdHold.Cell(grdHold.Rows - 1, 2).Text = "" & T3.Rows(iCount3).Item(4) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 3).Text = "" & T3.Rows(iCount3).Item(5) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 4).Text = "" & T3.Rows(iCount3).Item(6) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 9).Text = "" & T3.Rows(iCount3).Item(9) & "|"

                                                    ' Val reads the level as a number and gives 0 for
                                                    ' blank text, so a blank level falls outside the 1
                                                    ' to 5 range used for the completed-credits check.
                                                    iLto = Val("" & T3.Rows(iCount3).Item(6))
                                                    grdHold.Cell(grdHold.Rows - 1, 5).Text = "" & T3.Rows(iCount3).Item(7) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 6).Text = "" & T3.Rows(iCount3).Item(11) & "|"

                                                    ' here we count only the complete standards
                                                    If ("" & T3.Rows(iCount3).Item(11) = "A" Or "" & T3.Rows(iCount3).Item(11) = "M" Or "" & T3.Rows(iCount3).Item(11) = "E") And iLto > 0 And iLto < 6 Then
                                                        ' credits of complete standards
                                                        sStandards(2, iStandardincount) = "" & T3.Rows(iCount3).Item(7)
                                                    End If

                                                Next

                                            End If

                                            ' The unit table is disposed before the next placement
                                            ' is processed.
                                            T3.Dispose()
                                            wda3.Dispose()

                                        ElseIf optList20.Checked Then

                                            ' here we get the total of standard costs
                                            dTot2 = 0

                                            'Costs sheet
                                            wda10 = New WDABase

                                            wda10.OpenConnection("")

                                            ' This is the same unit query as option 3, used here
                                            ' only to add up the unit costs for the placement.
                                            wda10.SQL = "Select * from [Placement units] where [Student ID] = " & ds.Rows(iCount).Item(0) & " and [Placement ID] = " & T2.Rows(iCount2).Item(0)

                                            wda10.InitialiseCommand()
                                            wda10.InitialiseDataAdapter()

                                            T10 = New DataTable
                                            wda10.FillDataTable(T10)

                                            ' Seven columns: the placement, then three
                                            ' label-and-amount pairs.
                                            sHead = "<3.5|<2.0|>0.7|<2.0|>0.7|<1.4|>0.7|"

                                            If T10.Rows.Count > 0 Then

                                                ' Get total for units - 12
                                                For iCount3 = 0 To T10.Rows.Count - 1

                                                    ' Column 12 holds the unit cost. Val turns blank or
                                                    ' non-numeric text into 0, so such units add nothing
                                                    ' to dTot2.
                                                    dTot2 = dTot2 + Val("" & T10.Rows(iCount3).Item(12))

                                                Next

                                            End If

                                            T10.Dispose()
                                            wda10.Dispose()

                                            ' student costs held in 12
                                            sDateholder = "" & T2.Rows(iCount2).Item(12)

                                            ' dTotal sums the student costs kept as text in
                                            ' placement column 12. Each entry in that text ends in
                                            ' '~', and its amount follows the entry's second '|'.
                                            dTotal = 0
                                            ' find the ~ delimiters
                                            iBto = InStr(sDateholder, "~")

                                            ' Example: "a|b|12.50~c|d|3~" yields 12.50 on the
                                            ' first pass and 3 on the second, so dTotal is 15.5.
                                            ' Text after the last '~' is never read, and an entry
                                            ' with fewer than two '|' adds nothing.
                                            Do While iBto > 0

                                                ' sDate receives the entry before the '~', and
                                                ' sDateholder is cut to what follows. The loop ends
                                                ' once no '~' remains.
                                                sDate = sLeft(sDateholder, iBto - 1)

                                                ' up to the ~ is no good now
                                                sDateholder = sRight(sDateholder, Len(sDateholder) - iBto)

                                                ' now get past the first |
                                                iBto = InStr(sDate, "|")

                                                If iBto > 0 Then
                                                    sDate = sRight(sDate, Len(sDate) - iBto)

                                                    ' and past the second |
                                                    iBto = InStr(sDate, "|")

                                                    ' we now have the cost
                                                    If iBto > 0 Then

                                                        ' Val reads the text after the second '|'. If that
                                                        ' text holds another '|', Val stops at it, so
                                                        ' "x|y|4|9" adds 4.
                                                        dTotal = dTotal + Val(sRight(sDate, Len(sDate) - iBto))

                                                    End If

                                                End If

                                                iBto = InStr(sDateholder, "~")

                                            Loop

                                            ' The cost row reads: placement, "Total student
                                            ' costs", dTotal, "Total standard costs", dTot2,
                                            ' "Combined total", then their sum. All amounts use
                                            ' the "####0.00" format, so 15.5 prints as 15.50 and 0
                                            ' as 0.00.
                                            sHeading = "Placement : " & T2.Rows(iCount2)(3) & "|"
                                            sHeading = sHeading + "Total student costs|"
                                            sHeading = sHeading + Format(dTotal, "####0.00") + "|"


                                            ' here we add the total of standard costs
                                            sHeading = sHeading + "Total standard costs|"
                                            sHeading = sHeading + Format(dTot2, "####0.00") + "|"

                                            sHeading = sHeading + "Combined total|"
                                            sHeading = sHeading + Format(dTotal + dTot2, "####0.00") + "|"
                                            ' dTot keeps the student's running cost total across
                                            ' placements. The course costs are added to it later.
                                            dTot = dTot + dTotal + dTot2

                                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                        ElseIf optList4.Checked Then

                                            ' Transport row: placement columns 25, 26 and 27 hold
                                            ' transport to, transport back and details, in three
                                            ' columns that add up to 11.
                                            sHead = "<2.4|<2.4|<6.2|"

                                            sHeading = "Transport to : " & T2.Rows(iCount2)(25) & "|"
                                            sHeading = sHeading & "Transport back : " & T2.Rows(iCount2)(26) & "|"
                                            sHeading = sHeading & "Details : " & T2.Rows(iCount2)(27) & "|"

                                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                        End If

                                        ' Sorts this placement's gathered rows by the padded key
                                        ' in column 8, then prints them with the level and
                                        ' completion bookkeeping.
                                        If optList3.Checked Then
                                            ' sort by standard

                                            If grdHold.Rows > 1 Then

                                                ' Exchange sort: each row is compared with every
                                                ' later row, and the pair is swapped when the later
                                                ' key is smaller, which leaves the rows in ascending
                                                ' key order. With n data rows this makes n(n-1)/2
                                                ' comparisons, so 10 rows take 45.
                                                For iRowref = 1 To grdHold.Rows - 2
                                                    For iRepeatplacement = iRowref + 1 To grdHold.Rows - 1
                                                        ' The keys are five-character strings of digits, so
                                                        ' the text comparison gives numeric order.
                                                        If grdHold.Cell(iRowref, 8).Text > grdHold.Cell(iRepeatplacement, 8).Text Then

                                                            ' All columns 1 to 9 are swapped together, so each
                                                            ' row's cells stay with its key. Column 0 is not
                                                            ' used.
                                                            For iCount4 = 1 To 9
                                                                sHold = "" & grdHold.Cell(iRowref, iCount4).Text
                                                                grdHold.Cell(iRowref, iCount4).Text = "" & grdHold.Cell(iRepeatplacement, iCount4).Text
                                                                grdHold.Cell(iRepeatplacement, iCount4).Text = sHold
                                                            Next

                                                        End If
                                                    Next
                                                Next

                                            End If

                                            ' Eight-column layout for the standard rows, matching
                                            ' the eight printed cells (grid columns 1 to 7 and 9).
                                            ' The widths add up to 11.
                                            sHead = "<1.4|<0.6|<3.7|<1.0|<1.0|<1.2|<1.2|<0.9|"

                                            ' For each sorted row, the code counts how often its
                                            ' standard appears in sStandards, then decides whether
                                            ' its credits count towards the level and completed
                                            ' totals.
                                            For iRowref = 1 To grdHold.Rows - 1
                                                ' sStatus starts at 0 and takes the stored credits
                                                ' of the first matching entry. Under Option Strict
                                                ' Off, the number 0 is stored as the text "0".
                                                sStatus = 0

                                                iOutfound = 0

                                                ' The standard number is taken back out of column 1
                                                ' by dropping its first ten characters. "Standard :
                                                ' 497|" leaves " 497|", Trim gives "497|", and Val
                                                ' gives 497, which is then compared with Val of each
                                                ' stored number.
                                                For iRepeatplacement = 1 To iStandardincount
                                                    ' how often is this standard held
                                                    If Val(sStandards(1, iRepeatplacement)) = Val(Trim(sRight(grdHold.Cell(iRowref, 1).Text, Len(grdHold.Cell(iRowref, 1).Text) - 10))) Then
                                                        iOutfound = iOutfound + 1

                                                        If iOutfound = 1 Then
                                                            sStatus = sStandards(2, iRepeatplacement)
                                                        End If
                                                    End If
                                                Next

                                                ' The level is read back from column 4, where
                                                ' Val("3|") gives 3 because Val stops at the '|'.
                                                iLto = Val(grdHold.Cell(iRowref, 4).Text)

                                                ' Only levels 1 to 5 touch the totals and the
                                                ' credits-gained cell. Other levels leave column 7
                                                ' as it was.
                                                If iLto > 0 And iLto < 6 Then
                                                    ' if there is only one time in the standards of this complete standard
                                                    If iOutfound < 2 Then

                                                        ' A standard seen only once adds its credits to the
                                                        ' level totals, both this student's and the run's.
                                                        iLeveltots(iLto) = iLeveltots(iLto) + Val(grdHold.Cell(iRowref, 5).Text)
                                                        iLevelTotal(iLto) = iLevelTotal(iLto) + Val(grdHold.Cell(iRowref, 5).Text)

                                                        ' Result cells end in '|', so completion is tested
                                                        ' against "A|", "M|" and "E|". A completed once-only
                                                        ' standard adds its credits to the completed totals
                                                        ' and copies them into the credits-gained cell,
                                                        ' column 7.
                                                        If "" & grdHold.Cell(iRowref, 6).Text = "A|" Or "" & grdHold.Cell(iRowref, 6).Text = "M|" Or "" & grdHold.Cell(iRowref, 6).Text = "E|" Then
                                                            iCompletetots(iLto) = iCompletetots(iLto) + Val(grdHold.Cell(iRowref, 5).Text)
                                                            iCompleteTotal(iLto) = iCompleteTotal(iLto) + Val(grdHold.Cell(iRowref, 5).Text)

                                                            grdHold.Cell(iRowref, 7).Text = "" & grdHold.Cell(iRowref, 5).Text
                                                        Else
                                                            ' A once-only standard that is not complete shows an
                                                            ' empty credits-gained cell.
                                                            grdHold.Cell(iRowref, 7).Text = "|"
                                                        End If

                                                    ElseIf Val(sStatus) = 0 Then
                                                        ' if there is duplication and it's the first entry (complete status)
                                                        iCompletetots(iLto) = iCompletetots(iLto) + Val(grdHold.Cell(iRowref, 5).Text)
                                                        ' When the standard is repeated and the first stored
                                                        ' entry carries no credits, this row's credits go to
                                                        ' the completed totals, with no result check on this
                                                        ' row, but not to the level totals.
                                                        iCompleteTotal(iLto) = iCompleteTotal(iLto) + Val(grdHold.Cell(iRowref, 5).Text)

                                                        grdHold.Cell(iRowref, 7).Text = "" & grdHold.Cell(iRowref, 5).Text

                                                    Else
                                                        ' Otherwise the first entry has already counted its
                                                        ' credits, so this row is marked "X*" in credits
                                                        ' gained and adds to neither total.
                                                        grdHold.Cell(iRowref, 7).Text = "X*|"
                                                        bDuplicates = True
                                                    End If

                                                End If

                                                ' Joins columns 1 to 9 except the sort key in column
                                                ' 8. Each cell already ends in '|'.
                                                sHeading = ""

                                                For iCount4 = 1 To 9
                                                    If iCount4 <> 8 Then
                                                        sHeading = sHeading + grdHold.Cell(iRowref, iCount4).Text
                                                    End If
                                                Next

                                                ' Repeated standards (found two or more times) are
                                                ' rendered with the last argument True, and
                                                ' once-only ones with False.
                                                If iOutfound < 2 Then

                                                    Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                                Else

                                                    Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", True)

                                                End If

                                            Next

                                        End If


                                    Next

                                End If

                                ' The placements table is disposed after all of the student's
                                ' placements have been printed.
                                T2.Dispose()
                                wda2.Dispose()


                                ' Courses follow the placements for options 2, 3 and 20. The
                                ' transport list stops after the placements.
                                If Not optList4.Checked Then

                                    wda5 = New WDABase

                                    wda5.OpenConnection("")

                                    ' Column 2 of each Student Courses row is the course ID used
                                    ' for the course, unit, other-assessment and cost lookups
                                    ' below.
                                    wda5.SQL = "Select * from [Student Courses] where [Student ID] = " & ds.Rows(iCount).Item(0)

                                    wda5.InitialiseCommand()
                                    wda5.InitialiseDataAdapter()

                                    T5 = New DataTable
                                    wda5.FillDataTable(T5)

                                    ' The five-column layout is restored for the course rows.
                                    sHead = "<2.0|<2.0|<2.5|<2.0|<2.5|"

                                    If T5.Rows.Count > 0 Then

                                        For iCount2 = 0 To T5.Rows.Count - 1

                                            ' Options 2 and 3 print course details here. Option 20
                                            ' goes to the cost summary in the Else branch.
                                            If Not optList20.Checked Then

                                                wda16 = New WDABase

                                                wda16.OpenConnection("")

                                                wda16.SQL = "Select * from [Courses] where [ID] = " & T5.Rows(iCount2).Item(2)

                                                wda16.InitialiseCommand()
                                                wda16.InitialiseDataAdapter()

                                                T16 = New DataTable
                                                wda16.FillDataTable(T16)

                                                ' sDateholder is reused here to carry the course's
                                                ' provider code into the unit rows. It stays blank
                                                ' when the course is missing.
                                                sDateholder = ""

                                                If T16.Rows.Count > 0 Then

                                                    sHead = "<2.0|<2.0|<2.5|<2.0|<2.5|"
                                                    ' Course row: name, provider with its code in
                                                    ' brackets, contact with phones, and start and end
                                                    ' dates. This is four cells against the five-column
                                                    ' layout.
                                                    sHeading = "Course : " & T16.Rows(0).Item(1) & "|"
                                                    sHeading = sHeading & "Provider : " & vbCr & T16.Rows(0).Item(7) & " (" & T16.Rows(0).Item(8) & ")|"

                                                    sHeading = sHeading & "Contact : " & T16.Rows(0).Item(10) & vbCr & "Ph : " & T16.Rows(0).Item(11) & vbCr & "Cell : " & T16.Rows(0).Item(12) & "|"
                                                    sHeading = sHeading & "Start date : " & T16.Rows(0).Item(2) & vbCr & "End date : " & T16.Rows(0).Item(3) & "|"

                                                    Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                                    ' Provider code
                                                    sDateholder = "" & T16.Rows(0).Item(8)

                                                End If

                                                ' The Try that follows has an empty Catch. An error
                                                ' in one course's units or other assessments skips
                                                ' the rest of that course, and the loop moves on to
                                                ' the next course.
                                                T16.Dispose()
                                                wda16.Dispose()


                                                ' Get subjects
                                                Try
                                                    ' unit results - we need some grid space here though
                                                    If optList3.Checked Then
                                                        ' clear sheet for units
                                                        grdHold.Range(0, 0, grdHold.Rows - 1, grdHold.Cols - 1).ClearAll()

                                                        ' Option 3 clears the grid again, so the course's
                                                        ' units are sorted and printed apart from the
                                                        ' placement units.
                                                        grdHold.Cols = 10
                                                        grdHold.Rows = 1

                                                        wda1 = New WDABase

                                                        wda1.OpenConnection("")

                                                        ' Course units for this student and course. Column 8
                                                        ' holds the result, and column 9 is read as a cost
                                                        ' by option 20.
                                                        wda1.SQL = "Select * from [Student Course units] where [Student ID] = " & ds.Rows(iCount).Item(0) & " and [Course ID] = " & T5.Rows(iCount2).Item(2)

                                                        wda1.InitialiseCommand()
                                                        wda1.InitialiseDataAdapter()

                                                        T1 = New DataTable
                                                        wda1.FillDataTable(T1)

                                                        If T1.Rows.Count > 0 Then

                                                            For iCount3 = 0 To T1.Rows.Count - 1

                                                                If iCount3 = 0 Then

                                                                    sHead = "<1.4|<0.6|<3.7|<1.0|<1.0|<1.2|<1.2|<0.9|"
                                                                    sHeadings = "Standards|Version|Title|Level|Credits|Result|Credits gained|Prov.Code|"

                                                                    Call rendertable(cpd2, sHead, sHeadings, 9, True, Color.PaleGoldenrod, 0, "", False)

                                                                End If

                                                                ' collect standard for the duplicate check
                                                                iStandardincount = iStandardincount + 1

                                                                ReDim Preserve sStandards(3, iStandardincount)

                                                                sStandards(1, iStandardincount) = "" & T1.Rows(iCount3).Item(3)

                                                                ' carry it all
                                                                grdHold.Rows = grdHold.Rows + 1

                                                                grdHold.Cell(grdHold.Rows - 1, 1).Text = "Standard : " & T1.Rows(iCount3).Item(3) & "|"
                                                                grdHold.Cell(grdHold.Rows - 1, 8).Text = sRight("00000" & T1.Rows(iCount3).Item(3), 5)
                                                                grdHold.Cell(grdHold.Rows - 1, 2).Text = "" & T1.Rows(iCount3).Item(4) & "|"
                                                                grdHold.Cell(grdHold.Rows - 1, 3).Text = "" & T1.Rows(iCount3).Item(5) & "|"
                                                                grdHold.Cell(grdHold.Rows - 1, 4).Text = "" & T1.Rows(iCount3).Item(6) & "|"
                                                                grdHold.Cell(grdHold.Rows - 1, 5).Text = "" & T1.Rows(iCount3).Item(7) & "|"
                                                                grdHold.Cell(grdHold.Rows - 1, 6).Text = "" & T1.Rows(iCount3).Item(8) & "|"
                                                                ' The provider code comes from the course, not the
                                                                ' unit, so every unit of a course shows the same
                                                                ' code.
                                                                grdHold.Cell(grdHold.Rows - 1, 9).Text = sDateholder & "|"

                                                                iLto = Val("" & T1.Rows(iCount3).Item(6))

                                                                ' As for placements, credits are stored for the
                                                                ' repeat check only for A, M or E results at levels
                                                                ' 1 to 5.
                                                                If ("" & T1.Rows(iCount3).Item(8) = "A" Or "" & T1.Rows(iCount3).Item(8) = "M" Or "" & T1.Rows(iCount3).Item(8) = "E") And iLto > 0 And iLto < 6 Then
                                                                    ' credits of complete standards
                                                                    sStandards(2, iStandardincount) = "" & T1.Rows(iCount3).Item(7)
                                                                End If
                                                            Next

                                                        End If

                                                        T1.Dispose()
                                                        wda1.Dispose()

                                                        ' Sort grid
                                                        If grdHold.Rows > 1 Then

                                                            ' The same exchange sort on the padded key as for
                                                            ' placements, swapping columns 1 to 9.
                                                            For iRowref = 1 To grdHold.Rows - 2
                                                                For iRepeatplacement = iRowref + 1 To grdHold.Rows - 1
                                                                    If grdHold.Cell(iRowref, 8).Text > grdHold.Cell(iRepeatplacement, 8).Text Then

                                                                        For iCount4 = 1 To 9
                                                                            sHold = "" & grdHold.Cell(iRowref, iCount4).Text
                                                                            grdHold.Cell(iRowref, iCount4).Text = "" & grdHold.Cell(iRepeatplacement, iCount4).Text
                                                                            grdHold.Cell(iRepeatplacement, iCount4).Text = sHold
                                                                        Next

                                                                    End If
                                                                Next
                                                            Next

                                                        End If
                                                        ' level totals
                                                        sHead = "<1.4|<0.6|<3.7|<1.0|<1.0|<1.2|<1.2|<0.9|"
                                                        ' Repeats the placement bookkeeping for the course
                                                        ' rows. sStandards now also holds the placement
                                                        ' standards, so a standard completed at a placement
                                                        ' and again on a course is caught here.
                                                        For iRowref = 1 To grdHold.Rows - 1

                                                            sStatus = 0

                                                            iOutfound = 0

                                                            For iRepeatplacement = 1 To iStandardincount
                                                                ' how often is this standard held
                                                                If Val(sStandards(1, iRepeatplacement)) = Val(Trim(sRight(grdHold.Cell(iRowref, 1).Text, Len(grdHold.Cell(iRowref, 1).Text) - 10))) Then

                                                                    iOutfound = iOutfound + 1

                                                                    If iOutfound = 1 Then
                                                                        sStatus = sStandards(2, iRepeatplacement)
                                                                    End If
                                                                End If
                                                            Next

                                                            iLto = Val(grdHold.Cell(iRowref, 4).Text)

                                                            If iLto > 0 And iLto < 6 Then

                                                                ' Credits gained is preset to an empty cell and
                                                                ' overwritten only when this row's credits count.
                                                                grdHold.Cell(iRowref, 7).Text = "|"

                                                                ' if there is only one time in the standards of this complete standard
                                                                If iOutfound < 2 Then

                                                                    iLeveltots(iLto) = iLeveltots(iLto) + Val(grdHold.Cell(iRowref, 5).Text)
                                                                    iLevelTotal(iLto) = iLevelTotal(iLto) + Val(grdHold.Cell(iRowref, 5).Text)

                                                                    If "" & grdHold.Cell(iRowref, 6).Text = "A|" Or "" & grdHold.Cell(iRowref, 6).Text = "M|" Or "" & grdHold.Cell(iRowref, 6).Text = "E|" Then
                                                                        iCompletetots(iLto) = iCompletetots(iLto) + Val(grdHold.Cell(iRowref, 5).Text)
                                                                        iCompleteTotal(iLto) = iCompleteTotal(iLto) + Val(grdHold.Cell(iRowref, 5).Text)

                                                                        grdHold.Cell(iRowref, 7).Text = "" & grdHold.Cell(iRowref, 5).Text
                                                                    End If

                                                                ElseIf Val(sStatus) = 0 Then
                                                                    ' if there is duplication and it's the first entry (complete status)
                                                                    iCompletetots(iLto) = iCompletetots(iLto) + Val(grdHold.Cell(iRowref, 5).Text)
                                                                    iCompleteTotal(iLto) = iCompleteTotal(iLto) + Val(grdHold.Cell(iRowref, 5).Text)

                                                                    grdHold.Cell(iRowref, 7).Text = "" & grdHold.Cell(iRowref, 5).Text

                                                                Else
                                                                    grdHold.Cell(iRowref, 7).Text = "X*|"
                                                                    bDuplicates = True
                                                                End If

                                                            End If

                                                            sHeading = ""

                                                            For iCount4 = 1 To 9
                                                                If iCount4 <> 8 Then
                                                                    sHeading = sHeading + grdHold.Cell(iRowref, iCount4).Text
                                                                End If
                                                            Next

                                                            If iOutfound < 2 Then
                                                                Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)
                                                            Else
                                                                Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", True)
                                                            End If

                                                        Next

                                                        ' Get others
                                                        wda17 = New WDABase

                                                        ' Other assessments for the course are printed after
                                                        ' its units, under their own three-column heading.
                                                        wda17.OpenConnection("")

                                                        wda17.SQL = "Select * from [Student Course others] where [Student ID] = " & ds.Rows(iCount).Item(0) & " and [Course ID] = " & T5.Rows(iCount2).Item(2)

                                                        wda17.InitialiseCommand()
                                                        wda17.InitialiseDataAdapter()

                                                        T17 = New DataTable
                                                        wda17.FillDataTable(T17)

                                                        If T17.Rows.Count > 0 Then

                                                            For iCount3 = 0 To T17.Rows.Count - 1

                                                                If iCount3 = 0 Then

                                                                    ' The widths 6.5, 3.25 and 1.25 add up to 11, the
                                                                    ' same total width as the eight-column standards
                                                                    ' layout (1.4+0.6+3.7+1.0+1.0+1.2+1.2+0.9 = 11).
                                                                    sHead = "<6.5|<3.25|<1.25|"
                                                                    sHeadings = "Other assessment|Abbreviation|Result"

                                                                    Call rendertable(cpd2, sHead, sHeadings, 9, True, Color.PaleGoldenrod, 0, "", False)

                                                                End If

                                                                ' Columns 3, 4 and 5 give the assessment, its
                                                                ' abbreviation and the result.
                                                                sHeading = "" & T17.Rows(iCount3).Item(3) & "|"
                                                                sHeading = sHeading & "" & T17.Rows(iCount3).Item(4) & "|"
                                                                sHeading = sHeading & "" & T17.Rows(iCount3).Item(5) & "|"

                                                                Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                                            Next

                                                        End If

                                                        T17.Dispose()
                                                        wda17.Dispose()

                                                    End If

                                                Catch ex As Exception

                                                End Try

                                            Else

                                                ' Course costs
                                                sHold = ""

                                                ' The cost branch looks up the course only for its
                                                ' name, which is held in sHold.
                                                wda4 = New WDABase

                                                wda4.OpenConnection("")

                                                ' Get course name
                                                wda4.SQL = "Select * from [Courses] where [ID] = " & T5.Rows(iCount2).Item(2)

                                                wda4.InitialiseCommand()
                                                wda4.InitialiseDataAdapter()

                                                T4 = New DataTable
                                                wda4.FillDataTable(T4)

                                                If T4.Rows.Count > 0 Then

                                                    ' The course record supplies the name shown after
                                                    ' "Course : ". With no such record, nothing follows
                                                    ' the label.
                                                    sHold = "" & T4.Rows(0).Item(1)

                                                End If

                                                T4.Dispose()
                                                wda4.Dispose()

                                                ' the course cost
                                                dTot1 = Val("" & T5.Rows(iCount2).Item(8))

                                                ' student costs held in 3
                                                sDateholder = "" & T5.Rows(iCount2).Item(3)

                                                ' dTot4 sums the student costs kept in column 3 of
                                                ' the Student Courses row, parsed with the same '~'
                                                ' and '|' rules as the placement costs.
                                                dTot4 = 0
                                                ' find the ~ delimiters
                                                iBto = InStr(sDateholder, "~")

                                                Do While iBto > 0

                                                    sDate = sLeft(sDateholder, iBto - 1)

                                                    ' up to the ~ is no good now
                                                    sDateholder = sRight(sDateholder, Len(sDateholder) - iBto)

                                                    ' now get past the first |
                                                    iBto = InStr(sDate, "|")

                                                    If iBto > 0 Then
                                                        sDate = sRight(sDate, Len(sDate) - iBto)

                                                        ' and past the second |
                                                        iBto = InStr(sDate, "|")

                                                        ' we now have the cost
                                                        If iBto > 0 Then

                                                            ' Adds the amount after the entry's second '|'. For
                                                            ' example, "p|q|20~" adds 20.
                                                            dTot4 = dTot4 + Val(sRight(sDate, Len(sDate) - iBto))

                                                        End If

                                                    End If

                                                    iBto = InStr(sDateholder, "~")

                                                Loop

                                                ' here we get the total of unit standard costs
                                                dTot2 = 0

                                                'Costs sheet

                                                wda8 = New WDABase

                                                ' Unit costs for the course come from column 9 of
                                                ' each course unit row.
                                                wda8.OpenConnection("")

                                                wda8.SQL = "Select * from [Student course units] where [Student ID] = " & ds.Rows(iCount).Item(0) & " and [Course ID] = " & T5.Rows(iCount2).Item(2)

                                                wda8.InitialiseCommand()
                                                wda8.InitialiseDataAdapter()

                                                T8 = New DataTable
                                                wda8.FillDataTable(T8)

                                                If T8.Rows.Count > 0 Then

                                                    ' Get total for unit costs
                                                    For iCount3 = 0 To T8.Rows.Count - 1

                                                        ' Blank or non-numeric costs add 0 through Val.
                                                        dTot2 = dTot2 + Val("" & T8.Rows(iCount3).Item(9))

                                                    Next

                                                End If

                                                T8.Dispose()
                                                wda8.Dispose()

                                                ' here we get the total of outcome costs
                                                dTot3 = 0

                                                'Costs sheet
                                                wda9 = New WDABase

                                                ' Outcome costs come from column 6 of each "Student
                                                ' course others" row.
                                                wda9.OpenConnection("")

                                                wda9.SQL = "Select * from [Student course others] where [Student ID] = " & ds.Rows(iCount).Item(0) & " and [Course ID] = " & T5.Rows(iCount2).Item(2)

                                                wda9.InitialiseCommand()
                                                wda9.InitialiseDataAdapter()

                                                T9 = New DataTable
                                                wda9.FillDataTable(T9)

                                                If T9.Rows.Count > 0 Then

                                                    ' Get total for outcomes costs
                                                    For iCount3 = 0 To T9.Rows.Count - 1

                                                        dTot3 = dTot3 + Val("" & T9.Rows(iCount3).Item(6))

                                                    Next

                                                End If

                                                T9.Dispose()
                                                wda9.Dispose()

                                                ' Eleven columns: the course, then five
                                                ' label-and-amount pairs.
                                                sHead = "<3.5|<0.9|>0.6|<0.9|>0.6|<0.9|>0.6|<0.9|>0.6|<0.9|>0.6|"

                                                ' Row: course name, course cost (column 8 of Student
                                                ' Courses), student costs, unit costs, outcome
                                                ' costs, and the total of the four. For example, 100
                                                ' + 15.5 + 20 + 0 prints as 135.50.
                                                sHeading = "Course : " & sHold & "|"
                                                sHeading = sHeading + "Course cost|"
                                                sHeading = sHeading + (Format(dTot1, "####0.00") + "|")

                                                ' student costs
                                                sHeading = sHeading + "Student costs|"
                                                sHeading = sHeading + (Format(dTot4, "####0.00") + "|")

                                                ' unit standard costs
                                                sHeading = sHeading + "U/S costs|"
                                                sHeading = sHeading + (Format(dTot2, "####0.00") + "|")

                                                ' outcome costs
                                                sHeading = sHeading + "Outcome costs|"
                                                sHeading = sHeading + (Format(dTot3, "####0.00") + "|")

                                                ' combined
                                                sHeading = sHeading + "Combined total|"
                                                sHeading = sHeading + (Format(dTot1 + dTot3 + dTot2 + dTot4, "####0.00") + "|")
                                                ' The same four amounts are added to the student's
                                                ' running total dTot.
                                                dTot = dTot + dTot3 + dTot2 + dTot1 + dTot4

                                                Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                            End If

                                        Next

                                        ' Options 2 and 3 leave a blank line after a student's
                                        ' courses; the costs report keeps its rows together.
                                        If Not optList20.Checked Then
                                            .RenderBlockText(vbCr)
                                        End If

                                    End If

                                    T5.Dispose()
                                    wda5.Dispose()

                                    ' After all placements and courses, the costs report closes
                                    ' each student with one two-column total line.
                                    If optList20.Checked Then

                                        ' add total costs for the student
                                        sHead = "^7.75|^3.25|"

                                        sHeading = "Total costs for " & ds.Rows(iCount).Item(1) & ", " & ds.Rows(iCount).Item(2) & "|"
                                        sHeading = sHeading & Format(dTot, "####0.00") & "|"

                                        Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                    End If

                                End If

                            End If

                        End With

                        ' Option 3 prints this student's level and completed credit totals for
                        ' levels 1 to 5 through print_it, passed as a level-then-completed pair
                        ' for each level.
                        If optList3.Checked Then
                            print_it(cpd2, iLeveltots(1), iCompletetots(1), iLeveltots(2), iCompletetots(2), iLeveltots(3), iCompletetots(3), iLeveltots(4), iCompletetots(4), iLeveltots(5), iCompletetots(5))

                        End If


                        ' For the detail lists, the footnote is printed after a student whenever
                        ' bDuplicates is True, followed by a blank line.
                        If optList2.Checked Or optList3.Checked Or optList4.Checked Or optList20.Checked Then
                            If bDuplicates Then
                                cpd2.RenderBlockText("* Duplicate standard(s) found" & vbCr, lDocstyleA14R)
                            End If

                            cpd2.RenderBlockText(vbCr)
                        End If

                    Next

                End If


                ' release resources
                ds.Dispose()
                Wda.Dispose()

            ElseIf optList6.Checked Or optList7.Checked Or optList8.Checked Or optList9.Checked Or optList10.Checked Then
                ' =============================================================================================================================================================================
                '                     S T A N D A R D S 
                ' =============================================================================================================================================================================
                Erase iLevelTotal
                ' The standards reports reset the run-wide totals, giving zeroed arrays for
                ' indexes 0 to 5.
                Erase iCompleteTotal

                ReDim iLevelTotal(5)
                ReDim iCompleteTotal(5)

                ' Options 6 and 7 use a twelve-column grid. Options 8 to 10 print their rows
                ' directly and do not use it.
                If optList6.Checked Or optList7.Checked Then
                    ' clear grid for standards
                    grdHold.Range(0, 0, grdHold.Rows - 1, grdHold.Cols - 1).ClearAll()

                    grdHold.Cols = 12
                    grdHold.Rows = 1

                End If

                ' The progress-date reports (8 to 10) use an eleven-column layout of dates; the
                ' credits reports use ten columns.
                If optList8.Checked Or optList9.Checked Or optList10.Checked Then
                    sHead = "<1.4|<0.6|<0.4|<2.25|<0.5|<0.9|<0.9|<0.5|<1.05|<1.05|<0.9|"
                    sHeadings = "Placement / Course|Unit|Ver.|Title|Result|Date given|Due for completion|Completed|Date sent for marking|Resubmission date|Resent for marking|"
                Else
                    sHead = "<2.0|<0.5|<0.45|<4.0|<0.55|<0.55|<0.55|<0.65|<1.3|<0.45|"
                    sHeadings = "Placement / Course|Unit|Ver.|Title|Level|Credits|Result|Credits gained|Provider|Code|"
                End If

                wda60 = New WDABase

                wda60.OpenConnection("")

                ' This is the SQL
                If bMulti = False Or (bMulti = True And sSchool = "All students") Then
                    wda60.SQL = "Select * from [Students] order by [Family name], [First names]"
                Else
                    wda60.SQL = "Select * from [Students] where [School] = '" & Replace(sSchool, "'", "''") & "' order by [Family name], [First names]"
                End If


                ' Get a list of Students
                wda60.InitialiseCommand()
                wda60.InitialiseDataAdapter()

                T60 = New DataTable
                wda60.FillDataTable(T60)

                If T60.Rows.Count > 0 Then

                    ' One pass per student: placement units first, then course units, then, for
                    ' options 6 and 7, the gathered grid is sorted, checked and printed.
                    For iCount = 0 To T60.Rows.Count - 1

                        ' For options 8 to 10, bSkillpassprinted marks whether this student's name
                        ' is already printed, so each name appears at most once.
                        bSkillpassprinted = False

                        Erase iCompletetots
                        Erase iLeveltots

                        ReDim iCompletetots(5)
                        ReDim iLeveltots(5)

                        If optList6.Checked Or optList7.Checked Then
                            ' clear grid for each student
                            grdHold.Range(0, 0, grdHold.Rows - 1, grdHold.Cols - 1).ClearAll()

                            grdHold.Cols = 12
                            grdHold.Rows = 1

                        End If

                        With cpd2

                            ' Options 6 and 7 print every student's name and NSID with the column
                            ' heading, even when the student has no standards.
                            If optList6.Checked Or optList7.Checked Then

                                ' Print the name for each student
                                .RenderBlockText(vbCr & T60.Rows(iCount).Item(1) & ", " & T60.Rows(iCount).Item(2) & "      NSID : " & T60.Rows(iCount).Item(5) & vbCr & vbCr, lDocstyleA14B)

                                ' name for csv
                                sAppline = "" & T60.Rows(iCount).Item(1) & " " & T60.Rows(iCount).Item(2)

                                sHead = "<2.0|<0.5|<0.45|<4.0|<0.55|<0.55|<0.55|<0.65|<1.3|<0.45|"
                                sHeadings = "Placement / Course|Unit|Ver.|Title|Level|Credits|Result|Credits gained|Provider|Code|"

                                Call rendertable(cpd2, sHead, sHeadings, 9, True, Color.PaleGoldenrod, 0, "", False)

                            End If

                            ' placements
                            wda6 = New WDABase

                            wda6.OpenConnection("")

                            wda6.SQL = "Select * from [Placements] where [Student ID] = " & T60.Rows(iCount).Item(0)

                            wda6.InitialiseCommand()
                            wda6.InitialiseDataAdapter()

                            T6 = New DataTable
                            wda6.FillDataTable(T6)

                            If T6.Rows.Count > 0 Then

                                ' For option 8, the name and heading are printed as soon as the
                                ' student has a placement. Options 9 and 10 wait until a row
                                ' actually qualifies.
                                If Not bSkillpassprinted And (optList6.Checked Or optList8.Checked) Then
                                    If optList8.Checked Then
                                        ' print name for progress dates
                                        .RenderBlockText(vbCr & T60.Rows(iCount).Item(1) & ", " & T60.Rows(iCount).Item(2) & vbCr & vbCr, lDocstyleA14B)

                                        sHead = "<1.4|<0.6|<0.4|<2.25|<0.5|<0.9|<0.9|<0.5|<1.05|<1.05|<0.9|"
                                        sHeadings = "Placement / Course|Unit|Ver.|Title|Result|Date given|Due for completion|Completed|Date sent for marking|Resubmission date|Resent for marking|"

                                        Call rendertable(cpd2, sHead, sHeadings, 9, True, Color.PaleGoldenrod, 0, "", False)

                                        bSkillpassprinted = True

                                    End If

                                End If


                                For iCount2 = 0 To T6.Rows.Count - 1


                                    ' units
                                    wda7 = New WDABase

                                    wda7.OpenConnection("")

                                    wda7.SQL = "Select * from [Placement units] where [Student ID] = " & T60.Rows(iCount).Item(0) & " and [Placement ID] = " & T6.Rows(iCount2).Item(0)

                                    wda7.InitialiseCommand()
                                    wda7.InitialiseDataAdapter()

                                    T7 = New DataTable
                                    wda7.FillDataTable(T7)

                                    If T7.Rows.Count > 0 Then

                                        For iCount3 = 0 To T7.Rows.Count - 1

                                            ' bCanprint is reset for every unit so that one
                                            ' qualifying row does not let later rows through.
                                            bCanprint = False

                                            sHeading = ""
                                            ' exclude temp losses
                                            If "" & T7.Rows(iCount3).Item(11) <> "X" Then
                                                ' Options 6 and 7 copy the unit into the grid: 1
                                                ' placement name, 2 unit, 3 version, 4 title, 5
                                                ' level, 6 credits, 7 result, 9 and 10 provider
                                                ' details, and 11 the padded sort key. Column 8,
                                                ' credits gained, is filled only for completed
                                                ' results.
                                                If optList6.Checked Or optList7.Checked Then


                                                    grdHold.Rows = grdHold.Rows + 1
                                                    grdHold.Cell(grdHold.Rows - 1, 11).Text = sRight("00000" & T7.Rows(iCount3).Item(3), 5)
                                                    grdHold.Cell(grdHold.Rows - 1, 1).Text = "Placement : " & T6.Rows(iCount2).Item(3) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 2).Text = "" & T7.Rows(iCount3).Item(3) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 3).Text = "" & T7.Rows(iCount3).Item(4) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 4).Text = Trim("" & T7.Rows(iCount3).Item(5)) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 5).Text = "" & T7.Rows(iCount3).Item(6) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 6).Text = "" & T7.Rows(iCount3).Item(7) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 7).Text = "" & T7.Rows(iCount3).Item(11) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 9).Text = "" & T7.Rows(iCount3).Item(8) & "|"
                                                    grdHold.Cell(grdHold.Rows - 1, 10).Text = "" & T7.Rows(iCount3).Item(9) & "|"

                                                ElseIf optList8.Checked Or optList9.Checked Or optList10.Checked Then
                                                    ' Option 8 shows every unit. Option 9 shows only
                                                    ' units with a date accepted by testdate against the
                                                    ' txtDays1 window. Option 10 shows only unfinished
                                                    ' units whose due date has passed.
                                                    If optList8.Checked Then
                                                        ' all progress dates
                                                        bCanprint = True
                                                    ElseIf optList9.Checked Then
                                                        ' Placement units keep their progress dates in
                                                        ' columns 13, 14, 15, 17 and 18. All five are
                                                        ' tested, and each call receives bCanprint and the
                                                        ' day count.
                                                        testdate("" & T7.Rows(iCount3).Item(13), bCanprint, Val(txtDays1.Text))
                                                        testdate("" & T7.Rows(iCount3).Item(14), bCanprint, Val(txtDays1.Text))
                                                        testdate("" & T7.Rows(iCount3).Item(15), bCanprint, Val(txtDays1.Text))
                                                        testdate("" & T7.Rows(iCount3).Item(17), bCanprint, Val(txtDays1.Text))
                                                        testdate("" & T7.Rows(iCount3).Item(18), bCanprint, Val(txtDays1.Text))

                                                    Else
                                                        ' Column 16 is the completed flag. Only units not
                                                        ' marked complete are checked for lateness.
                                                        If "" & T7.Rows(iCount3).Item(16) = False Then
                                                            If IsDate("" & T7.Rows(iCount3).Item(14)) Then
                                                                ' DateDiff counts days from today to the due date in
                                                                ' column 14. A due date three days ago gives -3 and
                                                                ' qualifies; today itself gives 0 and does not.
                                                                iOutofdate = DateDiff("d", CDate(Format(Today, "dd/MM/yyyy")), "" & T7.Rows(iCount3).Item(14))

                                                                'Gone out of date 
                                                                If iOutofdate < 0 Then
                                                                    bCanprint = True
                                                                End If

                                                            End If
                                                        End If

                                                    End If

                                                    If bCanprint Then

                                                        ' Options 9 and 10 print the student's name only
                                                        ' before the first qualifying row, so students with
                                                        ' nothing to show are left out.
                                                        If (optList9.Checked Or optList10.Checked) And Not bSkillpassprinted Then
                                                            .RenderBlockText(vbCr & T60.Rows(iCount).Item(1) & ", " & T60.Rows(iCount).Item(2) & vbCr & vbCr, lDocstyleA14B)
                                                            bSkillpassprinted = True
                                                        End If

                                                        ' unit progress dates
                                                        sHead = "<1.4|<0.6|<0.4|<2.25|<0.5|<0.9|<0.9|<0.5|<1.05|<1.05|<0.9|"

                                                        ' Progress row: placement, unit, version, title,
                                                        ' result, date given (13), due date (14), completed
                                                        ' Yes or No (16), sent for marking (15),
                                                        ' resubmission (17) and resent (18). That is eleven
                                                        ' cells, matching the layout.
                                                        sHeading = "Placement : " & T6.Rows(iCount2).Item(3) & "|"
                                                        sHeading = sHeading & "" & T7.Rows(iCount3).Item(3) & "|"
                                                        sHeading = sHeading & "" & T7.Rows(iCount3).Item(4) & "|"
                                                        sHeading = sHeading & Trim("" & T7.Rows(iCount3).Item(5)) & "|"
                                                        sHeading = sHeading & "" & T7.Rows(iCount3).Item(11) & "|"
                                                        sHeading = sHeading & "" & T7.Rows(iCount3).Item(13) & "|"
                                                        sHeading = sHeading & "" & T7.Rows(iCount3).Item(14) & "|"

                                                        If "" & T7.Rows(iCount3).Item(16) = True Then
                                                            sHeading = sHeading + "Yes|"
                                                        Else
                                                            sHeading = sHeading & "No|"
                                                        End If

                                                        sHeading = sHeading + "" & T7.Rows(iCount3).Item(15) & "|"

                                                        sHeading = sHeading + "" & T7.Rows(iCount3).Item(17) & "|"
                                                        sHeading = sHeading + "" & T7.Rows(iCount3).Item(18) & "|"

                                                    End If

                                                    ' Placement level totals take levels 1 to 4 only,
                                                    ' while the course section below accepts 1 to 5.
                                                    If Val("" & T7.Rows(iCount3).Item(6)) > 0 And Val("" & T7.Rows(iCount3).Item(6)) < 5 Then
                                                        iLeveltots(Val("" & T7.Rows(iCount3).Item(6))) = iLeveltots(Val("" & T7.Rows(iCount3).Item(6))) + Val("" & T7.Rows(iCount3).Item(7))
                                                        iLevelTotal(Val("" & T7.Rows(iCount3).Item(6))) = iLevelTotal(Val("" & T7.Rows(iCount3).Item(6))) + Val("" & T7.Rows(iCount3).Item(7))
                                                    End If


                                                    ' A completed result copies the credits from column
                                                    ' 6 into the credits-gained cell, column 8, for
                                                    ' options 6 and 7.
                                                    If "" & T7.Rows(iCount3).Item(11) = "A" Or "" & T7.Rows(iCount3).Item(11) = "M" Or "" & T7.Rows(iCount3).Item(11) = "E" Then
                                                        If optList6.Checked Or optList7.Checked Then
                                                            ' mirror the credits in the credits gained column
                                                            grdHold.Cell(grdHold.Rows - 1, 8).Text = grdHold.Cell(grdHold.Rows - 1, 6).Text
                                                        End If

                                                        ' add to the complete totals
                                                        If Val("" & T7.Rows(iCount3).Item(6)) > 0 And Val("" & T7.Rows(iCount3).Item(6)) < 5 Then

                                                            iCompletetots(Val("" & T7.Rows(iCount3).Item(6))) = iCompletetots(Val("" & T7.Rows(iCount3).Item(6))) + Val("" & T7.Rows(iCount3).Item(7))
                                                            iCompleteTotal(Val("" & T7.Rows(iCount3).Item(6))) = iCompleteTotal(Val("" & T7.Rows(iCount3).Item(6))) + Val("" & T7.Rows(iCount3).Item(7))

                                                        End If
                                                    End If

                                                    ' Option 8 prints every row, and options 9 and 10
                                                    ' only flagged rows. Options 6 and 7 print later,
                                                    ' from the grid.
                                                    If optList8.Checked Or ((optList9.Checked Or optList10.Checked) And bCanprint) Then
                                                        Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                                    End If

                                                End If

                                            End If
                                        Next

                                    End If

                                    T7.Dispose()
                                    wda7.Dispose()

                                Next

                            End If

                            T6.Dispose()
                            wda6.Dispose()


                            wda1 = New WDABase

                            wda1.OpenConnection("")

                            ' Course units are read for the student across all courses, ordered by
                            ' course ID, so each course's units come together.
                            wda1.SQL = "Select * from [Student course units] where [Student ID] = " & T60.Rows(iCount).Item(0) & " order by [Course ID]"

                            wda1.InitialiseCommand()
                            wda1.InitialiseDataAdapter()

                            T1 = New DataTable
                            wda1.FillDataTable(T1)

                            If T1.Rows.Count > 0 Then

                                ' Option 8 prints the name here if it was not printed in the
                                ' placement section, for example when the student has no
                                ' placements.
                                If Not bSkillpassprinted And optList8.Checked Then
                                    .RenderBlockText(vbCr & T60.Rows(iCount).Item(1) & ", " & T60.Rows(iCount).Item(2) & vbCr & vbCr, lDocstyleA14B)
                                    bSkillpassprinted = True
                                End If

                                For iCount2 = 0 To T1.Rows.Count - 1

                                    bCanprint = False

                                    ' Units with result X are skipped, as they are for placements.
                                    If "" & T1.Rows(iCount2).Item(8) <> "X" Then

                                        If optList6.Checked Or optList7.Checked Then


                                            sHead = "<2.0|<0.5|<0.45|<4.0|<0.55|<0.55|<0.55|<0.65|<1.3|<0.45|"

                                            'Course 
                                            wda16 = New WDABase

                                            wda16.OpenConnection("")

                                            wda16.SQL = "Select * from [Courses] where [ID] = " & T1.Rows(iCount2).Item(2)

                                            wda16.InitialiseCommand()
                                            wda16.InitialiseDataAdapter()

                                            T16 = New DataTable
                                            wda16.FillDataTable(T16)

                                            ' A grid row is added even when the course is missing;
                                            ' its course and provider cells are then left empty.
                                            grdHold.Rows = grdHold.Rows + 1
                                            If T16.Rows.Count > 0 Then
                                                grdHold.Cell(grdHold.Rows - 1, 1).Text = "Course : " & T16.Rows(0).Item(1) & "|"
                                                grdHold.Cell(grdHold.Rows - 1, 9).Text = "" & T16.Rows(0).Item(7) & "|"
                                                grdHold.Cell(grdHold.Rows - 1, 10).Text = "" & T16.Rows(0).Item(8) & "|"
                                            End If

                                            T16.Dispose()
                                            wda16.Dispose()

                                            grdHold.Cell(grdHold.Rows - 1, 2).Text = "" & T1.Rows(iCount2).Item(3) & "|"
                                            grdHold.Cell(grdHold.Rows - 1, 11).Text = sRight("00000" & T1.Rows(iCount2).Item(3), 5)
                                            grdHold.Cell(grdHold.Rows - 1, 3).Text = "" & T1.Rows(iCount2).Item(4) & "|"
                                            grdHold.Cell(grdHold.Rows - 1, 4).Text = Trim("" & T1.Rows(iCount2).Item(5)) & "|"
                                            grdHold.Cell(grdHold.Rows - 1, 5).Text = "" & T1.Rows(iCount2).Item(6) & "|"
                                            grdHold.Cell(grdHold.Rows - 1, 6).Text = "" & T1.Rows(iCount2).Item(7) & "|"
                                            grdHold.Cell(grdHold.Rows - 1, 7).Text = "" & T1.Rows(iCount2).Item(8) & "|"

                                        ElseIf optList8.Checked Or optList9.Checked Or optList10.Checked Then

                                            If optList8.Checked Then
                                                ' all progress dates
                                                bCanprint = True
                                            ElseIf optList9.Checked Then
                                                ' Course units keep their progress dates in columns
                                                ' 10, 11, 12, 14 and 15, with the completed flag in
                                                ' column 13.
                                                testdate("" & T1.Rows(iCount2).Item(10), bCanprint, Val(txtDays1.Text))
                                                testdate("" & T1.Rows(iCount2).Item(11), bCanprint, Val(txtDays1.Text))
                                                testdate("" & T1.Rows(iCount2).Item(12), bCanprint, Val(txtDays1.Text))

                                                testdate("" & T1.Rows(iCount2).Item(14), bCanprint, Val(txtDays1.Text))
                                                testdate("" & T1.Rows(iCount2).Item(15), bCanprint, Val(txtDays1.Text))

                                            Else
                                                If "" & T1.Rows(iCount2).Item(13) = False Then
                                                    If IsDate("" & T1.Rows(iCount2).Item(11)) Then
                                                        ' Lateness for course units is measured against the
                                                        ' due date in column 11.
                                                        iOutofdate = DateDiff("d", CDate(Format(Today, "dd/MM/yyyy")), "" & T1.Rows(iCount2).Item(11))

                                                        'Gone out of date 
                                                        If iOutofdate < 0 Then
                                                            bCanprint = True
                                                        End If

                                                    End If
                                                End If


                                            End If

                                            If bCanprint Then

                                                If (optList9.Checked Or optList10.Checked) And Not bSkillpassprinted Then
                                                    .RenderBlockText(vbCr & T60.Rows(iCount).Item(1) & ", " & T60.Rows(iCount).Item(2) & vbCr & vbCr, lDocstyleA14B)
                                                    bSkillpassprinted = True
                                                End If

                                                sHead = "<1.4|<0.6|<0.4|<2.25|<0.5|<0.9|<0.9|<0.5|<1.05|<1.05|<0.9|"

                                                ' basic info
                                                'Course 
                                                wda16 = New WDABase

                                                wda16.OpenConnection("")

                                                ' The course is looked up again for the row's first
                                                ' cell. A missing course leaves that cell empty.
                                                wda16.SQL = "Select * from [Courses] where [ID] = " & T1.Rows(iCount2).Item(2)

                                                wda16.InitialiseCommand()
                                                wda16.InitialiseDataAdapter()

                                                T16 = New DataTable
                                                wda16.FillDataTable(T16)

                                                If T16.Rows.Count > 0 Then
                                                    sHeading = "Course : " & T16.Rows(0).Item(1) & "|"
                                                Else
                                                    sHeading = "|"
                                                End If

                                                T16.Dispose()
                                                wda16.Dispose()

                                                sHeading = sHeading & "" & T1.Rows(iCount2).Item(3) & "|"
                                                sHeading = sHeading & "" & T1.Rows(iCount2).Item(4) & "|"
                                                sHeading = sHeading & Trim("" & T1.Rows(iCount2).Item(5)) & "|"
                                                sHeading = sHeading & "" & T1.Rows(iCount2).Item(8) & "|"
                                                sHeading = sHeading & "" & T1.Rows(iCount2).Item(10) & "|"
                                                sHeading = sHeading & "" & T1.Rows(iCount2).Item(11) & "|"

                                                If "" & T1.Rows(iCount2).Item(13) = True Then
                                                    sHeading = sHeading + "Yes|"
                                                Else
                                                    sHeading = sHeading + "No|"
                                                End If


                                                sHeading = sHeading & "" & T1.Rows(iCount2).Item(12) & "|"
                                                sHeading = sHeading & "" & T1.Rows(iCount2).Item(14) & "|"
                                                sHeading = sHeading & "" & T1.Rows(iCount2).Item(15) & "|"

                                            End If

                                            ' Course unit credits count towards levels 1 to 5.
                                            If Val("" & T1.Rows(iCount2).Item(6)) > 0 And Val("" & T1.Rows(iCount2).Item(6)) < 6 Then
                                                iLeveltots(Val("" & T1.Rows(iCount2).Item(6))) = iLeveltots(Val("" & T1.Rows(iCount2).Item(6))) + Val("" & T1.Rows(iCount2).Item(7))
                                                iLevelTotal(Val("" & T1.Rows(iCount2).Item(6))) = iLevelTotal(Val("" & T1.Rows(iCount2).Item(6))) + Val("" & T1.Rows(iCount2).Item(7))

                                            End If

                                            If "" & T1.Rows(iCount2).Item(8) = "A" Or "" & T1.Rows(iCount2).Item(8) = "M" Or "" & T1.Rows(iCount2).Item(8) = "E" Then
                                                If optList6.Checked Or optList7.Checked Then
                                                    grdHold.Cell(grdHold.Rows - 1, 8).Text = "" & T1.Rows(iCount2).Item(7) & "|"
                                                End If

                                                ' add to the complete totals
                                                If Val("" & T1.Rows(iCount2).Item(6)) > 0 And Val("" & T1.Rows(iCount2).Item(6)) < 6 Then

                                                    iCompletetots(Val("" & T1.Rows(iCount2).Item(6))) = iCompletetots(Val("" & T1.Rows(iCount2).Item(6))) + Val("" & T1.Rows(iCount2).Item(7))
                                                    iCompleteTotal(Val("" & T1.Rows(iCount2).Item(6))) = iCompleteTotal(Val("" & T1.Rows(iCount2).Item(6))) + Val("" & T1.Rows(iCount2).Item(7))
                                                End If
                                            End If

                                        End If

                                        ' The same print rule as for placements: every row for
                                        ' option 8, only flagged rows for options 9 and 10.
                                        If optList8.Checked Or ((optList9.Checked Or optList10.Checked) And bCanprint) Then
                                            ' print the progress dates
                                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)
                                        End If

                                    End If

                                Next

                            End If

                            T1.Dispose()
                            wda1.Dispose()


                            If optList6.Checked Or optList7.Checked Then
                                ' sort grid & update totals

                                If grdHold.Rows > 1 Then

                                    ' Sorts on the padded key in column 11 and swaps all eleven
                                    ' used columns, so identical units from different placements
                                    ' or courses end up next to each other.
                                    For iRowref = 1 To grdHold.Rows - 2
                                        For iRepeatplacement = iRowref + 1 To grdHold.Rows - 1
                                            If grdHold.Cell(iRowref, 11).Text > grdHold.Cell(iRepeatplacement, 11).Text Then
                                                For iCount4 = 1 To 11
                                                    sHold = "" & grdHold.Cell(iRowref, iCount4).Text
                                                    grdHold.Cell(iRowref, iCount4).Text = "" & grdHold.Cell(iRepeatplacement, iCount4).Text
                                                    grdHold.Cell(iRepeatplacement, iCount4).Text = sHold

                                                Next

                                            End If
                                        Next
                                    Next

                                End If

                                sHead = "<2.0|<0.5|<0.45|<4.0|<0.55|<0.55|<0.55|<0.65|<1.3|<0.45|"

                                ' For each sorted row, this loop rebuilds credits gained, adds to
                                ' the totals, checks the neighbouring rows for a repeated unit,
                                ' and for option 6 prints the row and writes its CSV line.
                                For iRowref = 1 To grdHold.Rows - 1
                                    sHeading = ""
                                    ' clear the credits gained unless marked as duplicate
                                    If grdHold.Cell(iRowref, 8).Text <> "X|" Then
                                        grdHold.Cell(iRowref, 8).Text = "|"
                                    End If

                                    ' level totals
                                    If Val("" & grdHold.Cell(iRowref, 5).Text) > 0 And Val("" & grdHold.Cell(iRowref, 5).Text) < 6 Then

                                        iLeveltots(Val("" & grdHold.Cell(iRowref, 5).Text)) = iLeveltots(Val("" & grdHold.Cell(iRowref, 5).Text)) + Val("" & grdHold.Cell(iRowref, 6).Text)
                                        iLevelTotal(Val("" & grdHold.Cell(iRowref, 5).Text)) = iLevelTotal(Val("" & grdHold.Cell(iRowref, 5).Text)) + Val("" & grdHold.Cell(iRowref, 6).Text)
                                    End If

                                    ' A completed result refills an empty credits-gained cell with
                                    ' the row's credits and adds them to the completed totals.
                                    If "" & grdHold.Cell(iRowref, 7).Text = "A|" Or "" & grdHold.Cell(iRowref, 7).Text = "M|" Or "" & grdHold.Cell(iRowref, 7).Text = "E|" Then
                                        If (optList6.Checked Or optList7.Checked) And grdHold.Cell(iRowref, 8).Text = "|" Then
                                            ' the credits are gained
                                            grdHold.Cell(iRowref, 8).Text = "" & grdHold.Cell(iRowref, 6).Text
                                        End If

                                        ' complete totals
                                        If Val("" & grdHold.Cell(iRowref, 5).Text) > 0 And Val("" & grdHold.Cell(iRowref, 5).Text) < 6 Then

                                            iCompletetots(Val("" & grdHold.Cell(iRowref, 5).Text)) = iCompletetots(Val("" & grdHold.Cell(iRowref, 5).Text)) + Val("" & grdHold.Cell(iRowref, 6).Text)
                                            iCompleteTotal(Val("" & grdHold.Cell(iRowref, 5).Text)) = iCompleteTotal(Val("" & grdHold.Cell(iRowref, 5).Text)) + Val("" & grdHold.Cell(iRowref, 6).Text)

                                        End If

                                    End If

                                    ' Setting the flag for every grid row makes the totals print
                                    ' below whenever the student had at least one row.
                                    bSkillpassprinted = True

                                    ' Because the rows are sorted, repeated units sit next to each
                                    ' other. Each row is compared with the next one on the unit
                                    ' cell in column 2.
                                    If iRowref < grdHold.Rows - 1 Then

                                        bDuplicates = False

                                        ' Worked example, counting only this loop: two level-2
                                        ' rows for the same unit, with 5 credits and result A in
                                        ' both. Row one adds 5 to the level and completed totals,
                                        ' finds its twin, subtracts 5 from each, and marks the
                                        ' twin's credits gained "X|". Row two keeps "X|", adds 5
                                        ' to both totals, and matches the row before it. The pair
                                        ' ends up counted once.
                                        If grdHold.Cell(iRowref, 2).Text = grdHold.Cell(iRowref + 1, 2).Text Then

                                            ' duplicates
                                            bDuplicates = True

                                            ' The current row's credits are taken off the level
                                            ' totals, so a repeated unit counts once at its level.
                                            If Val("" & grdHold.Cell(iRowref, 5).Text) < 6 Then


                                                iLeveltots(Val("" & grdHold.Cell(iRowref, 5).Text)) = iLeveltots(Val("" & grdHold.Cell(iRowref, 5).Text)) - Val("" & grdHold.Cell(iRowref, 6).Text)
                                                iLevelTotal(Val("" & grdHold.Cell(iRowref, 5).Text)) = iLevelTotal(Val("" & grdHold.Cell(iRowref, 5).Text)) - Val("" & grdHold.Cell(iRowref, 6).Text)

                                                ' Completed credits are taken off, and the next row
                                                ' is marked "X|", only when neither row's
                                                ' credits-gained cell is exactly "|". If either cell
                                                ' is "|", nothing more changes.
                                                If grdHold.Cell(iRowref, 8).Text = "|" And grdHold.Cell(iRowref + 1, 8).Text <> "|" Then
                                                    'no good
                                                ElseIf grdHold.Cell(iRowref, 8).Text <> "|" And grdHold.Cell(iRowref + 1, 8).Text = "|" Then
                                                    ' no good
                                                ElseIf grdHold.Cell(iRowref, 8).Text = "|" And grdHold.Cell(iRowref + 1, 8).Text = "|" Then
                                                    'no good
                                                Else
                                                    iCompletetots(Val("" & grdHold.Cell(iRowref, 5).Text)) = iCompletetots(Val("" & grdHold.Cell(iRowref, 5).Text)) - Val("" & grdHold.Cell(iRowref, 6).Text)
                                                    iCompleteTotal(Val("" & grdHold.Cell(iRowref, 5).Text)) = iCompleteTotal(Val("" & grdHold.Cell(iRowref, 5).Text)) - Val("" & grdHold.Cell(iRowref, 6).Text)
                                                    grdHold.Cell(iRowref + 1, 8).Text = "X|"

                                                End If

                                            End If

                                        ElseIf iRowref > 1 And grdHold.Cell(iRowref - 1, 2).Text = grdHold.Cell(iRowref, 2).Text Then
                                            ' The last row of a run of repeats is flagged by
                                            ' looking back at the row before it.
                                            bDuplicates = True
                                        End If


                                    End If

                                    ' The CSV line starts with the student's name and adds columns
                                    ' 2 to 10 with their trailing '|' removed. This matches the
                                    ' heading order Unit, Version, Title, Level, Credits, Result,
                                    ' Credits gained, Provider, Code.
                                    sCSVline = sAppline & ","

                                    For iCount4 = 1 To 10

                                        ' The printed row takes each cell's text before its commas
                                        ' are replaced, so the printout keeps commas in the title
                                        ' and provider while the CSV does not.
                                        sHeading = sHeading + grdHold.Cell(iRowref, iCount4).Text
                                        ' general cell text formats
                                        If iCount4 > 1 Then
                                            ' Commas inside the title (column 4) and provider
                                            ' (column 9) are replaced by spaces so they do not
                                            ' split the CSV field. For example, "Read, write|"
                                            ' becomes "Read  write|".
                                            If iCount4 = 4 Or iCount4 = 9 Then
                                                While InStr(grdHold.Cell(iRowref, iCount4).Text, ",") > 0
                                                    Mid(grdHold.Cell(iRowref, iCount4).Text, InStr(grdHold.Cell(iRowref, iCount4).Text, ","), 1) = " "
                                                End While
                                            End If

                                            sCSVline = sCSVline + sLeft(grdHold.Cell(iRowref, iCount4).Text, Len(grdHold.Cell(iRowref, iCount4).Text) - 1) + ","
                                        End If

                                    Next

                                    If optList6.Checked Then

                                        If Not bDuplicates Then
                                            ' render one row and continue
                                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                        Else
                                            ' render one row and continue
                                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", True)

                                        End If

                                        If chkCSV.Checked Then
                                            ' output CSV file
                                            Print(iCSVfile, sCSVline & vbCrLf)

                                        End If

                                    End If

                                Next

                            End If

                            ' And binds more tightly than Or, so this reads (flag And option 6) Or
                            ' option 7. Option 7 always prints the totals, and option 6 only when
                            ' the student had rows.
                            If bSkillpassprinted And optList6.Checked Or optList7.Checked Then
                                print_it(cpd2, iLeveltots(1), iCompletetots(1), iLeveltots(2), iCompletetots(2), iLeveltots(3), iCompletetots(3), iLeveltots(4), iCompletetots(4), iLeveltots(5), iCompletetots(5))

                            End If

                        End With

                    Next

                End If


                ' Release resources
                T60.Dispose()
                wda60.Dispose()

                ' The file is closed and its handle reset to 0, so the Catch will not try to close
                ' it again.
                If chkCSV.Checked Then
                    ' close CSV file
                    FileClose(iCSVfile)
                    iCSVfile = 0

                    MsgBox("The export file 'Students Standards.csv' is on your desktop.")

                End If

            ElseIf optList12.Checked Or optList13.Checked Then
                ' bPrintstarted is set to True only by this branch within this method.
                bPrintstarted = True

                ' student's names Then medical details
                wda14 = New WDABase

                wda14.OpenConnection("")

                ' This is the SQL
                If bMulti = False Or (bMulti = True And sSchool = "All students") Then
                    wda14.SQL = "Select * from [Students] order by [Family name], [First names]"
                Else
                    wda14.SQL = "Select * from [Students] where [School] = '" & Replace(sSchool, "'", "''") & "' order by [Family name], [First names]"
                End If


                ' Get a list of Students
                wda14.InitialiseCommand()
                wda14.InitialiseDataAdapter()

                T14 = New DataTable
                wda14.FillDataTable(T14)

                If T14.Rows.Count > 0 Then

                    For iCount = 0 To T14.Rows.Count - 1

                        bSkillpassprinted = False

                        With cpd2

                            ' Print the name for each student
                            .RenderBlockText(vbCr & T14.Rows(iCount).Item(1) & ", " & T14.Rows(iCount).Item(2) & "      NSID : " & T14.Rows(iCount).Item(5) & vbCr & vbCr, lDocstyleA14B)

                            sHead = "<1.75|<1.65|<1.65|<1.75|<2.25|<2.1|"
                            sHeading = "Emergency contacts|"

                            ' Columns 19 to 22 hold the first emergency contact and columns 31 to
                            ' 34 the second. Each is added only when its name is present, and the
                            ' two are joined by a line break when both exist.
                            sStudentHeading = ""
                            sStudentPhone = ""
                            If "" & T14.Rows(iCount).Item(19) <> "" Then
                                sStudentHeading = sStudentHeading & "" & T14.Rows(iCount).Item(19) & vbCr & T14.Rows(iCount).Item(20)
                                sStudentPhone = "Phone : " & T14.Rows(iCount).Item(21) & vbCr & "Cell : " & T14.Rows(iCount).Item(22)
                            End If

                            If "" & T14.Rows(iCount).Item(31) <> "" Then
                                ' Second emergency contact
                                If sStudentHeading <> "" Then
                                    sStudentHeading = sStudentHeading & vbCr
                                End If
                                sStudentHeading = sStudentHeading & T14.Rows(iCount).Item(31) & vbCr & T14.Rows(iCount).Item(32)

                                If sStudentPhone <> "" Then
                                    sStudentPhone = sStudentPhone & vbCr
                                End If
                                sStudentPhone = sStudentPhone & "Phone : " & T14.Rows(iCount).Item(33) & vbCr & "Cell : " & T14.Rows(iCount).Item(34)

                            End If

                            sHeading = sHeading & sStudentHeading & "|" & sStudentPhone & "|"

                            ' Column 23 holds the doctor's ID; 0 or blank means no doctor is
                            ' looked up.
                            lRows = Val("" & T14.Rows(iCount).Item(23))

                            If lRows > 0 Then
                                ' there may be a doctor's number
                                wda43 = New WDABase

                                wda43.OpenConnection("")

                                wda43.SQL = "Select * from [Doctors] where [ID] = " & lRows

                                wda43.InitialiseCommand()
                                wda43.InitialiseDataAdapter()

                                T43 = New DataTable
                                wda43.FillDataTable(T43)

                                ' Whichever path is taken, the row gets three doctor cells,
                                ' keeping it at the six cells of the layout.
                                If T43.Rows.Count > 0 Then
                                    ' Doctor etc.
                                    sHeading = sHeading & "Doctor : " & T43.Rows(0).Item(1) & "|"
                                    sHeading = sHeading & "Doctor address : " & vbCr & T43.Rows(0).Item(2) & "|"
                                    sHeading = sHeading & "Doctor phone : " & T43.Rows(0).Item(3) & "|"
                                Else
                                    ' Doctor not listed
                                    sHeading = sHeading & "|||"
                                End If

                                T43.Dispose()
                                wda43.Dispose()

                            Else
                                ' No doctor recorded
                                sHeading = sHeading & "|||"
                            End If

                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                            ' Option 13 adds a second, five-column row with medical conditions,
                            ' medications, tetanus, tetanus date and other notes.
                            If optList13.Checked Then

                                sHead = "<3.15|<3.15|<0.75|<0.9|<3.15|"

                                sStudentHeading = "" & T14.Rows(iCount).Item(24)
                                ' Fields starting with "{\rt" are treated as RTF: the text is
                                ' loaded into frmGWMain.rtb3 and read back from its Text property
                                ' to drop the formatting.
                                If sLeft(sStudentHeading, 4) = "{\rt" Then
                                    frmGWMain.rtb3.Rtf = sStudentHeading

                                    sStudentHeading = frmGWMain.rtb3.Text
                                End If

                                sHeading = "Medical conditions : " & sStudentHeading & "|"

                                sStudentHeading = "" & T14.Rows(iCount).Item(25)
                                If sLeft(sStudentHeading, 4) = "{\rt" Then
                                    frmGWMain.rtb3.Rtf = sStudentHeading

                                    sStudentHeading = frmGWMain.rtb3.Text
                                End If

                                sHeading = sHeading & "Medications :" & vbCr & sStudentHeading & "|"

                                If "" & T14.Rows(iCount).Item(26) = True Then
                                    sHeading = sHeading + "Tetanus? : Yes" & "|"
                                Else
                                    sHeading = sHeading + "Tetanus? : No" & "|"
                                End If

                                sHeading = sHeading & "Tetanus date : " & vbCr & T14.Rows(iCount).Item(27) & "|"

                                sStudentHeading = "" & T14.Rows(iCount).Item(28)
                                If sLeft(sStudentHeading, 4) = "{\rt" Then
                                    frmGWMain.rtb3.Rtf = sStudentHeading

                                    sStudentHeading = frmGWMain.rtb3.Text
                                End If


                                sHeading = sHeading & "Other notes : " & vbCr & sStudentHeading & "|"

                                Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                            End If

                            .RenderBlockText(vbCr)

                        End With

                    Next

                End If

                ' Release resources
                T14.Dispose()
                wda14.Dispose()


            ElseIf optList16.Checked Then

                ' Nine columns: the placement and eight form flags.
                sHead = "<2.0|<1.0|<1.0|<1.0|<1.0|<1.0|<1.0|<1.0|<1.0|"
                sHeadings = "Placement|Student Contract signed|Placement Agreement|Agreement|Medical Declaration|Workplace Parent/ Guardian Consent|Programme Parent/ Caregiver Permission|Learning Plan|Form Sent to TEC"

                ' List of form printouts for each student's placements
                Call rendertable(cpd2, sHead, sHeadings, 9, True, Color.PaleGoldenrod, 0, "", False)

                wda15 = New WDABase

                wda15.OpenConnection("")

                ' This is the SQL
                If bMulti = False Or (bMulti = True And sSchool = "All students") Then
                    wda15.SQL = "Select * from [Students] order by [Family name], [First names]"
                Else
                    wda15.SQL = "Select * from [Students] where [School] = '" & Replace(sSchool, "'", "''") & "' order by [Family name], [First names]"
                End If


                ' Get a list of Students
                wda15.InitialiseCommand()
                wda15.InitialiseDataAdapter()

                T15 = New DataTable
                wda15.FillDataTable(T15)

                If T15.Rows.Count > 0 Then


                    For iCount = 0 To T15.Rows.Count - 1

                        bSkillpassprinted = False

                        wda1 = New WDABase

                        wda1.OpenConnection("")

                        wda1.SQL = "Select * from [Placements] where [Student ID] = " & T15.Rows(iCount).Item(0)

                        wda1.InitialiseCommand()
                        wda1.InitialiseDataAdapter()

                        T1 = New DataTable
                        wda1.FillDataTable(T1)

                        If T1.Rows.Count > 0 Then

                            For iCount2 = 0 To T1.Rows.Count - 1

                                ' A student's name is printed only above the first placement, so
                                ' students without placements do not appear.
                                If Not bSkillpassprinted Then
                                    bSkillpassprinted = True


                                    ' Print the name for each student
                                    cpd2.RenderBlockText(vbCr & T15.Rows(iCount).Item(1) & ", " & T15.Rows(iCount).Item(2) & "      NSID : " & T15.Rows(iCount).Item(5) & vbCr & vbCr, lDocstyleA14B)

                                End If

                                sHeading = "" & T1.Rows(iCount2).Item(3) & "|"

                                ' Placement columns 16 to 22 are the form flags, each printed as
                                ' Yes or No, and column 9 follows as the last cell.
                                If "" & T1.Rows(iCount2).Item(16) = True Then
                                    sHeading = sHeading + "Yes|"
                                Else
                                    sHeading = sHeading + "No|"
                                End If

                                If "" & T1.Rows(iCount2).Item(17) = True Then
                                    sHeading = sHeading + "Yes|"
                                Else
                                    sHeading = sHeading + "No|"
                                End If

                                If "" & T1.Rows(iCount2).Item(18) = True Then
                                    sHeading = sHeading + "Yes|"
                                Else
                                    sHeading = sHeading + "No|"
                                End If

                                If "" & T1.Rows(iCount2).Item(19) = True Then
                                    sHeading = sHeading + "Yes|"
                                Else
                                    sHeading = sHeading + "No|"
                                End If

                                If "" & T1.Rows(iCount2).Item(20) = True Then
                                    sHeading = sHeading + "Yes|"
                                Else
                                    sHeading = sHeading + "No|"
                                End If

                                If "" & T1.Rows(iCount2).Item(21) = True Then
                                    sHeading = sHeading + "Yes|"
                                Else
                                    sHeading = sHeading + "No|"
                                End If

                                If "" & T1.Rows(iCount2).Item(22) = True Then
                                    sHeading = sHeading + "Yes|"
                                Else
                                    sHeading = sHeading + "No|"
                                End If

                                ' form sent to TEC
                                sHeading = sHeading & T1.Rows(iCount2).Item(9) & "|"

                                Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                            Next

                        End If

                    Next

                End If


                ' Release resources
                T15.Dispose()
                wda15.Dispose()


            ElseIf optList5.Checked Then
                ' listing of all students at off-site placements in the specified time
                ' and any student course attendance

                If cmbTransport.SelectedIndex = 0 Then
                    ' portrait
                    sHead = "<1.2|<1.2|<1.6|<1.5|<2.1|"
                    ' sTitle is a single full-width column for the transport details line printed
                    ' under a row. In the landscape layout, 8.5 equals the six column widths added
                    ' up.
                    sTitle = "<6.6|"
                    sHeadings = "Student|Placement|Employer|Time/Date|Comment|"

                Else
                    ' landscape
                    sHead = "<1.25|<1.25|<1.6|<1.6|<1.4|<1.4|"
                    sTitle = "<8.5|"
                    sHeadings = "Student|Placement|Employer|Time note|Transport to|Transport back|"
                End If

                ' print header
                Call rendertable(cpd2, sHead, sHeadings, 9, True, Color.PaleGoldenrod, 0, "", False)

                ' get the year
                sYear = sRight(frmGWMain.lblYear.Text, 4)

                ' use the days to hold dates required
                If txtDate1.Text = "" Then
                    ' With no start date, the range begins on 1 January of the year taken from the
                    ' last four characters of frmGWMain.lblYear. The text is in day/month/year
                    ' order, as the "31/12/" default below shows.
                    dStartdate = "01/01/" & sYear

                ElseIf IsDate(txtDate1.Text) Then
                    dStartdate = txtDate1.Text
                End If

                If txtDate2.Text = "" Then
                    ' An end date that is not a valid date falls back to the start date, giving a
                    ' one-day range.
                    dEnddate = "31/12/" & sYear

                ElseIf IsDate(txtDate2.Text) Then
                    dEnddate = txtDate2.Text
                Else
                    dEnddate = dStartdate
                End If

                ' date check
                If dStartdate > dEnddate Then
                    ' Reversed dates are swapped, so the day walk always runs forwards.
                    dThedate = dStartdate
                    dStartdate = dEnddate
                    dEnddate = dThedate
                End If

                ' save defaults
                save_default("Date 1", txtDate1.Text)
                save_default("Date 2", txtDate2.Text)
                save_default("Transoption", cmbTransport.Text)
                save_default("Various", chkVarious.Checked.ToString)


                ' dThedate steps one day at a time from start to end inclusive; for example, a
                ' three-day range runs the loop three times.
                dThedate = dStartdate

                Do Until DateDiff("d", dThedate, dEnddate) < 0
                    ' are there any who are out for this day?

                    bSkillpassprinted = False

                    ' students
                    Wda39 = New WDABase

                    ' The student list is read again for every day in the range.
                    Wda39.OpenConnection("")

                    ' This is the SQL
                    If bMulti = False Or (bMulti = True And sSchool = "All students") Then
                        Wda39.SQL = "Select * from [Students] order by [Family name], [First names]"
                    Else
                        Wda39.SQL = "Select * from [Students] where [School] = '" & Replace(sSchool, "'", "''") & "' order by [Family name], [First names]"
                    End If


                    ' Get a list of Students
                    Wda39.InitialiseCommand()
                    Wda39.InitialiseDataAdapter()

                    T39 = New DataTable
                    Wda39.FillDataTable(T39)

                    ' for each student who is on an off-site placement
                    If T39.Rows.Count > 0 Then

                        For iCount = 0 To T39.Rows.Count - 1

                            ' placements
                            wda51 = New WDABase

                            wda51.OpenConnection("")

                            wda51.SQL = "Select * from [Placements] where [Student ID] = " & T39.Rows(iCount).Item(0)

                            wda51.InitialiseCommand()
                            wda51.InitialiseDataAdapter()

                            T51 = New DataTable
                            wda51.FillDataTable(T51)

                            If T51.Rows.Count > 0 Then

                                For iCount2 = 0 To T51.Rows.Count - 1

                                    ' bEven says whether the placement falls on the day being
                                    ' printed.
                                    bEven = False

                                    ' A placement is checked only when it has a start date and the
                                    ' start box is empty or holds a date.
                                    If "" & T51.Rows(iCount2).Item(5) <> "" Then
                                        ' date check
                                        If IsDate("" & T51.Rows(iCount2).Item(5)) And (txtDate1.Text = "" Or IsDate(txtDate1.Text)) Then

                                            ' The placement's weekly day comes from its start
                                            ' date: the student is out every seventh day from the
                                            ' start until the end.
                                            dStartdate1 = "" & T51.Rows(iCount2).Item(5)

                                            ' end date of the placement, else the end of the year
                                            If "" & T51.Rows(iCount2).Item(6) <> "" Then
                                                dEnddate1 = "" & T51.Rows(iCount2).Item(6)
                                            Else
                                                ' Placements with no end date run to 31 December of
                                                ' the year shown on frmGWMain.lblYear.
                                                dEnddate1 = "31/12/" & sRight(frmGWMain.lblYear.Text, 4)
                                            End If

                                            ' chase days
                                            dTest = dStartdate1
                                            ' within active dates?
                                            If DateDiff("d", dStartdate1, dThedate) >= 0 And DateDiff("d", dThedate, dEnddate1) >= 0 Then

                                                bEven = False

                                                ' Steps from the start in whole weeks. A placement
                                                ' starting on day 0 matches days 0, 7, 14 and so on
                                                ' up to its end; day 15 never matches.
                                                Do Until dTest > dEnddate1
                                                    ' is the chosen date on the weekly placement day?
                                                    If dTest = dThedate Then
                                                        bEven = True
                                                        ' On a match, dTest is moved past the end date so
                                                        ' the loop stops at its next test.
                                                        dTest = DateAdd("d", 10, dEnddate1)
                                                    End If

                                                    dTest = DateAdd("d", 7, dTest)

                                                Loop

                                            End If

                                        End If

                                        If bEven Then

                                            ' employer details
                                            wda52 = New WDABase

                                            wda52.OpenConnection("")

                                            wda52.SQL = "Select * from [Employers] where [Id] = " & T51.Rows(iCount2).Item(2)

                                            wda52.InitialiseCommand()
                                            wda52.InitialiseDataAdapter()

                                            T52 = New DataTable
                                            wda52.FillDataTable(T52)

                                            If T52.Rows.Count > 0 Then

                                                ' Employer cell: name, contact, phone and cell from
                                                ' employer columns 1, 2, 7 and 8. It is empty when
                                                ' the employer is missing.
                                                sSupplier = "" & T52.Rows(0).Item(1) & vbCr & "Contact : " & T52.Rows(0).Item(2) & vbCr & "Phone : " & T52.Rows(0).Item(7) & vbCr & "Cell : " & T52.Rows(0).Item(8)
                                            Else

                                                sSupplier = ""
                                            End If

                                            T52.Dispose()
                                            wda52.Dispose()

                                            bTransfound = False

                                            ' The row starts with four cells: name, placement,
                                            ' employer, and the start, end, day and times details.
                                            sHeading = "" & T39.Rows(iCount).Item(1) & ", " & T39.Rows(iCount).Item(2) & "|Placement : " & vbCr & T51.Rows(iCount2).Item(3) & "|" & sSupplier & "|" & "Start : " & dStartdate1 & vbCr & "Emd : " & dEnddate1 & vbCr & "Day : " & T51.Rows(iCount2).Item(13) & vbCr & "Times : " & T51.Rows(iCount2).Item(8) & "|"

                                            ' Transport choice 1 shows every placement's transport
                                            ' to and back. Otherwise the two are shown only when
                                            ' one of them matches the selected text; failing that,
                                            ' choice 0 adds one empty cell for the five-column
                                            ' portrait layout, and any other choice adds two.
                                            If cmbTransport.SelectedIndex = 1 Then

                                                sHeading = sHeading & T51.Rows(iCount2).Item(25) & "|" & T51.Rows(iCount2).Item(26) & "|"
                                                bTransfound = True

                                            ElseIf "" & T51.Rows(iCount2).Item(25) = cmbTransport.Text Or "" & T51.Rows(iCount2).Item(26) = cmbTransport.Text Then

                                                sHeading = sHeading & T51.Rows(iCount2).Item(25) & "|" & T51.Rows(iCount2).Item(26) & "|"
                                                bTransfound = True

                                            ElseIf cmbTransport.SelectedIndex = 0 Then

                                                sHeading = sHeading & "|"

                                            Else
                                                sHeading = sHeading & "||"
                                            End If

                                            If Not bSkillpassprinted Then
                                                ' print line for date
                                                cpd2.RenderBlockText(vbCr & "Out on " & dThedate & vbCr & vbCr, lDocstyleA14B)
                                                bSkillpassprinted = True
                                            End If

                                            Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                            ' The transport details in column 27 are printed as an
                                            ' extra full-width line only when the transport cells
                                            ' were shown and the details are not blank.
                                            If bTransfound And "" & T51.Rows(iCount2).Item(27) <> "" Then
                                                Call rendertable(cpd2, sTitle, "" & T51.Rows(iCount2).Item(27) & "|", 9, False, Color.White, 0, "", False)
                                            End If

                                        End If

                                    End If

                                Next

                            End If

                            T51.Dispose()
                            wda51.Dispose()

                            ' student courses
                            wda53 = New WDABase

                            wda53.OpenConnection("")

                            wda53.SQL = "Select * from [Student Courses] where [Student ID] = " & T39.Rows(iCount).Item(0)

                            wda53.InitialiseCommand()
                            wda53.InitialiseDataAdapter()

                            T53 = New DataTable
                            wda53.FillDataTable(T53)

                            If T53.Rows.Count > 0 Then

                                For iCount2 = 0 To T53.Rows.Count - 1

                                    bEven = False

                                    ' Courses follow the same weekly rule, using Student Courses
                                    ' columns 4 and 5 for start and end.
                                    If "" & T53.Rows(iCount2).Item(4) <> "" Then
                                        ' date check

                                        If IsDate("" & T53.Rows(iCount2).Item(4)) And (txtDate1.Text = "" Or IsDate(txtDate1.Text)) Then

                                            dStartdate1 = "" & T53.Rows(iCount2).Item(4)

                                            ' end date of the course, else the end of the year
                                            If "" & T53.Rows(iCount2).Item(5) <> "" Then
                                                dEnddate1 = "" & T53.Rows(iCount2).Item(5)
                                            Else
                                                dEnddate1 = "31/12/" & sRight(frmGWMain.lblYear.Text, 4)
                                            End If

                                            ' chase days
                                            dTest = dStartdate1

                                            ' within active dates?
                                            If DateDiff("d", dStartdate1, dThedate) >= 0 And DateDiff("d", dThedate, dEnddate1) >= 0 Then

                                                bEven = False

                                                Do Until dTest > dEnddate1
                                                    ' is the chosen date on the weekly course day?
                                                    If dTest = dThedate Then
                                                        bEven = True
                                                        dTest = DateAdd("d", 10, dEnddate1)
                                                    End If

                                                    dTest = DateAdd("d", 7, dTest)

                                                Loop

                                            End If

                                        End If

                                        If bEven Then

                                            Wda54 = New WDABase

                                            Wda54.OpenConnection("")

                                            'Courses file
                                            Wda54.SQL = "Select * from [Courses] where [Id] = " & T53.Rows(iCount2).Item(2)

                                            Wda54.InitialiseCommand()
                                            Wda54.InitialiseDataAdapter()

                                            T54 = New DataTable
                                            Wda54.FillDataTable(T54)

                                            If T54.Rows.Count > 0 Then

                                                ' The supplier cell starts with the provider in
                                                ' course column 7. When the course has a provider
                                                ' code in column 8, the Providers table adds its
                                                ' contact and phones.
                                                sSupplier = "" & T54.Rows(0).Item(7) & vbCr

                                                If "" & T54.Rows(0).Item(8) <> "" Then

                                                    wda55 = New WDABase

                                                    wda55.OpenConnection("")

                                                    'Providers file
                                                    wda55.SQL = "Select * from [Providers] where [Provider code] = " & T54.Rows(0).Item(8)

                                                    wda55.InitialiseCommand()
                                                    wda55.InitialiseDataAdapter()

                                                    T55 = New DataTable
                                                    wda55.FillDataTable(T55)

                                                    If T55.Rows.Count > 0 Then
                                                        sSupplier = sSupplier & "Contact : " & T55.Rows(0).Item(4) & vbCr & "Phone : " & T55.Rows(0).Item(5) & vbCr & "Cell : " & T55.Rows(0).Item(6)
                                                    End If

                                                    T55.Dispose()
                                                    wda55.Dispose()

                                                End If

                                                ' Hours cell: the course's dates, its duration
                                                ' (course column 4) and its times (course column 5).
                                                sHours = "Start : " & dStartdate1 & vbCr & "End : " & dEnddate1 & vbCr & "Duration : " & T54.Rows(0).Item(4) & vbCr & "Times : " & T54.Rows(0).Item(5)

                                                If Not bSkillpassprinted Then
                                                    ' print line for date
                                                    cpd2.RenderBlockText(vbCr & "Out on " & dThedate & vbCr & vbCr, lDocstyleA14B)

                                                    bSkillpassprinted = True
                                                End If

                                                sHeading = "" & T39.Rows(iCount).Item(1) & ", " & T39.Rows(iCount).Item(2) & "|Course :" & vbCr & T54.Rows(0).Item(1) & "|" & sSupplier & "|" & sHours & "||"

                                                Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                            End If

                                            T54.Dispose()
                                            Wda54.Dispose()

                                        End If

                                    End If

                                Next

                            End If

                            T53.Dispose()
                            wda53.Dispose()

                            ' With chkVarious ticked, placements whose day is "Various", that are
                            ' active on the date but do not fall on their weekly day, are listed
                            ' as well.
                            If chkVarious.Checked Then
                                ' now list "various" ones which may go out
                                wda59 = New WDABase

                                wda59.OpenConnection("")

                                wda59.SQL = "Select * from [Placements] where [Student ID] = " & T39.Rows(iCount).Item(0)

                                wda59.InitialiseCommand()
                                wda59.InitialiseDataAdapter()

                                T59 = New DataTable
                                wda59.FillDataTable(T59)

                                If T59.Rows.Count > 0 Then

                                    For iCount2 = 0 To T59.Rows.Count - 1

                                        If "" & T59.Rows(iCount2).Item(5) <> "" Then
                                            ' date check

                                            If IsDate("" & T59.Rows(iCount2).Item(5)) And (txtDate1.Text = "" Or IsDate(txtDate1.Text)) Then

                                                dStartdate1 = "" & T59.Rows(iCount2).Item(5)

                                                ' end date of the placement, else the end of the year
                                                If "" & T59.Rows(iCount2).Item(6) <> "" Then
                                                    dEnddate1 = "" & T59.Rows(iCount2).Item(6)
                                                Else
                                                    dEnddate1 = "31/12/" & sRight(frmGWMain.lblYear.Text, 4)
                                                End If

                                                ' chase days
                                                dTest = dStartdate1

                                                ' within active dates?
                                                If DateDiff("d", dStartdate1, dThedate) >= 0 And DateDiff("d", dThedate, dEnddate1) >= 0 Then

                                                    bEven = False

                                                    Do Until dTest > dEnddate1
                                                        ' is the chosen date on the weekly placement day?
                                                        If dTest = dThedate Then
                                                            bEven = True
                                                            dTest = DateAdd("d", 10, dEnddate1)
                                                        End If

                                                        dTest = DateAdd("d", 7, dTest)

                                                    Loop

                                                    If Not bEven And "" & T59.Rows(iCount2).Item(13) = "Various" Then
                                                        ' employer details
                                                        wda58 = New WDABase

                                                        wda58.OpenConnection("")

                                                        wda58.SQL = "Select * from [Employers] where [Id] = " & T59.Rows(iCount2).Item(2)

                                                        wda58.InitialiseCommand()
                                                        wda58.InitialiseDataAdapter()

                                                        T58 = New DataTable
                                                        wda58.FillDataTable(T58)

                                                        If T58.Rows.Count > 0 Then
                                                            sSupplier = "" & T58.Rows(0).Item(1) & vbCr & "Contact : " & T58.Rows(0).Item(2) & vbCr & "Phone : " & T58.Rows(0).Item(7) & vbCr & "Cell : " & T58.Rows(0).Item(8)
                                                        Else
                                                            sSupplier = ""
                                                        End If

                                                        T58.Dispose()
                                                        wda58.Dispose()

                                                        bTransfound = False

                                                        ' These rows show the times (column 8) instead of
                                                        ' dates, and the name carries "***" for the
                                                        ' footnote.
                                                        sHeading = "" & T39.Rows(iCount).Item(1) & ", " & T39.Rows(iCount).Item(2) & "***|Placement : " & vbCr & T59.Rows(iCount2).Item(3) & "|" & sSupplier & "|" & T59.Rows(iCount2).Item(8) & "|"

                                                        If cmbTransport.SelectedIndex = 1 Then

                                                            sHeading = sHeading & T59.Rows(iCount2).Item(25) & "|" & T59.Rows(iCount2).Item(26) & "|"

                                                            bTransfound = True

                                                        ElseIf "" & T59.Rows(iCount2).Item(25) = cmbTransport.Text Or "" & T59.Rows(iCount2).Item(26) = cmbTransport.Text Then

                                                            sHeading = sHeading & T59.Rows(iCount2).Item(25) & "|" & T59.Rows(iCount2).Item(26) & "|"

                                                            bTransfound = True

                                                        ElseIf cmbTransport.SelectedIndex = 0 Then

                                                            sHeading = sHeading & "|"

                                                        Else
                                                            sHeading = sHeading & "||"
                                                        End If

                                                        If Not bSkillpassprinted Then
                                                            ' print line for date
                                                            cpd2.RenderBlockText(vbCr & "Out on " & dThedate & vbCr & vbCr, lDocstyleA14B)

                                                            bSkillpassprinted = True
                                                        End If

                                                        Call rendertable(cpd2, sHead, sHeading, 9, False, Color.White, 0, "", False)

                                                        ' bJunkfound records that at least one such row was
                                                        ' printed, so the footnote appears once after the
                                                        ' whole range.
                                                        bJunkfound = True

                                                    End If

                                                End If

                                            End If

                                        End If

                                    Next

                                End If

                                T59.Dispose()
                                wda59.Dispose()

                            End If

                        Next

                    End If

                    ' release resources
                    T39.Dispose()
                    Wda39.Dispose()

                    ' try next date
                    dThedate = DateAdd("d", 1, dThedate)
                Loop

                If bJunkfound Then
                    ' note for the placements on the day 'Various'
                    sHeading = vbCr & "***  N.B.  The placement(s) with *** beside the student name occur on the day : 'Various'" & vbCr
                    cpd2.RenderBlockText(sHeading, lDocstyleA14R)

                    sHeading = "         and may not actually occur between the dates requested. (" & txtDate1.Text & " and " & txtDate2.Text & ")" & vbCr
                    cpd2.RenderBlockText(sHeading, lDocstyleA14R)

                End If

            ElseIf optList22.Checked Or optList23.Checked Then
                ' List of employers with details
                print_employers(iStudentcount)

            ElseIf optList21.Checked Then
                ' list of providers with standards
                list_providers(iStudentcount)

            ElseIf optList14.Checked Then
                ' loan items report
                loaned_items(iStudentcount)
            ElseIf optList26.Checked Then
                ' Gender by ethnicity analysis
                gender_by_ethnicity()
            ElseIf optList24.Checked Then
                ' vocational pathways analysis
                vocation_pathways_analysis()

            ElseIf optList17.Checked Or optList18.Checked Or optList19.Checked Then
                ' lists of placement visits
                placement_visits(iStudentcount)

            ElseIf optList15.Checked Then
                ' placement details report
                placement_details(iStudentcount)

            ElseIf optList27.Checked Then
                ' course lists
                print_course_lists()

            End If

            ' Options 24, 26 and 27 print no entry count.
            If Not optList26.Checked And Not optList24.Checked And Not optList27.Checked Then
                Try
                    ' A failure printing the count is ignored, so EndDoc still runs.
                    cpd2.RenderBlockText(vbCr & "Number of entries : " & iStudentcount.ToString)
                Catch
                End Try
            End If

            ' EndDoc is reached here only when nothing above throws. Any exception goes to the
            ' Catch below, which ends the document and shows the message.
            cpd2.EndDoc()

            sUDHeadings = ""

        Catch ex As Exception
            ' iCSVfile is nonzero only while the export file is open.
            If iCSVfile > 0 Then
                FileClose(iCSVfile)
            End If
            ' EndDoc is tried inside its own Try, since the failure may have come from the
            ' document itself.
            Try
                cpd2.EndDoc()
            Catch
            End Try
            sUDHeadings = ""
            MsgBox(ex.Message)
        End Try


    End Sub

End Class
End Namespace
