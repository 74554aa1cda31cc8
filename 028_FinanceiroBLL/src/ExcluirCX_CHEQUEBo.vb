' Passes the caller-set _CX_CHEQUE to ExcluirCaixa_ChequeDao and returns the DAO's Boolean result.
' Any failure is rethrown as ExcluirCX_CAIXAExceptions with only the original message.
Imports Financeiro.DAL
Imports key.Entidades

Public Class ExcluirCX_CHEQUEBo

    Public _CX_CHEQUE As CX_CHEQUE

    Dim _ExcluirCaixa_C As ExcluirCaixa_ChequeDao

    Public Function ExcluirCaixa_Cheque() As Boolean

        Try
            _ExcluirCaixa_C = New ExcluirCaixa_ChequeDao
            _ExcluirCaixa_C._CX_CHEQUE = _CX_CHEQUE

            ExcluirCaixa_Cheque = _ExcluirCaixa_C.ExcluirCaixa_Cheque

        Catch ex As Exception
            Throw New ExcluirCX_CAIXAExceptions(ex.Message)
        Finally
            ' Only the DAO reference is cleared; _CX_CHEQUE stays set for later calls.
            _ExcluirCaixa_C = Nothing
            GC.Collect()
        End Try
    End Function
End Class
