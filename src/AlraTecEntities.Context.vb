''' <summary>
''' Gives the program access to its database through Entity Framework: each DbSet property exposes
''' one entity type for LINQ queries and change tracking, and changes made through any of them are
''' saved together when SaveChanges is called on the same instance. The "name=" form makes the base
''' constructor read the connection string named AlraTecEntities from the application configuration,
''' and construction fails if that entry is missing. Because OnModelCreating throws
''' UnintentionalCodeFirstException, the model must come from the mapping metadata that connection
''' string points to. If Entity Framework instead tries to build the model from code conventions, it
''' fails rather than inferring a schema.
''' </summary>
Public Class AlraTecEntities
    Inherits DbContext

    Public Sub New()
        MyBase.New("name=AlraTecEntities")
    End Sub

    Protected Overrides Sub OnModelCreating(modelBuilder As DbModelBuilder)
        Throw New UnintentionalCodeFirstException()
    End Sub

    Public Overridable Property Estado() As DbSet(Of Estado)
    Public Overridable Property Log() As DbSet(Of Log)
    Public Overridable Property Municipio() As DbSet(Of Municipio)
    Public Overridable Property Pais() As DbSet(Of Pais)
    Public Overridable Property UsuarioPerfil() As DbSet(Of UsuarioPerfil)
    Public Overridable Property Version() As DbSet(Of Version)
    Public Overridable Property Defecto() As DbSet(Of Defecto)
    Public Overridable Property Dispositivo() As DbSet(Of Dispositivo)
    Public Overridable Property Categoria() As DbSet(Of Categoria)
    Public Overridable Property Concesion() As DbSet(Of Concesion)
    Public Overridable Property MovimientoAlmacen() As DbSet(Of MovimientoAlmacen)
    Public Overridable Property TipoMovimiento() As DbSet(Of TipoMovimiento)
    Public Overridable Property TipoProceso() As DbSet(Of TipoProceso)
    Public Overridable Property TipoSucursal() As DbSet(Of TipoSucursal)
    Public Overridable Property TagDefecto() As DbSet(Of TagDefecto)
    Public Overridable Property Archivo() As DbSet(Of Archivo)
    Public Overridable Property Camion() As DbSet(Of Camion)
    Public Overridable Property Ruta() As DbSet(Of Ruta)
    Public Overridable Property RutaConfiguracion() As DbSet(Of RutaConfiguracion)
    Public Overridable Property RutaConfiguracionDetalle() As DbSet(Of RutaConfiguracionDetalle)
    Public Overridable Property RutaDetalle() As DbSet(Of RutaDetalle)
    Public Overridable Property TipoFrecuencia() As DbSet(Of TipoFrecuencia)
    Public Overridable Property TipoRuta() As DbSet(Of TipoRuta)
    Public Overridable Property RutaConfiguracionCamion() As DbSet(Of RutaConfiguracionCamion)
    Public Overridable Property Almacen() As DbSet(Of Almacen)
    Public Overridable Property Sucursal() As DbSet(Of Sucursal)
    Public Overridable Property Fecha() As DbSet(Of Fecha)
    Public Overridable Property Perfil() As DbSet(Of Perfil)
    Public Overridable Property Etiqueta() As DbSet(Of Etiqueta)
    Public Overridable Property EtiquetaJob() As DbSet(Of EtiquetaJob)
    Public Overridable Property PedidoProducto() As DbSet(Of PedidoProducto)
    Public Overridable Property Status() As DbSet(Of Status)
    Public Overridable Property Usuario() As DbSet(Of Usuario)
    Public Overridable Property Configuracion() As DbSet(Of Configuracion)
    Public Overridable Property Chofer() As DbSet(Of Chofer)
    Public Overridable Property InventarioTag() As DbSet(Of InventarioTag)
    Public Overridable Property TipoInventario() As DbSet(Of TipoInventario)
    Public Overridable Property TipoAlmacen() As DbSet(Of TipoAlmacen)
    Public Overridable Property Inventario() As DbSet(Of Inventario)
    Public Overridable Property TipoDevolucion() As DbSet(Of TipoDevolucion)
    Public Overridable Property TipoDevolucionCategoria() As DbSet(Of TipoDevolucionCategoria)
    Public Overridable Property TagSinVerificar() As DbSet(Of TagSinVerificar)
    Public Overridable Property LogSAP() As DbSet(Of LogSAP)
    Public Overridable Property LogSAPItem() As DbSet(Of LogSAPItem)
    Public Overridable Property Pedido() As DbSet(Of Pedido)
    Public Overridable Property Producto() As DbSet(Of Producto)
    Public Overridable Property Tag() As DbSet(Of Tag)
    Public Overridable Property TipoLineaEmpaque() As DbSet(Of TipoLineaEmpaque)

End Class
