''' <summary>
''' Holds one tag record as plain auto-implemented properties with no logic of its own: identifiers,
''' status codes, dates paired with user names, Boolean flags beside document-number strings, and
''' references to related objects. The class never validates or links these values, so callers keep
''' them consistent.
''' </summary>
Public Class TagSinVerificar

    Public Property IdTag As Integer
    ''' <summary>
    ''' Fecha and Hora are both full DateTime values, and the class does not reduce either one to
    ''' only a date or a time part.
    ''' </summary>
    Public Property Fecha As DateTime
    Public Property Hora As DateTime
    Public Property IdTipoProceso As String
    Public Property IdStatus As String
    Public Property IdStatus2 As String
    ''' <summary>
    ''' Nullable ids and dates can be Nothing; use HasValue or GetValueOrDefault, since reading
    ''' Value when empty throws InvalidOperationException.
    ''' </summary>
    Public Property IdPedido As Integer?
    Public Property IdPedidoProducto As Integer?
    Public Property Tag As String
    Public Property IdProducto As Integer
    Public Property CodigoProducto As String
    Public Property IdLote As String
    Public Property Cantidad As Integer
    Public Property FechaElaboracion As Date?
    Public Property FechaCaducidad As Date?
    ''' <summary>
    ''' The class does not require a DocNum string to be set when its flag is True.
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
    Public Property FechaCreacion As DateTime
    Public Property UsuarioCreacion As String
    Public Property FechaProductoTerminado As Date?
    Public Property UsuarioProductoTerminado As String
    Public Property FechaTraspaso As Date?
    Public Property UsuarioTraspaso As String
    Public Property FechaDefecto As Date?
    Public Property UsuarioDefecto As String
    ''' <summary>
    ''' A Nullable Boolean has three states; in VB, Caducidad = True yields Nothing when unset, and
    ''' an If treats that as False.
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
    Public Property FechaDevolucion As Date?
    Public Property UsuarioDevolucion As String
    Public Property IdTipoDevolucion As String
    Public Property IdTagDevolucion As Integer?
    Public Property IdAlmacenOrigen As String
    Public Property IdAlmacenDestino As String
    Public Property SAPStockTransferDocNumMovimiento As String
    Public Property IdTagMovimiento As Integer?
    Public Property SAPStockTransferMovimiento As Boolean
    Public Property SAPGoodsIssue As Boolean
    Public Property SAPGoodsIssueDocNum As String
    Public Property FechaSalida As Date?
    Public Property UsuarioSalida As String
    Public Property IdTipoSalida As String
    Public Property RegistradoEnTraspaso As Boolean?
    Public Property IdPedidoTemporal As Integer?

    ''' <summary>
    ''' Overridable lets a derived class replace these accessors; the class does not keep these
    ''' objects in step with the matching Id properties.
    ''' </summary>
    Public Overridable Property PedidoProducto() As PedidoProducto
    ''' <summary>
    ''' Status and Status1 share one type, and the class does not tie either to IdStatus or
    ''' IdStatus2.
    ''' </summary>
    Public Overridable Property Status() As Status
    Public Overridable Property Status1() As Status
    Public Overridable Property TipoProceso() As TipoProceso
    Public Overridable Property Pedido() As Pedido
    Public Overridable Property Producto() As Producto
End Class
