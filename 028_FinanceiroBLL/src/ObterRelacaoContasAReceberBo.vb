' Lists accounts receivable by passing 35 optional filters, positionally and in declaration order,
' to a fresh ObterRelacaoContasAReceberDao. It returns the DataTable obtained, which also replaces
' the instance field. A Nothing result throws ObterRelacaoContasAReceberExceptions inside the Try.
' The Catch then reissues it, like any other error, as a new exception of the same type carrying
' only the message. The Finally block clears the DAO and calls GC.Collect on success and failure
' alike.
Imports Financeiro.DAL

Public Class ObterRelacaoContasAReceberBo

    Private _ObterRelacaoContasAReceber As ObterRelacaoContasAReceberDao

    Dim relacaoContasAReceber As New DataTable()

    ''' <summary>
    ''' Defaults differ by kind. trazersuframa is Boolean? defaulting to Nothing, but precisamente
    ''' is Boolean? defaulting to False, so an omitted precisamente reaches the DAO as False, not
    ''' Nothing. pegarLeft and verBloqueados default to True, while aOrdem, nsecBoleto and CVend
    ''' default to 0.
    ''' </summary>
    Public Function ObterRelacaoContasAReceber(Optional CCLifor As Integer = 0, Optional NClifor As String = "", Optional Doc As String = "", Optional dInicio As Date? = Nothing,
                                               Optional dTFim As Date? = Nothing, Optional CConta As Integer = 0, Optional NConta As String = "", Optional TDoc As String = "",
                                               Optional Vencidas As Boolean? = Nothing, Optional AVencer As Boolean? = Nothing, Optional VencemHoje As Boolean? = Nothing,
                                               Optional Valor As Double = 0, Optional Bco As String = "", Optional Origem2 As String = "", Optional CPFCNPJ As String = "",
                                               Optional IE As String = "", Optional NNumero As String = "", Optional Saldo As Double = 0, Optional porOnde As String = "DVenc",
                                               Optional ID As Integer = 0, Optional ComRemessa As Boolean? = Nothing, Optional Cbanco As Integer = 0, Optional Exceto As String = "",
                                               Optional ContaAG As Boolean = False, Optional CContaAG As String = "", Optional Origem1 As String = "", Optional pegarLeft As Boolean = True,
                                               Optional sCCusto As Integer = 0, Optional nsecBoleto As Integer = 0, Optional CVend As Integer = 0, Optional aOrdem As Integer = 0, Optional verBloqueados As Boolean = True,
                                                Optional sooinicio As Boolean = False, Optional trazersuframa As Boolean? = Nothing, Optional precisamente As Boolean? = False) As DataTable

        Try

            _ObterRelacaoContasAReceber = New ObterRelacaoContasAReceberDao()
            ' The lowercase id binds to the ID parameter because VB names are case-insensitive.
            relacaoContasAReceber = _ObterRelacaoContasAReceber.ObterRelacaoContasAReceber(CCLifor, NClifor, Doc, dInicio, dTFim, CConta, NConta, TDoc, Vencidas,
                                                                                           AVencer, VencemHoje, Valor, Bco, Origem2, CPFCNPJ, IE, NNumero, Saldo,
                                                                                           porOnde, id, ComRemessa, Cbanco, Exceto, ContaAG, CContaAG, Origem1, pegarLeft,
                                                                                           sCCusto, nsecBoleto, CVend, aOrdem, verBloqueados, sooinicio, trazersuframa, precisamente)


            If relacaoContasAReceber Is Nothing Then
                Throw New ObterRelacaoContasAReceberExceptions()
            End If

            Return relacaoContasAReceber
        Catch ex As Exception
            ' The original exception object is not passed on; only its message text goes into the
            ' new exception.
            Throw New ObterRelacaoContasAReceberExceptions(ex.Message)
        Finally
            _ObterRelacaoContasAReceber = Nothing
            GC.Collect()
        End Try


    End Function

End Class
