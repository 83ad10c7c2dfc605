Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace gw
''' <summary>
''' Data access on the year database named by dbname when the object is made. The connection opens
''' on OpenConnection or InitialiseCommand, whichever comes first, and closes on CloseConnection,
''' Dispose or the end of update.
''' </summary>
Public Class WDABase
    Implements IDisposable

    Public SQL As String
    Public Command As OleDbCommand
    Private sConn As String
    Private cn As OleDbConnection
    Private da As OleDbDataAdapter

    Public Sub New()
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;"
    End Sub

    ''' <summary>
    ''' An empty name keeps the database of New; any other names the database file to open.
    ''' </summary>
    Public Sub OpenConnection(ByVal sDbname As String)
        If sDbname <> "" Then sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDbname & ";Jet OLEDB:database Password=YOUR_DB_PASSWORD;"
        If cn Is Nothing Then
            cn = New OleDbConnection(sConn)
            cn.Open()
        End If
    End Sub

    Public Sub InitialiseCommand()
        OpenConnection("")
        Command = New OleDbCommand(SQL, cn)
    End Sub

    Public Sub InitialiseDataAdapter()
        da = New OleDbDataAdapter()
        da.SelectCommand = Command
    End Sub

    Public Sub FillDataTable(ByVal dt As DataTable)
        da.Fill(dt)
    End Sub

    Public Sub ExecuteStoredProcedure()
        If Command Is Nothing Then InitialiseCommand()
        Command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs one statement on its own connection and closes it; errors go to the caller.
    ''' </summary>
    Public Sub update(ByVal sSQL As String)
        SQL = sSQL
        Try
            InitialiseCommand()
            Command.ExecuteNonQuery()
        Finally
            CloseConnection()
        End Try
    End Sub

    Public Sub CloseConnection()
        If Not cn Is Nothing Then
            cn.Close()
            cn.Dispose()
            cn = Nothing
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not da Is Nothing Then da.Dispose()
        If Not Command Is Nothing Then Command.Dispose()
        da = Nothing
        Command = Nothing
        CloseConnection()
    End Sub

    ''' <summary>
    ''' Writes sDocDetails to the Documents row lID: every field when sField is "" or lID is -999
    ''' (a new row, whose ID comes back in lID), otherwise only the named field, e.g. "[Align1]".
    ''' sDocDetails: 1 Title, 2 Type, 3 Contents, 4 Logo1, 5 Align1, 6 Width, 7 Height, 8 Format,
    ''' 9 Textstart, 10 Align2.
    ''' </summary>
    Public Sub save_document(ByRef lID As Integer, ByVal sField As String)
        Dim sCols() As String = {"", "Title", "Type", "Contents", "Logo1", "Align1", "Width", "Height", "Format", "Textstart", "Align2"}
        Dim i As Integer
        If sField = "" Or lID = -999 Then
            lID = save_row("Documents", lID, sCols, sDocDetails, 10)
        Else
            i = Array.IndexOf(sCols, Replace(Replace(sField, "[", ""), "]", ""))
            save_row("Documents", lID, New String() {"", sCols(i)}, New String() {"", sDocDetails(i)}, 1)
        End If
    End Sub

    ''' <summary>
    ''' sSDetails(n) goes to column n of [Students]; lID -999 adds the student and returns the new ID.
    ''' </summary>
    Public Sub save_student(ByRef lID As Long)
        lID = save_row("Students", lID, Nothing, sSDetails, UBound(sSDetails))
    End Sub

    ' The year-end copies: sPDetails(1 to n) into columns 1 to n of a new row.
    Public Sub save_employer()
        save_row("Employers", -999, Nothing, sPDetails, 17)
    End Sub

    Public Sub save_provider(ByVal lID As Integer)
        save_row("Providers", lID, Nothing, sPDetails, 15)
    End Sub

    Public Sub save_assessor()
        save_row("Assessors", -999, Nothing, sPDetails, 14)
    End Sub

    Public Sub save_doctor()
        save_row("Doctors", -999, Nothing, sPDetails, 3)
    End Sub

    ''' <summary>
    ''' Writes sVals(1 to iLast) into the named columns sCols(1 to iLast), or into columns 1 to
    ''' iLast by position when sCols is Nothing. Updates row lID if it exists, else inserts a row.
    ''' Returns the row's ID.
    ''' </summary>
    Private Function save_row(ByVal sTable As String, ByVal lID As Long, ByVal sCols() As String, ByVal sVals() As String, ByVal iLast As Integer) As Long
        Dim dt As New DataTable
        Dim i As Integer
        Dim s As String = ""
        Dim sCol As String
        Dim bNew As Boolean
        SQL = "Select * from [" & sTable & "] where [ID] = " & lID
        InitialiseCommand()
        InitialiseDataAdapter()
        FillDataTable(dt)
        bNew = (dt.Rows.Count = 0)
        If sCols Is Nothing Then
            ReDim sCols(dt.Columns.Count - 1)
            For i = 1 To dt.Columns.Count - 1
                sCols(i) = dt.Columns(i).ColumnName
            Next
            If iLast > dt.Columns.Count - 1 Then iLast = dt.Columns.Count - 1
        End If
        For i = 1 To iLast
            s = s & ", [" & sCols(i) & "]" & IIf(bNew, "", " = ?")
        Next
        If bNew Then
            SQL = "Insert into [" & sTable & "] (" & Mid(s, 3) & ") Values (" & Mid(Replace(Space(iLast), " ", ", ?"), 3) & ")"
        Else
            SQL = "Update [" & sTable & "] set " & Mid(s, 3) & " where [ID] = " & lID
        End If
        InitialiseCommand()
        For i = 1 To iLast
            Command.Parameters.AddWithValue("@p" & i, dbvalue(sVals(i), dt.Columns(sCols(i)).DataType))
        Next
        Command.ExecuteNonQuery()
        If bNew Then
            dt = New DataTable
            SQL = "Select Max([ID]) from [" & sTable & "]"
            InitialiseCommand()
            InitialiseDataAdapter()
            FillDataTable(dt)
            lID = Val("" & dt.Rows(0)(0))
        End If
        CloseConnection()
        Return lID
    End Function

    ' Text as the column's type wants it: empty gives Null except in text columns.
    Private Function dbvalue(ByVal s As String, ByVal t As Type) As Object
        If t Is GetType(String) Then Return "" & s
        If "" & s = "" Then Return DBNull.Value
        If t Is GetType(Boolean) Then Return InStr("TtYy", Left(s, 1)) > 0 Or Val(s) <> 0
        If t Is GetType(Date) Then
            If IsDate(s) Then Return CDate(s)
            Return DBNull.Value
        End If
        If t.IsPrimitive Or t Is GetType(Decimal) Then Return Val(s)
        Return s
    End Function
End Class
End Namespace
