''' <summary>
''' One line of an Inventario, linked by IdInventario, that records a Tag string with its product,
''' lot and Cantidad. Each line also stores a NoRegistrado flag.
''' </summary>
Public Class InventarioTag
    Public Property IdInventarioTag As Integer
    Public Property IdInventario As Integer
    Public Property Tag As String
    Public Property Fecha As DateTime
    Public Property NoRegistrado As Boolean
    Public Property IdProducto As Integer
    Public Property CodigoProducto As String
    Public Property IdLote As String
    Public Property Cantidad As Integer
    Public Overridable Property Inventario As Inventario
    Public Overridable Property Producto As Producto
End Class
