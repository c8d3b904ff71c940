''' <summary>
''' Keyed by a String IdPais; the constructor starts Estado as an empty HashSet.
''' </summary>
Public Class Pais

    Public Sub New()
        Me.Estado = New HashSet(Of Estado)()
    End Sub

    Public Property IdPais As String
    Public Property Nombre As String

    Public Overridable Property Estado As ICollection(Of Estado)

End Class
