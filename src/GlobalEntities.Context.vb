' Entity Framework object context for the GlobalEntities model. It exposes the databases and
' irszam entity sets as queries that are created on first use, and it adds new entities to those
' sets by set name. The constructors differ only in where the connection comes from, and each one
' names GlobalEntities as the default container.
Imports System.Data.Objects
Public Class GlobalEntities
    Inherits ObjectContext

    Public Sub New()
        MyBase.New("name=GlobalEntities", "GlobalEntities")
    End Sub

    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "GlobalEntities")
    End Sub

    Public Sub New(ByVal connection As System.Data.EntityClient.EntityConnection)
        MyBase.New(connection, "GlobalEntities")
    End Sub


    Public ReadOnly Property databases() As ObjectQuery(Of databases)
        Get
            ' The query is built on first access and reused after that, so every caller shares the
            ' same ObjectQuery instance.
            If (Me._databases Is Nothing) Then
                Me._databases = MyBase.CreateQuery(Of databases)("[databases]")
            End If
            Return Me._databases
        End Get
    End Property
    Private _databases As ObjectQuery(Of databases)

    Public ReadOnly Property irszam() As ObjectQuery(Of irszam)
        Get
            If (Me._irszam Is Nothing) Then
                Me._irszam = MyBase.CreateQuery(Of irszam)("[irszam]")
            End If
            Return Me._irszam
        End Get
    End Property
    Private _irszam As ObjectQuery(Of irszam)

    Public Sub AddTodatabases(ByVal databases As databases)
        MyBase.AddObject("databases", databases)
    End Sub

    Public Sub AddToirszam(ByVal irszam As irszam)
        MyBase.AddObject("irszam", irszam)
    End Sub

End Class
