' Holds the per-instance state of the service-order form as flags, counters, text buffers,
' DataTables and helper grids, plus a routine that rewrites one row of the product grid after the
' chosen product changes. AlteraProdutoLinha runs only while troqueiProduto is True. It copies
' code, reference, NCM, unit, type and sale price from the first row of dtProduto into the given
' dgvProdutos row, normalises quantity and amounts, and recomputes the line total. It then fills
' the cost, profit and tax columns from sLblCustoTT, sLucroLiq and sValorTT as they stand after
' Margem_Lucro_Unitaria runs. The caller must load dtProduto and set the flag first, and the
' routine clears the flag when it finishes.
Imports Vendas.BLL
Imports Solar.Validador
Imports Key.BLL
Imports Key.LOG
Imports Solar.Core
Imports Loguin.Entidades
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports system
Imports system.Drawing
Imports System.Data.SqlClient
Imports Cadastro.Bll

Imports Financeiro.BLL


Imports ChamaBoleto.BLL
Imports Solar.StringDeConeco
Imports Key.EmpresaBLL
Imports Loguin.BLL
Imports EmailUnidanfe.BLL


Imports Fiscal.BLL
Imports VIew.Cadastros
Imports Wait.BLL
Imports RPT.Vendas.Generic

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    Dim drag As Boolean = False
    Dim frmModalGlobal As New Form
#Region "Configurações Gerais"
    Private ListaTecniCoseServicos As New List(Of ListaTecnicosEServicosOS)
    Private filtro As String = String.Empty
    Private dsPrimeira As New DataView
    Private ds As New DataSet
    Private dtProdutosDGV As New DataTable
    Private dtProdutosDGVOSa As New DataTable
    Private dtProdutoA As New DataTable
    Private dgvProdutosTMP As New DataGridView
    Private dgvProdutosTMPOSa As New DataGridView
    Private retornoC As Boolean = false
    Private diasAvisoOrcamentoPedidoPendenteConversao As Integer = 0
    Private coluna As Integer = 0
    Private idCoiPadrao As Integer = 0
    Private cliPadraoCx_Venda As Integer = 0
    Private idCClifor As Integer = 0
    Private UsarBloqueioDeEstoqueNegativo As Integer = 0
    Private TravarMargemMinimaPromocao As Integer = 0
    Private idFormaParcelamentoPadrao As Integer = 160
    Private BloquearClienteQueEstiverVencidoAMaisDe As Integer = 9999
    Private bloquearclienteAutomaticamente As Boolean = False
    Private formuladePreco As Integer = 0
    Private forcarEnviodeEmail As Integer = 99
    Private indexX As Integer = 0
    Private cLocal As Integer = 0
    Private qRowSelecionada As Integer = 99999
    Private oCtec As Integer = 0
    Private bytEstoq_OSA As Integer = 0
    Private percentual As Boolean = False
    Private processoConversaoIniciado As Boolean = False
    Private queroVermaisInformacoescomoessa As Boolean = False
    Private VouusarAgrupados As Boolean = False
    Private bloqueioestoqueminimo As Boolean = False
    Private percentualDescontoAplicar As Double = 0
    Private percentualAcresAplicar As Double = 0
    Private oldValorDoGrid As Double = 0
    Private blTermica As Boolean = False
    Private retorno As Boolean = False

    Private ForcarVendaConsumidor As Boolean = True
    Private usarBloqueioEmVendas As Boolean = False
    Private SaltarproximoItem As Boolean = False
    Private manterMarcadoUltimosValores As Boolean = False
    Private toEditandoaCelula As Boolean = False
    Private blUsouNumero As Boolean = False

    'PROPRIEDADES PARA GRID/////////////////////////////////////////////////////////////////////////////////////////////////////////////// 
    Private jaExecuteiele As Boolean = False
    Private blPesquisando As Boolean = False
    Private _JaPasseiPorIsso As Boolean = False
    Private _passeiPorumProcessoDeTroca As Boolean = False
    Private adicioneiNovaLinha As Boolean = False
    Private umVendedosopodeversuasvendas As Boolean = False
    Private apenasoVendedorPodealteraroDocumento As Boolean = False
    Private jeFisissopraesseGrid As Boolean = False
    Private movimentarestoquemesmoqueachave440seja0 As Boolean = False
#End Region
#Region "Variaveis"
    Private ListaObssT As ToolStripComboBox = New ToolStripComboBox()
    Private contaPadraoCX_VENDA As String = String.Empty
    Private MotivoBloqueio As String = ""
    Private obsCoi As String = String.Empty
    Private aPessoa As String = String.Empty
    Private oVendedor As String = String.Empty
    Private ultimoDoc As String = String.Empty
    Private msgLog As String = String.Empty

    Private obsSt1 As String = String.Empty
    Private obsSt2 As String = String.Empty
    Private MotivodoCancelamento As String = ""
    Private msgp1 As String = ""
    Private msgp2 As String= ""
    Private bloquearVendasquandooValorforSueriorA As Double = 0
    ''' <summary>
    ''' Fallback quantity used by AlteraProdutoLinha when the row's amount cells cannot be read. A
    ''' zero here is turned into 1 before use, so the fallback written to QCOM is never zero.
    ''' </summary>
    Private txtQuant As Double = 1
    Private dblMAV As Double = 0
    Private dblMAP As Double = 0
    Private dblMin As Double = 0
    Private dblMPromo As Double = 0
    ''' <summary>
    ''' sLblCustoTT, sLucroLiq and sValorTT are read by AlteraProdutoLinha right after
    ''' Margem_Lucro_Unitaria and copied into the row's CUSTO, LUCRO and FEDERAIS cells, so they
    ''' must hold that row's figures at that moment.
    ''' </summary>
    Private sLblCustoTT As Double = 0
    Private sLucroLiq As Double = 0
    Private sValorTT As Double = 0
    Private sSngLucro As Double = 0
    Private dblCusto As Double = 0
    Private vMI As Double = 0

#Region "Datasets"
    Private dsDadosDocumento As New DataSet
    Private dv As New DataView
    Private dtCOI As New DataTable

    Private dtVendedor As New DataTable
    Private dtEmails As New DataTable
    Private dtFones As New DataTable
    Private dtCentroDecustos As New DataTable
    Private dtLocalCliente As New DataTable
    ''' <summary>
    ''' AlteraProdutoLinha reads only the first row of this table. It must hold the newly chosen
    ''' product before that routine runs, otherwise Rows(0) throws and the whole update is abandoned
    ''' without notice.
    ''' </summary>
    Private dtProduto As New DataTable
    Private produtoIDEs As New DataTable

    Private dtFaturas As New DataTable
    Private dtProdutoLista As New DataTable
    Private dtVeiculos As New DataTable
    Private dtServicosTec As New DataTable
    Private dtServicosVeiculo As New DataTable
#End Region

#Region "eguaTec"
    Public codigoCaixa As Integer = 0
    Public codigoPDV As Integer = 0
    Public temDados As Boolean = false
#End Region
#End Region
#Region "Permissões"
#End Region
    Private headerCheckBox As New CheckBox()
    Private headerCheckBoxPOSA As New CheckBox()
    Private agora As Boolean = False
    Private agora_POSA As Boolean = False
    Private naoRepitaporDeus As Boolean = False
    Private listaDocsconversao as List(Of String) = New List(Of String)
    Private jaFIzissonocaralho As Boolean = False
    Private tonoGrid As Boolean = false

    ''' <summary>
    ''' Gate for AlteraProdutoLinha: set it to True before calling, and the routine resets it to
    ''' False only when it reaches its last step.
    ''' </summary>
    Private troqueiProduto As Boolean = False
    Private qLinhaestou as Integer = 0

    Dim comeceiporaqui As Boolean = False
    Private repetindo As Boolean = False

    ''' <summary>
    ''' Rewrites row qLinha of dgvProdutos for the product now in dtProduto, keeping the quantity
    ''' already typed when it is positive. Nothing happens unless troqueiProduto is True.
    ''' </summary>
    Public Sub AlteraProdutoLinha(qLinha As Integer)
        Try
                If troqueiProduto = True Then
                    dgvProdutos.Rows(qLinha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString()
                    ' CUSTO is zeroed here and again before the margin step. Its final value comes
                    ' from sLblCustoTT.
                    dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)

                    dgvProdutos.Rows(qLinha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString().Trim()
                    dgvProdutos.Rows(qLinha).Cells("CMC").Value = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString().Trim()), 2)

                    dgvProdutos.Rows(qLinha).Cells("CProd").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString().Trim(), 5)
                    dgvProdutos.Rows(qLinha).Cells("CProdX").Value = ZeroFill(dtProduto.Rows(0)("CProd").ToString().Trim(), 5)
                    dgvProdutos.Rows(qLinha).Cells("Ref").Value = dtProduto.Rows(0)("Ref").ToString().Trim()
                    ' A Venda value that is not numeric becomes 0 instead of raising. For example,
                    ' an empty price is shown as 0 with four decimals.
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString()), CDbl(dtProduto.Rows(0)("Venda").ToString()), 0), 4)

                    dgvProdutos.Rows(qLinha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString()

                    dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString()
                    Dim valortotal As Double
                    Try
                    ' A quantity of zero or less, such as "0" or "-2", becomes "1,00". Text CDbl
                    ' cannot parse, such as an empty string, throws and the Catch gives the same
                    ' "1,00", so a positive quantity is always in place before formatting.
                    If CDbl(dgvProdutos.Rows(qLinha).Cells("QCOM").Value) <= 0 Then
                        dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                    End If
                    Catch ex As Exception
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                    End Try
                    Try
                        ' QCOM keeps six decimals, and vDesc, vOutro and MI keep two. If any of
                        ' these cells holds Nothing, ToString throws and the Catch resets all four
                        ' together: quantity to txtQuant and the three amounts to zero, dropping
                        ' any discount already entered.
                        dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("QCOM").Value.ToString()), 6)

                        dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("vDesc").Value.ToString()), 2)
                        dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("vOutro").Value.ToString()), 2)
                        dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(isNumero(dgvProdutos.Rows(qLinha).Cells("MI").Value.ToString()), 2)
                    Catch ex As Exception
                        If txtQuant = 0 Then txtQuant = 1
                        dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                        dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(0, 2)
                        dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(0, 2)
                    End Try

                    ' Permis24 in the first row of permissaoUsuario decides whether the user may
                    ' type over the unit price. Without it, vUnCom stays locked at the price
                    ' copied from Venda.
                    If CBool(permissaoUsuario.Rows(0)("Permis24")) Then
                        dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = false
                    Else
                        dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = true
                        End If

                    valortotal = 0
                    Try
                        ' The line total is quantity times unit price. For example, QCOM 2 and
                        ' vUnCom 10.5 give 21, written to vProd with two decimals. A parse failure
                        ' here skips vProd and the TProd/TServ split, leaving their previous
                        ' values.
                        valortotal = CDbl(isNumero(dgvProdutos.Rows(qLinha).Cells("qCOM").Value.ToString()) * isNumero(dgvProdutos.Rows(qLinha).Cells("vUnCom").Value.ToString()))
                        dgvProdutos.Rows(qLinha).Cells("vProd").Value = FormatNumber(valortotal, 2)

                        ' Only Tipo "M" goes to TProd; every other type, including an empty one,
                        ' goes to TServ. The column not chosen is left as it was.
                        If dtProduto.Rows(0)("Tipo").ToString().Trim() = "M" Then
                            dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(valortotal, 2)
                        Else
                        dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(valortotal, 2)
                        End If
                    Catch ex As Exception

                    End Try
                    'Custo e mais

                    dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                    ' LUCRO and FEDERAIS are zeroed before Margem_Lucro_Unitaria receives the grid
                    ' and row index, so that call starts from zeroed cells for this row.
                    dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(0, 2)
                    Margem_Lucro_Unitaria(dgvProdutos, qLinha)

                    ' IsNumeric on these Double fields is always True, so the If always takes CDbl
                    ' and the cells show the fields' current values with two decimals.
                    dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), CDbl(sLblCustoTT), 0), 2)
                    dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), CDbl(sLucroLiq), 0), 2)
                    dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), CDbl(sValorTT), 0), 2)

                    ' Tipo is written again, trimmed this time, replacing the untrimmed copy set
                    ' earlier in the routine.
                    dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString().Trim()

                    ' The flag is cleared only when every step succeeds. Any exception above is
                    ' swallowed by the outer Catch, leaving the flag True and the row partly
                    ' updated.
                    troqueiProduto = false
                End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Field initializers above run before this body, so all DataTables, helper grids and flags
    ''' already exist when InitializeComponent sets up the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
