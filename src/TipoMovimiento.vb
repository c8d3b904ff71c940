''' <summary>
''' Record keyed by IdTipoMovimiento, with a name and a MovimientoAlmacen set that the constructor
''' starts empty.
''' </summary>
Public Class TipoMovimiento
    Public Sub New()
        Me.MovimientoAlmacen = New HashSet(Of MovimientoAlmacen)
    End Sub

    Public Property IdTipoMovimiento As String
    Public Property Nombre As String

    Public Overridable Property MovimientoAlmacen As ICollection(Of MovimientoAlmacen)

End Class
