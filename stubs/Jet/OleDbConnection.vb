' Stand-in for the Jet engine behind System.Data.OleDb.OleDbConnection (Mono's OleDb throws "not implemented").
' Compiled into the program, so VB binds this source type before the one in System.Data.dll. It opens the
' SQLite file named by "Data Source" through Mono.Data.Sqlite; every other key (Provider, Password,
' Jet OLEDB:*) is ignored. A missing file fails as Jet does instead of being created.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private connString As String = ""
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return connString
            End Get
            Set(ByVal value As String)
                connString = If(value, "")
            End Set
        End Property

        ' The file named by "Data Source" (quoted or not); Jet's "\" separators become this system's.
        Friend Shared Function DataSourceOf(ByVal connectionString As String) As String
            Dim m As Match = Regex.Match(connectionString, "(?:^|;)\s*Data Source\s*=\s*(?:""([^""]*)""|'([^']*)'|([^;]*))", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ArgumentException("The connection string has no Data Source.")
            Dim file As String = (m.Groups(1).Value & m.Groups(2).Value & m.Groups(3).Value).Trim()
            Return file.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        Public Overrides ReadOnly Property DataSource() As String
            Get
                Return DataSourceOf(connString)
            End Get
        End Property

        Public Overrides Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim file As String = DataSourceOf(connString)
            If Not System.IO.File.Exists(file) Then Throw New FileNotFoundException("Could not find file '" & file & "'.", file)
            Dim b As New SqliteConnectionStringBuilder()
            b.DataSource = file
            b.FailIfMissing = True
            Dim cn As New SqliteConnection(b.ToString())
            cn.Open()
            Inner = cn
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Protected Overrides Function CreateDbCommand() As DbCommand
            Dim cmd As New OleDbCommand()
            cmd.Connection = Me
            Return cmd
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ' Required by DbConnection; the program never calls these.
        Public Overrides ReadOnly Property Database() As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Throw New NotSupportedException()
            End Get
        End Property

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

    End Class

End Namespace
