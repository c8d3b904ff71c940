''' <summary>
''' An inventory header with string ids for Almacen, Status and TipoInventario, plus matching
''' navigation properties. Its InventarioTag lines start as an empty HashSet, and the creation date
''' and user are kept apart from Fecha.
''' </summary>
Public Class Inventario
    Public Property IdInventario As Integer
    Public Property IdTipoInventario As String
    Public Property Fecha As DateTime
    Public Property IdAlmacen As String
    Public Property IdStatus As String
    Public Property FechaCreacion As DateTime
    Public Property UsuarioCreacion As String
    Public Overridable Property Almacen As Almacen
    Public Overridable Property Status As Status
    Public Overridable Property TipoInventario As TipoInventario
    Public Overridable Property InventarioTag As ICollection(Of InventarioTag) = New HashSet(Of InventarioTag)
End Class
