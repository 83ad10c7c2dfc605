Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class UpdaterTests
    <Fact>
    Public Sub Load_without_update_line_starts_no_download()
        Dim sDir As String = My.Application.Info.DirectoryPath
        ' Writes usertemp.txt with only four lines and no fifth, update line, so the form has
        ' nothing to download.
        File.WriteAllLines(Path.Combine(sDir, "usertemp.txt"), {"user", "01", "logon", "site"})
        Using f As New GWUpdater.frmGWUpdater
            f.Show()
            Application.DoEvents()
            Assert.Equal(sDir, f.TextBox1.Text)
            ' With no update line, the form is expected to show its own folder and leave Timer1
            ' off, so no download begins.
            Assert.False(f.Timer1.Enabled)
            f.Close()
        End Using
        File.Delete(Path.Combine(sDir, "usertemp.txt"))
    End Sub
End Class
