Namespace gw
Partial Class frmGWCMCLasses

    Private Function retrieve_from_ALRITRA(ByVal sSql As String, ByVal sDbase As String) As String
        'executes a SQL string on the option line tables of the school system's database and returns the first value
        Dim oDT As New DataTable
        Dim oDA As New OleDb.OleDbDataAdapter
        sMainfile = sCMPath & "\" & sDbase
        Dim oConn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sMainfile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
        Dim oCmd As New OleDb.OleDbCommand(sSql, oConn)
        retrieve_from_ALRITRA = ""
        oDA.SelectCommand = oCmd
        oDA.Fill(oDT)
        If oDT.Rows.Count > 0 Then retrieve_from_ALRITRA = "" & oDT.Rows(0).Item(0)
        oDT.Dispose()
        oDA.Dispose()
        oCmd.Dispose()
        oConn.Close()
    End Function

End Class
End Namespace
