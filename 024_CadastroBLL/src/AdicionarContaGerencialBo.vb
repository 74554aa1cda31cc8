' Saves a CX_CONTA entity through a new AdicionarContaGerencialDao. The caller must set the public
' _CX_CONTA field first. AdicionarContaGerencial then returns True or throws
' AdicionarContaGerencialExceptions.
Imports Cadastro.DAL
Imports Key.Entidades

Public Class AdicionarContaGerencialBo
    Dim _AdicionarContaGerencial As AdicionarContaGerencialDao
    Public _CX_CONTA As CX_CONTA
    Function AdicionarContaGerencial() As Boolean
        Try
            _AdicionarContaGerencial = New AdicionarContaGerencialDao
            ' The DAO reads its input from this field rather than from an argument, so this
            ' assignment must come before the call below.
            _AdicionarContaGerencial._CX_CONTA = _CX_CONTA
            Dim _retorno As Boolean = _AdicionarContaGerencial.AdicionarContaGerencial
            If _retorno = False Then Throw New AdicionarContaGerencialExceptions
            Return _retorno
        Catch ex As Exception
            Throw New AdicionarContaGerencialExceptions(ex.Message)
        Finally
            _AdicionarContaGerencial = Nothing
            GC.Collect()
        End Try
    End Function
End Class
