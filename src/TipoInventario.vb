''' <summary>
''' Record keyed by IdTipoInventario that belongs to one TipoAlmacen and collects Inventario objects
''' in an initially empty set.
''' </summary>
Public Class TipoInventario
    Public Sub New()
        Me.Inventario = New HashSet(Of Inventario)
    End Sub

    Public Property IdTipoInventario As String
    Public Property Nombre As String
    Public Property Orden As Integer
    ''' <summary>
    ''' Stored apart from the TipoAlmacen reference, and this class does not keep the two in sync.
    ''' </summary>
    Public Property IdTipoAlmacen As String

    Public Overridable Property Inventario As ICollection(Of Inventario)
    Public Overridable Property TipoAlmacen As TipoAlmacen

End Class
