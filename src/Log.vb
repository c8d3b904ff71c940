''' <summary>
''' Holds one log entry with a nullable date, a detail text and the user, up to three item values
''' each paired with a type string, plus Equipo and IP.
''' </summary>
Public Class Log

    Public Property IdLog As Integer
    Public Property Fecha As Nullable(Of Date)
    Public Property Detalle As String
    Public Property Usuario As String
    Public Property Item1 As String
    Public Property TipoItem1 As String
    Public Property Item2 As String
    Public Property TipoItem2 As String
    Public Property Item3 As String
    Public Property TipoItem3 As String
    Public Property Equipo As String
    Public Property IP As String

End Class
