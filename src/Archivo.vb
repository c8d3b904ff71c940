''' <summary>
''' Entity keyed by integer IdArchivo; tests save it without setting it.
''' </summary>
Public Class Archivo
    Public Property IdArchivo As Integer
End Class
