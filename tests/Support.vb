Imports System.Reflection

''' <summary>
''' Starts the program as a person does (frmGWMain on the program folder) and answers its
''' message boxes, which would otherwise wait for a person.
''' </summary>
Public Module Support
    ''' <summary>Texts of the message boxes shown since the last Start, in order.</summary>
    Public Messages As New List(Of String)
    ''' <summary>Answers for the coming message boxes; an empty queue answers OK/Yes.</summary>
    Public Answers As New Queue(Of DialogResult)
    Private WithEvents tmrBoxes As Timer

    Public ReadOnly Property AppDir As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    ''' <summary>Runs sqlite3 on the shipped schema to make a database at sPath.</summary>
    Public Sub MakeDatabase(ByVal sPath As String)
        If File.Exists(sPath) Then File.Delete(sPath)
        Dim p As New Diagnostics.ProcessStartInfo("sqlite3", """" & sPath & """ "".read '" & Path.Combine(AppDir, "gw.sql") & "'""")
        p.UseShellExecute = False
        Diagnostics.Process.Start(p).WaitForExit()
    End Sub

    ''' <summary>
    ''' Clears the program folder of year files, makes gwbase.mdb, writes the given year files
    ''' (made from the schema) and {prefyear}.cfg, then opens frmGWMain.
    ''' </summary>
    Public Function Start(Optional ByVal sYears() As String = Nothing, Optional ByVal sPrefyear As String = "") As gw.frmGWMain
        CloseAll()
        For Each sFile In Directory.GetFiles(AppDir, "gw*.mdb").Concat(Directory.GetFiles(AppDir, "*.cfg"))
            File.Delete(sFile)
        Next
        MakeDatabase(Path.Combine(AppDir, "gwbase.mdb"))
        Directory.CreateDirectory(Path.Combine(AppDir, "emailed documents"))
        For Each y In If(sYears, New String() {})
            File.Copy(Path.Combine(AppDir, "gwbase.mdb"), Path.Combine(AppDir, "gw" & y & ".mdb"))
        Next
        If sPrefyear <> "" Then File.WriteAllText(Path.Combine(AppDir, "{prefyear}.cfg"), sPrefyear)
        Messages.Clear()
        Dim f As gw.frmGWMain = My.MyProject.Forms.frmGWMain
        WatchBoxes()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Sub WatchBoxes()
        If tmrBoxes Is Nothing Then
            tmrBoxes = New Timer
            tmrBoxes.Interval = 50
            tmrBoxes.Enabled = True
        End If
    End Sub

    Private Sub tmrBoxes_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrBoxes.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
            End If
        Next
    End Sub

    Public Function Table(ByVal sSQL As String, ByVal ParamArray oVals() As Object) As DataTable
        Return gw.get_rows(sSQL, oVals)
    End Function

    Public Function Value(ByVal sSQL As String, ByVal ParamArray oVals() As Object) As String
        Dim dt = Table(sSQL, oVals)
        Return If(dt.Rows.Count = 0, Nothing, "" & dt.Rows(0)(0))
    End Function

    ''' <summary>Runs sSQL with its ? values in order; returns the newest ID of the table it names.</summary>
    Public Function Run(ByVal sSQL As String, ByVal ParamArray oVals() As Object) As Long
        gw.run_sql(sSQL, oVals)
        Return Val(Value("Select Max([ID]) from [" & Split(Split(sSQL, "[")(1), "]")(0) & "]"))
    End Function

    ''' <summary>Presses and releases the mouse on a grid cell, as a person clicks it.</summary>
    Public Sub ClickCell(ByVal grd As FlexCell.Grid, ByVal iRow As Integer, ByVal iCol As Integer, Optional ByVal eButton As MouseButtons = MouseButtons.Left)
        Dim v = CType(grd.Controls(0), DataGridView)
        Application.DoEvents()
        Dim r = v.GetCellDisplayRectangle(iCol, iRow - 1, False)
        Dim e As New MouseEventArgs(eButton, 1, r.X + 2, r.Y + 2, 0)
        For Each sName In {"OnMouseDown", "OnMouseUp", "OnClick"}
            v.GetType().GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, New Object() {If(sName = "OnClick", EventArgs.Empty, e)})
        Next
    End Sub

    ''' <summary>Runs act while a timer does what a person does in the dialog of type T.</summary>
    Public Sub WithDialog(Of T As Form)(ByVal answer As Action(Of T), ByVal act As Action)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each d In Application.OpenForms.OfType(Of T)().Where(Function(x) x.Visible).ToArray()
                                     tmr.Stop()
                                     answer(d)
                                 Next
                             End Sub
        tmr.Start()
        act()
        tmr.Dispose()
    End Sub

    ''' <summary>Raises a control's event through its own On... method, as Windows does.</summary>
    Public Sub Raise(ByVal c As Control, ByVal sEvent As String, Optional ByVal e As EventArgs = Nothing)
        c.GetType().GetMethod("On" & sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Enters a field, types s and leaves it.</summary>
    Public Sub Fill(ByVal c As Control, ByVal s As String)
        Raise(c, "GotFocus")
        c.Text = s
        Raise(c, "LostFocus")
    End Sub

    Public Function TempDir() As String
        Dim s = Path.Combine(Path.GetTempPath(), "gwtest" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(s)
        Return s
    End Function

    Public Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Close()
        Next
        Application.DoEvents()
    End Sub
End Module
