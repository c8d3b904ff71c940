' Holds one order's data: identifiers, build, transfer and shipping flags, creation, edit,
' shipping, receipt and sync audit fields, plus links to related records and collections. The
' constructor sets the four collection properties to empty sets, so a new order can have items and
' tags added at once. The class has no logic of its own, and nothing in it keeps the flags or the
' Id values in step with the linked objects.
Partial Public Class Pedido
    Public Sub New()
        Me.PedidoProducto = New HashSet(Of PedidoProducto)
        Me.TagSinVerificar = New HashSet(Of TagSinVerificar)
        Me.Tag = New HashSet(Of Tag)
        Me.Tag1 = New HashSet(Of Tag)
    End Sub

    Public Property IdPedido As Integer
    Public Property Folio As String
    Public Property IdArchivo As Integer
    ''' <summary>
    ''' Fecha and FechaCreacion are plain Date, so an unassigned one holds the default Date value of
    ''' 1/1/0001 rather than Nothing.
    ''' </summary>
    Public Property Fecha As Date
    Public Property IdSucursal As String
    Public Property IdStatus As String
    Public Property EnArmado As Boolean
    Public Property Armado As Boolean
    Public Property EnTraspaso_Ant_Tunel As Boolean
    Public Property EnTraspaso_Ant_Aduana As Boolean
    Public Property Enviado As Boolean
    Public Property UsuarioCreacion As String
    Public Property FechaCreacion As Date
    Public Property FechaEnvio As Nullable(Of Date)
    Public Property UsuarioEnvio As String
    Public Property IdRutaConfiguracion As String
    Public Property IdCamion As String
    Public Property IdChofer As Nullable(Of Integer)
    Public Property IdTipoPedido As String
    Public Property FechaEdicion As Nullable(Of Date)
    Public Property UsuarioEdicion As String
    Public Property FechaRecepcion As Nullable(Of Date)
    Public Property UsuarioRecepcion As String
    Public Property Orden As Nullable(Of Integer)
    ''' <summary>
    ''' Nullable Boolean has three states, True, False and Nothing, so test HasValue before reading
    ''' Value.
    ''' </summary>
    Public Property Sync As Nullable(Of Boolean)
    Public Property FechaSync As Nullable(Of Date)

    Public Overridable Property Archivo As Archivo
    Public Overridable Property Camion As Camion
    Public Overridable Property Chofer As Chofer
    Public Overridable Property RutaConfiguracion As RutaConfiguracion
    Public Overridable Property Status As Status
    Public Overridable Property Sucursal As Sucursal
    Public Overridable Property PedidoProducto As ICollection(Of PedidoProducto)
    Public Overridable Property TagSinVerificar As ICollection(Of TagSinVerificar)
    Public Overridable Property Tag As ICollection(Of Tag)
    ''' <summary>
    ''' Tag and Tag1 are two separate sets of the same type, each created on its own in the
    ''' constructor.
    ''' </summary>
    Public Overridable Property Tag1 As ICollection(Of Tag)

End Class
