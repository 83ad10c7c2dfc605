Namespace gw
''' <summary>
''' Editor for the courses pick list: [Courses] (1 course, 2 start date, 3 end date, 4 duration,
''' 5 times, 6 cost, 7 provider name, 8 provider code, 10 contact, 11 phone, 12 cell), with each
''' course's standards in [Course units] and certificates in [Course others]. Each field saves its
''' own column as soon as focus leaves it.
''' </summary>
Public Class ucCourses
    ''' <summary>
    ''' ID of the displayed course; -1 means a new course that has no row until it is named.
    ''' </summary>
    Dim iCourseID As Integer = -1
    Dim bSetting As Boolean
    Dim sDatain As String
    ''' <summary>
    ''' [Courses] column names by position, so fields are saved by the positions the readers use.
    ''' </summary>
    Dim sCols() As String
    Dim iIDs As New List(Of Integer)
    Dim iUnitIDs As New List(Of Integer)
    Dim iOtherIDs As New List(Of Integer)
    Dim oProvcodes As New List(Of Object)

    ''' <summary>
    ''' The text boxes that save one [Courses] column each; the column's position is in the Tag.
    ''' </summary>
    Private Function fields() As TextBox()
        Return New TextBox() {txtCourse, txtStart, txtEnd, txtDuration, txtTimes, txtCost, txtContact, txtPhone, txtCell}
    End Function

    Private Sub ucCourses_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_courses()
        clear_course()
    End Sub

    Public Sub load_courses()
        Dim dt As DataTable
        Dim i As Integer
        dt = get_rows("Select * from [Courses] order by [Course]")
        ReDim sCols(dt.Columns.Count - 1)
        For i = 0 To dt.Columns.Count - 1
            sCols(i) = dt.Columns(i).ColumnName
        Next
        bSetting = True
        lstCourses.Items.Clear()
        iIDs.Clear()
        For i = 0 To dt.Rows.Count - 1
            iIDs.Add(CInt(dt.Rows(i).Item(0)))
            lstCourses.Items.Add("" & dt.Rows(i).Item(1))
        Next
        lstCourses.SelectedIndex = iIDs.IndexOf(iCourseID)
        bSetting = False
        dt.Dispose()
    End Sub

    Private Sub load_providers()
        Dim dt As DataTable
        Dim i As Integer
        dt = get_rows("Select [Provider], [Provider code] from [Providers] order by [Provider]")
        cmbProvider.Items.Clear()
        oProvcodes.Clear()
        For i = 0 To dt.Rows.Count - 1
            cmbProvider.Items.Add("" & dt.Rows(i).Item(0))
            oProvcodes.Add(dt.Rows(i).Item(1))
        Next
        dt.Dispose()
    End Sub

    Public Sub clear_course()
        Dim t As TextBox
        bSetting = True
        iCourseID = -1
        lstCourses.SelectedIndex = -1
        For Each t In fields()
            t.Text = ""
        Next
        load_providers()
        cmbProvider.SelectedIndex = -1
        bSetting = False
        display_units()
    End Sub

    Private Sub lstCourses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCourses.SelectedIndexChanged
        If bSetting Or lstCourses.SelectedIndex < 0 Then Exit Sub
        iCourseID = iIDs(lstCourses.SelectedIndex)
        display_course()
    End Sub

    Private Sub display_course()
        Dim dt As DataTable
        Dim t As TextBox
        dt = get_rows("Select * from [Courses] where [ID] = ?", iCourseID)
        If dt.Rows.Count > 0 Then
            bSetting = True
            For Each t In fields()
                t.Text = "" & dt.Rows(0).Item(CInt(t.Tag))
            Next
            ' The provider list is reread here, as providers are kept on another tab of this form.
            load_providers()
            cmbProvider.SelectedIndex = cmbProvider.FindStringExact("" & dt.Rows(0).Item(7))
            bSetting = False
        End If
        dt.Dispose()
        display_units()
    End Sub

    Private Sub display_units()
        Dim dt As DataTable
        Dim i As Integer
        lstUnits.Items.Clear()
        iUnitIDs.Clear()
        dt = get_rows("Select [ID], [Unit], [Version], [Credits] from [Course units] where [Course ID] = ? order by [Unit]", iCourseID)
        For i = 0 To dt.Rows.Count - 1
            iUnitIDs.Add(CInt(dt.Rows(i).Item(0)))
            lstUnits.Items.Add(dt.Rows(i).Item(1) & "  v" & dt.Rows(i).Item(2) & "  (" & dt.Rows(i).Item(3) & " credits)")
        Next
        lstOthers.Items.Clear()
        iOtherIDs.Clear()
        dt = get_rows("Select [ID], [Certificate], [Abbreviation] from [Course others] where [Course ID] = ? order by [Certificate]", iCourseID)
        For i = 0 To dt.Rows.Count - 1
            iOtherIDs.Add(CInt(dt.Rows(i).Item(0)))
            lstOthers.Items.Add(dt.Rows(i).Item(1) & "  (" & dt.Rows(i).Item(2) & ")")
        Next
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' True when the course has a row; otherwise asks for the name first.
    ''' </summary>
    Private Function bNamed() As Boolean
        If iCourseID = -1 Then MsgBox("Please give the course a name first!")
        Return iCourseID <> -1
    End Function

    Private Sub txtCourse_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCourse.GotFocus
        sDatain = txtCourse.Text
    End Sub

    ''' <summary>
    ''' Saves the name: a new course (ID -1) gets its row and ID, an existing one is renamed.
    ''' </summary>
    Private Sub txtCourse_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCourse.LostFocus
        Dim dt As DataTable
        If bSetting Or txtCourse.Text = "" Or txtCourse.Text = sDatain Then Exit Sub
        If lstCourses.Items.Contains(txtCourse.Text) Then
            MsgBox("You already have a course of this name.")
            txtCourse.Text = sDatain
            Exit Sub
        End If
        If iCourseID = -1 Then
            run_sql("Insert into [Courses] ([Course]) values (?)", txtCourse.Text)
            dt = get_rows("Select max([ID]) from [Courses]")
            iCourseID = CInt(dt.Rows(0).Item(0))
            dt.Dispose()
        Else
            run_sql("Update [Courses] set [Course] = ? where [ID] = ?", txtCourse.Text, iCourseID)
        End If
        sDatain = txtCourse.Text
        load_courses()
    End Sub

    Private Sub field_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStart.LostFocus, txtEnd.LostFocus, txtDuration.LostFocus, txtTimes.LostFocus, txtCost.LostFocus, txtContact.LostFocus, txtPhone.LostFocus, txtCell.LostFocus
        Dim t As TextBox = CType(sender, TextBox)
        If bSetting Then Exit Sub
        If iCourseID = -1 Then
            If t.Text <> "" Then
                bNamed()
                t.Text = ""
            End If
            Exit Sub
        End If
        run_sql("Update [Courses] set [" & sCols(CInt(t.Tag)) & "] = ? where [ID] = ?", t.Text, iCourseID)
    End Sub

    ''' <summary>
    ''' Saves the provider's name (column 7) and its code (column 8, matched against
    ''' [Providers].[Provider code] by the lists).
    ''' </summary>
    Private Sub cmbProvider_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProvider.SelectedIndexChanged
        If bSetting Or cmbProvider.SelectedIndex < 0 Then Exit Sub
        If Not bNamed() Then
            bSetting = True
            cmbProvider.SelectedIndex = -1
            bSetting = False
            Exit Sub
        End If
        run_sql("Update [Courses] set [" & sCols(7) & "] = ?, [" & sCols(8) & "] = ? where [ID] = ?", cmbProvider.SelectedItem.ToString, oProvcodes(cmbProvider.SelectedIndex), iCourseID)
    End Sub

    Private Sub cmdAddcourse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddcourse.Click
        clear_course()
        txtCourse.Focus()
    End Sub

    Private Sub cmdDeletecourse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletecourse.Click
        If iCourseID = -1 Then Exit Sub
        If MsgBox("Are you SURE that you wish to delete " & txtCourse.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        run_sql("Delete from [Course units] where [Course ID] = ?", iCourseID)
        run_sql("Delete from [Course others] where [Course ID] = ?", iCourseID)
        run_sql("Delete from [Courses] where [ID] = ?", iCourseID)
        clear_course()
        load_courses()
    End Sub

    ''' <summary>
    ''' Adds a standard by its code with its credits from [Units]: every version held, or only the
    ''' newest when Default Settings say "Load versions" 1 (the latest only).
    ''' </summary>
    Private Sub cmdAddunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddunit.Click
        Dim dt As DataTable
        Dim i As Integer
        If Trim(txtUnit.Text) = "" OrElse Not bNamed() Then Exit Sub
        dt = get_rows("Select [Code], [Version], [Credits] from [Units] where [Code] = ? order by [Version] desc", Trim(txtUnit.Text))
        If dt.Rows.Count = 0 Then
            MsgBox("Standard " & txtUnit.Text & " is not in the list of standards.")
        ElseIf get_rows("Select [ID] from [Course units] where [Course ID] = ? and [Unit] = ?", iCourseID, dt.Rows(0).Item(0)).Rows.Count > 0 Then
            MsgBox("This standard is already part of the course.")
        Else
            For i = 0 To If(Val(get_default("Load versions")) = 1, 0, dt.Rows.Count - 1)
                run_sql("Insert into [Course units] ([Course ID], [Unit], [Version], [Credits]) values (?, ?, ?, ?)", iCourseID, dt.Rows(i).Item(0), dt.Rows(i).Item(1), dt.Rows(i).Item(2))
            Next
            txtUnit.Text = ""
            display_units()
        End If
        dt.Dispose()
    End Sub

    Private Sub cmdRemoveunit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveunit.Click
        If lstUnits.SelectedIndex < 0 Then Exit Sub
        run_sql("Delete from [Course units] where [ID] = ?", iUnitIDs(lstUnits.SelectedIndex))
        display_units()
    End Sub

    ''' <summary>
    ''' Adds a certificate with a new abbreviation from getnewcode (e.g. "First Aid" gives "FIR01").
    ''' </summary>
    Private Sub cmdAddcert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddcert.Click
        If Trim(txtCertificate.Text) = "" OrElse Not bNamed() Then Exit Sub
        run_sql("Insert into [Course others] ([Course ID], [Certificate], [Abbreviation]) values (?, ?, ?)", iCourseID, Trim(txtCertificate.Text), CStr(getnewcode(txtCertificate.Text)))
        txtCertificate.Text = ""
        display_units()
    End Sub

    Private Sub cmdRemovecert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemovecert.Click
        If lstOthers.SelectedIndex < 0 Then Exit Sub
        run_sql("Delete from [Course others] where [ID] = ?", iOtherIDs(lstOthers.SelectedIndex))
        display_units()
    End Sub
End Class
End Namespace
