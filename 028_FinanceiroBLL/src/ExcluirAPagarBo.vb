' Deletes a payable by passing the caller-set _APagar to ExcluirAPagarDao and returning its
' Boolean result. Any failure is rethrown as ExcluirApagarExceptions carrying only the original
' message.
Imports Financeiro.DAL
Imports Key.Entidades

Public Class ExcluirAPagarBo

    Public _APagar As Apagar

    Dim _ExcluirAPagar As ExcluirAPagarDao

    Public Function ExcluirAPagar() As Boolean

        Try
            _ExcluirAPagar = New ExcluirAPagarDao
            _ExcluirAPagar._APagar = _APagar

            ExcluirAPagar = _ExcluirAPagar.ExcluirAPagar

        Catch ex As Exception
            Throw New ExcluirApagarExceptions(ex.Message)
        Finally
            ' The entity is cleared even on success, so callers must assign _APagar again before
            ' every call.
            _APagar = Nothing
            _ExcluirAPagar = Nothing
            GC.Collect()
        End Try
    End Function
End Class
