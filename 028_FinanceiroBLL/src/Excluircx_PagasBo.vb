' Passes the caller-set _CX_Pagas to Excluircx_PagasDao and returns the DAO's Boolean result. Any
' failure is rethrown as ExcluirAreceberExceptions carrying only the original message.
Imports Financeiro.DAL
Imports Key.Entidades

Public Class Excluircx_PagasBo

    Public _CX_Pagas As CX_PAGAS

    Dim _ExcluirCX_Pagas As Excluircx_PagasDao

    Public Function ExcluirCX_Pagas() As Boolean

        Try
            _ExcluirCX_Pagas = New Excluircx_PagasDao
            _ExcluirCX_Pagas._CX_Pagas = _CX_Pagas

            ExcluirCX_Pagas = _ExcluirCX_Pagas.Excluircx_Pagas()

        Catch ex As Exception
            Throw New ExcluirAreceberExceptions(ex.Message)
        Finally
            ' The entity is cleared after every call, whether it succeeded or failed, so callers
            ' must assign _CX_Pagas again first.
            _CX_Pagas = Nothing
            _ExcluirCX_Pagas = Nothing
            GC.Collect()
        End Try
    End Function
End Class
