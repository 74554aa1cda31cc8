' Hands the management account in _CX_CONTA to a new AlterarContaGerencialDao and turns its result
' into True or an exception.
Imports Cadastro.DAL
Imports Key.Entidades

Public Class AlterarContaGerencialBo
    Dim _AlterarContaGerencial As AlterarContaGerencialDao
    Public _CX_CONTA As CX_CONTA
    ''' <summary>
    ''' Set _CX_CONTA before calling. Every failure surfaces as AlterarContaGerencialExceptions.
    ''' </summary>
    Function AlterarContaGerencial() As Boolean
        Try
            _AlterarContaGerencial = New AlterarContaGerencialDao
            ' The DAO takes the account from its field, so this assignment must come before the
            ' update call.
            _AlterarContaGerencial._CX_CONTA = _CX_CONTA
            Dim _retorno As Boolean = _AlterarContaGerencial.AlterarContaGerencial
            If _retorno = False Then Throw New AlterarContaGerencialExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AlterarContaGerencialExceptions(ex.Message)
        Finally
            _AlterarContaGerencial = Nothing
            GC.Collect()
        End Try
    End Function
End Class
