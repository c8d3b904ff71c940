''' <summary>
''' String-keyed branch entity holding keys of its TipoSucursal and RutaConfiguracion.
''' </summary>
Public Class Sucursal
    Public Property IdSucursal As String
    Public Property IdTipoSucursal As String
    Public Property IdRutaConfiguracion As String
End Class
