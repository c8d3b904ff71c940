''' <summary>
''' Category record keyed by IdTipoDevolucionCategoria that lists the TipoDevolucion objects in it;
''' the constructor starts that set empty.
''' </summary>
Public Class TipoDevolucionCategoria
    Public Sub New()
        Me.TipoDevolucion = New HashSet(Of TipoDevolucion)
    End Sub

    Public Property IdTipoDevolucionCategoria As String
    Public Property Nombre As String
    Public Property Orden As Integer

    Public Overridable Property TipoDevolucion As ICollection(Of TipoDevolucion)
End Class
