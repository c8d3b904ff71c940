''' <summary>
''' Holds one user's account, contact, password and audit data, with creation and edit dates left
''' Nothing when unset. The profile links start as an empty HashSet, so new code can add
''' UsuarioPerfil entries without first checking for Nothing.
''' </summary>
Public Class Usuario
    Public Property IdUsuario As Integer
    Public Property Usuario1 As String
    Public Property NumeroEmpleado As String
    Public Property Nombre As String
    Public Property Email As String
    Public Property Telefono As String
    Public Property Solicitante As String
    Public Property Password As String
    Public Property FechaCreacion As Nullable(Of Date)
    Public Property UsuarioCreacion As String
    Public Property FechaEdicion As Nullable(Of Date)
    Public Property UsuarioEdicion As String
    Public Property IdStatus As String

    Public Overridable Property Status As Status
    Public Overridable Property UsuarioPerfil As ICollection(Of UsuarioPerfil) = New HashSet(Of UsuarioPerfil)

End Class
