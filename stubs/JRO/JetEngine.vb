' Stands in for Jet Replication Objects (JRO.JetEngine): compacting writes a compacted copy of the
' source database file at the destination, which must not exist yet.
Imports System.Data.OleDb

Namespace JRO

    Public Class JetEngine
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim oConn As New OleDbConnection(SourceConnection)
            oConn.Open()
            Try
                With New OleDbCommand("VACUUM INTO '" & Replace(OleDbConnection.jet_path(Destconnection), "'", "''") & "'", oConn)
                    .ExecuteNonQuery()
                End With
            Finally
                oConn.Close()
            End Try
        End Sub
    End Class

End Namespace
