' Queries ObterUltimaNFeDao.VerificoSeEsteNumeroEstaUSado for Doc and passes its Boolean straight
' back. Any exception is rethrown as ObterUltimosValoresNegociadosProdutoExceptions, keeping only
' the message.
Imports Vendas.DAL

Public Class VerificoSeEsteNumeroNFE_EstaUSadoBO


    Dim _VerificoSeEsteNumeroEstaUSado As ObterUltimaNFeDao
    ''' <summary>
    ''' A field rather than a local, so the last answer remains on the instance.
    ''' </summary>
    Dim numeroUsado As Boolean


    Function VerificoSeEsteNumeroEstaUSado(ByVal Doc As String) As Boolean

        Try
            _VerificoSeEsteNumeroEstaUSado = New ObterUltimaNFeDao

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
