''' <summary>
''' Record keyed by IdTipoSucursal, with a name and an initially empty Sucursal set.
''' </summary>
Public Class TipoSucursal
    Public Sub New()
        Me.Sucursal = New HashSet(Of Sucursal)
    End Sub

    Public Property IdTipoSucursal As String
    Public Property Nombre As String

    Public Overridable Property Sucursal As ICollection(Of Sucursal)

End Class
