''' <summary>
''' Header record with business object, document number, two dates and comment fields; the
''' constructor sets LogSAPItem to an empty HashSet, so lines can be added without a null check.
''' </summary>
Public Class LogSAP

    Public Sub New()
        Me.LogSAPItem = New HashSet(Of LogSAPItem)()
    End Sub

    Public Property IdLogSAP As Integer
    Public Property BusinessObject As String
    Public Property [Date] As Date
    Public Property DocNum As String
    Public Property Comments As String
    Public Property JournalMemo As String
    Public Property FromWarehouse As String
    Public Property Comentarios As String
    Public Property Fecha As Date

    Public Overridable Property LogSAPItem As ICollection(Of LogSAPItem)

End Class
