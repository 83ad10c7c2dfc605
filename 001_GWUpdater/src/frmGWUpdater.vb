Imports System
Imports System.Net

''' <summary>
''' Reads usertemp.txt to decide what to fetch, then runs a chain of one-shot timers. Timer1 fetches
''' the standards file and the version text, Timer2 starts the installer download, Timer4 polls
''' until the download ends, and Timer3 runs the installer and starts gw.exe again.
''' </summary>
Public Class frmGWUpdater
    ''' <summary>
    ''' Set True only when the installer process starts without an exception; install uses it to
    ''' decide whether to restore gw.exe and start it again.
    ''' </summary>
    Dim bOK As Boolean
    Dim sApppath As String
    Dim bGetGWexe As Boolean
    Dim bGetStandards As Boolean
    ''' <summary>
    ''' sFaults and bDownloaded are written by DownloadCompleted and read by Timer4_Tick; sFaults is
    ''' non-empty only when the download reported an error.
    ''' </summary>
    Dim sFaults As String
    Dim bDownloaded As Boolean
    ''' <summary>
    ''' Declared WithEvents so the progress and completion handlers below attach to it; Timer4_Tick
    ''' disposes it once the download ends.
    ''' </summary>
    WithEvents client1 As New WebClient
    Dim style4 As String = "####0.00"

    Private Sub frmGWUpdater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sFaults = ""
        bOK = False
        sApppath = My.Application.Info.DirectoryPath
        ' Strips a trailing build-output folder so the file paths below point at the project
        ' folder; for example "C:\App\bin\Debug" becomes "C:\App".
        If sRight(sApppath, 10) = "\bin\Debug" Then
            sApppath = sLeft(sApppath, Len(sApppath) - 10)
        ElseIf sRight(sApppath, 12) = "\bin\Release" Then
            sApppath = sLeft(sApppath, Len(sApppath) - 12)
        ElseIf sRight(sApppath, 16) = "\bin\x86\Release" Then
            sApppath = sLeft(sApppath, Len(sApppath) - 16)
        End If
        TextBox1.Text = sApppath
        Clipboard.SetText(sApppath)
        Dim iFile, iCtr As Integer
        Dim sLine As String = ""
        Dim sTest As String
        sTest = Dir(sApppath & "\usertemp.txt")
        If sTest <> "" Then
            iFile = FreeFile()
            FileOpen(iFile, sApppath & "\usertemp.txt", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            ' The first four lines are read and discarded; only the lines after them can set the
            ' update flags.
            For iCtr = 1 To 4
                sLine = LineInput(iFile)
            Next
            bGetGWexe = False
            Do Until EOF(iFile)
                sLine = LineInput(iFile)
                ' A line matches if it contains the phrase anywhere, and a flag stays set once any
                ' line matches.
                If InStr(sLine, "Update gw.exe") > 0 Then bGetGWexe = True
                If InStr(sLine, "Update standards.txt") > 0 Then bGetStandards = True
            Loop
            FileClose(iFile)
        End If
        ' With neither flag set, no timer starts and the form does nothing further.
        If bGetGWexe Or bGetStandards Then
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub get_version()
        Dim client As New WebClient
        Dim sVersion As String
        Dim iSpace As Integer
        sVersion = client.DownloadString(My.Settings.DownloadSite & "gwversion.txt")
        ' Only the text before the first space is shown, so "4.2 build" displays "4.2"; with no
        ' space, iSpace is 0, sLeft gets -1 and returns "".
        iSpace = InStr(sVersion, " ")
        Label1.Text = "Gateway " & sLeft(sVersion, iSpace - 1) & " is being downloaded for installation"
        Label1.Visible = True
        Label1.Refresh()
        client.Dispose()
    End Sub
    Private Sub get_standards()
        Dim client As New WebClient
        ' Runs synchronously and writes over any existing standards.txt.
        client.DownloadFile(My.Settings.DownloadSite & "standards.txt", sApppath & "\standards.txt")
        client.Dispose()
    End Sub
    Private Sub download()
        Dim uri As Uri
        Dim location As String
        uri = New Uri(My.Settings.DownloadSite & "GWUpdate.msi")
        location = sApppath & "\gwupdate.msi"
        Me.Cursor = Cursors.WaitCursor
        Timer4.Enabled = True
        client1.Credentials = New NetworkCredential("", "")
        ' Returns at once; the end of the download is reported through DownloadCompleted, which
        ' Timer4_Tick polls.
        client1.DownloadFileAsync(uri, location)
    End Sub

    Private Sub install()
        Dim NewMsiFile As String
        Dim installp As Process
        Try
            Try
                ' Deletes any earlier backup so the rename below does not collide with an existing
                ' file.
                Kill(sApppath & "\gwreplaced.txt")
            Catch ex As Exception
            End Try
            Try
                ' Keeps the current gw.exe as gwreplaced.txt so it can be put back if the
                ' installer leaves no gw.exe.
                If Dir(sApppath & "\gw.exe") <> "" Then Rename(sApppath & "\gw.exe", sApppath & "\gwreplaced.txt")
            Catch ex As Exception
            End Try
            NewMsiFile = sApppath & "\gwupdate.msi"
            installp = New Process()
            Label3.Text = "Installing...."
            Label3.Visible = True
            Label3.Refresh()
            Timer3.Enabled = False
            installp.StartInfo.FileName = NewMsiFile
            installp.Start()
            ' Waits at most 32768 ms; if the installer is still running after that, execution
            ' continues and bOK still becomes True.
            installp.WaitForExit(32768)
            bOK = True
        Catch ex As Exception
            MsgBox(ex.Message)
            bOK = False
        End Try
        If bOK Then
            ' If no gw.exe exists after the install, the backup is renamed back so the Shell call
            ' below has a program to start.
            If Dir(sApppath & "\gw.exe") = "" Then Rename(sApppath & "\gwreplaced.txt", sApppath & "\gw.exe")
            Shell(IO.Path.Combine(sApppath, "gw.exe"), 2, False)
            Me.Close()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each timer disables itself first so its step runs only once, and then enables the next
        ' timer in the chain.
        Timer1.Enabled = False
        Try
        If bGetStandards Then get_standards()
        ' When only the standards file was requested, gw.exe is started right away without any
        ' download.
        If bGetGWexe = False Then
            Shell(IO.Path.Combine(sApppath, "gw.exe"), 2, False)
            Me.Close()
            Exit Sub
        End If
        get_version()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        download()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
        install()
    End Sub
    Private Sub DownloadStateChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles client1.DownloadProgressChanged
        pb1.Value = e.ProgressPercentage
        ' Converts the Long byte counts to Double through strings; for example, 2500000 bytes
        ' received displays as "2500.00".
        Dim temprec As Double = Double.Parse(e.BytesReceived.ToString)
        Dim totalbytes As Double = Double.Parse(e.TotalBytesToReceive.ToString)
        Label4.Text = Format(temprec / 1000, style4) & " 0f " & Format(totalbytes / 1000, style4) & " meg"
    End Sub
    ''' <summary>
    ''' Returns the last iLen characters, the whole string when it is shorter than iLen, and "" when
    ''' iLen is zero or negative; for example, sRight("abcdef", 2) gives "ef".
    ''' </summary>
    Public Function sRight(ByVal sTemp As String, ByVal iLen As Integer) As String
        If iLen <= 0 Then
            sRight = ""
        ElseIf Len(sTemp) <= iLen Then
            sRight = sTemp
        Else
            sRight = Mid$(sTemp, Len(sTemp) - iLen + 1, iLen)
        End If
    End Function
    ''' <summary>
    ''' Counterpart to sRight taken from the start of the string; for example, sLeft("abcdef", 2)
    ''' gives "ab".
    ''' </summary>
    Public Function sLeft(ByVal sTemp As String, ByVal iLen As Integer) As String
        If iLen <= 0 Then
            sLeft = ""
        ElseIf Len(sTemp) <= iLen Then
            sLeft = sTemp
        Else
            sLeft = Mid$(sTemp, 1, iLen)
        End If
    End Function

    Private Sub DownloadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles client1.DownloadFileCompleted
        ' bDownloaded is set on both success and failure, so the Timer4 polling always stops.
        If e.Error IsNot Nothing Then sFaults = e.Error.Message
        bDownloaded = True
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If bDownloaded Then
            Timer4.Enabled = False
            client1.Dispose()
            ' After a failed download, the message is shown and Timer3 is never enabled, so no
            ' install runs.
            If sFaults <> "" Then
                MsgBox(sFaults)
                Exit Sub
            End If
            Application.DoEvents()
            Label2.Text = "Download successful. Begining installation."
            Label2.Visible = True
            Label2.Refresh()
            Timer3.Enabled = True
        End If
    End Sub
End Class
