''' <summary>
''' Record keyed by IdTipoProceso, with a name and four linked collections of MovimientoAlmacen,
''' TagDefecto, TagSinVerificar and Tag objects.
''' </summary>
Public Class TipoProceso
    ''' <summary>
    ''' All four collections start as empty HashSets, so adding the same object twice keeps one
    ''' entry.
    ''' </summary>
    Public Sub New()
        Me.MovimientoAlmacen = New HashSet(Of MovimientoAlmacen)
        Me.TagDefecto = New HashSet(Of TagDefecto)
        Me.TagSinVerificar = New HashSet(Of TagSinVerificar)
        Me.Tag = New HashSet(Of Tag)
    End Sub

    Public Property IdTipoProceso As String
    Public Property Nombre As String

    Public Overridable Property MovimientoAlmacen As ICollection(Of MovimientoAlmacen)
    Public Overridable Property TagDefecto As ICollection(Of TagDefecto)
    Public Overridable Property TagSinVerificar As ICollection(Of TagSinVerificar)
    Public Overridable Property Tag As ICollection(Of Tag)

End Class
