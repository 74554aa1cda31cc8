''' <summary>
''' One row of KEY_USUARIO: a user of the system, as UsuarioDao reads it at login.
''' </summary>
Public Class Key_Usuario
    Implements IntCClifor

    Public Property CUsuario As Integer = 0
    Public Property NUsuario As String = ""
    Public Property Senha As String = ""
    Public Property CCLifor As String = "" Implements IntCClifor.CCLifor
    ''' <summary>Days a new password stays valid.</summary>
    Public Property Dias As Integer = 0
    ''' <summary>Date the password expires.</summary>
    Public Property DSenha As Date
    Public Property Admin As Boolean = False
    Public Property Depart As String = ""
    Public Property TerminalLog As String = ""
    Public Property Logado As Boolean = False
    Public Property ObsLog As String = ""
    Public Property Obs As String = ""
    Public Property Desab As Boolean = False
    Public Property CCusto As Integer = 0
    Public Property BANCO As String = ""
    Public Property LOCAL As String = ""
End Class
