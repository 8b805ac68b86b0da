' Stand-in for JRO.JetEngine (Jet and Replication Objects, COM), used by Module1.CompactDataBase.
' CompactDatabase writes a compacted copy of the source database to the destination file with SQLite's
' VACUUM INTO. Only "Data Source" of each connection string counts; as with Jet, the destination must not exist.
Imports System.Data.OleDb
Imports Mono.Data.Sqlite

Namespace JRO

    Public Class JetEngine

        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim dst As String = OleDbConnection.DataSourceOf(Destconnection)
            If System.IO.File.Exists(dst) Then Throw New System.IO.IOException("Database '" & dst & "' already exists.")
            Dim src As New OleDbConnection(SourceConnection)
            Try
                src.Open()
                Using cmd As New SqliteCommand("VACUUM INTO ?", src.Inner)
                    Dim p As New SqliteParameter()
                    p.Value = dst
                    cmd.Parameters.Add(p)
                    cmd.ExecuteNonQuery()
                End Using
            Finally
                src.Close()
            End Try
        End Sub

    End Class

End Namespace
