''' <summary>
''' Holds one tag record with no behaviour of its own: identity, process type, two status codes,
''' optional order links, product and lot data, quantity and shelf-life dates. Most workflow steps
''' are a nullable date plus a user string, so an unset date means the step has not been recorded.
''' Other code sets and reads every value. The Overridable references at the end expose related
''' objects beside the raw key properties.
''' </summary>
Public Class Tag

    Public Property IdTag As Integer
    Public Property Fecha As Date
    Public Property Hora As Date
    Public Property IdTipoProceso As String
    Public Property IdStatus As String
    Public Property IdStatus2 As String
    ''' <summary>
    ''' Nullable, so a tag can exist without any order or order line; code reading these must check
    ''' HasValue before using Value.
    ''' </summary>
    Public Property IdPedido As Integer?
    Public Property IdPedidoProducto As Integer?
    Public Property Tag1 As String
    Public Property IdProducto As Integer
    Public Property CodigoProducto As String
    Public Property IdLote As String
    Public Property Cantidad As Integer
    Public Property FechaElaboracion As Date?
    Public Property FechaCaducidad As Date?

    ''' <summary>
    ''' Each Boolean here is paired with a DocNum string; the flag and the string are separate
    ''' properties, so nothing in this class keeps them consistent.
    ''' </summary>
    Public Property SAPGoodsReceipt As Boolean
    Public Property SAPGoodsReceiptDocNum As String
    Public Property SAPGoodsReceiptDefecto As Boolean
    Public Property SAPGoodsReceiptDocNumDefecto As String
    Public Property SAPStockTransfer As Boolean
    Public Property SAPStockTransferDocNum As String
    Public Property SAPStockTransferDefecto As Boolean
    Public Property SAPStockTransferDocNumDefecto As String
    Public Property SAPStockTransferDocNumCancelacion As String
    Public Property SAPStockTransferDocNumCancelado As String
    Public Property SAPStockTransferDocNumTodosCancelados As String
    Public Property SAPStockTransferDevolucion As Boolean
    Public Property SAPStockTransferDocNumDevolucion As String
    Public Property SAPStockTransferMovimiento As Boolean
    Public Property SAPStockTransferDocNumMovimiento As String
    Public Property SAPGoodsIssue As Boolean
    Public Property SAPGoodsIssueDocNum As String

    Public Property FechaCreacion As Date
    Public Property UsuarioCreacion As String

    Public Property FechaProductoTerminado As Date?
    Public Property UsuarioProductoTerminado As String


    Public Property FechaTraspaso As Date?
    Public Property UsuarioTraspaso As String

    Public Property FechaDefecto As Date?
    Public Property UsuarioDefecto As String

    ''' <summary>
    ''' Boolean? gives three states, with Nothing distinct from False, so callers comparing with
    ''' True or False must handle Nothing separately.
    ''' </summary>
    Public Property Caducidad As Boolean?
    Public Property DiasCaducidad As Integer?

    Public Property Refrigeracion As Boolean?
    Public Property FechaVerificacion As Date?
    Public Property UsuarioVerificacion As String

    Public Property FechaInactivo As Date?
    Public Property UsuarioInactivo As String

    Public Property FechaSurtido As Date?
    Public Property UsuarioSurtido As String

    Public Property IdTipoDevolucion As String
    Public Property FechaDevolucion As Date?
    Public Property UsuarioDevolucion As String

    Public Property IdTagDevolucion As Integer?

    Public Property IdTagMovimiento As Integer?

    Public Property IdAlmacenOrigen As String
    Public Property IdAlmacenDestino As String
    Public Property FechaSalida As Date?
    Public Property UsuarioSalida As String
    Public Property IdTipoSalida As String

    Public Property RegistradoEnTraspaso As Boolean?

    Public Property IdPedidoTemporal As Integer?

    Public Property FechaEdicion As Date?
    Public Property UsuarioEdicion As String

    Public Property RecepcionEnSucursal As Boolean?
    Public Property CantidadRecibidaEnSucursal As Integer?
    Public Property FechaRecepcion As Date?
    Public Property UsuarioRecepcion As String

    Public Property Sync As Boolean?
    Public Property FechaSync As Date?

    Public Property IdLineaEmpaque As String

    ''' <summary>
    ''' Overridable lets a derived type override these getters and setters.
    ''' </summary>
    Public Overridable Property Almacen As Almacen
    Public Overridable Property Defecto As Defecto
    Public Overridable Property Pedido As Pedido
    Public Overridable Property Pedido1 As Pedido
    Public Overridable Property PedidoProducto As PedidoProducto
    Public Overridable Property Producto As Producto
    Public Overridable Property Status As Status
    Public Overridable Property Status1 As Status
    Public Overridable Property TipoDevolucion As TipoDevolucion
    Public Overridable Property TipoProceso As TipoProceso
    ''' <summary>
    ''' Starts as an empty HashSet, so the collection is not Nothing after construction and adding
    ''' an equal item twice keeps one entry.
    ''' </summary>
    Public Overridable Property TagDefecto As ICollection(Of TagDefecto) = New HashSet(Of TagDefecto)
    Public Overridable Property TipoLineaEmpaque As TipoLineaEmpaque

End Class
