''' <summary>
''' Holds one profile's name, description and a set of nullable permission flags, one per
''' application area, along with its UsuarioPerfil links.
''' </summary>
Public Class Perfil

    Public Property IdPerfil As Int32

    Public Property FechaCreacion As Date?

    Public Property Nombre As String

    Public Property Descripcion As String

    ''' <summary>
    ''' Each flag is Boolean?, so it can be True, False or Nothing, and callers must decide how to
    ''' treat Nothing.
    ''' </summary>
    Public Property EntradaPT As Boolean?

    Public Property Administrador As Boolean?

    Public Property Pedidos As Boolean?

    Public Property PedidosArmado As Boolean?

    Public Property TraspasoAlmacenDestino As Boolean?

    Public Property MovimientosEntradaPT As Boolean?

    Public Property MovimientosTraspasoAlmacenDestino As Boolean?

    Public Property ImpresionEtiquetas As Boolean?

    Public Property Consultas As Boolean?

    Public Property Configuracion As Boolean?

    Public Property Usuarios As Boolean?

    Public Property VerificacionPT As Boolean?

    Public Property TraspasoAlmacenDestinoConsulta As Boolean?

    Public Property Inventario As Boolean?

    Public Property Devolucion As Boolean?

    Public Property DevolucionConsulta As Boolean?

    Public Property Salidas As Boolean?


    ''' <summary>
    ''' Starts as an empty HashSet, so a new profile never has a Nothing collection, and adding the
    ''' same link twice keeps one entry.
    ''' </summary>
    Public Overridable Property UsuarioPerfil As ICollection(Of UsuarioPerfil) = New HashSet(Of UsuarioPerfil)

End Class
