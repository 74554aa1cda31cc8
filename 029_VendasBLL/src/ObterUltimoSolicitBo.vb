' Gets the latest control number from a new DAO. Zero or a negative value counts as failure, and
' any error is rethrown as ObterUltimoSolicitExceptions.
Imports Vendas.DAL
Public Class ObterUltimoSolicitBo
    Private _UltimoControle As ObterUltimoSolicitDao
    Private ultimoControle As Integer = 1

    Function ObterUltimoSolicit() As Integer
        Try
            _UltimoControle = New ObterUltimoSolicitDao
            ultimoControle = _UltimoControle.ObterUltimoSolicit()
            If ultimoControle <= 0 Then
                Throw New ObterUltimoSolicitExceptions
            End If

            Return ultimoControle
        Catch ex As Exception
            Throw New ObterUltimoSolicitExceptions(ex.Message)
        Finally
            _UltimoControle = Nothing
            GC.Collect()
        End Try
    End Function
End Class
