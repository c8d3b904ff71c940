''' <summary>
''' A plain record pairing a DateTime with a lot id and an integer Tag.
''' </summary>
Public Class Fecha
    Public Property Fecha1 As DateTime
    Public Property IdLote As String
    Public Property Tag As Integer
End Class
