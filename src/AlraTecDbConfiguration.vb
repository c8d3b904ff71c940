''' <summary>
''' Found by Entity Framework beside the contexts: registers SQLite, which stands in for the
''' warehouse database server, under both invariant names, so callers need only their connection
''' strings.
''' </summary>
Public Class AlraTecDbConfiguration
    Inherits DbConfiguration

    Public Sub New()
        Dim services = CType(SQLiteProviderFactory.Instance.GetService(GetType(DbProviderServices)), DbProviderServices)
        SetProviderFactory("System.Data.SQLite", SQLiteFactory.Instance)
        SetProviderFactory("System.Data.SQLite.EF6", SQLiteProviderFactory.Instance)
        SetProviderServices("System.Data.SQLite", services)
        SetProviderServices("System.Data.SQLite.EF6", services)
    End Sub

End Class
