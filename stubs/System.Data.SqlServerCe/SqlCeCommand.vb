' Stand-in for SQL Server Compact 3.5's SqlCeCommand: the SQL CE / T-SQL text is turned into SQLite (TSqlToSqlite) when it runs.
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeCommand
        Inherits DbCommand
        Implements ICloneable

        Private ReadOnly _inner As New SqliteCommand()
        Private _connection As SqlCeConnection
        Private _reader As DbDataReader

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String

        Public Overloads Property Connection As SqlCeConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As SqlCeConnection)
                _connection = value
                _inner.Connection = If(value Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = CType(value, SqlCeConnection)
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _inner.Transaction
            End Get
            Set(ByVal value As DbTransaction)
                _inner.Transaction = CType(value, SqliteTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _inner.Parameters
            End Get
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                _inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return _inner.CreateParameter()
        End Function

        ''' <summary>Closes the previous reader, turns the text into SQLite and DateTime values into sortable text.</summary>
        Private Sub PrepareInner()
            If _reader IsNot Nothing AndAlso Not _reader.IsClosed Then _reader.Close()
            _inner.CommandText = TSqlToSqlite.Translate(CommandText)
            For Each p As SqliteParameter In _inner.Parameters
                ' Each DateTime parameter is rewritten in place to DbType String with a text
                ' value, so the caller reads a String back from Parameters after executing,
                ' whereas SQL Server Compact's command leaves the value as set.
                If TypeOf p.Value Is DateTime Then
                    Dim d As DateTime = p.Value
                    p.DbType = DbType.String
                    p.Value = d.ToString(TSqlToSqlite.DateFormat, Globalization.CultureInfo.InvariantCulture)
                ElseIf p.Value Is Nothing Then
                    p.Value = DBNull.Value
                End If
            Next
        End Sub

        Public Overloads Function ExecuteReader() As SqlCeDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Overloads Function ExecuteReader(ByVal behavior As CommandBehavior) As SqlCeDataReader
            PrepareInner()
            Dim r As New SqlCeDataReader(_inner.ExecuteReader(behavior))
            _reader = r
            Return r
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            PrepareInner()
            Return _inner.ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r = ExecuteReader()
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function

        ''' <summary>
        ''' Prepare does nothing in this stub, whereas SQL Server Compact's command creates a
        ''' prepared version of the command on the data source.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Sub Cancel()
            _inner.Cancel()
        End Sub

        ''' <summary>
        ''' Only each parameter's name and value are copied, so DbType, direction and size set on
        ''' the original are lost, unlike SQL Server Compact's Clone.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New SqlCeCommand(CommandText, _connection)
            For Each p As SqliteParameter In _inner.Parameters
                c._inner.Parameters.Add(New SqliteParameter(p.ParameterName, p.Value))
            Next
            Return c
        End Function
    End Class

End Namespace
