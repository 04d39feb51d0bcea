' Stand-in for SQL Server Compact 3.5's provider factory (invariant System.Data.SqlServerCe.3.5, registered in app.config),
' and the Entity Framework provider services behind it.
Imports System.Data.Common.CommandTrees
Imports System.Reflection
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public NotInheritable Class SqlCeProviderFactory
        Inherits DbProviderFactory
        Implements IServiceProvider

        Public Shared ReadOnly Instance As New SqlCeProviderFactory()

        Shared Sub New()
            AddHandler AppDomain.CurrentDomain.ResourceResolve, AddressOf ResolveResource
        End Sub

        ''' <summary>Mono's System.Data.Entity carries none of its schema resources: serve them from EF 6.4.4's assemblies
        ''' beside this one, and the SQL Server provider manifest, trimmed to the types Mono knows, from this assembly.</summary>
        Private Shared Function ResolveResource(ByVal sender As Object, ByVal e As ResolveEventArgs) As Assembly
            Dim own = GetType(SqlCeProviderFactory).Assembly
            If own.GetManifestResourceInfo(e.Name) IsNot Nothing Then Return own
            Dim dir = IO.Path.GetDirectoryName(own.Location)
            For Each f In {"EntityFramework.dll", "EntityFramework.SqlServer.dll"}
                Dim p = IO.Path.Combine(dir, f)
                If IO.File.Exists(p) Then
                    Dim a = Assembly.LoadFrom(p)
                    If a.GetManifestResourceInfo(e.Name) IsNot Nothing Then Return a
                End If
            Next
            Return Nothing
        End Function

        Public Overrides Function CreateConnection() As DbConnection
            Return New SqlCeConnection()
        End Function

        Public Overrides Function CreateCommand() As DbCommand
            Return New SqlCeCommand()
        End Function

        ''' <summary>
        ''' Parameters are Mono.Data.Sqlite's SqliteParameter in this stub, not the SqlCeParameter
        ''' that SQL Server Compact's factory creates.
        ''' </summary>
        Public Overrides Function CreateParameter() As DbParameter
            Return New SqliteParameter()
        End Function

        Public Function GetService(ByVal serviceType As Type) As Object Implements IServiceProvider.GetService
            Return If(serviceType Is GetType(DbProviderServices), SqlCeProviderServices.Instance, Nothing)
        End Function
    End Class

    ''' <summary>EF provider services: SQL generation is the framework's SqlProviderServices, its T-SQL turned into SQLite.</summary>
    Friend NotInheritable Class SqlCeProviderServices
        Inherits DbProviderServices

        Friend Shared ReadOnly Instance As New SqlCeProviderServices()
        Private Shared ReadOnly SqlServices As DbProviderServices = CType(Type.GetType("System.Data.SqlClient.SqlProviderServices, System.Data.Entity, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089", True) _
            .GetField("Instance", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Nothing), DbProviderServices)

        Protected Overrides Function GetDbProviderManifestToken(ByVal connection As DbConnection) As String
            Return "3.5"
        End Function

        ''' <summary>
        ''' The manifest token is ignored and SQL Server 2008's manifest is used, so models are
        ''' mapped with SQL Server's types rather than with SQL Server Compact's own manifest.
        ''' </summary>
        Protected Overrides Function GetDbProviderManifest(ByVal manifestToken As String) As DbProviderManifest
            Return SqlServices.GetProviderManifest("2008")
        End Function

        Protected Overrides Function CreateDbCommandDefinition(ByVal providerManifest As DbProviderManifest, ByVal commandTree As DbCommandTree) As DbCommandDefinition
            Dim sql = SqlServices.CreateCommandDefinition(providerManifest, commandTree).CreateCommand()
            Dim prototype As New SqlCeCommand(sql.CommandText, Nothing)
            For Each p As DbParameter In sql.Parameters
                prototype.Parameters.Add(New SqliteParameter(p.ParameterName, p.Value))
            Next
            Return New SqlCeCommandDefinition(prototype)
        End Function

        Private NotInheritable Class SqlCeCommandDefinition
            Inherits DbCommandDefinition
            Public Sub New(ByVal prototype As DbCommand)
                MyBase.New(prototype)
            End Sub
        End Class
    End Class

End Namespace
