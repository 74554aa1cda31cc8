Imports Loguin.DAL

''' <summary>
''' Records a user's login or logoff (AlterarStatusSecaoUsuarioDao). False when the user's row was
''' not found; a database error becomes ErroAlterarStatusSecaoUsuario.
''' </summary>
Public Class AlterarStatusSecaoUsuarioBo
    Private _status As AlterarStatusSecaoUsuarioDao

    Public Function SalvarAlteracoesStatusSecaoUsuarioDao(ByVal TerminalLog As String, ByVal CUsuario As Integer, ByVal ObsLog As String, ByVal Logado As Boolean) As Boolean
        Try
            _status = New AlterarStatusSecaoUsuarioDao()
            Return _status.SalvarAlteracoesStatusSecaoUsuarioDao(TerminalLog, CUsuario, ObsLog, Logado)
        Catch ex As Exception
            Throw New ErroAlterarStatusSecaoUsuario(ex.Message)
        Finally
            _status = Nothing
        End Try
    End Function
End Class
