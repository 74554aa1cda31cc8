' Passes the caller-set _CX_CARTAO to ExcluirCX_CARTAODao and returns the DAO's Boolean result.
' Any failure is rethrown as ExcluirCX_CAIXAExceptions with only the original message.
Imports Financeiro.DAL
Imports key.Entidades

Public Class ExcluirCX_CARTAObo

    Public _CX_CARTAO As CX_CARTAO

    Dim _ExcluirCaixa_C As ExcluirCX_CARTAODao

    Public Function ExcluirCaixa_Cartao() As Boolean

        Try
            _ExcluirCaixa_C = New ExcluirCX_CARTAODao
            _ExcluirCaixa_C._CX_CARTAO = _CX_CARTAO

            ExcluirCaixa_Cartao = _ExcluirCaixa_C.ExcluirCaixa_Cartao()

        Catch ex As Exception
            Throw New ExcluirCX_CAIXAExceptions(ex.Message)
        Finally
            ' Only the DAO reference is cleared; _CX_CARTAO stays set for later calls.
            _ExcluirCaixa_C = Nothing
            GC.Collect()
        End Try
    End Function
End Class
