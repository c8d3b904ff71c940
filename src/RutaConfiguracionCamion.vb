''' <summary>
''' Integer-keyed entity carrying the string key of its RutaConfiguracion.
''' </summary>
Public Class RutaConfiguracionCamion
    Public Property IdRutaConfiguracionCamion As Integer
    Public Property IdRutaConfiguracion As String
End Class
