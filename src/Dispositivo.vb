''' <summary>
''' A plain record holding two integers, a UUID string and a name.
''' </summary>
Public Class Dispositivo
    Public Property IdDispositivo As Integer
    Public Property NumeroDispositivo As Integer
    Public Property UUID As String
    Public Property Nombre As String
End Class
