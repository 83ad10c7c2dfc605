' Stands in for the Jet provider of System.Data.OleDb, which Mono lacks: the calls the program makes,
' run on the SQLite file that Data Source names, with the Jet SQL forms the program writes turned
' into SQLite's.
Imports Mono.Data.Sqlite
Imports System.Text.RegularExpressions

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Friend oConn As SqliteConnection

        Public Sub New(ByVal sConnect As String)
            oConn = New SqliteConnection("Data Source=" & jet_path(sConnect) & ";FailIfMissing=True")
        End Sub

        ' The file in "...;Data Source=<path>;...", with Windows separators made Unix ones.
        Friend Shared Function jet_path(ByVal sConnect As String) As String
            Return Regex.Match(sConnect, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Replace("\", "/")
        End Function

        Public Sub Open()
            Try
                oConn.Open()
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Sub

        Public Sub Close()
            oConn.Close()
        End Sub

        Public Sub Dispose()
            oConn.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Public CommandText As String
        Public Connection As OleDbConnection
        ''' <summary>
        ''' Never read, so every command runs its text as SQL, unlike OleDb, where
        ''' CommandType.StoredProcedure makes the text the name of a stored procedure.
        ''' </summary>
        Public CommandType As Data.CommandType
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New(ByVal sSQL As String, ByVal oConnection As OleDbConnection)
            CommandText = sSQL
            Connection = oConnection
        End Sub

        ' Row count for a SELECT (the program probes with it), rows changed for the rest.
        Public Function ExecuteNonQuery() As Integer
            Dim iRows As Integer
            Try
                Using oCmd As SqliteCommand = sqlite_command()
                    ' OleDb's own ExecuteNonQuery returns -1 for a SELECT instead of counting
                    ' rows.
                    If Not Regex.IsMatch(CommandText, "^\s*select\b", RegexOptions.IgnoreCase) Then Return oCmd.ExecuteNonQuery()
                    Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                        While oRead.Read()
                            iRows = iRows + 1
                        End While
                    End Using
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
            Return iRows
        End Function

        Public Function ExecuteScalar() As Object
            Try
                Using oCmd As SqliteCommand = sqlite_command()
                    Return oCmd.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function

        Public Sub Dispose()
        End Sub

        ' The "?" placeholders take the parameters in the order added; Jet's True is -1.
        Friend Function sqlite_command() As SqliteCommand
            Dim i As Integer
            Dim oCmd As New SqliteCommand(jet_sql(CommandText), Connection.oConn)
            For Each oValue As Object In Parameters.oValues
                If TypeOf oValue Is Boolean Then oValue = If(oValue, -1, 0)
                oCmd.Parameters.AddWithValue("@p" & i, oValue)
                i = i + 1
            Next
            Return oCmd
        End Function

        ' Outside quotes and [names]: Delete * -> Delete, lcase/ucase -> lower/upper, val( -> (0+,
        ' True/False -> -1/0, a & [b] -> a || ifnull([b],'') (Jet joins Null as ""), ? -> @pN; an
        ' added yes/no column is never Null, as in Jet.
        Friend Shared Function jet_sql(ByVal sSQL As String) As String
            Dim sOut As New Text.StringBuilder
            Dim i, j, iParam As Integer
            Dim c As Char
            Dim sWord As String
            sSQL = Regex.Replace(sSQL, "^\s*delete\s+\*", "Delete", RegexOptions.IgnoreCase)
            sSQL = Regex.Replace(sSQL, "^(\s*alter\s+table\s.*\sbit)\s*$", "$1 NOT NULL ON CONFLICT REPLACE DEFAULT 0", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Do While i < sSQL.Length
                c = sSQL(i)
                If c = "'"c Or c = "["c Then
                    j = sSQL.IndexOf(If(c = "["c, "]"c, "'"c), i + 1)
                    If j < 0 Then j = sSQL.Length - 1
                    sOut.Append(sSQL, i, j - i + 1)
                    i = j + 1
                ElseIf c = "&"c Then
                    sOut.Append("||")
                    i = i + 1
                    Do While i < sSQL.Length AndAlso sSQL(i) = " "c
                        i = i + 1
                    Loop
                    j = sSQL.IndexOf("]"c, i)
                    If i < sSQL.Length AndAlso sSQL(i) = "["c AndAlso j > 0 Then
                        sOut.Append(" ifnull(" & sSQL.Substring(i, j - i + 1) & ",'')")
                        i = j + 1
                    Else
                        sOut.Append(" ")
                    End If
                ElseIf c = "?"c Then
                    sOut.Append("@p" & iParam)
                    iParam = iParam + 1
                    i = i + 1
                ElseIf Char.IsLetter(c) Or c = "_"c Then
                    j = i
                    Do While j < sSQL.Length AndAlso (Char.IsLetterOrDigit(sSQL(j)) Or sSQL(j) = "_"c)
                        j = j + 1
                    Loop
                    sWord = sSQL.Substring(i, j - i)
                    i = j
                    Select Case LCase(sWord)
                        Case "lcase" : sWord = "lower"
                        Case "ucase" : sWord = "upper"
                        Case "true" : sWord = "-1"
                        Case "false" : sWord = "0"
                        Case "val"
                            Do While j < sSQL.Length AndAlso sSQL(j) = " "c
                                j = j + 1
                            Loop
                            If j < sSQL.Length AndAlso sSQL(j) = "("c Then
                                sWord = "(0+"
                                i = j + 1
                            End If
                    End Select
                    sOut.Append(sWord)
                Else
                    sOut.Append(c)
                    i = i + 1
                End If
            Loop
            Return sOut.ToString()
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend oValues As New List(Of Object)

        Public Sub AddWithValue(ByVal sName As String, ByVal oValue As Object)
            oValues.Add(oValue)
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public SelectCommand As OleDbCommand

        ' Opens a closed connection for the read and closes it again, as OleDb does.
        Public Function Fill(ByVal dt As DataTable) As Integer
            Try
                Using oCmd As SqliteCommand = SelectCommand.sqlite_command(), oDa As New SqliteDataAdapter(oCmd)
                    Return oDa.Fill(dt)
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function

        Public Sub Dispose()
        End Sub
    End Class

    Public Class OleDbException
        Inherits Exception

        Friend Sub New(ByVal ex As Exception)
            MyBase.New(ex.Message, ex)
        End Sub
    End Class

End Namespace
