' Modal picker that loads one option set from cm.mdb into a grid and returns the cells the user
' highlights. On the first activation after each showing, Activated looks up the school number and
' that school's current option set. show_options then resets the grid, and display_options fills
' it from the option_bases header and 150 Option_lines records. Clicking a cell toggles its
' GreenYellow highlight, and OK gathers the highlighted cells into sSelected for the caller.
' bOptionsLoaded is cleared whenever the form is hidden, so reactivating a visible form does not
' reload the grid and wipe the selections.
Namespace gw
Public Class frmGWCMCLasses
    ''' <summary>
    ''' Number of grid columns that cmdOK_Click scans for selections; columns beyond it are
    ''' displayed but never returned.
    ''' </summary>
    Dim optlines As Integer
    Dim numlevels As Integer
    Dim optsets As Integer
    Dim coreset As Integer
    Dim currentoptionset As Long
    Dim showset As Long
    Public sSelected As String
    Dim bOptionsLoaded As Boolean

    ''' <summary>
    ''' Activated fires each time the form regains focus; the grid is loaded only on the first
    ''' activation after the form is shown, so highlighted selections are kept.
    ''' </summary>
    Private Sub frmGWCMCLasses_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If bOptionsLoaded Then Exit Sub
        bOptionsLoaded = True
        optlines = 14
        numlevels = 15
        optsets = 70
        coreset = 71

        ' The school is the Pointer 10 row whose School equals the numeric value of its own
        ' Detail, with 0 and 9999 excluded.
        Dim strsql As String = "Select [School] from [Details] where [Pointer] = 10 and [School] = Val([Detail]) and [School] <> 0 and [School] <> 9999"
        sSchoolnumber = retrieve_from_ALRITRA(strsql, "cm.mdb")

        strsql = "Select [Detail] from [Details] where [Pointer] = 90 and [School] = " & sSchoolnumber.ToString
        ' Pointer 90 holds the school's current option set; Val turns a missing or non-numeric
        ' result into 0.
        currentoptionset = Val(retrieve_from_ALRITRA(strsql, "cm.mdb"))


        show_options()

    End Sub

    Private Sub frmGWCMCLasses_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then bOptionsLoaded = False
    End Sub

    Private Sub frmGWCMCLasses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pb1.Visible = True
        pb1.Value = 0

    End Sub

    Public Sub show_options()
        grdOptions.Enabled = False
        cmdOK.Enabled = False
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the disabled state and the wait cursor paint before the long load starts.
        System.Windows.Forms.Application.DoEvents()

        For i = 1 To grdOptions.Rows - 1
            For j = 1 To grdOptions.Cols - 1
                grdOptions.Cell(i, j).BackColor = System.Drawing.Color.White
            Next
        Next

        grdOptions.Column(0).Width = 30
        ' Dropping to one row removes every data row and keeps the header row, which
        ' display_options refills.
        grdOptions.Rows = 1
        For i = 1 To 26
            grdOptions.Column(i).Width = 75
        Next

        showset = currentoptionset


        Me.display_options(showset)


        Me.Cursor = Cursors.Arrow
        grdOptions.Enabled = True
        cmdOK.Enabled = True
        Me.Enabled = True


    End Sub


    Private Sub display_options(ByVal setno As Long)
        Me.Cursor = Cursors.WaitCursor
        grdOptions.Range(0, 0, grdOptions.Rows - 1, grdOptions.Cols - 1).ClearAll()

        Dim count1 As Integer
        Dim count2 As Integer
        Dim count3 As Integer
        Dim count4 As Integer
        Dim setstart As Long
        Dim setend As Long
        Dim maxlineno As Integer
        Dim strsql As String
        Dim y As Integer
        Dim oldmaxlineno As Integer

        Dim ans1 As String
        Dim updaterow As Integer


        strsql = "Select [Line_names] from [option_bases] where [Id] = " & setno.ToString

        ans1 = retrieve_from_ALRITRA(strsql, "cm.mdb")
        ' Padded to 25 characters so that each of header columns 1 to 25 gets one character, left
        ' blank when the name string is short.
        ans1 = sLeft(ans1 & Space(25), 25)
        For count1 = 1 To 25
            grdOptions.Cell(0, count1).Text = Mid(ans1, count1, 1)
        Next

        ' Each set spans 500 Ids, so the loop reads Ids 199 to 348 for set 1 (setstart -1) and Ids
        ' 699 to 848 for set 2.
        setstart = ((setno - 1) * 500) - 1
        setend = setstart + 500 + 1

        maxlineno = setend - setstart

        pb1.Maximum = 150

        updaterow = 1
        oldmaxlineno = 0
        For count3 = 201 To 350
            y = setstart + count3 - 1
            strsql = "Select [Optionsmemo] from [Option_lines] where [Id] = " & y.ToString

            ans1 = "" & retrieve_from_ALRITRA(strsql, "cm.mdb")
            ans1 = Trim(ans1)
            setend = y
            ' Splits the Id: within its 500-Id set, each run of 25 Ids is one block (count2), and
            ' the position 1 to 25 in that run is the grid column (count4). For example, Id 201
            ' gives block 8, column 1.
            count2 = Int((setend - 1) / 500) + 1

            setend = setend - ((count2 - 1) * 500)
            count2 = Int((setend - 1) / 25)
            count4 = (setend - (25 * count2))
            ' A new block starts below the tallest column of the previous block.
            If count4 = 1 Then
                updaterow = updaterow + oldmaxlineno
                oldmaxlineno = 0
            End If
            ' Each 12-character chunk is one entry. An empty memo gives Int(-1/12)+1 = 0 and is
            ' skipped, while a 30-character memo gives 3 entries.
            maxlineno = Int((Len(ans1) - 1) / 12) + 1


            ans1 = sLeft(ans1 & Space(12 * maxlineno), 12 * maxlineno)
            If maxlineno > 0 Then


                grdOptions.Rows = grdOptions.Rows + 1

                If count4 = 1 Then
                    grdOptions.Cell(updaterow, 0).Text = "" & count2
                End If

                For count1 = 1 To maxlineno
                    If updaterow + count1 > grdOptions.Rows - 1 Then
                        grdOptions.Rows = grdOptions.Rows + 1
                    End If
                    ' The cell text joins characters 1 to 6 and 7 to 9 of the chunk, each trimmed;
                    ' characters 10 to 12 are not shown.
                    grdOptions.Cell(updaterow + count1 - 1, count4).Text = Trim(Mid(ans1, 12 * count1 - 11, 6)) & Trim(Mid(ans1, 12 * count1 - 5, 3))

                    grdOptions.Cell(updaterow + count1 - 1, count4).BackColor = System.Drawing.Color.White
                Next

                If maxlineno > oldmaxlineno Then
                    oldmaxlineno = maxlineno
                End If
            End If
            ' The loop makes 150 reads, matching pb1.Maximum.
            pb1.Value = count3 - 200
            pb1.Refresh()
        Next

        pb1.Visible = False
        grdOptions.Visible = True

    End Sub


    Private Sub grdOptions_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles grdOptions.Click
        Dim i As Integer
        Dim j As Integer
        Dim CRow As Integer

        CRow = grdOptions.MouseRow
        i = CRow
        j = grdOptions.MouseCol
        If grdOptions.Cell(i, j).BackColor = System.Drawing.Color.GreenYellow Then
            grdOptions.Cell(i, j).BackColor = System.Drawing.Color.White
        Else
            grdOptions.Cell(i, j).BackColor = System.Drawing.Color.GreenYellow
        End If


    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        sSelected = ""
        For j = 1 To optlines
            For i = 1 To grdOptions.Rows - 1
                If grdOptions.Cell(i, j).BackColor = System.Drawing.Color.GreenYellow And Trim(grdOptions.Cell(i, j).Text) <> "" Then
                    ' Each entry is the column number right-aligned in two characters, then the
                    ' cell text, then a bar; for example, column 3 holding AB1 gives " 3AB1|".
                    sSelected = sSelected & sRight("  " & j, 2) & Trim(grdOptions.Cell(i, j).Text) & "|"
                End If
            Next


        Next
        ' Ends the dialog; a form shown with ShowDialog is not disposed, so the caller can still read sSelected.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub grdOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdOptions.Load

    End Sub
End Class
End Namespace
