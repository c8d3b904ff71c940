''' <summary>
''' Entity keyed by integer IdConfiguracion; tests save it with nothing set.
''' </summary>
Public Class Configuracion
    Public Property IdConfiguracion As Integer
End Class
