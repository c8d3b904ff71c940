''' <summary>
''' Records one stock movement of a product with its date and time, process and movement type ids,
''' origin and destination warehouse ids, and a Double quantity that allows fractions. Creation date
''' and user are required while the edit date is nullable, and Overridable references reach the
''' movement type, process, product and two Almacen records.
''' </summary>
Public Class MovimientoAlmacen

    Public Property IdMovimientoAlmacen As Integer
    Public Property Fecha As Date
    Public Property Hora As Date
    Public Property IdTipoProceso As String
    Public Property IdTipoMovimiento As String
    Public Property IdAlmacenOrigen As String
    Public Property IdAlmacenDestino As String
    Public Property IdProducto As Integer
    Public Property CodigoProducto As String
    Public Property Cantidad As Double
    Public Property FechaCreacion As Date
    Public Property UsuarioCreacion As String
    Public Property FechaEdicion As Nullable(Of Date)
    Public Property UsuarioEdicion As String

    Public Overridable Property TipoMovimiento As TipoMovimiento
    Public Overridable Property TipoProceso As TipoProceso
    Public Overridable Property Almacen As Almacen
    Public Overridable Property Almacen1 As Almacen
    Public Overridable Property Producto As Producto

End Class
