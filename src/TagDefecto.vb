''' <summary>
''' Holds one tag-defect record (its identifiers, dates and creating user) plus overridable
''' references to the related Defecto, TipoProceso and Tag objects.
''' </summary>
Public Class TagDefecto
    Public Property IdTagDefecto As Integer
    Public Property IdTipoProceso As String
    Public Property Fecha As Date
    Public Property IdTag As Integer
    Public Property IdDefecto As String
    Public Property FechaCreacion As Date
    Public Property UsuarioCreacion As String
    'Propiedades de navegación
    Public Overridable Property Defecto As Defecto
    Public Overridable Property TipoProceso As TipoProceso
    Public Overridable Property Tag As Tag
End Class
