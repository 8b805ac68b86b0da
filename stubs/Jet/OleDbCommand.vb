' Stand-in for System.Data.OleDb.OleDbCommand, OleDbParameter, OleDbParameterCollection and OleDbType
' (Mono's OleDb throws "not implemented"). Commands run on the SQLite connection of the OleDbConnection
' through Mono.Data.Sqlite. As with Jet, "?" parameters are bound by position and their names are ignored.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    ''' <summary>
    ''' Only five members are defined here; their numbers are the same as in .NET's OleDbType.
    ''' </summary>
    Public Enum OleDbType
        SmallInt = 2
        [Integer] = 3
        [Double] = 5
        DBDate = 133
        VarWChar = 202
    End Enum

    Public Class OleDbCommand
        Inherits DbCommand

        Private text As String = ""
        Private conn As OleDbConnection
        Private ReadOnly params As New OleDbParameterCollection()
        Private cmdType As CommandType = CommandType.Text
        Private timeout As Integer = 30
        Private rowSource As UpdateRowSource = UpdateRowSource.Both

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            text = cmdText
            conn = connection
        End Sub

        Public Overrides Property CommandText() As String
            Get
                Return text
            End Get
            Set(ByVal value As String)
                text = If(value, "")
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return params
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return params
            End Get
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As DbConnection)
                conn = CType(value, OleDbConnection)
            End Set
        End Property

        ' The SQLite command for this text, with the parameters in their order ("?" binds by position).
        Private Function ToSqlite() As SqliteCommand
            If conn Is Nothing OrElse conn.Inner Is Nothing Then Throw New InvalidOperationException("The command needs an open connection.")
            Dim cmd As New SqliteCommand(text, conn.Inner)
            ' Only Value reaches SQLite. Direction, DbType and Size are dropped, so output
            ' parameters never get a value back, unlike OleDb.
            For Each p As OleDbParameter In params
                Dim sp As New SqliteParameter()
                sp.Value = If(p.Value, DBNull.Value)
                cmd.Parameters.Add(sp)
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ' Used by OleDbDataAdapter.Fill and by the OleDbCommandBuilder (schema of the SELECT).
        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ToSqlite().ExecuteReader(behavior)
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ' Set by DbCommandBuilder on the commands it makes; only Text is ever used.
        Public Overrides Property CommandType() As CommandType
            Get
                Return cmdType
            End Get
            Set(ByVal value As CommandType)
                cmdType = value
            End Set
        End Property

        ''' <summary>
        ''' The timeout is kept but never handed to the SQLite command, so unlike OleDb's it never
        ''' ends a long command.
        ''' </summary>
        Public Overrides Property CommandTimeout() As Integer
            Get
                Return timeout
            End Get
            Set(ByVal value As Integer)
                timeout = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource() As UpdateRowSource
            Get
                Return rowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                rowSource = value
            End Set
        End Property

        ''' <summary>
        ''' No transaction can be attached and setting one throws, whereas the real command takes an
        ''' OleDbTransaction of its connection.
        ''' </summary>
        Protected Overrides Property DbTransaction() As DbTransaction
            Get
                Return Nothing
            End Get
            Set(ByVal value As DbTransaction)
                If value IsNot Nothing Then Throw New NotSupportedException()
            End Set
        End Property

        ' Required by DbCommand; the program never calls these.
        Public Overrides Property DesignTimeVisible() As Boolean
            Get
                ' Always True, and the setter ignores the value, whereas the real property keeps
                ' what is set.
                Return True
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        ''' <summary>
        ''' Throws, whereas OleDb's Cancel tries to cancel and throws nothing when it cannot.
        ''' </summary>
        Public Overrides Sub Cancel()
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Throws, whereas OleDb's Prepare creates a prepared version of the command on the data
        ''' source.
        ''' </summary>
        Public Overrides Sub Prepare()
            Throw New NotSupportedException()
        End Sub

    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Private name As String = ""
        Private srcColumn As String = ""
        Private dir As ParameterDirection = ParameterDirection.Input
        Private nullable As Boolean
        Private paramSize As Integer
        Private version As DataRowVersion = DataRowVersion.Current
        Private nullMapping As Boolean
        Private paramValue As Object
        Private type As DbType = DbType.Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.name = name
            paramValue = value
        End Sub

        ' The designer's type is not kept: SQLite takes the value as it comes.
        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            Me.name = name
            paramSize = size
            Me.srcColumn = srcColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection,
                       ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal srcColumn As String,
                       ByVal srcVersion As DataRowVersion, ByVal value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            dir = direction
            nullable = isNullable
            version = srcVersion
            paramValue = value
        End Sub

        Public Overrides Property ParameterName() As String
            Get
                Return name
            End Get
            Set(ByVal value As String)
                name = If(value, "")
            End Set
        End Property

        Public Overrides Property Value() As Object
            Get
                Return paramValue
            End Get
            Set(ByVal value As Object)
                paramValue = value
            End Set
        End Property

        ' Read and set by DbDataAdapter.Update and DbCommandBuilder.
        Public Overrides Property SourceColumn() As String
            Get
                Return srcColumn
            End Get
            Set(ByVal value As String)
                srcColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceVersion() As DataRowVersion
            Get
                Return version
            End Get
            Set(ByVal value As DataRowVersion)
                version = value
            End Set
        End Property

        Public Overrides Property SourceColumnNullMapping() As Boolean
            Get
                Return nullMapping
            End Get
            Set(ByVal value As Boolean)
                nullMapping = value
            End Set
        End Property

        Public Overrides Property Direction() As ParameterDirection
            Get
                Return dir
            End Get
            Set(ByVal value As ParameterDirection)
                dir = value
            End Set
        End Property

        Public Overrides Property IsNullable() As Boolean
            Get
                Return nullable
            End Get
            Set(ByVal value As Boolean)
                nullable = value
            End Set
        End Property

        Public Overrides Property Size() As Integer
            Get
                Return paramSize
            End Get
            Set(ByVal value As Integer)
                paramSize = value
            End Set
        End Property

        Public Overrides Property DbType() As DbType
            Get
                Return type
            End Get
            Set(ByVal value As DbType)
                type = value
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            type = DbType.Object
        End Sub

    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly items As New List(Of OleDbParameter)()

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            items.Add(value)
            Return value
        End Function

        ''' <summary>
        ''' Nothing is added as is, whereas .NET's OleDbParameterCollection throws
        ''' ArgumentNullException for a null parameter.
        ''' </summary>
        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            items.Add(CType(value, OleDbParameter))
            Return items.Count - 1
        End Function

        Public Overrides Sub Clear()
            items.Clear()
        End Sub

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            ' An unknown name gives index -1 and List's ArgumentOutOfRangeException, whereas
            ' .NET's collection throws IndexOutOfRangeException.
            Return items(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

        Public Overloads Overrides Function IndexOf(ByVal value As Object) As Integer
            Return items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overloads Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overloads Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal index As Integer)
            items.RemoveAt(index)
        End Sub

        Public Overloads Overrides Sub RemoveAt(ByVal parameterName As String)
            items.RemoveAt(IndexOf(parameterName))
        End Sub

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return CType(items, ICollection).SyncRoot
            End Get
        End Property

    End Class

End Namespace
