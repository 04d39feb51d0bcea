' Stand-in for SQL Server Compact 3.5's SqlCeConnection: "Data Source=<file>.sdf;..." opens that file as a SQLite database.
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Friend ReadOnly Inner As New SqliteConnection()

        Shared Sub New()
            SqliteFunctions.Register()
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = If(value, "")
                Dim b As New DbConnectionStringBuilder()
                b.ConnectionString = _connectionString
                Dim file As String = If(b.ContainsKey("Data Source"), CStr(b("Data Source")), "")
                If file.StartsWith("|DataDirectory|", StringComparison.OrdinalIgnoreCase) Then
                    Dim dir = If(TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String), AppDomain.CurrentDomain.BaseDirectory)
                    file = dir.TrimEnd("\"c, "/"c) & "/" & file.Substring("|DataDirectory|".Length).TrimStart("\"c, "/"c)
                End If
                ' Only Data Source is kept here; other keys, such as the Password that SQL Server
                ' Compact uses to open an encrypted file, are dropped.
                Inner.ConnectionString = "Data Source=" & file.Replace("\"c, "/"c) & ";FailIfMissing=True"
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "3.5.1.0"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' The isolation level is ignored in this stub, while SQL Server Compact's connection
        ''' begins the transaction at the level asked.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New SqlCeCommand("", Me)
        End Function

        Protected Overrides ReadOnly Property DbProviderFactory As DbProviderFactory
            Get
                Return SqlCeProviderFactory.Instance
            End Get
        End Property
    End Class

End Namespace
