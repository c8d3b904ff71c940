''' <summary>
''' Record keyed by IdTipoRuta, with a name and a RutaConfiguracion set that the constructor starts
''' empty.
''' </summary>
Public Class TipoRuta
    Public Sub New()
        Me.RutaConfiguracion = New HashSet(Of RutaConfiguracion)
    End Sub

    Public Property IdTipoRuta As String
    Public Property Nombre As String

    Public Overridable Property RutaConfiguracion As ICollection(Of RutaConfiguracion)

End Class
