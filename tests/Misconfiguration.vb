''' <summary>A context that is not pointed at its model metadata is refused.</summary>
Public Class Misconfiguration

    ''' <summary>Uses the warehouse context with a config of its own instead of the test host's.</summary>
    Private Shared Sub UsePedidoWith(connectionStrings As String)
        IO.File.WriteAllText("misconfigured.config", "<configuration><connectionStrings>" & connectionStrings & "</connectionStrings></configuration>")
        Dim config = ConfigurationManager.OpenMappedExeConfiguration(New ExeConfigurationFileMap With {.ExeConfigFilename = "misconfigured.config"}, ConfigurationUserLevel.None)
        ' Discovers the library's DbConfiguration before DbContextInfo uses one, so that it stays in force for the other tests.
        DbConfiguration.LoadConfiguration(GetType(AlraTecEntities))
        Using db = New DbContextInfo(GetType(AlraTecEntities), config).CreateInstance()
            db.Set(Of Pedido)().Count()
        End Using
    End Sub

    <Fact>
    Public Sub NoConnectionStringOfThatName()
        Dim ex = Assert.Throws(Of InvalidOperationException)(Sub() UsePedidoWith(""))
        Assert.Contains("No connection string named 'AlraTecEntities'", ex.Message)
    End Sub

    <Fact>
    Public Sub PlainProviderConnectionStringIsNotCodeFirst()
        Assert.Throws(Of UnintentionalCodeFirstException)(Sub() UsePedidoWith("<add name=""AlraTecEntities"" providerName=""System.Data.SQLite.EF6"" connectionString=""data source=plain.db""/>"))
    End Sub

End Class
