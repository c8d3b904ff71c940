''' <summary>
''' Tied to one Pais through IdPais; its Municipio collection starts as an empty HashSet, never
''' null.
''' </summary>
Public Class Estado
    Public Property IdEstado As Integer
    Public Property Nombre As String
    Public Property IdPais As String
    Public Overridable Property Pais As Pais
    Public Overridable Property Municipio As ICollection(Of Municipio) = New HashSet(Of Municipio)
End Class
