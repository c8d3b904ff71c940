''' <summary>
''' Entity keyed by integer IdChofer; tests save it without setting it.
''' </summary>
Public Class Chofer
    Public Property IdChofer As Integer
End Class
