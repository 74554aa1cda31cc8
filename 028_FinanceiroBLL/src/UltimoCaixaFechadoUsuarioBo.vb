' Returns the Double that UltimoCaixaFechadoUsuarioDao yields for the given CCx. DAO failures are
' rethrown as ObterFinanceirodoDiaExceptions.
Imports Financeiro.DAL
Public Class UltimoCaixaFechadoUsuarioBo

    Dim _caixas As UltimoCaixaFechadoUsuarioDao

    Function UltimoCaixaFechadoUsuario(ByVal CCx As Integer) As Double


        ' The 0.0 start value is returned only if the DAO itself returns it, since a failure
        ' throws instead.
        Dim dtCaixas As Double = 0.0
        Try

            _caixas = New UltimoCaixaFechadoUsuarioDao()
            dtCaixas = _caixas.UltimoCaixaFechadoUsuario(CCx)

        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _caixas = Nothing
            GC.Collect()
        End Try
        Return dtCaixas
    End Function
End Class
