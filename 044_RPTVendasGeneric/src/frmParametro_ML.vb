' Collects the sales documents of a date range, optionally for one seller, works out a profit
' margin for each item and each document, and opens report forms with the results. The Load
' handler reads settings from dtConfigGeral into fields; the most important is formuladePreco,
' which picks which of three margin calculators ProcessarRelatorio calls per item. Each calculator
' also writes cost, profit and federal totals into shared Double fields. ProcessarRelatorio copies
' those totals into the item rows, then zeroes the fields before Calcula_MagemDeLucro sums them
' back for the document margin. The seller box is filled either by typing a code and pressing
' Enter or through a search dialog.
Imports System.ComponentModel
Imports Key.Entidades

Public Class frmParametro_ML
    ''' <summary>
    ''' Shared by the drag handlers of PictureBox1, NsLabel1 and SolarBarraMenu, so a drag started
    ''' on any of the three moves the borderless form the same way.
    ''' </summary>
    Dim drag As Boolean = False
    ''' <summary>
    ''' Offset from the form's left edge to the cursor, taken at MouseDown; mousey holds the same
    ''' offset for the top edge.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Settings table with CHAVE and Dados columns, filtered by key in Load and handed on to the
    ''' search dialog and the report forms.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' A single holder that every error and warning path reuses for its message box before calling
    ''' ShowDialog.
    ''' </summary>
    Private frmModalGlobal As New Form
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _ObterRelacaoFatura As Global.Vendas.BLL.ObterRelacaoFaturaBo
    Private _ObterRelacaoProdutosDocumento As Global.Vendas.BLL.ObterRelacaoProdutosDocumentoBo
    Private _ObterRelacaoProduto As Cadastro.BLL.ObterRelacaoProdutosBo
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _Cliente As Key.Entidades.Cliente
    Private _Produto As Key.Entidades.PRODUTO
    Dim dtVendedor As New DataTable
    Dim dtVenda As New DataTable
    Dim dtProdutosVenda As New DataTable
    Dim dvTodosProdutos As New DataView
    ''' <summary>
    ''' Set from configuration in Load; the shown code only assigns this field and the other rate
    ''' fields below.
    ''' </summary>
    Private OptantePeloSimplesNacional As Integer
    Private TravarMargemMinimaPromocao As Integer
    ''' <summary>
    ''' Chooses the margin formula: 1, 2 and 3 select a calculator in ProcessarRelatorio and a
    ''' branch in Calcula_MagemDeLucro. Any other value, including the default 0, keeps the source
    ''' MI and gives a document margin of 0.
    ''' </summary>
    Private formuladePreco As Integer
    Private filtroP As String
    Private dblASimples As Double
    Private sAlicPISN As Double
    Private sAlicCOFINSN As Double
    Private dblagSTPadaro As Double
    Private dblAComis As Double
    Private dblAICMSVendaDE As Double
    Private dblAICMSVendaFE As Double
    Private bc5295DE As Double
    Private bc5295FE As Double
    Private dblMAV As Double
    Private dblMAP As Double
    Private dblMPromo As Double
    Private dblMin As Double

    ''' <summary>
    ''' Scratch totals shared between methods. Each calculator overwrites them for one item, and
    ''' Calcula_MagemDeLucro adds every item of a document into them, so the caller must zero them
    ''' before that sum.
    ''' </summary>
    Private sLblCustoTT As Double = 0
    Private sValorTT As Double = 0
    Private sLucroLiq As Double = 0
    Private sLblCusto As Double = 0
    Private sSngLucro As Double = 0

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' The form moves so the cursor keeps its original offset: with the form at Left 100
            ' and the cursor at X 130, mousex is 30, and a cursor at X 200 puts Left at 170.
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Recorded in screen coordinates, the same as Cursor.Position in MouseMove, so the offset
        ' does not depend on which control was clicked.
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Public Sub New()
        ' Esta chamada é solicitada pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização depois da chamada InitializeComponent().

    End Sub

    ''' <summary>
    ''' Builds an empty table with one row per sales document. ML is left blank here and filled
    ''' later from Calcula_MagemDeLucro.
    ''' </summary>
    Public Function TabelaDetalhesVenda() As DataTable
        Dim dt As New DataTable
        Try

            dt.Columns.Add("Doc", GetType(String))
            dt.Columns.Add("DEmis", GetType(DateTime))
            dt.Columns.Add("CClifor", GetType(Int32))
            dt.Columns.Add("NClifor", GetType(String))
            dt.Columns.Add("VDoc", GetType(Double))
            dt.Columns.Add("ML", GetType(Double))
            dt.Columns.Add("CVend", GetType(Integer))
            dt.Columns.Add("NVend", GetType(String))


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Criação da Tabela Detalhes das Vendas", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        End Try
        ' On an exception the partly built table is still returned after the message is shown.
        Return dt
    End Function

    ''' <summary>
    ''' Builds the per-item schema. ProcessarRelatorio uses it both for the full item list of the
    ''' report and, through Clone, for the scratch table of a single document.
    ''' </summary>
    Public Function TabelaProdutosDaVenda() As DataTable
        Dim dt As New DataTable
        Try

            dt.Columns.Add("Doc", GetType(String))
            dt.Columns.Add("DEmis", GetType(DateTime))
            dt.Columns.Add("CClifor", GetType(Int32))
            dt.Columns.Add("NClifor", GetType(String))
            dt.Columns.Add("CProd", GetType(Int32))
            dt.Columns.Add("NProd", GetType(String))
            dt.Columns.Add("VTot", GetType(Double))
            ' Holds the item margin: the source value, or the result of the calculator chosen by
            ' formuladePreco.
            dt.Columns.Add("MI", GetType(Double))
            dt.Columns.Add("CVend", GetType(Integer))
            dt.Columns.Add("NVend", GetType(String))
            dt.Columns.Add("CMC", GetType(Double))
            dt.Columns.Add("FEDERAIS", GetType(Double))
            dt.Columns.Add("LUCRO_PRA", GetType(Double))

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Criação da Tabela Detalhes das Vendas", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Replaces the product cache with every product, fetched by calling ObterRelacaoProdutos with
    ''' an empty filter. A new empty DataView is set first, so the cache is empty rather than stale
    ''' if the fetch fails or returns Nothing.
    ''' </summary>
    Public Sub TodosProdutos()
        Dim dt_TodosProdutos As New DataTable
        dvTodosProdutos = Nothing
        dvTodosProdutos = New DataView
        Try

            _Produto = Nothing
            _Produto = New PRODUTO
            _ObterRelacaoProduto = New Cadastro.BLL.ObterRelacaoProdutosBo
            _ObterRelacaoProduto._PRODUTO = _Produto
            ' The business object reads its filter from the _PRODUTO entity assigned just above,
            ' so the entity must be attached before this call.
            dt_TodosProdutos = _ObterRelacaoProduto.ObterRelacaoProdutos("")
            If dt_TodosProdutos IsNot Nothing Then
                dvTodosProdutos = dt_TodosProdutos.ConvertDataTableParaDataView
            End If
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        Finally
            dtConfigGeral = Nothing
            Wait.BLL.Wait.Close()
            _ObterRelacaoProduto = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the whole report. It loads the catalogue if needed, then the items and the documents
    ''' of the period, and computes an item margin for each item and a margin for each document. It
    ''' then opens the report forms chosen by the option buttons. The Finally block always hides
    ''' this form, whether the report opened or failed.
    ''' </summary>
    Public Sub ProcessarRelatorio(Optional ForcarRecalculo As Boolean = False)
        Dim dv As DataView
        Try


            ' Read once here and passed on to every report form as the grouping flag.
            Dim i_agrupar As Boolean = CheckBox1.Checked

            Dim dtDetalhesVenda As DataTable = TabelaDetalhesVenda()
            Dim dtTotalProdutosVenda As DataTable = TabelaProdutosDaVenda()
            Dim dtProdutosDestaVenda As New DataTable

            ' Clone copies only the columns, so this per-document scratch table has the item
            ' schema but no rows.
            dtProdutosDestaVenda = dtTotalProdutosVenda.Clone
            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Relacionados Produtos.")
            ' The catalogue is fetched only when the cached view is empty, so repeated reports
            ' reuse it.
            If dvTodosProdutos.Count = 0 Then
                TodosProdutos()
            End If
            Wait.BLL.Wait.Close()
            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & "Processando Dados de sua Solicitação.")
            Dim iCVend As Object = Nothing
            ' The seller code is taken from the first five characters of the box, matching the
            ' zero-filled layout that ChamaFormPesquisaVendedor and txtCVend_KeyDown write. For
            ' example, "00012" followed by two spaces and a name gives 12, and a blank or
            ' non-numeric start gives 0.
            If txtCVend.Text.Trim <> "" Then
                If IsNumeric(txtCVend.Text.Trim.Left(5)) Then
                    iCVend = Val(txtCVend.Text.Trim.Left(5))
                Else
                    iCVend = 0
                End If
            Else
                iCVend = 0
            End If

            Dim strFiltro As String = ""

            Dim dvProdutosDaVenda As New DataView

            _ObterRelacaoProdutosDocumento = New Global.Vendas.BLL.ObterRelacaoProdutosDocumentoBo
            ' Fetches every document item of the period once. Each document then narrows the same
            ' view with a RowFilter, so there is no query per document.
            Me.dtProdutosVenda = _ObterRelacaoProdutosDocumento.ObterRelacaoProdutosDocumentos _
                    ("", dtFim.Value, dtIni.Value, 0, 0, 0, 0, 0, , , False, "", Nothing)
            dvProdutosDaVenda = dtProdutosVenda.ConvertDataTableParaDataView

            _ObterRelacaoFatura = New Global.Vendas.BLL.ObterRelacaoFaturaBo
            Me.dtVenda = _ObterRelacaoFatura.ObterRelacaoFatura(Global.Vendas.BLL.ObterRelacaoFaturaBo.TipoDoc.Pedido,
                                                                Global.Vendas.BLL.ObterRelacaoFaturaBo.TipoVenda.Normal,
                                                                Global.Vendas.BLL.ObterRelacaoFaturaBo.Canceladas.NaoCanceladas,
                                                                dtIni.Value, dtFim.Value, "", 2, 0, "", "", 9, iCVend, True, "", 0, "", True, 0, False, "")
            ' An empty result raises the fatura exception so that its own Catch shows the no-data
            ' message.
            If dtVenda.Rows.Count = 0 Then
                Wait.BLL.Wait.Close()
                Throw New Global.Vendas.BLL.ObterRelacaoFaturaExceptions
            End If

            dv = New DataView(dtVenda)
            ' Sorting by seller code fixes the order in which document rows are added, so the
            ' report tables come out grouped by seller.
            dv.Sort = "CVend  ASC"
            dtVenda = dv.ToTable

            'aqui o resultado da tabela:
            'Doc, DEmis, CClifor, NClifor,VDoc, ML

            For Each dr As DataRow In dtVenda.Rows
                Dim sDoc = dr("Doc").ToString

                ' Rows without a document number are skipped and get no detail row.
                If sDoc.Trim = "" Then Continue For

                Dim drv As DataRow = dtDetalhesVenda.NewRow
                drv("Doc") = sDoc
                drv("DEmis") = FormatDateTime(dr("DEmis").ToString, DateFormat.ShortDate)
                drv("CClifor") = dr("CClifor").ToString
                drv("NClifor") = dr("NClifor").ToString
                drv("VDoc") = FormatNumber(dr("VDoc").ToString, 2)
                drv("CVend") = dr("CVend").ToString
                drv("NVend") = dr("NVend").ToString

                ' Items are matched by both client and document number. CInt here fails on a
                ' non-numeric CClifor, and the outer Catch then reports that error.
                strFiltro = "CClifor = " & CInt(drv("CClifor").ToString)
                strFiltro &= " and Doc ='" & sDoc & "'"

                dvProdutosDaVenda.RowFilter = strFiltro
                Me.dtProdutosVenda = dvProdutosDaVenda.ToTable
                dv = New DataView(dtProdutosVenda)
                dv.Sort = "CProd  ASC"
                dtProdutosVenda = dv.ToTable
                ' Emptied for each document so that Calcula_MagemDeLucro below sums only this
                ' document's items.
                dtProdutosDestaVenda.Rows.Clear()

                If dtProdutosVenda.Rows.Count > 0 Then
                    For Each dr1 As DataRow In dtProdutosVenda.Rows
                        Dim drv1 As DataRow = dtTotalProdutosVenda.NewRow

                        drv1("Doc") = sDoc
                        drv1("DEmis") = FormatDateTime(drv("DEmis").ToString, DateFormat.ShortDate)
                        drv1("CClifor") = dr("CClifor").ToString
                        drv1("NClifor") = dr("NClifor").ToString
                        drv1("CVend") = dr("CVend").ToString
                        drv1("NVend") = dr("NVend").ToString
                        drv1("VTot") = FormatNumber(dr1("VTot").ToString, 2)
                        drv1("CProd") = dr1("CProd").ToString
                        drv1("NProd") = dr1("NProd").ToString
                        ' Count reflects the current RowFilter, so if the previous product filter
                        ' matched nothing, the catalogue is reloaded into a new unfiltered view.
                        If dvTodosProdutos.Count = 0 Then
                            TodosProdutos()
                        End If

                        filtroP = "CProd = " & drv1("CProd").ToString.Trim
                        ' From here on, row 0 of the view is the catalogue entry for this product,
                        ' which the calculators and the CMC column below depend on.
                        dvTodosProdutos.RowFilter = filtroP
                        Dim dblMargemLucro As Double = 0
                        If Not String.IsNullOrEmpty(dr1("MI").ToString) Then
                            dblMargemLucro = CDbl(dr1("MI").ToString)
                        End If


                        ' The calculators receive the item's VUn1 rounded to two places, and each
                        ' one also overwrites sValorTT and sLucroLiq, which fill FEDERAIS and
                        ' LUCRO_PRA just below.
                        Select Case formuladePreco

                            Case 2
                                dblMargemLucro = Marge_Lucro_Unitaria_SEBRAE(FormatNumber(dr1("VUn1").ToString, 2), dvTodosProdutos)
                            Case 1
                                'Margem de Lucro Por Item
                                dblMargemLucro = Margem_Lucro_Unitaria(FormatNumber(dr1("VUn1").ToString, 2), dvTodosProdutos)

                            Case 3
                                dblMargemLucro = Margem_Lucro_Norlerel(FormatNumber(dr1("VUn1").ToString, 2), dvTodosProdutos)

                        End Select

                        ' With formuladePreco outside 1 to 3, no calculator runs and this is the
                        ' MI read from the item source.
                        drv1("MI") = FormatNumber(dblMargemLucro, 2)

                        ' The unit CMC comes from the catalogue entry, not from the sale item.
                        drv1("CMC") = FormatNumber(dvTodosProdutos(0).Row("CMC").ToString, 2)
                        drv1("FEDERAIS") = FormatNumber(sValorTT, 2)
                        drv1("LUCRO_PRA") = FormatNumber(sLucroLiq, 2)
                        dtTotalProdutosVenda.Rows.Add(drv1)

                        ' A copy of the same item goes into the per-document scratch table, which
                        ' feeds the document margin.
                        Dim drv2 = dtProdutosDestaVenda.NewRow
                        'INFORMAÇÕES PARA DETALHAMENTO DO RATEIO
                        drv2("Doc") = sDoc
                        drv2("DEmis") = FormatDateTime(drv("DEmis").ToString, DateFormat.ShortDate)
                        drv2("CClifor") = dr("CClifor").ToString
                        drv2("NClifor") = dr("NClifor").ToString
                        drv2("CVend") = dr("CVend").ToString
                        drv2("NVend") = dr("NVend").ToString
                        drv2("VTot") = FormatNumber(dr1("VTot").ToString, 2)
                        drv2("CProd") = dr1("CProd").ToString
                        drv2("NProd") = dr1("NProd").ToString
                        drv2("MI") = FormatNumber(dblMargemLucro, 2)

                        drv2("CMC") = FormatNumber(dvTodosProdutos(0).Row("CMC").ToString, 2)
                        drv2("FEDERAIS") = FormatNumber(sValorTT, 2)
                        drv2("LUCRO_PRA") = FormatNumber(sLucroLiq, 2)
                        dtProdutosDestaVenda.Rows.Add(drv2)
                    Next
                Else
                    drv("ML") = 0
                End If
                ' Calcula_MagemDeLucro adds into these fields instead of assigning them, so they
                ' are zeroed here first. Otherwise the last item's values would be counted twice.
                sLblCustoTT = 0
                sLucroLiq = 0
                sValorTT = 0
                sSngLucro = 0
                sSngLucro = 0
                ' The document margin is always set from this document's items, after both the
                ' branch with items and the branch without them.
                drv("ML") = FormatNumber(Calcula_MagemDeLucro(dtProdutosDestaVenda), 2)
                dtDetalhesVenda.Rows.Add(drv)
            Next
            'Margem de Lucro Por VENDEDOR

            Dim dtVendedoresOperacao As New DataTable
            dtVendedoresOperacao.Columns.Add("CVend", GetType(Integer))
            dtVendedoresOperacao.Columns.Add("NVend", GetType(String))
            dtVendedoresOperacao.Columns.Add("VTot", GetType(Double))
            dtVendedoresOperacao.Columns.Add("ML", GetType(Double))

            ' Each selected view gets its own form, built with the same document table and item
            ' table. The forms are shown without a modal wait, and this form is hidden in Finally.
            If optDetalhado.Checked Then
                Dim formdetalhado As New frmPrinterMLD
                formdetalhado.executavelUninfe = executavelUninfe
                formdetalhado = New frmPrinterMLD(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relatório de ", "Margem de Lucro em Vendas. ", "Margem de Lucro em Vendas", IIf(optSim.Checked = True, True, False), "Margem de Lucro : " & dtIni.Text & "-" & dtFim.Value, dtDetalhesVenda, dtConfigGeral, dtIni.Text, dtFim.Value, txtCVend.Text.Trim, dtTotalProdutosVenda, Nothing, i_agrupar)
                ShowInTaskbar = False
                formdetalhado.Show()
            End If
            If optAgrupado.Checked Then
                Dim frmagrupado As New frmPrinterML
                frmagrupado.executavelUninfe = executavelUninfe
                frmagrupado = New frmPrinterML(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relatório de ", "Margem de Lucro em Vendas. ", "Margem de Lucro em Vendas", IIf(optSim.Checked = True, True, False), "Margem de Lucro : " & dtIni.Text & "-" & dtFim.Value, dtDetalhesVenda, dtConfigGeral, dtIni.Text, dtFim.Value, txtCVend.Text.Trim, dtTotalProdutosVenda, Nothing, i_agrupar)
                ShowInTaskbar = False
                frmagrupado.Show()
            End If
            If optGrafico.Checked Then
                Dim frmG As New frmPrinterMLG
                frmG.executavelUninfe = executavelUninfe
                frmG = New frmPrinterMLG(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relatório de ", "Margem de Lucro em Vendas. ", "Margem de Lucro em Vendas", IIf(optSim.Checked = True, True, False), "Margem de Lucro : " & dtIni.Text & "-" & dtFim.Value, dtDetalhesVenda, dtConfigGeral, dtIni.Text, dtFim.Value, txtCVend.Text.Trim, dtTotalProdutosVenda, Nothing, i_agrupar)
                ShowInTaskbar = False
                frmG.Show()
            End If

        Catch ex As Global.Vendas.BLL.ObterRelacaoFaturaExceptions
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não Conseguimos processar os dados para Consulta Solicitada.", Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        Finally
            dv = Nothing
            _ObterRelacaoProdutosDocumento = Nothing
            _ObterRelacaoFatura = Nothing
            Wait.BLL.Wait.Close()
            GC.Collect()
            ' Runs after success and after any error, so the parameter form disappears either way.
            Me.Hide()
        End Try

    End Sub

    ''' <summary>
    ''' Margin of one item through ObterMargemDeLucroBo, with fixed inputs of tax type 1, inside the
    ''' state, and quantity 1. Every rate comes from row 0 of the filtered catalogue view, and
    ''' non-numeric CMC, ART, Fabrica and ICMS values become 0. On an exception it returns 0 and
    ''' leaves the shared totals as they were.
    ''' </summary>
    Public Function Margem_Lucro_Unitaria(_txtVTotProd As Double, dvTodosProdutos As DataView) As Double
        Dim dCalculo As Double = 0

        Try

            Dim _margemLucroBol As New Cadastro.BLL.ObterMargemDeLucroBo
            _margemLucroBol.TIPO_TRIBUTAACAO = 1
            _margemLucroBol.FORAESTADO = False
            _margemLucroBol.quantidade = 1

            _margemLucroBol.CUSTO = FormatNumber(If(IsNumeric(dvTodosProdutos(0).Row("CMC").ToString), CDbl(dvTodosProdutos(0).Row("CMC").ToString), 0), 2)
            ' The caller passes the item's VUn1 value.
            _margemLucroBol.total = _txtVTotProd 'aqui entra o total do item
            Dim old_total = _margemLucroBol.CUSTO
            _margemLucroBol.b5291DE = FormatNumber(If(IsNumeric(dvTodosProdutos(0).Row("ART").ToString), CDbl(dvTodosProdutos(0).Row("ART").ToString), 0), 2)
            ' The same ART value is used for both in-state and out-of-state bases.
            _margemLucroBol.b5291FE = _margemLucroBol.b5291DE

            _margemLucroBol.FABRICA = If(IsNumeric(dvTodosProdutos(0).Row("Fabrica").ToString), CDbl(dvTodosProdutos(0).Row("Fabrica").ToString), 0)

            _margemLucroBol.ICMSC = If(IsNumeric(dvTodosProdutos(0).Row("AICMSC").ToString), CDbl(dvTodosProdutos(0).Row("AICMSC").ToString), 0)
            _margemLucroBol.ICMSD = If(IsNumeric(dvTodosProdutos(0).Row("AICMSD").ToString), CDbl(dvTodosProdutos(0).Row("AICMSD").ToString), 0)
            _margemLucroBol.FEDERAIS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvTodosProdutos(0).Row("AIF").ToString)
            _margemLucroBol.COMISSAO = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvTodosProdutos(0).Row("AComis").ToString)
            ' The federal rates are grouped before CALCULA_ML runs, which is the order the
            ' business object is called in here.
            _margemLucroBol.AGRUPA_FEDERAIS()
            _margemLucroBol.CALCULA_ML()

            dCalculo = FormatNumber(_margemLucroBol.MARGEM_DE_LUCRO, 2)
            ' These three results become the item's CMC total, LUCRO_PRA and FEDERAIS through the
            ' shared fields that ProcessarRelatorio reads after the call.
            sLblCustoTT = _margemLucroBol.CUSTO
            sLucroLiq = _margemLucroBol.VALOR_LUCRO
            sValorTT = _margemLucroBol.VALOR_FEDERAIS
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        End Try

        Return dCalculo
    End Function

    ''' <summary>
    ''' Margin of one item with the Norlerel formula. The sale price goes into FABRICA. Like the
    ''' other two, it sets the cost, profit and federal totals as a side effect and returns 0 on an
    ''' exception.
    ''' </summary>
    Public Function Margem_Lucro_Norlerel(_txtVTotProd As Double, dvTodosProdutos As DataView) As Double
        ' Unlike the other inputs, Aoutro is converted with CDbl and no numeric check, so a
        ' non-numeric value ends in the Catch and the method returns 0.
        Dim dCalculo As Double = 0

        Try
            Dim objMargemLucroNorlerelBo As New Cadastro.BLL.AlterarPrecodeVenda_Norlerel
            objMargemLucroNorlerelBo.CUSTO = FormatNumber(If(IsNumeric(dvTodosProdutos(0).Row("CMC").ToString), CDbl(dvTodosProdutos(0).Row("CMC").ToString), 0), 2)
            objMargemLucroNorlerelBo.ICMSD = If(IsNumeric(dvTodosProdutos(0).Row("AICMSD").ToString), CDbl(dvTodosProdutos(0).Row("AICMSD").ToString), 0)
            objMargemLucroNorlerelBo.FEDERAIS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvTodosProdutos(0).Row("AIF").ToString)
            objMargemLucroNorlerelBo.COMISSAO = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvTodosProdutos(0).Row("AComis").ToString)
            objMargemLucroNorlerelBo.FABRICA = _txtVTotProd
            objMargemLucroNorlerelBo.Outros = CDbl(dvTodosProdutos(0).Row("Aoutro").ToString)
            ' CST is passed as text.
            objMargemLucroNorlerelBo.CST = dvTodosProdutos(0).Row("CST").ToString

            dCalculo = 0
            dCalculo = objMargemLucroNorlerelBo.MargemDeLucroIndividual()
            dCalculo = FormatNumber(dCalculo, 2)
            sLblCustoTT = objMargemLucroNorlerelBo.CUSTO
            sLucroLiq = objMargemLucroNorlerelBo.LUCRO_PRA
            sValorTT = objMargemLucroNorlerelBo.VALOR_FEDERAIS

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        End Try

        Return dCalculo
    End Function

    ''' <summary>
    ''' Same pattern as the other calculators, using AlterarPrecoVenda_SebraeBo. The price goes both
    ''' into VALOR_PRAZO and into the ObterMargemdoItem argument. On an exception it returns 0 with
    ''' the shared totals unchanged.
    ''' </summary>
    Public Function Marge_Lucro_Unitaria_SEBRAE(_txtVTotProd As Double, dvTodosProdutos As DataView) As Double
        Dim dCalculo As Double = 0

        Try
            Dim objMargemLucroNorlerelBo As New Cadastro.BLL.AlterarPrecoVenda_SebraeBo

            objMargemLucroNorlerelBo.CMC = FormatNumber(If(IsNumeric(dvTodosProdutos(0).Row("CMC").ToString), CDbl(dvTodosProdutos(0).Row("CMC").ToString), 0), 2)
            objMargemLucroNorlerelBo.ICMSC = FormatNumber(If(IsNumeric(dvTodosProdutos(0).Row("AICMSC").ToString), CDbl(dvTodosProdutos(0).Row("AICMSC").ToString), 0), 2)
            objMargemLucroNorlerelBo.ICMSD = If(IsNumeric(dvTodosProdutos(0).Row("AICMSD").ToString), CDbl(dvTodosProdutos(0).Row("AICMSD").ToString), 0)
            objMargemLucroNorlerelBo.FEDERAIS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvTodosProdutos(0).Row("AIF").ToString)
            objMargemLucroNorlerelBo.OUTROS = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvTodosProdutos(0).Row("AOutro").ToString)
            objMargemLucroNorlerelBo.COMISSAO = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dvTodosProdutos(0).Row("AComis").ToString)
            objMargemLucroNorlerelBo.VALOR_PRAZO = _txtVTotProd

            dCalculo = 0
            dCalculo = objMargemLucroNorlerelBo.ObterMargemdoItem(_txtVTotProd)
            dCalculo = FormatNumber(dCalculo, 2)
            ' The results go to the shared totals from CMC, LUCRO_PRA and FEDERAIS.
            sLblCustoTT = objMargemLucroNorlerelBo.CMC
            sLucroLiq = objMargemLucroNorlerelBo.LUCRO_PRA
            sValorTT = objMargemLucroNorlerelBo.FEDERAIS

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        End Try

        Return dCalculo
    End Function

    ''' <summary>
    ''' Document margin from the item rows of one document. It adds VTot into a local total and adds
    ''' CMC, LUCRO_PRA and FEDERAIS into the shared fields, which the caller zeroes first. It then
    ''' applies the formula chosen by formuladePreco. With any other formula value the result stays
    ''' 0.
    ''' </summary>
    Public Function Calcula_MagemDeLucro(dt As DataTable) As Double
        Dim valor As Double = 0
        Try

            Dim dblTotVenda As Double = 0
            For Each dr As DataRow In dt.Rows
                ' Items with a blank CMC are left out of every sum.
                If dr("CMC").ToString = "" Then
                    Continue For
                Else
                    dblTotVenda += CDbl(dr("VTot").ToString)
                    sLblCustoTT += CDbl(dr("CMC").ToString)
                    sLucroLiq += CDbl(dr("LUCRO_PRA").ToString)
                    sValorTT += CDbl(dr("FEDERAIS").ToString)
                End If
            Next

            Select Case formuladePreco

                ' Profit over sales. Items with VTot 100 and 50 and LUCRO_PRA 15 and 7.5 give 22.5
                ' / 150 * 100 = 15.
                Case 2
                    'Marge Lucro Unitaria SEBRAE
                    sSngLucro = ((sLucroLiq) / dblTotVenda) * 100
                    valor = FormatNumber(sSngLucro, 2)

                ' Profit minus federal taxes, over cost. LUCRO_PRA 30, FEDERAIS 10 and CMC 80 give
                ' (30 - 10) / 80 * 100 = 25.
                Case 1
                    'Margem de Lucro Por Item
                    sSngLucro = ((sLucroLiq) - sValorTT)
                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                    valor = FormatNumber(sSngLucro, 2)

                ' Profit over cost. LUCRO_PRA 20 with CMC 80 gives 25.
                Case 3
                    sSngLucro = (sLucroLiq)
                    sSngLucro = (sSngLucro / sLblCustoTT) * 100
                    valor = FormatNumber(sSngLucro, 2)

            End Select

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado .", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        End Try

        Return valor
    End Function

    ''' <summary>
    ''' Raises Opacity in steps of 0.5, giving 0, 0.5 and 1.0. The loop stops when the value reaches
    ''' 1.5, so the form ends fully opaque after three repaints.
    ''' </summary>
    Public Sub fade_in()
        Dim dblValue As Double = 0
        Do


            Me.Opacity = dblValue
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            dblValue = dblValue + 0.5
        Loop While dblValue <= 1.1
    End Sub

    ''' <summary>
    ''' Looks up a person of type "FUN" with the given code and stores the result in dtVendedor.
    ''' Codes of zero or below skip the lookup and leave dtVendedor as it was. A Nothing result
    ''' raises the clients exception, which shows the support message.
    ''' </summary>
    Public Sub RelacaoVendedor(CClifor As Integer)

        Try

            If Val(CClifor) > 0 Then
                _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
                _Pessoa = New Key.Entidades.Pessoa
                _Cliente = New Key.Entidades.Cliente
                _Funcionario = New Key.Entidades.Funcionario
                _Fornecedor = New Key.Entidades.Fornecedor
                _Pessoa.IdClifor = CClifor
                _Pessoa.Tipo = "FUN"

                ' The business object reads the person filter from these attached entities, so
                ' they are set before ObterRelacaoClientes runs.
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                If dtVendedor Is Nothing Then
                    Throw New Cadastro.BLL.ObterRelacaoClientesExceptions
                End If

            End If
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the person search dialog, and if a code was chosen, writes it into the seller box as
    ''' five zero-filled digits, two spaces and the name. That is the layout the Left(5) parsing in
    ''' ProcessarRelatorio and txtCVend_KeyDown expects.
    ''' </summary>
    Public Sub ChamaFormPesquisaVendedor()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            oFormPessoa.bloquarVisaoClientesBloqueados = 1  'Tipo: 1-Bloqueia visão para que usuário tente imprimir informações pra clientes bloqueados.

            Wait.BLL.Wait.Close()
            ' The Wait window is closed before this modal dialog so it does not stay over the
            ' search form.
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then

                txtCVend.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                ' The seller lookup runs only when no seller table is loaded. txtCVend_TextChanged
                ' empties it when the box is cleared, so a fresh choice after clearing triggers
                ' the lookup again.
                If dtVendedor Is Nothing OrElse dtVendedor.Rows.Count = 0 Then
                    RelacaoVendedor(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.ToString.Trim, 5))
                End If

            End If
            ' Focus moves to the print button on the next timer tick rather than right away, after
            ' the dialog has closed.
            tm2.Enabled = True

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        btnImprimir.Focus()
    End Sub

    ''' <summary>
    ''' On Enter, a positive five-digit prefix is looked up as a seller and the box is rewritten in
    ''' the standard layout. If nothing is found, a warning is shown and the box is cleared. A blank
    ''' box opens the search dialog instead.
    ''' </summary>
    Private Sub txtCVend_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCVend.KeyDown
        If e.KeyCode = Keys.Enter Then

            Dim iVendedor As Integer = 0

            If txtCVend.Text.Trim <> "" Then
                Try


                    If Val(txtCVend.Text.Trim.Left(5)) > 0 Then
                        iVendedor = CInt(Val(txtCVend.Text.Trim.Left(5)))
                        RelacaoVendedor(iVendedor)
                        ' dtVendedor is the table that RelacaoVendedor just set, and its first row
                        ' is taken as the seller.
                        If dtVendedor.Rows.Count > 0 Then
                            txtCVend.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtVendedor.Rows(0)("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0)("NClifor").ToString
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Este não é um VENDEDOR.", "Para fazer este procedimento você precisa selecionar um funcionário que tenha vínculos na empresa como vendedor." & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", Solar.Core.MetroMessageBox.Tipo.Warning)
                            frmModalGlobal.ShowDialog()
                            txtCVend.Text = ""
                            txtCVend.Enabled = True

                        End If
                        tm2.Enabled = True
                    Else
                        If Val(txtCVend.Text.Trim.Left(5)) > 0 Then
                            ChamaFormPesquisaVendedor()
                        Else
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes um Vendedor.", Solar.Core.MetroMessageBox.Tipo.Warning)
                            frmModalGlobal.ShowDialog()

                        End If
                    End If

                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Tipo.Critical)
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                ChamaFormPesquisaVendedor()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the box also empties the loaded seller rows, which lets ChamaFormPesquisaVendedor
    ''' look the seller up again.
    ''' </summary>
    Private Sub txtCVend_TextChanged(sender As Object, e As EventArgs) Handles txtCVend.TextChanged
        If txtCVend.Text.Trim = "" Then
            dtVendedor.Rows.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Enter moves on from the start date to the end date, and dtFim_KeyDown moves from there to
    ''' the print button.
    ''' </summary>
    Private Sub dtIni_KeyDown(sender As Object, e As KeyEventArgs) Handles dtIni.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        Me.Dispose()
    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnImprimir.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Started from Load on a worker thread; the body only constructs a frmPrinterML, which is not
    ''' kept.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim frm As New frmPrinterML
    End Sub

    ''' <summary>
    ''' Runs the report with the default ForcarRecalculo value of False.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ProcessarRelatorio()

    End Sub

    ''' <summary>
    ''' Enabled at the end of Load, so the seller box gets focus once the form is showing.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtCVend.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Sets both dates to today and reads each setting by filtering the same DataView by CHAVE. A
    ''' missing key leaves the field at its default. Keys read with CDbl or CInt instead of isNumero
    ''' expect numeric Dados, and Load has no handler for a failed conversion.
    ''' </summary>
    Private Sub frmParametro_ML_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dtIni.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        dtFim.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        Dim dv As New DataView(dtConfigGeral)
        Dim strFiltro As String = "CHAVE = 202"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            ' isNumero is used to turn Dados into a number here and for the next few keys.
            dblASimples = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dv.Item(0).Row("Dados").ToString)
        End If

        strFiltro = "CHAVE = 1107"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            sAlicPISN = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dv.Item(0).Row("Dados").ToString)
        End If

        strFiltro = "CHAVE = 1109"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            sAlicCOFINSN = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dv.Item(0).Row("Dados").ToString)
        End If


        strFiltro = "CHAVE = 213"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            dblagSTPadaro = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dv.Item(0).Row("Dados").ToString)
        End If

        strFiltro = "CHAVE = 204"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            dblAComis = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(dv.Item(0).Row("Dados").ToString)
        End If

        strFiltro = "CHAVE = 120"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            ' Only a value of 1 sets the flag, and any other value leaves it at 0.
            If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                OptantePeloSimplesNacional = 1
            End If
        End If

        strFiltro = "CHAVE = 211"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            dblAICMSVendaDE = FormatNumber(CDbl(dv.Item(0).Row("Dados").ToString), 2)
        End If

        strFiltro = "CHAVE = 379"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            dblAICMSVendaFE = FormatNumber(CDbl(dv.Item(0).Row("Dados").ToString), 2)
        End If

        strFiltro = "CHAVE = 125"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            bc5295DE = FormatNumber(CDbl(dv.Item(0).Row("Dados").ToString), 2)
        End If

        strFiltro = "CHAVE = 126"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            bc5295FE = FormatNumber(CDbl(dv.Item(0).Row("Dados").ToString), 2)
        End If

        strFiltro = "CHAVE = 207"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            dblMAV = CDbl(dv.Item(0).Row("Dados").ToString)
        End If

        strFiltro = "CHAVE = 208"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            dblMAP = CDbl(dv.Item(0).Row("Dados").ToString)
        End If

        strFiltro = "CHAVE = 209"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            dblMin = CDbl(dv.Item(0).Row("Dados").ToString)
        End If

        strFiltro = "CHAVE = 210"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            dblMPromo = CDbl(dv.Item(0).Row("Dados").ToString)
        End If

        strFiltro = "CHAVE = 563"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            ' Values 1 to 4 are kept as they are, and any other number maps to 0.
            If CInt(dv.Item(0).Row("Dados").ToString) = 1 Then
                TravarMargemMinimaPromocao = 1
            ElseIf CInt(dv.Item(0).Row("Dados").ToString) = 2 Then
                TravarMargemMinimaPromocao = 2
            ElseIf CInt(dv.Item(0).Row("Dados").ToString) = 3 Then
                TravarMargemMinimaPromocao = 3
            ElseIf CInt(dv.Item(0).Row("Dados").ToString) = 4 Then
                TravarMargemMinimaPromocao = 4
            Else
                TravarMargemMinimaPromocao = 0
            End If
        End If

        strFiltro = "CHAVE = 592"
        dv.RowFilter = strFiltro
        If dv.Count > 0 Then
            ' Only a positive value replaces the default 0, which decides the formula used in
            ' ProcessarRelatorio and Calcula_MagemDeLucro.
            If CInt(dv.Item(0).Row("Dados").ToString) > 0 Then
                formuladePreco = CInt(dv.Item(0).Row("Dados").ToString)
            End If
        End If


        ' A shared property, so cross-thread checks are turned off for all controls in the
        ' process, not only this form, before the worker starts.
        Control.CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        lblUsuario.Text &= usuario.NUsuario.ToString

        Dim version As Version = My.Application.Info.Version
        ' The version shown is that of the executing assembly, followed by the logged-in company's
        ' CGC and Fant.
        lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        version = Nothing

        ' The fade runs inside Load, before the form is first shown, and tm1 then moves focus to
        ' the seller box.
        fade_in()

        tm1.Enabled = True

    End Sub
End Class
