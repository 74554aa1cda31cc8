' Reads the last cost-centre number through a DAO created for each call. Results at or below zero
' are rejected, and all errors surface as ObterUltimoCentroDecustosExceptions.
Imports Cadastro.DAL
Public Class ObterUltimoCentroDeCustosBo
    Dim _ObterUltimoCentroDecustos As ObterUltimoCentroDecustosDao
    Private UltimoCentroDeCustos As Integer = 1

    Function ObterUltimoUltimoCentroDeCustos() As Integer
        Try
            _ObterUltimoCentroDecustos = New ObterUltimoCentroDecustosDao

            UltimoCentroDeCustos = _ObterUltimoCentroDecustos.ObterUltimoUltimoCentroDeCustos()


            ' For example, −1 or 0 from the DAO raises the exception, while 12 is returned
            ' unchanged.
            If UltimoCentroDeCustos <= 0 Then
                Throw New ObterUltimoCentroDecustosExceptions()
            End If

            Return UltimoCentroDeCustos

        Catch ex As Exception
            Throw New ObterUltimoCentroDecustosExceptions(ex.Message)
        Finally
            _ObterUltimoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Function
End Class
