''' <summary>
''' Entity keyed by the string IdCategoria, which callers set themselves.
''' </summary>
Public Class Categoria
    Public Property IdCategoria As String
End Class
