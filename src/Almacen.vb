''' <summary>
''' Entity with string key IdAlmacen and the key of its TipoAlmacen.
''' </summary>
Public Class Almacen
    Public Property IdAlmacen As String
    Public Property IdTipoAlmacen As String
End Class
