' Maps an existing SQLite database file onto Entity Framework 6 entity sets, one per table. The
' context builds and owns its own connection from a file path, and it leaves the schema of that
' file untouched. Model configuration keeps table names unpluralized and links DatiTermostrisce,
' DatiUsp and LunghezzaStriscie rows to parent rows by required foreign keys. SQLiteConfiguration
' registers the SQLite provider factories and services that EF needs to open those connections.
Imports System.Data.Entity
Imports System.Data.SQLite
Imports System.Data.SQLite.EF6
Imports System.Data.Common
Imports System.Data.Entity.Core.Common


Public Class TermostrisceContext
    Inherits DbContext
    ' Propertys:
    Public Property DatiGenerali As DbSet(Of DatiGenerali)

    Public Property DatiZone As DbSet(Of DatiZone)
    Public Property DatiTermostrisce As DbSet(Of DatiTermostrisce)
    Public Property DatiUsp As DbSet(Of DatiUsp)
    Public Property DatiEdifici As DbSet(Of DatiEdifici)

    Public Property LunghezzaTermostrisce As DbSet(Of LunghezzaStriscie)

    Public Property Tratti As DbSet(Of DatiTratti)
    Public Property Nodi As DbSet(Of DatiNodi)


    Public Sub New(sourcePath As String)
        ' True hands ownership of the connection to the context, so disposing the context also
        ' disposes the connection.
        MyBase.New(CreateConnection(sourcePath), True)
        ' A null initializer stops EF from creating or checking the schema, so the tables must
        ' already exist in the file.
        Database.SetInitializer(Of TermostrisceContext)(Nothing)
    End Sub

    Private Shared Function CreateConnection(sourcePath As String) As SQLiteConnection
        Dim builder = New SQLiteConnectionStringBuilder()
        ' The builder quotes the path when needed, so spaces or semicolons in it still give a
        ' valid connection string.
        builder.DataSource = sourcePath
        Return New SQLiteConnection(builder.ConnectionString)
    End Function

    Protected Overrides Sub OnModelCreating(modelBuilder As DbModelBuilder)
        ' Without this, EF would look for pluralized table names instead of the entity class
        ' names.
        modelBuilder.Conventions.Remove(Of System.Data.Entity.ModelConfiguration.Conventions.PluralizingTableNameConvention)()

        modelBuilder.Entity(Of DatiGenerali).HasKey(Function(t) t.ID)

        modelBuilder.Entity(Of DatiTermostrisce).HasKey(Function(t) t.ID)
        ' WithMany() takes no argument because DatiZone has no collection back to its children.
        modelBuilder.Entity(Of DatiTermostrisce).HasRequired(Function(x) x.ParentZona).WithMany().HasForeignKey(Function(t) t.IdZona)

        modelBuilder.Entity(Of LunghezzaStriscie).HasKey(Function(t) t.IDLinea)
        modelBuilder.Entity(Of LunghezzaStriscie).HasRequired(Function(x) x.ParentTermostriscia).WithMany().HasForeignKey(Function(t) t.IDCalc)

        modelBuilder.Entity(Of DatiZone).HasKey(Function(t) t.ID)

        modelBuilder.Entity(Of DatiUsp).HasKey(Function(t) t.ID)
        modelBuilder.Entity(Of DatiUsp).HasRequired(Function(x) x.ParentZona).WithMany().HasForeignKey(Function(t) t.IdZona)

        modelBuilder.Entity(Of DatiEdifici).HasKey(Function(t) t.ID)

        modelBuilder.Entity(Of DatiTratti).HasKey(Function(t) t.ID)
        modelBuilder.Entity(Of DatiNodi).HasKey(Function(t) t.ID)

        MyBase.OnModelCreating(modelBuilder)
    End Sub


End Class


Public Class SQLiteConfiguration
    Inherits DbConfiguration
    Public Sub New()
        MyBase.New()
        SetProviderFactory("System.Data.SQLite", SQLiteFactory.Instance)
        SetProviderFactory("System.Data.SQLite.EF6", SQLiteProviderFactory.Instance)
        ' The EF6 services are also registered under "System.Data.SQLite", because the plain
        ' SQLiteConnection built by CreateConnection reports that provider name.
        SetProviderServices("System.Data.SQLite", CType(SQLiteProviderFactory.Instance.GetService(GetType(DbProviderServices)), DbProviderServices))
    End Sub
End Class
