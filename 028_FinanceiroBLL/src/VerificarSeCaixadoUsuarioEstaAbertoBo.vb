' Asks VerificarSeCaixadoUsuarioEstaAbertoDao whether the caixa is open and returns that Boolean.
' After the check it copies the DAO's Origem1 and valorAberturaCaixaUsuario into public fields, so
' callers must read them after calling. Failures become ObterFinanceirodoDiaExceptions.
Imports Financeiro.DAL

Public Class VerificarSeCaixadoUsuarioEstaAbertoBo

    Dim _VerificarSeCaixadoUsuarioEstaAberto As VerificarSeCaixadoUsuarioEstaAbertoDao

    Dim jaTem As Boolean = False
    ''' <summary>
    ''' Set only after a successful DAO call; if the call throws, this keeps the value from the
    ''' previous call, or 0.0 on a fresh instance.
    ''' </summary>
    Public valorAberturaCaixaUsuario As Double = 0.0
    Public Origem1 As String = ""
    Public Function VerificarSeCaixadoUsuarioEstaAberto(ByVal CCx As Integer, Optional dtCaixa As String = "", Optional cUsuario As Integer = 0) As Boolean

        Try
            _VerificarSeCaixadoUsuarioEstaAberto = New VerificarSeCaixadoUsuarioEstaAbertoDao

            jaTem = _VerificarSeCaixadoUsuarioEstaAberto.VerificarSeCaixadoUsuarioEstaAberto(CCx, dtCaixa, cUsuario)
            ' These copies must be taken before the Finally releases the DAO, since it is the only
            ' source of the values.
            Origem1 = _VerificarSeCaixadoUsuarioEstaAberto.Origem1
            valorAberturaCaixaUsuario = _VerificarSeCaixadoUsuarioEstaAberto.valorAberturaCaixaUsuario
            Return jaTem
        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _VerificarSeCaixadoUsuarioEstaAberto = Nothing
            GC.Collect()
        End Try
    End Function
End Class
