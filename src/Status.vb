''' <summary>
''' Entity keyed by string IdStatus, referenced by several other entities.
''' </summary>
Public Class Status
    Public Property IdStatus As String
End Class
