''' <summary>
''' Describes one production plan: its date, batch, capacity and inventory figures, status codes,
''' and creation and edit audit data.
''' </summary>
Public Class PlanProduccion
    Public Property IdPlanProduccion As Int32
    Public Property Fecha As Date
    Public Property TandaCompleta As Boolean
    Public Property DiasInventario As Int32
    Public Property CapacidadProduccion As Int32
    ''' <summary>
    ''' Unlike the other counts, these two may be Nothing.
    ''' </summary>
    Public Property CantidadFaltanteInventario As Int32?
    Public Property CantidadSobranteInventario As Int32?
    Public Property IdStatus As String
    Public Property FechaCreacion As Date
    Public Property UsuarioCreacion As String
    Public Property FechaEdicion As Date?
    Public Property UsuarioEdicion As String
    Public Property IdStatusPanificacion As String
    Public Property IdStatusEmpaque As String
End Class
