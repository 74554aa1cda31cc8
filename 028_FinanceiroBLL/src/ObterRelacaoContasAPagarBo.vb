' Lists accounts payable by handing 29 optional filters to a per-call ObterRelacaoContasAPagarDao
' and returning the DataTable it yields. The result also overwrites the instance field, which
' starts as an empty table. A Nothing result throws ObterRelacaoContasAReceberExceptions inside
' the Try. The Catch then re-creates that exception from the message, as it does for any DAO
' error.
Imports Financeiro.DAL

Public Class ObterRelacaoContasAPagarBo


    Private _ObterRelacaoContasAPagar As ObterRelacaoContasAPagarDao

    Dim relacaoContasAPagar As New DataTable()

    ''' <summary>
    ''' Vencidas, AVencer, VencemHoje and ComRemessa are Boolean?, so omitting them forwards Nothing
    ''' rather than False. pegarLeft defaults to True and porOnde to "DVenc".
    ''' </summary>
    Public Function ObterRelacaoContasAPagar(Optional CCLifor As Integer = 0, Optional NClifor As String = "", Optional Doc As String = "", Optional dInicio As Date? = Nothing, Optional dTFim As Date? = Nothing, Optional CConta As Integer = 0, Optional NConta As String = "", Optional TDoc As String = "", Optional Vencidas As Boolean? = Nothing, Optional AVencer As Boolean? = Nothing, Optional VencemHoje As Boolean? = Nothing, Optional Valor As Double = 0, Optional Bco As String = "", Optional Origem2 As String = "", Optional CPFCNPJ As String = "", Optional IE As String = "", Optional NNumero As String = "", Optional Saldo As Double = 0, Optional porOnde As String = "DVenc", Optional ID As Integer = 0, Optional ComRemessa As Boolean? = Nothing, Optional Cbanco As Integer = 0, Optional Exceto As String = "", Optional ContaAG As Boolean = False, Optional CContaAG As String = "", Optional Origem1 As String = "", Optional pegarLeft As Boolean = True, Optional sCCusto As Integer = 0, Optional sooinicio As Boolean = False) As DataTable

        Try

            _ObterRelacaoContasAPagar = New ObterRelacaoContasAPagarDao()
            relacaoContasAPagar = _ObterRelacaoContasAPagar.ObterRelacaoContasAPagar(CCLifor, NClifor, Doc, dInicio, dTFim, CConta, NConta, TDoc, Vencidas, AVencer, VencemHoje, Valor, Bco, Origem2, CPFCNPJ, IE, NNumero, Saldo, porOnde, id, ComRemessa, Cbanco, Exceto, ContaAG, CContaAG, Origem1, pegarLeft, sCCusto, sooinicio)

            If relacaoContasAPagar Is Nothing Then
                Throw New ObterRelacaoContasAReceberExceptions()
            End If

            Return relacaoContasAPagar
        Catch ex As Exception
            ' Both the Nothing-result case and DAO errors end as
            ' ObterRelacaoContasAReceberExceptions holding just the message. Finally then nulls
            ' the DAO and forces a collection.
            Throw New ObterRelacaoContasAReceberExceptions(ex.Message)
        Finally
            _ObterRelacaoContasAPagar = Nothing
            GC.Collect()
        End Try


    End Function


End Class
