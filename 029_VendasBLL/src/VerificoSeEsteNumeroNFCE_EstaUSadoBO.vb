' Queries ObterUltimaNFCeDao.VerificoSeEsteNumeroEstaUSado for Doc and returns its Boolean
' directly. Exceptions, and nothing else, are rethrown as
' ObterUltimosValoresNegociadosProdutoExceptions with their message.
Imports Vendas.DAL

Public Class VerificoSeEsteNumeroNFCE_EstaUSadoBO


    Dim _VerificoSeEsteNumeroEstaUSado As ObterUltimaNFCeDao
    ''' <summary>
    ''' Stored on the instance rather than locally, so it retains the last answer.
    ''' </summary>
    Dim numeroUsado As Boolean


    Function VerificoSeEsteNumeroEstaUSado(ByVal Doc As String) As Boolean

        Try
            _VerificoSeEsteNumeroEstaUSado = New ObterUltimaNFCeDao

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
