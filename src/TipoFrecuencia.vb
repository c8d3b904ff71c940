''' <summary>
''' Record keyed by IdTipoFrecuencia, with a name and a RutaConfiguracion set that the constructor
''' starts empty.
''' </summary>
Public Class TipoFrecuencia
    Public Sub New()
        Me.RutaConfiguracion = New HashSet(Of RutaConfiguracion)
    End Sub

    Public Property IdTipoFrecuencia As String
    Public Property Nombre As String

    Public Overridable Property RutaConfiguracion As ICollection(Of RutaConfiguracion)

End Class
