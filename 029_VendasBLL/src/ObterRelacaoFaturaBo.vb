' Declares the TipoVenda, TipoDoc, Convertidas, Canceladas and oQueBuscar enums used as filters.
' ObterRelacaoFatura forwards the chosen filters to ObterRelacaoFaturaDao and returns its
' DataTable. Some exceptions are swallowed, so the result can be Nothing.
Imports Vendas.DAL

Public Class ObterRelacaoFaturaBo
    Private _ObterRelacaoFatura As ObterRelacaoFaturaDao
    ''' <summary>
    ''' This persists across calls on one instance. When OSA is True the DAO is not queried, and
    ''' this field is returned as the previous call left it, or empty on a fresh instance.
    ''' </summary>
    Private relacaoFatura As New DataTable


    Public Enum TipoVenda
        Venda
        Diverso
        Transferencia
        Devolucao
        Todas
    End Enum

    Public Enum TipoDoc
        NFe
        NFCe
        Ambos
        Qualquer
        NaoFiscal
        NFeNFCe
        Pedido
        OS
        ORCAMENTO
        Obs
        PedidoEOS
        Resquisicao
        PCompra
    End Enum

    Public Enum Convertidas
        Sim
        Nao
        Todas
    End Enum

    Public Enum Canceladas
        Sim
        Nao
        Todos
    End Enum

    Public Enum oQueBuscar
        NCLifor
        CCLifor
        Doc
        Origem
        Valor
        Status
        CCOi
        CVEND
        NCOI
        OBS
        Veiculo
    End Enum

    ''' <summary>
    ''' Defaults are TipoDoc.Ambos, TipoVenda.Venda, Canceladas.Nao, Convertidas.Todas and
    ''' oQueBuscar.NCLifor. OSA is the only argument the DAO never receives.
    ''' </summary>
    Public Function ObterRelacaoFatura(Optional Tipo As TipoDoc = TipoDoc.Ambos,
                                      Optional TipoVenda As TipoVenda = TipoVenda.Venda, Optional VerCanceladas As Canceladas = Canceladas.Nao,
                                      Optional dInicio As DateTime? = Nothing, Optional dTFim As DateTime? = Nothing,
                                      Optional nVendedor As String = "", Optional Convertida As Convertidas = Convertidas.Todas, Optional oQue As oQueBuscar = oQueBuscar.NCLifor,
                                      Optional sParametro As String = "", Optional StatusNFe As String = "", Optional NFSe As Integer = 0, Optional CVend As Integer = 0,
                                        Optional GerouAreceberOuCaixa As Boolean? = Nothing, Optional _Class As String = "", Optional CCoi As Integer = 0, Optional ByVal NCOi As String = "",
                                        Optional ByVal likes As Boolean = True, Optional CClifor As Integer = 0, Optional OSA As Boolean = False, Optional naOrdemde As String = "") As DataTable

        Try
            _ObterRelacaoFatura = New ObterRelacaoFaturaDao
            If Not OSA Then
                relacaoFatura = _ObterRelacaoFatura.ObterRelacaoFatura(Tipo, TipoVenda, VerCanceladas, dInicio, dTFim, nVendedor, Convertida, oQue, sParametro, StatusNFe, NFSe, CVend, GerouAreceberOuCaixa, _Class, CCoi, NCOi, likes, CClifor, naOrdemde)
            Else

            End If

            ' Only a Nothing from the DAO triggers this; an empty table is returned normally.
            If relacaoFatura Is Nothing Then
                Throw New ObterRelacaoFaturaExceptions
            Else
                Return relacaoFatura
            End If
        Catch ex As Exception
            ' Two HResult values and any message containing "Referência" end the Try without
            ' rethrowing. Control then falls past End Try and the function returns Nothing, so
            ' callers must check for it.
            If ex.HResult = -2146233088 Then
                Exit Try
            ElseIf ex.HResult = -2146233049 Then
                Exit Try
            ElseIf ex.Message.Trim().Contains("Referência") Then
                Exit Try
            Else
                Throw New ObterRelacaoFaturaExceptions(ex.Message)
            End If

        Finally
            _ObterRelacaoFatura = Nothing
            GC.Collect()
        End Try
    End Function

End Class
