''' <summary>
''' The date a user's password expires (KEY_USUARIO.DSenha).
''' </summary>
Public Class ValidadeSenha
    Public Property ValidadeSenha As Date
End Class
