' Asks ObterUltimoDocDao whether Doc of the given tipo is used and returns its Boolean unchanged.
' Only exceptions are rewrapped, as ObterUltimosValoresNegociadosProdutoExceptions.
Imports Vendas.DAL

Public Class VerificoSeEsteNumeroDOC_EstaUSadoBO


    Dim _VerificoSeEsteNumeroEstaUSado As ObterUltimoDocDao
    ''' <summary>
    ''' A class-level field, so the previous result stays on the instance between calls.
    ''' </summary>
    Dim numeroUsado As Boolean


    Function VerificoSeEsteNumeroDOC_EstaUSado(ByVal Doc As String, tipo As String) As Boolean

        Try
            _VerificoSeEsteNumeroEstaUSado = New ObterUltimoDocDao

            numeroUsado = _VerificoSeEsteNumeroEstaUSado.VerificoSeEsteNumeroEstaUSado(Doc, tipo)

            Return numeroUsado

        Catch ex As Exception
            Throw New ObterUltimosValoresNegociadosProdutoExceptions(ex.Message)
        Finally
            _VerificoSeEsteNumeroEstaUSado = Nothing
            GC.Collect()
        End Try

    End Function

End Class
