' Gets the latest MDF-e number from a new DAO and rejects zero or negative values. Any failure,
' including that rejection, is rethrown as ObterUltimaMDfeExceptions.
Imports Vendas.DAL
Public Class ObterUltimoMDFeBo
    Private _ObterUltimoMDfe As ObterUltimaMDfeDao
    Private ultimoMDfe As Integer = 1
    Function ObterUltimoMDfe() As Integer
        Try
            _ObterUltimoMDfe = New ObterUltimaMDfeDao
            ultimoMDfe = _ObterUltimoMDfe.ObterUltimaMDfe()
            If ultimoMDfe <= 0 Then
                Throw New ObterUltimaMDfeExceptions
            End If

            Return ultimoMDfe
        Catch ex As Exception
            Throw New ObterUltimaMDfeExceptions(ex.Message)
        Finally
            _ObterUltimoMDfe = Nothing
            GC.Collect()
        End Try
    End Function
End Class
