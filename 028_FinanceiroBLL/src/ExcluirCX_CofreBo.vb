' Passes the caller-set _CX_COFRE to ExcluirCX_COFREDao and returns the DAO's Boolean result. Any
' failure is rethrown as ExcluirCX_CAIXAExceptions with only the original message.
Imports Financeiro.DAL
Imports key.Entidades

Public Class ExcluirCX_CofreBo

    Public _CX_COFRE As CX_COFRE

    Dim _ExcluirCaixa As ExcluirCX_COFREDao

    Public Function ExcluirCaixa_Cofre() As Boolean

        Try
            _ExcluirCaixa = New ExcluirCX_COFREDao
            _ExcluirCaixa._CX_COFRE = _CX_COFRE

            ExcluirCaixa_Cofre = _ExcluirCaixa.ExcluirCaixa_COfre()

        Catch ex As Exception
            Throw New ExcluirCX_CAIXAExceptions(ex.Message)
        Finally
            ' Only the DAO reference is cleared; _CX_COFRE stays set for later calls.
            _ExcluirCaixa = Nothing
            GC.Collect()
        End Try
    End Function
End Class
