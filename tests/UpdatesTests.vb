Imports System.Net

''' <summary>
''' Updates against the download site's files (stubs/updates) served on 127.0.0.1: the version
''' check on the Configuration form and GWUpdater's download and install.
''' </summary>
Public Class UpdatesTests

    ''' <summary>Serves stubs/updates, or the texts given in Texts, while the test runs.</summary>
    Private Class Site
        Implements IDisposable
        ''' <summary>
        ''' Holds the loopback address with a port that was free when the constructor probed for
        ''' one.
        ''' </summary>
        Public ReadOnly Url As String
        ''' <summary>
        ''' Maps a request path, without its leading slash (such as "missing/gwversion.txt"), to
        ''' text that is served as ASCII in place of any file of that name under Folder.
        ''' </summary>
        Public ReadOnly Texts As New Dictionary(Of String, String)
        Public Shared ReadOnly Folder As String = Folder_of_updates()
        Private ReadOnly oListener As New HttpListener

        Private Shared Function Folder_of_updates() As String
            Dim s As String = AppDir
            ' Walks up from AppDir one parent at a time until a folder holds
            ' stubs/updates/gwversion.txt, so the test output folder must lie somewhere below that
            ' tree.
            Do Until File.Exists(Path.Combine(s, "stubs", "updates", "gwversion.txt"))
                s = Path.GetDirectoryName(s.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return Path.Combine(s, "stubs", "updates")
        End Function

        Public Sub New()
            ' Port 0 lets the system choose a free port; the TcpListener is stopped at once so
            ' that HttpListener can take that port.
            Dim t As New Sockets.TcpListener(IPAddress.Loopback, 0)
            t.Start()
            Url = "http://127.0.0.1:" & CType(t.LocalEndpoint, IPEndPoint).Port & "/"
            t.Stop()
            oListener.Prefixes.Add(Url)
            oListener.Start()
            ' Only one request waits at a time; Answer asks for the next request as soon as it has
            ' taken the current one.
            oListener.BeginGetContext(AddressOf Answer, Nothing)
        End Sub

        Private Sub Answer(ByVal ar As IAsyncResult)
            Dim c As HttpListenerContext
            Dim b() As Byte = Nothing
            Try
                ' After Dispose closes the listener, the pending callback fails here, and the
                ' Catch ends the chain of requests quietly.
                c = oListener.EndGetContext(ar)
                oListener.BeginGetContext(AddressOf Answer, Nothing)
            Catch
                Return
            End Try
            ' Strips only the leading slash, so Texts keys and files under Folder may sit in
            ' subfolders.
            Dim sName As String = c.Request.Url.AbsolutePath.TrimStart("/"c)
            If Texts.ContainsKey(sName) Then
                b = System.Text.Encoding.ASCII.GetBytes(Texts(sName))
            ElseIf File.Exists(Path.Combine(Folder, sName)) Then
                b = File.ReadAllBytes(Path.Combine(Folder, sName))
            End If
            ' A name found neither in Texts nor under Folder gets a 404 with an empty body, which
            ' is how a test makes the site or a download fail.
            If b Is Nothing Then
                c.Response.StatusCode = 404
            Else
                c.Response.ContentLength64 = b.Length
                c.Response.OutputStream.Write(b, 0, b.Length)
            End If
            c.Response.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            oListener.Close()
        End Sub
    End Class

    <Fact>
    Public Sub A_weekly_or_monthly_check_runs_at_the_first_start_of_the_week_or_month()
        ' Start resets the program folder and opens the main form once; each pass below closes
        ' every form and opens the main form again.
        Start()
        Using s As New Site
            My.MySettings.Default("DownloadSite") = s.Url
            For Each sEach In {"week", "month"}
                gw.save_default("Autocheck", "Check at the start of each " & sEach)
                ' Dates the last check one week or one month before today, written as yyyyMMdd.
                gw.save_default("Last update check", Format(DateAdd(If(sEach = "week", DateInterval.WeekOfYear, DateInterval.Month), -1, Today), "yyyyMMdd"))
                ' The first open, with the check due, must show the version panel; the second
                ' expects none, so the first start's check must itself record that this period has
                ' been checked.
                For Each bDue In {True, False}
                    CloseAll()
                    My.MyProject.Forms.frmGWMain.Show()
                    Application.DoEvents()
                    Assert.Equal(bDue, Application.OpenForms.OfType(Of gw.frmGWConfiguration).Any(Function(f) f.pnlVersion.Visible And f.lblNewStar.Visible))
                Next
            Next
            ' Reload drops the in-memory DownloadSite change so that later tests see the saved
            ' value.
            My.MySettings.Default.Reload()
        End Using
    End Sub

    <Fact>
    Public Sub Version_check_offers_only_what_is_newer()
        Dim m = Start()
        Using s As New Site
            My.MySettings.Default("DownloadSite") = s.Url
            m.cmdConfiguration.PerformClick()
            Dim f = My.MyProject.Forms.frmGWConfiguration
            f.CmdDefaults.PerformClick()
            f.cmdVersioncheck.PerformClick()
            Assert.Equal("Gateway version 1.0.1 is available for download", f.lblNewStar.Text)
            Assert.True(f.lblNewStar.Visible)
            Assert.Equal("Standards file 01/03/2025 is available for download", f.lblNewStandards.Text)
            Assert.True(f.pnlVersion.Visible)
            f.cmdSkip.PerformClick()
            Assert.False(f.pnlVersion.Visible)

            ' Version 0.9.9 together with a standards date equal to the saved Units date leaves
            ' nothing newer, so the check only reports through a message box.
            s.Texts("gwversion.txt") = "0.9.9 20250301"
            gw.save_default("Units date", "20250301")
            f.cmdVersioncheck.PerformClick()
            Assert.False(f.pnlVersion.Visible)
            Assert.StartsWith("You have the latest versions of both", Messages.Last())
            ' Nothing is served under missing/, so every request gets a 404 and the check must
            ' fail.
            My.MySettings.Default("DownloadSite") = s.Url & "missing/"
            f.cmdVersioncheck.PerformClick()
            Assert.StartsWith("The check for new versions failed", Messages.Last())
            Assert.False(f.pnlVersion.Visible)
            My.MySettings.Default.Reload()
        End Using
    End Sub

    ''' <summary>
    ''' Runs GWUpdater.exe in a new program folder against the site, usertemp.txt asking for sUpdate;
    ''' gw.exe there stands for the program: started again, it leaves "started" beside it.
    ''' </summary>
    Private Function Run_updater(ByVal sUpdate As String) As String
        ' A fresh temporary folder for each run keeps the installed files of one test apart from
        ' the others.
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "gwupdate" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Using s As New Site
            File.Copy(Path.Combine(AppDir, "GWUpdater.exe"), Path.Combine(sDir, "GWUpdater.exe"))
            ' Points the updater's download address at the local site by editing its config file.
            File.WriteAllText(Path.Combine(sDir, "GWUpdater.exe.config"), File.ReadAllText(Path.Combine(AppDir, "GWUpdater.exe.config")).Replace("http://www.updates.example/Downloads/", s.Url))
            ' The fifth line names the update that is asked for.
            File.WriteAllLines(Path.Combine(sDir, "usertemp.txt"), {"user", "101111", "logon", "site", sUpdate})
            File.WriteAllText(Path.Combine(sDir, "gw.exe"), "#!/bin/sh" & vbLf & "touch ""$(dirname ""$0"")/started""" & vbLf)
            Diagnostics.Process.Start("chmod", "+x """ & Path.Combine(sDir, "gw.exe") & """").WaitForExit()
            Dim p As New Diagnostics.ProcessStartInfo("mono", "GWUpdater.exe") With {.WorkingDirectory = sDir, .UseShellExecute = False}
            ' MONO_PATH lets mono load the assemblies GWUpdater.exe needs from AppDir.
            p.EnvironmentVariables("MONO_PATH") = AppDir
            Using oUpdater = Diagnostics.Process.Start(p)
                If Not oUpdater.WaitForExit(60000) Then oUpdater.Kill()
            End Using
        End Using
        ' Polls for up to 5 seconds (50 × 100 ms), because the restarted gw.exe may write its file
        ' after the updater has exited.
        For i = 1 To 50
            If File.Exists(Path.Combine(sDir, "started")) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return sDir
    End Function

    <Fact>
    Public Sub Updater_downloads_installs_and_starts_gw_again()
        Dim sDir As String = Run_updater("Update gw.exe")
        ' The installer must arrive byte for byte as served, saved under the lower-case name
        ' gwupdate.msi.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site.Folder, "GWUpdate.msi")), File.ReadAllBytes(Path.Combine(sDir, "gwupdate.msi")))
        Assert.True(File.Exists(Path.Combine(sDir, "gwreplaced.txt")))
        Assert.True(File.Exists(Path.Combine(sDir, "gw.exe")))
        Assert.True(File.Exists(Path.Combine(sDir, "started")))
        Directory.Delete(sDir, True)
    End Sub

    <Fact>
    Public Sub Updater_says_when_the_site_or_the_download_fails_and_installs_nothing()
        ' The updater form runs inside the test process here, so its usertemp.txt goes in AppDir.
        File.WriteAllLines(Path.Combine(AppDir, "usertemp.txt"), {"user", "101111", "logon", "site", "Update gw.exe"})
        WatchBoxes()
        Messages.Clear()
        ' With "none/" every request fails; with "missing/" only gwversion.txt is served, from
        ' Texts, so the version check passes but the download fails.
        For Each sFolder In {"none/", "missing/"}
            Using s As New Site, f As New GWUpdater.frmGWUpdater
                s.Texts("missing/gwversion.txt") = "1.0.1 20250301"
                GWUpdater.My.MySettings.Default("DownloadSite") = s.Url & sFolder
                f.Show()
                Dim tEnd = Now.AddSeconds(20)
                ' Pumps events for up to 20 seconds so that the form can run its timers and
                ' WatchBoxes can catch the message box.
                Do Until Messages.Count > 0 OrElse Now > tEnd
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                Loop
                ' Each failure must show exactly one message box and leave both the download label
                ' and Timer4 off.
                Assert.Equal(1, Messages.Count)
                Assert.False(f.Label2.Visible Or f.Timer4.Enabled)
                Messages.Clear()
            End Using
        Next
        Assert.True(File.Exists(Path.Combine(AppDir, "gw.exe")))
        GWUpdater.My.MySettings.Default.Reload()
        File.Delete(Path.Combine(AppDir, "usertemp.txt"))
        ' Removes any installer a partial download may have left in AppDir.
        File.Delete(Path.Combine(AppDir, "gwupdate.msi"))
    End Sub

    <Fact>
    Public Sub Updater_asked_only_for_the_standards_downloads_them_and_starts_gw_again()
        Dim sDir As String = Run_updater("Update standards.txt")
        ' A standards-only request must fetch standards.txt unchanged and still start gw.exe
        ' again.
        Assert.Equal(File.ReadAllBytes(Path.Combine(Site.Folder, "standards.txt")), File.ReadAllBytes(Path.Combine(sDir, "standards.txt")))
        Assert.True(File.Exists(Path.Combine(sDir, "started")))
        Directory.Delete(sDir, True)
    End Sub
End Class
