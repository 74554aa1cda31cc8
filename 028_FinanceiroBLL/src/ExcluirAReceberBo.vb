' Deletes a receivable by passing the caller-set _Areceber to ExcluirAReceberDao and returning its
' Boolean result. Any failure is rethrown as ExcluirAreceberExceptions carrying only the original
' message.
Imports Financeiro.DAL
Imports key.Entidades

Public Class ExcluirAReceberBo

    Public _Areceber As AReceber

    Dim _ExcluirAReceber As ExcluirAReceberDao

    Public Function ExcluirAReceber() As Boolean

        Try
            _ExcluirAReceber = New ExcluirAReceberDao
            _ExcluirAReceber._Areceber = _Areceber

            ExcluirAReceber = _ExcluirAReceber.ExcluirAReceber()

        Catch ex As Exception
            Throw New ExcluirAreceberExceptions(ex.Message)
        Finally
            ' The entity is cleared even on success, so callers must assign _Areceber again before
            ' every call.
            _Areceber = Nothing
            _ExcluirAReceber = Nothing
            GC.Collect()
        End Try
    End Function
End Class
