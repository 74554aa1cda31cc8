' Holds part of the form's state and one routine that rewrites a row of the dgvProdutos grid after
' the product on it has been swapped. The caller loads the new product into dtProduto, sets
' troqueiProduto, and then calls AlteraProdutoLinha with the row index. The routine copies the
' product's catalogue fields from the first row of dtProduto into the row's cells, keeping the
' quantity that was typed. It then normalises the numeric cells, sets whether the price can be
' edited, and puts the line total in TProd or TServ. Last, it copies the form-level cost and
' profit figures into the row and clears the flag, so each swap is applied only once.
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL
Imports Key.BLL
Imports Key.LOG
Imports Key.Entidades
Imports Cadastro.BLL
Imports Extencoes_Solar
Imports View.Cadastros
Imports Financeiro.BLL
Imports Key.EmpresaBLL
Imports EmailUnidanfe.BLL
Imports View.Financeiro
Imports Solar.Extencao
Imports Solar
Imports Wait.BLL
Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    Private drag As Boolean = False
    Dim frmModalGlobal As New System.Windows.Forms.Form
    Dim ListaTecniCoseServicos As New List(Of ListaTecnicosEServicosOS)
    Dim filtro As String = String.Empty
    Dim dsPrimeira As New System.Data.DataView()
    Dim ds As New System.Data.DataSet
    Dim dtProdutosDGV As New DataTable
    Dim dtProdutosDGVOSa As New DataTable
    Dim dtProdutoA As New DataTable
    Dim dgvProdutosTMP As New DataGridView
    Dim dgvProdutosTMPOSa As New DataGridView
    Dim retornoC As Boolean = False
    Dim diasAvisoOrcamentoPedidoPendenteConversao As Integer = 0
    Dim coluna As Integer = 0
    Dim idCoiPadrao As Integer = 0
    Dim cliPadraoCx_Venda As Integer = 0

    Dim idCClifor As Integer = 0
    Dim UsarBloqueioDeEstoqueNegativo As Integer = 0
    Dim TravarMargemMinimaPromocao As Integer = 0
    Dim idFormaParcelamentoPadrao As Integer = 160
    Dim BloquearClienteQueEstiverVencidoAMaisDe As Integer = 9999
    Dim bloquearclienteAutomaticamente As Boolean = False
    Dim formuladePreco As Integer = 0
    Dim forcarEnviodeEmail As Integer = 99
    Dim indexX As Integer = 0
    Dim cLocal As Integer = 0
    Dim qRowSelecionada As Integer = 99999
    Dim oCtec As Integer = 0
    Dim bytEstoq_OSA As Integer = 0
    Dim percentual As Boolean = False
    Dim processoConversaoIniciado As Boolean = False
    Dim queroVermaisInformacoescomoessa As Boolean = False
    Dim VouusarAgrupados As Boolean = False
    Dim percentualDescontoAplicar As Double = 0.0
    Dim percentualAcresAplicar As Double = 0.0
    Dim oldValorDoGrid As Double = 0.0
    Dim blTermica As Boolean = False
    Dim retorno As Boolean = False
    Dim ForcarVendaConsumidor As Boolean = True
    Dim usarBloqueioEmVendas As Boolean = False
    Dim SaltarproximoItem As Boolean = False

    Dim manterMarcadoUltimosValores As Boolean = False
    Dim toEditandoaCelula As Boolean = False

    Dim blUsouNumero As Boolean = False
    Dim jaExecuteiele As Boolean = False
    Dim blPesquisando As Boolean = False
    Dim _JaPasseiPorIsso As Boolean = False
    Dim _passeiPorumProcessoDeTroca As Boolean = False
    Dim dblCusto As Double = 0
    Dim adicioneiNovaLinha As Boolean = False
    Dim umVendedosopodeversuasvendas As Boolean = False
    Dim apenasoVendedorPodealteraroDocumento As Boolean = False
    Dim jeFisissopraesseGrid As Boolean = False
    Dim ListaObssT As New System.Windows.Forms.ToolStripComboBox
    Dim contaPadraoCX_VENDA As String = String.Empty
    Dim MotivoBloqueio As String = ""
    Dim dblMAV As Double = 0.0
    Dim dblMAP As Double = 0.0
    Dim dblMin As Double = 0.0
    Dim bloquearVendasquandooValorforSueriorA As Double = 0.0
    Dim dblMPromo As Double = 0
    Dim obsCoi As String = String.Empty
    Dim aPessoa As String = String.Empty
    Dim oVendedor As String = String.Empty
    Dim ultimoDoc As String = String.Empty
    Dim msgLog As String = String.Empty
    Dim obsSt1 As String = String.Empty
    Dim obsSt2 As String = String.Empty
    Dim MotivodoCancelamento As String = ""
    Dim msgp1 As String = ""
    Dim msgp2 As String = ""
    ''' <summary>
    ''' Fallback quantity used when the row's numeric cells can't be reformatted; a zero here is
    ''' raised to 1 before use.
    ''' </summary>
    Dim txtQuant As Double = 1.0
    ''' <summary>
    ''' sLblCustoTT, sLucroLiq and sValorTT are copied as they stand into the CUSTO, LUCRO and
    ''' FEDERAIS cells of a swapped row, so they must be set before AlteraProdutoLinha runs.
    ''' </summary>
    Dim sLblCustoTT As Double = 0
    Dim sLucroLiq As Double = 0
    Dim sValorTT As Double = 0
    Dim sSngLucro As Double = 0
    Dim vMI As Double = 0
    Dim dsDadosDocumento As New DataSet
    Dim dv As New DataView
    Dim dtCOI As New DataTable
    Dim dtVendedor As New DataTable
    Dim dtLocal As New DataTable
    Dim dtTalhao As New DataTable
    Dim dtEmails As New DataTable
    Dim dtFones As New DataTable
    Dim dtCentroDecustos As New DataTable
    Dim dtLocalCliente As New DataTable
    ''' <summary>
    ''' Only the first row is read when a row is rewritten, so it must hold exactly the product
    ''' chosen for the swap.
    ''' </summary>
    Dim dtProduto As New DataTable
    Dim produtoIDEs As New DataTable
    Dim dtFaturas As New DataTable
    Dim dtProdutoLista As New DataTable
    Dim dtVeiculos As New DataTable
    Dim dtServicosTec As New DataTable
    Dim dtServicosVeiculo As New DataTable
    Dim dtChuvas As New DataTable
    Public codigoCaixa As Integer = 0
    Public codigoPDV As Integer = 0
    Public temDados As Boolean = False
    Dim headerCheckBox As New System.Windows.Forms.CheckBox
    Dim headerCheckBoxPOSA As New System.Windows.Forms.CheckBox
    Dim agora As Boolean = False
    Dim agora_POSA As Boolean = False
    Dim naoRepitaporDeus As Boolean = False
    Dim listaDocsconversao As New List(Of String)
    Dim jaFIzissonocaralho As Boolean = False
    Dim tonoGrid As Boolean = False
    ''' <summary>
    ''' Gate for AlteraProdutoLinha: while False the call does nothing, and the routine sets it back
    ''' to False once the row is fully rewritten.
    ''' </summary>
    Dim troqueiProduto As Boolean = False
    Dim qLinhaestou As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' qLinha must be a valid row index of dgvProdutos; a bad index or an empty dtProduto throws
    ''' inside the outer Try, and the row is left partly updated.
    ''' </summary>
    Public Sub AlteraProdutoLinha(ByVal qLinha As Integer)
        Try
            If troqueiProduto Then
                ' The catalogue fields are overwritten from the new product, while QCOM, vDesc,
                ' vOutro and MI keep what the row already held.
                dgvProdutos.Rows(qLinha).Cells("NProd").Value = dtProduto.Rows(0)("NProd").ToString
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("NCM").Value = dtProduto.Rows(0)("NCM").ToString.Trim
                ' CProd and CProdX both get the same trimmed code passed through ZeroFill(5).
                dgvProdutos.Rows(qLinha).Cells("CMC").Value = FormatNumber(dtProduto.Rows(0)("CMC").ToString.Trim.isNumero, 2)
                dgvProdutos.Rows(qLinha).Cells("CProd").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(qLinha).Cells("CProdX").Value = dtProduto.Rows(0)("CProd").ToString.Trim.ZeroFill(5)
                dgvProdutos.Rows(qLinha).Cells("ref").Value = dtProduto.Rows(0)("ref").ToString
                ' A non-numeric Venda value gives a unit price of 0 at four decimals instead of an
                ' error.
                dgvProdutos.Rows(qLinha).Cells("vUnCom").Value = FormatNumber(If(IsNumeric(dtProduto.Rows(0)("Venda").ToString), CDbl(dtProduto.Rows(0)("Venda").ToString), 0), 4)
                dgvProdutos.Rows(qLinha).Cells("UN").Value = dtProduto.Rows(0)("UN").ToString
                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString
                Try
                    ' A quantity of zero or less, or one that can't be converted (empty or text),
                    ' is replaced by one unit; the "1,00" literal uses a comma as the decimal
                    ' separator, matching the culture the grid expects.
                    If CDbl(dgvProdutos.Rows(qLinha).Cells("QCOM").Value) <= 0 Then
                        dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                    End If
                Catch ex As Exception
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = "1,00"
                End Try

                Try
                    ' Reformats the four numeric cells; if any one fails, the Catch resets all
                    ' four together, so a row never ends up with some of these cells reformatted
                    ' and others left raw.
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(dgvProdutos.Rows(qLinha).Cells("QCOM").Value.ToString.isNumero, 6)
                    dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(dgvProdutos.Rows(qLinha).Cells("vDesc").Value.ToString.isNumero, 1)
                    dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(dgvProdutos.Rows(qLinha).Cells("vOutro").Value.ToString.isNumero, 2)
                    dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(dgvProdutos.Rows(qLinha).Cells("MI").Value.ToString.isNumero, 2)

                Catch ex As Exception
                    ' Example: with txtQuant at 0 the quantity becomes 1 formatted to six
                    ' decimals, and vDesc, vOutro and MI are reset to 0.
                    If txtQuant = 0.0 Then
                        txtQuant = 1.0
                    End If
                    dgvProdutos.Rows(qLinha).Cells("QCOM").Value = FormatNumber(txtQuant, 6)
                    dgvProdutos.Rows(qLinha).Cells("vDesc").Value = FormatNumber(0, 1)
                    dgvProdutos.Rows(qLinha).Cells("vOutro").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(qLinha).Cells("MI").Value = FormatNumber(0, 2)
                End Try


                ' The first row of permissaoUsuario holds the current user's permissions; its
                ' Permis24 column decides whether this row's unit price may be typed over.
                If permissaoUsuario.Rows(0)("Permis24") Then
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = False
                Else
                    dgvProdutos.Rows(qLinha).Cells("vUnCom").ReadOnly = True
                End If


                Dim tp As Double = 0
                Try
                    ' The line value is the product of the qCOM, vUnCom and VDesc cells, each
                    ' parsed through isNumero; a parse failure leaves vProd, TProd and TServ
                    ' unchanged because the Catch is empty.
                    tp = CType(dgvProdutos.Rows(qLinha).Cells("qCOM").Value.ToString.isNumero, Double) * CType(dgvProdutos.Rows(qLinha).Cells("vUnCom").Value.ToString.isNumero, Double) * CType(dgvProdutos.Rows(qLinha).Cells("VDesc").Value.ToString.isNumero, Double)
                    dgvProdutos.Rows(qLinha).Cells("vProd").Value = FormatNumber(tp, 2)
                    ' Only type "M" adds the value to the TProd column; every other type goes to
                    ' TServ, so the two totals stay split by product type.
                    If dtProduto.Rows(0)("Tipo").ToString.Trim = "M" Then
                        dgvProdutos.Rows(qLinha).Cells("TProd").Value = FormatNumber(tp, 2)
                    Else
                        dgvProdutos.Rows(qLinha).Cells("TServ").Value = FormatNumber(tp, 2)
                    End If
                Catch ex As Exception

                End Try

                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(0, 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(0, 2)

                ' The row's cost, profit and federal-tax cells come from the form-level fields,
                ' not from dtProduto, so they show whatever those fields held when the call was
                ' made.
                dgvProdutos.Rows(qLinha).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT), sLblCustoTT, 0), 2)
                dgvProdutos.Rows(qLinha).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq), sLucroLiq, 0), 2)
                dgvProdutos.Rows(qLinha).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT), sValorTT, 0), 2)

                ' Writes Tipo again, trimmed, so the stored code matches the trimmed value used
                ' for the M test above.
                dgvProdutos.Rows(qLinha).Cells("Tipo").Value = dtProduto.Rows(0)("Tipo").ToString.Trim
                ' Cleared only after every step has run; an exception thrown earlier skips this
                ' line, leaves the flag set, and lets the next call rewrite the row again.
                troqueiProduto = False
            End If

        Catch ex As Exception

        End Try


    End Sub
End Class
