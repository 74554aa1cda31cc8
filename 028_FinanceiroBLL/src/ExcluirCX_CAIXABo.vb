' Passes the caller-set _CX_CAIXA and the tudo flag, False by default, unchanged to
' ExcluirCX_CAIXADao and returns its Boolean result. Failures are rethrown as
' ExcluirCX_CAIXAExceptions.
Imports Financeiro.DAL
Imports key.Entidades

Public Class ExcluirCX_CAIXABo

    Public _CX_CAIXA As CX_CAIXA

    Dim _ExcluirCaixa As ExcluirCX_CAIXADao

    Public Function ExcluirCaixa(Optional ByVal tudo As Boolean = False) As Boolean

        Try
            _ExcluirCaixa = New ExcluirCX_CAIXADao
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA

            ExcluirCaixa = _ExcluirCaixa.ExcluirCaixa(tudo)

        Catch ex As Exception
            Throw New ExcluirCX_CAIXAExceptions(ex.Message)
        Finally
            ' _CX_CAIXA is not cleared here, so it persists between calls until the caller
            ' replaces it.
            _ExcluirCaixa = Nothing
            GC.Collect()
        End Try
    End Function
End Class
