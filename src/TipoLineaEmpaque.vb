''' <summary>
''' Record keyed by IdLineaEmpaque that holds a name, an ordering value, a reading flag with its
''' address, antenna settings and a set of Tag objects.
''' </summary>
Public Class TipoLineaEmpaque
    Public Sub New()
        Me.Tag = New HashSet(Of Tag)
    End Sub

    Public Property IdLineaEmpaque As String
    Public Property Nombre As String
    Public Property Orden As Integer
    Public Property Leyendo As Boolean
    Public Property LeyendoIP As String
    Public Property AntenaPC As String
    Public Property AntenaIP As String
    ''' <summary>
    ''' Kept as a String, so any numeric use needs a conversion first.
    ''' </summary>
    Public Property AntenaPort As String

    Public Overridable Property Tag As ICollection(Of Tag)
End Class
