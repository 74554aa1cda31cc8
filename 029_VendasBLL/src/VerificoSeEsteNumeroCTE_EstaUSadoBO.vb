' Asks ObterUltimaCTeDao.VerificoSeEsteNumeroEstaUSado about Doc and returns its Boolean
' unchanged. False is a normal answer here, and only exceptions become
' ObterUltimosValoresNegociadosProdutoExceptions.
Imports Vendas.DAL

Public Class VerificoSeEsteNumeroCTE_EstaUSadoBO


    Dim _VerificoSeEsteNumeroEstaUSado As ObterUltimaCTeDao
    ''' <summary>
    ''' Kept at class level, so it still holds the last answer after a call returns.
    ''' </summary>
    Dim numeroUsado As Boolean


    Function VerificoSeEsteNumeroEstaUSado(ByVal Doc As String) As Boolean

        Try
            _VerificoSeEsteNumeroEstaUSado = New ObterUltimaCTeDao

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
