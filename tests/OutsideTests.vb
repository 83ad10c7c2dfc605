Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' The programs and servers outside, through their stand-ins under stubs/: MUSAC's cm.mdb, KAMAR's
''' selbetor.csv and the mail server.
''' </summary>
Public Class OutsideTests
    ' A file under the checkout's stubs/ folder, found above the tests' folder.
    Private Function StubFile(ByVal sName As String) As String
        Dim d As New DirectoryInfo(AppDir)
        ' Starting at the program folder, each pass moves up one folder, so the nearest ancestor
        ' whose stubs folder holds the file is the one used.
        Do Until File.Exists(Path.Combine(d.FullName, "stubs", sName))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, "stubs", sName)
    End Function

    ''' <summary>A folder holding MUSAC's cm.mdb made from the stand-in's schema and sample school.</summary>
    Private Function Musac() As String
        Dim sDir As String = TempDir()
        ' sqlite3 builds cm.mdb in a fresh temp folder from two quoted .read commands, the schema
        ' script first and then the sample data, since the sample inserts need the tables the
        ' schema creates.
        Dim p As New Diagnostics.ProcessStartInfo("sqlite3", """" & Path.Combine(sDir, "cm.mdb") & """ "".read '" & StubFile("musac/cm.sql") & _
                                                  "'"" "".read '" & StubFile("musac/sample.sql") & "'""")
        ' UseShellExecute is off so the tool runs directly, and WaitForExit lets the database be
        ' finished before the folder is returned.
        p.UseShellExecute = False
        Diagnostics.Process.Start(p).WaitForExit()
        Return sDir
    End Function

    ''' <summary>Runs act with the KAMAR export beside gw.exe, then takes it away.</summary>
    Private Sub WithKamar(ByVal act As Action)
        ' The export is copied with overwrite on, and the Finally removes it and clears the flag
        ' even when act throws, so no later test starts with it present.
        File.Copy(StubFile("kamar/selbetor.csv"), Path.Combine(AppDir, "selbetor.csv"), True)
        Try
            act()
        Finally
            File.Delete(Path.Combine(AppDir, "selbetor.csv"))
            gw.bKamar = False
        End Try
    End Sub

    ''' <summary>
    ''' Starts on the school system sCMPath (MUSAC's folder or "KAMAR") with Brown, NSN 987654321, in
    ''' Gateway, and opens Utilities on its update tab.
    ''' </summary>
    Private Function Update(ByVal sCMPath As String) As gw.frmGWUtilities
        Dim m = Start()
        gw.save_default("CMPath", sCMPath)
        ' Only the literal "KAMAR" turns the flag on; any folder path leaves it off.
        gw.bKamar = sCMPath = "KAMAR"
        ' This student is inserted before Utilities opens, so the update runs against a year that
        ' already holds it.
        Run("Insert into [Students] ([Family name], [First names], [NSN]) values ('Brown', 'Liam', '987654321')")
        m.cmdUtilities.PerformClick()
        ' The default form instance is the one the button opened, which lets it be fetched after
        ' the click and its update button pressed.
        Dim u = My.MyProject.Forms.frmGWUtilities
        u.cmdUpdate.PerformClick()
        Return u
    End Function

    ''' <summary>Presses and releases the mouse on the row of the list that holds sFamily.</summary>
    Private Sub Pick(ByVal g As FlexCell.Grid, ByVal sFamily As String)
        ' Rows start at 1 because the range skips row 0; First throws when no row holds the family
        ' name in column 1, so a missing student fails the test at the pick.
        ClickCell(g, Enumerable.Range(1, g.Rows - 1).First(Function(i) g.Cell(i, 1).Text = sFamily), 1)
    End Sub

    <Fact>
    Public Sub A_student_picked_from_MUSAC_comes_in_with_the_NSN_and_year_it_holds()
        Dim sDir As String = Musac()
        Start()
        gw.save_default("CMPath", sDir & "\")
        ' Closing every form and showing the default main form again opens the Students form
        ' afresh after CMPath is saved.
        CloseAll()
        Dim m = My.MyProject.Forms.frmGWMain
        m.Show()
        m.cmdStudents.PerformClick()
        Dim f = My.MyProject.Forms.frmGWStudents
        f.cmdSMS.PerformClick()
        Dim g = f.grdPickkids
        ' The pick list must hold the three sample families in this order, read from column 1 of
        ' each row after row 0.
        Assert.Equal({"Brown", "Ngata", "Walker"}, Enumerable.Range(1, g.Rows - 1).Select(Function(i) g.Cell(i, 1).Text).ToArray())
        Pick(g, "Brown")
        Dim dt = Table("Select [First names], [Year], [NSN] from [Students] where [Family name] = 'Brown'")
        ' Exactly one row shows the pick adds the student once; each value is compared as a
        ' string, the year included.
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal({"Liam", "13", "987654321"}, dt.Rows(0).ItemArray.Select(Function(o) "" & o.ToString).ToArray())
    End Sub

    <Fact>
    Public Sub A_student_picked_from_KAMAR_comes_in_with_the_salutation_of_the_export()
        WithKamar(Sub()
                      Dim m = Start()
                      gw.bKamar = True
                      m.cmdStudents.PerformClick()
                      Dim f = My.MyProject.Forms.frmGWStudents
                      f.cmdSMS.PerformClick()
                      Pick(f.grdPickkids, "Walker")
                      ' The salutation expected is the one the copied export holds for this
                      ' family, not one built from the names.
                      Assert.Equal("Mr and Mrs Walker", Value("Select [Salutation] from [Students] where [Family name] = 'Walker'"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub The_MUSAC_update_keeps_each_students_own_missing_standard()
        Dim u = Update(Musac())
        ' Walker is added after Update has opened the utilities form but before the first update
        ' button is pressed, so both NSNs are in the year when missing standards are written.
        Run("Insert into [Students] ([Family name], [First names], [NSN]) values ('Walker', 'Aroha', '123456789')")
        u.cmdMusac1.PerformClick()
        ' The inner query orders by NSN so group_concat gives a fixed order, 123456789 before
        ' 987654321, each paired with its own result for standard 497.
        Assert.Equal("123456789|A;987654321|E", Value("Select group_concat([StudentNSN] || '|' || [Result], ';') from (Select * from [Missing_Standards] where [Standard] = '497' order by [StudentNSN])"))
    End Sub

    <Fact>
    Public Sub After_the_update_routine_By_Class_brings_in_a_class_from_MUSAC_and_from_KAMAR()
        ' Each student is shown with its Local ID, so the expected strings tell whose IDs were
        ' written: 2 and 1 after the cm.mdb class, 1002 and 1001 after the export class.
        Dim sIDs = "Select group_concat([Family name] || ' ' || [Local ID], '|') from [Students]"
        Update(Musac()).cmdMusac2.PerformClick()
        My.MyProject.Forms.frmGWMain.cmdStudents.PerformClick()
        WithDialog(Of gw.frmGWCMCLasses)(Sub(d)
                                              ' Activated is raised by hand before the grid is
                                              ' searched, and the dialog is opened by the second
                                              ' action passed to WithDialog.
                                              Raise(d, "Activated")
                                              Dim g = d.grdOptions
                                              ClickCell(g, Enumerable.Range(1, g.Rows - 1).First(Function(i) g.Cell(i, 1).Text = "GW12A"), 1)
                                              d.cmdOK.PerformClick()
                                          End Sub, Sub() My.MyProject.Forms.frmGWStudents.cmdClass.PerformClick())
        Assert.Equal("Brown 2|Walker 1", Value(sIDs))
        WithKamar(Sub()
                      Update("KAMAR").cmdKamar2.PerformClick()
                      My.MyProject.Forms.frmGWMain.cmdStudents.PerformClick()
                      WithDialog(Of gw.frmGWKamar)(Sub(d)
                                                       ' The class is found by its text in the checked
                                                       ' list, ticked, and then confirmed with OK.
                                                       d.clbClasses.SetItemChecked(d.clbClasses.Items.IndexOf("12GW"), True)
                                                       d.cmdOK.PerformClick()
                                                   End Sub, Sub() My.MyProject.Forms.frmGWStudents.cmdClass.PerformClick())
                      Assert.Equal("Brown 1002|Walker 1001", Value(sIDs))
                  End Sub)
    End Sub

    <Fact>
    Public Sub An_emailed_document_reaches_the_mail_server_with_its_PDF()
        Dim sDir As String = TempDir()
        ' The sink ends by itself within a minute, should this test be stopped before it ends it.
        Dim oSink = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("timeout", "60 python3 """ & StubFile("mail/mailsink.py") & """ """ & sDir & """") With {.UseShellExecute = False})
        Try
            Start()
            gw.save_default("School email address", "gateway@school.example")
            ' The provider is the loopback address, where the sink started above is probed on port
            ' 25.
            gw.save_default("Provider", "127.0.0.1")
            gw.save_default("Margins 103", "20|20|10|10|Happy")
            With New gw.WDABase
                .update("Insert into [Students] ([Family name], [First names], [Preferred name], [Year], [Email]) values ('Walker', 'Aroha', 'Aroha', '12', 'aroha@home.example')")
            End With
            ' The program's folder for emailed documents, as installed.
            Directory.CreateDirectory(Path.Combine(AppDir, "emailed documents"))
            ' Up to 50 tries 100 ms apart, about five seconds, wait for the sink to accept a TCP
            ' connection; after the last failed try the test goes on regardless.
            For i As Integer = 1 To 50
                Try
                    Using c As New Net.Sockets.TcpClient("127.0.0.1", 25)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Dim m = My.MyProject.Forms.frmGWMain
            m.cmdStudents.PerformClick()
            Dim f = My.MyProject.Forms.frmGWStudents
            f.cmdGateway.PerformClick()
            Pick(f.grdPickkids, "Walker")
            ' The document dialog: the achievements summary, emailed.
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each d In Application.OpenForms.OfType(Of gw.frmGWSeldoc)().Where(Function(x) x.Visible).ToArray()
                                       t.Stop()
                                       d.chkEmail.Checked = True
                                       d.lstSDocs.SelectedItem = "Achievements summary (with headings)"
                                   Next
                               End Sub
            t.Start()
            f.cmdPrintadocument.PerformClick()
            t.Dispose()
            Dim sw = Diagnostics.Stopwatch.StartNew()
            ' Up to five seconds are allowed for the sink to write an .eml file; the loop ends as
            ' soon as one appears or the time is up.
            Do While Directory.GetFiles(sDir, "*.eml").Length = 0 And sw.ElapsedMilliseconds < 5000
                Threading.Thread.Sleep(50)
            Loop
            Assert.Contains("Email sent", Messages)
            Dim sMail As String = File.ReadAllText(Directory.GetFiles(sDir, "*.eml").Single())
            Assert.Matches("(?m)^To: .*aroha@home\.example", sMail)
            ' The pattern finds the attachment named from family name, first names, document title
            ' and an eight-digit stamp, skips its part headers to the first blank line and
            ' captures the base64 body; decoded, it must begin with the PDF signature.
            Dim oPart = Regex.Match(sMail, "filename=""?Walker Aroha Achievements summary \(with headings\) \d{8}\.pdf""?[\s\S]*?\r?\n\r?\n([A-Za-z0-9+/=\r\n]+)")
            Assert.True(oPart.Success, sMail)
            Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(Convert.FromBase64String(oPart.Groups(1).Value)))
        Finally
            ' kill ends the sink by process ID whether the test passed or failed; the 60-second
            ' timeout only ends it if this line is never reached.
            Diagnostics.Process.Start("kill", CStr(oSink.Id)).WaitForExit()
        End Try
    End Sub
End Class
