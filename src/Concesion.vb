''' <summary>
''' Entity keyed by integer IdConcesion; tests save it with nothing set.
''' </summary>
Public Class Concesion
    Public Property IdConcesion As Integer
End Class
