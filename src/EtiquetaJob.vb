''' <summary>
''' A job record for one Producto with a Cantidad. It owns a collection of Etiqueta items,
''' initialized as an empty HashSet so a new job starts with none.
''' </summary>
Public Class EtiquetaJob
    Public Property IdEtiquetaJob As Integer
    Public Property Fecha As DateTime
    Public Property Codigo As String
    Public Property IdProducto As Integer
    Public Property Cantidad As Integer
    Public Property FechaCreacion As DateTime
    Public Property UsuarioCreacion As String
    Public Overridable Property Etiqueta As ICollection(Of Etiqueta) = New HashSet(Of Etiqueta)
    Public Overridable Property Producto As Producto
End Class
