''' <summary>
''' A single label record linked to one EtiquetaJob by IdEtiquetaJob and to one Producto by
''' IdProducto. It keeps its own Tag, Folio, lot and creation audit fields.
''' </summary>
Public Class Etiqueta
    Public Property IdEtiqueta As Integer
    Public Property Fecha As DateTime
    Public Property Tag As String
    Public Property Folio As Integer
    Public Property Codigo As String
    Public Property IdProducto As Integer
    Public Property IdLote As String
    Public Property FechaCreacion As DateTime
    Public Property UsuarioCreacion As String
    Public Property IdEtiquetaJob As Integer
    Public Overridable Property EtiquetaJob As EtiquetaJob
    Public Overridable Property Producto As Producto
End Class
