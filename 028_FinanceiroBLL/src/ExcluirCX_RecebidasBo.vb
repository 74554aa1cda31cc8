' Passes the caller-set _CX_Recebidas to ExcluirCX_RecebidasDao and returns the DAO's Boolean
' result. Any failure is rethrown as ExcluirAreceberExceptions carrying only the original message.
Imports Financeiro.DAL
Imports Key.Entidades

Public Class ExcluirCX_RecebidasBo

    Public _CX_Recebidas As CX_RECEBIDAS

    Dim _ExcluirCX_Recebidas As ExcluirCX_RecebidasDao

    Public Function ExcluirCX_Recebidas() As Boolean

        Try
            _ExcluirCX_Recebidas = New ExcluirCX_RecebidasDao
            _ExcluirCX_Recebidas._CX_Recebidas = _CX_Recebidas

            ExcluirCX_Recebidas = _ExcluirCX_Recebidas.ExcluirCX_Recebidas()

        Catch ex As Exception
            Throw New ExcluirAreceberExceptions(ex.Message)
        Finally
            ' The entity is cleared even on success or failure, so callers must assign
            ' _CX_Recebidas again before each call.
            _CX_Recebidas = Nothing
            _ExcluirCX_Recebidas = Nothing
            GC.Collect()
        End Try
    End Function
End Class
