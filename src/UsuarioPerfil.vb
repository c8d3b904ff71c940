''' <summary>
''' Joins one Usuario to one Perfil through their integer ids, with Overridable references to both.
''' </summary>
Public Class UsuarioPerfil
    Public Property IdUsuarioPerfil As Integer
    Public Property IdUsuario As Integer
    Public Property IdPerfil As Integer

    Public Overridable Property Perfil As Perfil
    Public Overridable Property Usuario As Usuario

End Class
