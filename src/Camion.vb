''' <summary>
''' Entity keyed by the string IdCamion, which callers set themselves.
''' </summary>
Public Class Camion
    Public Property IdCamion As String
End Class
