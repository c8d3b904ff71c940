''' <summary>
''' Holds a string Id and a Version1 string, with no behavior.
''' </summary>
Public Class Version
    Public Property Version1 As String
    Public Property Id As String
End Class
