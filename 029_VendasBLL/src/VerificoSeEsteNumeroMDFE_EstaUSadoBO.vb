' Asks ObterUltimaMDfeDao.VerificoSeEsteNumeroEstaUSado about Doc and returns the answer as given.
' A False result is not an error; only thrown exceptions become
' ObterUltimosValoresNegociadosProdutoExceptions.
Imports Vendas.DAL

Public Class VerificoSeEsteNumeroMDFE_EstaUSadoBO


    Dim _VerificoSeEsteNumeroEstaUSado As ObterUltimaMDfeDao
    ''' <summary>
    ''' Lives on the instance, so it keeps the last result after each call.
    ''' </summary>
    Dim numeroUsado As Boolean


    Function VerificoSeEsteNumeroEstaUSado(ByVal Doc As String) As Boolean

        Try
            _VerificoSeEsteNumeroEstaUSado = New ObterUltimaMDfeDao

            numeroUsado = _VerificoSeEsteNumeroEstaUSado.VerificoSeEsteNumeroEstaUSado(Doc)

            Return numeroUsado

        Catch ex As Exception
            Throw New ObterUltimosValoresNegociadosProdutoExceptions(ex.Message)
        Finally
            _VerificoSeEsteNumeroEstaUSado = Nothing
            GC.Collect()
        End Try

    End Function

End Class
