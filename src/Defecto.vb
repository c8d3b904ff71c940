''' <summary>
''' A Defecto record with a nullable Orden and two Almacen id strings. Its TagDefecto and Tag
''' collections start as empty HashSets, so they are never null on a new instance.
''' </summary>
Public Class Defecto
    Public Property IdDefecto As String
    Public Property Nombre As String
    Public Property Orden As Nullable(Of Integer)
    Public Property IdAlmacenSalida As String
    Public Property IdAlmacenDevolucion As String
    Public Overridable Property TagDefecto As ICollection(Of TagDefecto) = New HashSet(Of TagDefecto)
    Public Overridable Property Almacen As Almacen
    Public Overridable Property Tag As ICollection(Of Tag) = New HashSet(Of Tag)
End Class
