' Returns the DataTable that VerificaCaixasAbertoUsuarioDao yields for CCx, passing the nullable
' deHoje flag through untouched, Nothing included. DAO failures are rethrown as
' ObterFinanceirodoDiaExceptions.
Imports Financeiro.DAL
Public Class VerificaCaixasAbertoUsuarioBo

    Dim _caixas As VerificaCaixasAbertoUsuarioDao

    Function VerificaCaixasAbertoUsuarioBo(ByVal CCx As Integer, Optional ByVal deHoje As Boolean? = Nothing) As DataTable


        ' Overwritten by the DAO's table; the empty table created here is never returned.
        Dim dtCaixas As New DataTable
        Try

            _caixas = New VerificaCaixasAbertoUsuarioDao()
            dtCaixas = _caixas.VerificaCaixasAbertoUsuarioBo(CCx, deHoje)

        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _caixas = Nothing
            GC.Collect()
        End Try
        Return dtCaixas
    End Function
End Class
