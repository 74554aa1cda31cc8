' Forwards a large set of cash-movement filters to a new ObterRelacaoCX_CaixaDao and returns its
' DataTable. The field holding the result starts as an empty table and is replaced on each call. A
' Nothing result throws ObterRelacaoCX_BancoExceptions inside the Try. That exception, like any
' DAO error, is converted by the Catch into ObterClientesVencidosExceptions holding only the
' message. The DAO is released and a collection forced in Finally.
Imports Financeiro.DAL

Public Class ObterRelacaoCX_CaixaBo

    Private _ObterRelacaoCX_Caixa As ObterRelacaoCX_CaixaDao

    Dim dadosResultado As New DataTable()

    ''' <summary>
    ''' _CaixaAberto, _cheque and apenasaCONCILIAR are Boolean?, so Nothing reaches the DAO as
    ''' distinct from False. _Banco is a nullable VariantType. porOnde defaults to "DEmis" here
    ''' rather than "DVenc", and refinar defaults to True. All 29 arguments go to the DAO in
    ''' declaration order.
    ''' </summary>
    Public Function ObterRelacaoCX_Caixa(Optional origem1 As String = "", Optional Doc As String = "", Optional dtInicio As Date? = Nothing, Optional dtFim As Date? = Nothing, Optional CConta As Integer = 0,
                                         Optional NConta As String = "", Optional Natu As String = "", Optional Valor As Double = 0, Optional CClifor As Integer = 0,
                                         Optional NClifor As String = "", Optional OBS As String = "", Optional ID As Integer = 0,
                                         Optional Status As String = "", Optional CCx As Integer = 0, Optional CDestino As Integer = 0, Optional Forma As String = "",
                                         Optional CUsuario As Integer = 0, Optional diferenteAbertura As Boolean = False, Optional diferenteEncerramento As Boolean = False,
                                         Optional _Tipo As String = "", Optional _CaixaAberto As Boolean? = Nothing, Optional TUDOMESMO As Boolean = False,
                                         Optional _Banco As VariantType? = Nothing, Optional _cheque As Boolean? = Nothing, Optional porOnde As String = "DEmis",
                                         Optional _VENDA As String = "", Optional _hmovas As String = "", Optional apenasaCONCILIAR As Boolean? = Nothing, Optional refinar As Boolean = True) As DataTable

        Try

            _ObterRelacaoCX_Caixa = New ObterRelacaoCX_CaixaDao()
            dadosResultado = _ObterRelacaoCX_Caixa.ObterRelacaoCX_Caixa(origem1, Doc, dtInicio, dtFim, CConta, NConta, Natu, Valor, CClifor,
                                                                                           NClifor, OBS, ID, Status, CCx, CDestino, Forma, CUsuario,
                                                                                           diferenteAbertura, diferenteEncerramento, _Tipo, _CaixaAberto,
                                                                                           TUDOMESMO, _Banco, _cheque, porOnde, _VENDA, _hmovas, apenasaCONCILIAR, refinar)

            If dadosResultado Is Nothing Then
                Throw New ObterRelacaoCX_BancoExceptions()
            End If

            Return dadosResultado
        Catch ex As Exception
            ' Every failure, including the Nothing-result case, leaves here as
            ' ObterClientesVencidosExceptions built from the message text alone.
            Throw New ObterClientesVencidosExceptions(ex.Message)
        Finally
            _ObterRelacaoCX_Caixa = Nothing
            GC.Collect()
        End Try

    End Function
End Class
