''' <summary>
''' Record keyed by IdTipoDevolucion that points to one TipoDevolucionCategoria and holds a set of
''' Tag objects.
''' </summary>
Public Class TipoDevolucion
    Public Sub New()
        Me.Tag = New HashSet(Of Tag)
    End Sub

    Public Property IdTipoDevolucion As String
    Public Property Nombre As String
    ''' <summary>
    ''' Stored apart from the TipoDevolucionCategoria reference, and this class does not keep the
    ''' two in sync.
    ''' </summary>
    Public Property IdTipoDevolucionCategoria As String
    Public Property Orden As Integer
    Public Property UsaDefecto As Boolean
    Public Property IdAlmacenDevolucion As String

    Public Overridable Property TipoDevolucionCategoria As TipoDevolucionCategoria
    Public Overridable Property Tag As ICollection(Of Tag)
End Class
