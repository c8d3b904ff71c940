''' <summary>
''' Belongs to one Estado through IdEstado and the Estado reference; IdRegion is nullable.
''' </summary>
Public Class Municipio

    Public Property IdMunicipio As Integer
    Public Property Nombre As String
    Public Property IdEstado As Integer
    Public Property Clave As String
    Public Property IdRegion As Nullable(Of Integer)

    Public Overridable Property Estado As Estado

End Class
