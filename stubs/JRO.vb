' Stand-in for JRO (Jet and Replication Objects, a COM library of Windows): JetEngine.CompactDatabase
' writes a compacted copy of the SQLite file behind the source connection string (VACUUM INTO) and,
' like Jet, refuses a destination that already exists.
Namespace JRO

    Public Class JetEngine
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim dest As String = ADODB.Connection.DataSourceOf(Destconnection)
            If IO.File.Exists(dest) Then Throw New IO.IOException("データベース '" & dest & "' は既に存在します。")
            Dim con As New ADODB.Connection
            con.Open(SourceConnection)
            Try
                Using cmd As New SqliteCommand("VACUUM INTO @dest", con.Db)
                    cmd.Parameters.AddWithValue("@dest", dest)
                    cmd.ExecuteNonQuery()
                End Using
            Finally
                con.Close()
            End Try
        End Sub
    End Class

End Namespace
