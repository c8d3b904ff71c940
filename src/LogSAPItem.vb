''' <summary>
''' One line under a LogSAP, tied by both the IdLogSAP key and the LogSAP reference, with item,
''' warehouse, serial number and two nullable quantities.
''' </summary>
Public Class LogSAPItem

    Public Property IdLogSAPItem As Integer
    Public Property IdLogSAP As Integer
    Public Property ItemCode As String
    Public Property ItemDescription As String
    Public Property Quantity As Nullable(Of Integer)
    Public Property WarehouseCode As String
    Public Property SerialNumber As String
    Public Property SerialNumberQuantity As Nullable(Of Integer)

    Public Overridable Property LogSAP As LogSAP

End Class
