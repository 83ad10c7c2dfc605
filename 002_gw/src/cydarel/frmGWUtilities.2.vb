Namespace gw
Partial Public Class frmGWUtilities
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks the six inputs in order, looks up a Units row by Code and Version, then either
    ''' updates that row after confirmation or inserts a new one. The ElseIf chain stops at the
    ''' first failing check, so only one message is shown and OK ends False.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim OK As Boolean = True

        ' Validate user input
        If txtCode.Text = "" Then
            MsgBox("No standard code specified")
            OK = False
        ElseIf Val(txtCode.Text) = 0 Then
            MsgBox("Invalid code (must be a number)")
            OK = False
        ElseIf txtLevel.Text = "" Then
            MsgBox("No standard level specified")
            OK = False
        ElseIf Val(txtLevel.Text) < 1 Or Val(txtLevel.Text) > 5 Then
            MsgBox("Invalid level (must be between 1 and 5")
            OK = False
        ElseIf txtVersion.Text = "" Then
            MsgBox("No version specified")
            OK = False
        ElseIf Val(txtVersion.Text) < 1 Or Val(txtVersion.Text) > 20 Then
            MsgBox("Invalid version (must be between 1 and 20)")
            OK = False
        ElseIf txtCredits.Text = "" Then
            MsgBox("No credits specified")
            OK = False
        ElseIf Val(txtCredits.Text) < 1 Or Val(txtCredits.Text) > 200 Then
            MsgBox("Invalid credits (must be between 1 and 200)")
            OK = False
        ElseIf txtTitle.Text = "" Then
            MsgBox("No title specified")
            OK = False
        ElseIf txtDomain.Text = "" Then
            MsgBox("No domain specified")
            OK = False
        End If

        If OK Then
            Dim ADO As New WDABase
            Dim SQL As String
            Dim rowsaffected As Integer
            Dim unitID As Long

            ' Get the unit ID from the database (if it exists)
            ADO.OpenConnection("")
            ' The code is quoted with its apostrophes doubled, while the version goes in as its
            ' Val number. The update and the insert below both rely on this same Code and Version
            ' lookup.
            ADO.SQL = "Select [ID] from [Units] where [Code] = '" & twinapostrophes(txtCode.Text) & "' and [Version] = " & Val(txtVersion.Text)
            ADO.InitialiseCommand()
            ADO.InitialiseDataAdapter()
            Dim myDT As New DataTable
            ADO.FillDataTable(myDT)
            ' unitID stays 0 when no row matches, which selects the insert branch below. If
            ' several rows match, only the first row's ID is used.
            If myDT.Rows.Count > 0 Then
                unitID = Val(myDT.Rows(0).Item(0))
            End If
            ADO.CloseConnection()
            ADO.Dispose()

            ' These copies of the text boxes feed only the insert statement.
            Dim code, version, level, credits, title, domain As String
            code = txtCode.Text
            version = txtVersion.Text
            level = txtLevel.Text
            credits = txtCredits.Text
            title = txtTitle.Text
            domain = txtDomain.Text

            If unitID > 0 Then
                ' There is no case for No, so declining leaves the database unchanged and shows no
                ' message.
                Select Case MsgBox("This standard is alread in the database. Do you wish to overwrite it?", MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        ' Update record in database
                        ADO = New WDABase
                        ADO.OpenConnection("")
                        ' Try/Finally closes and disposes the connection even if ExecuteNonQuery
                        ' throws. The exception still propagates, so the success message is
                        ' skipped.
                        Try
                            ADO.SQL = "UPDATE [Units] SET [Level] = " & Val(txtLevel.Text) & ", [Credits] = " & Val(txtCredits.Text) & ", [Title] = '" & twinapostrophes(txtTitle.Text) & "', [Domain] = '" & twinapostrophes(txtDomain.Text) & "' where [Id] = " & unitID
                            ADO.InitialiseCommand()
                            rowsaffected = ADO.Command.ExecuteNonQuery
                        Finally
                            ADO.CloseConnection()
                            ADO.Dispose()
                        End Try
                        MsgBox("Unit " & txtCode.Text & " successfully updated.")
                End Select
            Else
                ' Add the new record to the database
                ADO = New WDABase
                ADO.OpenConnection("")
                Try
                    ' Version, level and credits are written as quoted text of their Val results.
                    ' For example, a version typed as "02" is stored as '2'.
                    SQL = "INSERT INTO [Units] ([Code],[Version],[Level],[Credits],[Title],[Domain]) VALUES ('" & twinapostrophes(code) & "','" & Val(version) & "','" & Val(level) & "','" & Val(credits) & "','" & twinapostrophes(title) & "','" & twinapostrophes(domain) & "')"
                    ADO.SQL = SQL
                    ADO.InitialiseCommand()
                    rowsaffected = ADO.Command.ExecuteNonQuery
                Finally
                    ADO.CloseConnection()
                    ADO.Dispose()
                End Try
                MsgBox("New standard successfully added to the database.")
            End If

        End If
    End Sub

    Private Sub txtLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLevel.TextChanged

    End Sub

    ''' <summary>
    ''' When the version box loses focus and both code and version are filled in, this fills the
    ''' other fields from the matching unit. This lets a user load an existing standard before
    ''' editing it with Button9.
    ''' </summary>
    Private Sub txtVersion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVersion.LostFocus
        ' If a relevant record exists in the database, retrieve and populate the respective fields
        If txtCode.Text = "" Then Exit Sub
        If txtVersion.Text = "" Then Exit Sub
        Dim ADO As New WDABase
        Dim myDT As DataTable
        ADO.OpenConnection("")
        ' Select * is read by position below, so columns 3 to 6 must stay level, credits, title
        ' and domain in the Units table.
        ADO.SQL = "Select * from [Units] where [Code] = '" & twinapostrophes(txtCode.Text) & "' and [Version] = " & Val(txtVersion.Text)
        ADO.InitialiseCommand()
        ADO.InitialiseDataAdapter()
        myDT = New DataTable
        ADO.FillDataTable(myDT)
        ' If there is no match, the fields keep whatever the user typed. The leading "" makes each
        ' assignment a string concatenation of the column value.
        If myDT.Rows.Count > 0 Then
            txtLevel.Text = "" & myDT.Rows(0).Item(3)
            txtCredits.Text = "" & myDT.Rows(0).Item(4)
            txtTitle.Text = "" & myDT.Rows(0).Item(5)
            txtDomain.Text = "" & myDT.Rows(0).Item(6)
        End If
        ADO.CloseConnection()
        ADO.Dispose()
    End Sub

End Class
End Namespace
