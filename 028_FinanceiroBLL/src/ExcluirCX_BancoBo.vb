' Passes the caller-set _CX_BANCO to ExcluirCX_BancoDao and returns the DAO's Boolean result. Any
' failure is rethrown as ExcluirCX_CAIXAExceptions with only the original message.
Imports Financeiro.DAL
Imports key.Entidades

Public Class ExcluirCX_BancoBo

    Public _CX_BANCO As CX_BANCO

    Dim _ExcluirCaixa_B As ExcluirCX_BancoDao

    Public Function ExcluirCaixa_Banco() As Boolean

        Try
            _ExcluirCaixa_B = New ExcluirCX_BancoDao
            _ExcluirCaixa_B._CX_BANCO = _CX_BANCO

            ExcluirCaixa_Banco = _ExcluirCaixa_B.ExcluirCX_Banco()

        Catch ex As Exception
            Throw New ExcluirCX_CAIXAExceptions(ex.Message)
        Finally
            ' Only the DAO reference is cleared; _CX_BANCO stays set, so a repeat call hands the
            ' same entity over again.
            _ExcluirCaixa_B = Nothing
            GC.Collect()
        End Try
    End Function
End Class
