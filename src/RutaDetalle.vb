''' <summary>
''' Integer-keyed entity; IdRuta comes from the Ruta it belongs to.
''' </summary>
Public Class RutaDetalle
    Public Property IdRutaDetalle As Integer
    Public Property IdRuta As String
End Class
