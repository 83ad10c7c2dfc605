' Backs up the database file to a removable drive. Button1 fills ListBox1 with drive roots other
' than C:\. cmdCopy copies dbname to the chosen drive and stores the day of the backup through
' save_default.
Namespace gw
Public Class frmBackup

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Dim DI As IO.DriveInfo
    Dim DIs() As IO.DriveInfo

    DIs = IO.DriveInfo.GetDrives()
    Me.ListBox1.Items.Clear()
    For Each DI In DIs
      If UCase(DI.Name) <> "C:\" Then
        Me.ListBox1.Items.Add(DI.Name)
      End If
    Next

    Label5.Visible = True
    ListBox1.Visible = True


  End Sub

  Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
    Dim done As Boolean = False
    Dim FN As Integer
    Dim s As String = dbname

    s = sRight(dbname, 10)
    If ListBox1.SelectedIndex = -1 Then
      MsgBox("Please select the drive corresponding to your pen disk")
      Exit Sub
    End If
    ' Drive names are root paths ending in a backslash, so s can be appended directly. The loop
    ' below runs once, because done is set true even when the open fails.
    FileCopy(dbname, ListBox1.SelectedItem & s)
    Do While Not done
      Try
        FN = FreeFile()
        FileOpen(FN, ListBox1.SelectedItem & s, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Shared, -1)
        FileClose(FN)
      Catch ex As Exception

      End Try
      done = True
    Loop

    MsgBox("Copy complete")
    s = Date.Now.ToString
    ' Keeps the text before the first space of the current date-time string.
    s = sLeft(s, InStr(s, " ") - 1)
    save_default("Backup", s)

    Me.Close()

  End Sub
End Class
End Namespace
