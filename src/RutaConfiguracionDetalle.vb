''' <summary>
''' Integer-keyed entity; IdRutaConfiguracion comes from its owning configuration when saved.
''' </summary>
Public Class RutaConfiguracionDetalle
    Public Property IdRutaConfiguracionDetalle As Integer
    Public Property IdRutaConfiguracion As String
End Class
