' Holds one product line of an order: the product, quantities ordered, built and transferred, and
' status flags. The constructor creates its two tag sets empty.
Partial Public Class PedidoProducto
    Public Sub New()
        Me.TagSinVerificar = New HashSet(Of TagSinVerificar)
        Me.Tag = New HashSet(Of Tag)
    End Sub

    Public Property IdPedidoProducto As Integer
    Public Property IdPedido As Integer
    Public Property Fecha As Date
    Public Property IdSucursal As String
    Public Property IdProducto As Integer
    Public Property CodigoProducto As String
    ''' <summary>
    ''' Cantidad, CantidadArmado and CantidadTraspaso start at 0, and the class accepts any Integer,
    ''' including negative values.
    ''' </summary>
    Public Property Cantidad As Integer
    Public Property EnArmado As Boolean
    Public Property Armado As Boolean
    Public Property CantidadArmado As Integer
    Public Property EnTraspaso As Boolean
    Public Property Enviado As Boolean
    Public Property CantidadTraspaso As Integer
    Public Property IdStatus As String
    Public Property FechaCreacion As Date
    Public Property UsuarioCreacion As String
    Public Property Orden As Nullable(Of Integer)
    ''' <summary>
    ''' Orden and OrdenTxt are set on their own; nothing here derives one from the other.
    ''' </summary>
    Public Property OrdenTxt As String

    Public Overridable Property Status As Status
    Public Overridable Property Sucursal As Sucursal
    Public Overridable Property TagSinVerificar As ICollection(Of TagSinVerificar)
    ''' <summary>
    ''' IdPedido and Pedido are independent properties, and setting one does not update the other.
    ''' </summary>
    Public Overridable Property Pedido As Pedido
    Public Overridable Property Producto As Producto
    Public Overridable Property Tag As ICollection(Of Tag)

End Class
