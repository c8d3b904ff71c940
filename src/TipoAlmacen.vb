''' <summary>
''' Record keyed by IdTipoAlmacen that groups related Almacen and TipoInventario objects in two
''' collections.
''' </summary>
Public Class TipoAlmacen
    ''' <summary>
    ''' Both collections start empty rather than Nothing, so callers can add to them right away.
    ''' </summary>
    Public Sub New()
        Me.Almacen = New HashSet(Of Almacen)
        Me.TipoInventario = New HashSet(Of TipoInventario)
    End Sub

    Public Property IdTipoAlmacen As String
    Public Property Nombre As String
    Public Property Orden As Integer

    Public Overridable Property Almacen As ICollection(Of Almacen)
    Public Overridable Property TipoInventario As ICollection(Of TipoInventario)

End Class
