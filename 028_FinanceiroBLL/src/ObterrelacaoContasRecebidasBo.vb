' Lists received accounts by forwarding 29 optional filters to a fresh
' ObterrelacaoContasRecebidasDao and returning the DataTable obtained. The table also overwrites
' the instance field, which starts empty. A Nothing result throws
' ObterRelacaoContasRecebidasExceptios within the Try. The Catch rebuilds that exception from the
' message, like any other failure, before Finally clears the DAO and calls GC.Collect.
Imports Financeiro.DAL

Public Class ObterrelacaoContasRecebidasBo


    Private _ObterrelacaoContasRecebidas As ObterrelacaoContasRecebidasDao

    Dim relacaoContasRecebidas As New DataTable()

    ''' <summary>
    ''' Unlike the paid-accounts wrapper, the last parameter is Origem1 rather than an ordering
    ''' column. Boolean? filters still default to Nothing.
    ''' </summary>
    Public Function ObterrelacaoContasRecebidas(Optional CCLifor As Integer = 0, Optional NClifor As String = "", Optional Doc As String = "", Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional CConta As Integer = 0, Optional NConta As String = "", Optional TDoc As String = "", Optional Vencidas As Boolean? = Nothing, Optional AVencer As Boolean? = Nothing, Optional VencemHoje As Boolean? = Nothing, Optional Valor As Double = 0, Optional Bco As String = "", Optional Origem2 As String = "", Optional CPFCNPJ As String = "", Optional IE As String = "", Optional NNumero As String = "", Optional Saldo As Double = 0, Optional porOnde As String = "DVenc", Optional ID As Integer = 0, Optional ComRemessa As Boolean? = Nothing, Optional Cbanco As Integer = 0, Optional Exceto As String = "", Optional tipoBCO As Boolean? = Nothing, Optional _Removejuro As Boolean? = Nothing, Optional ContaAG As Boolean = False, Optional CContaAG As String = "", Optional CCusto As Integer = 0, Optional Origem1 As String = "") As DataTable

        Try

            _ObterrelacaoContasRecebidas = New ObterrelacaoContasRecebidasDao()
            ' CCUsto and id bind to the CCusto and ID parameters because VB names are
            ' case-insensitive.
            relacaoContasRecebidas = _ObterrelacaoContasRecebidas.ObterrelacaoContasRecebidas(CCLifor, NClifor, Doc, dInicio, dTFim, CConta, NConta, TDoc, Vencidas, AVencer, VencemHoje, Valor, Bco, Origem2, CPFCNPJ, IE, NNumero, Saldo, porOnde, id, ComRemessa, Cbanco, Exceto, tipoBCO, _Removejuro, ContaAG, CContaAG, CCUsto, Origem1)

            If relacaoContasRecebidas Is Nothing Then
                Throw New ObterRelacaoContasRecebidasExceptios()
            End If

            Return relacaoContasRecebidas
        Catch ex As Exception
            Throw New ObterRelacaoContasRecebidasExceptios(ex.Message)
        Finally
            _ObterrelacaoContasRecebidas = Nothing
            GC.Collect()
        End Try

    End Function

End Class
