' Loads product rows into the gridNF grid and reads stored configuration values into the form's
' text boxes. Relaciona chooses one of three queries from cboFiltrar: a product list, purchase
' entries in a date range, or the products of one document. It then feeds each result row through
' AdcionaProdutosnoGrid into dtProdutosDGV while the Pb progress bar advances. Loading depends on
' form-level state that the rest of the class also uses: dtProduto, rowNew and dtProdutosDGV, plus
' the manter flag (keep existing rows) and the parar flag (stop early). CarregaConfiguracao sets
' the starting filter, dates and formula and fills the rate boxes from the dv view, and the event
' handlers number grid rows, move focus once and close the form.
#Region " Imports "
Imports System.Data.OleDb
Imports System.Math
Imports System.Threading
Imports Compras.BLL
Imports Cadastro.BLL

Imports Key.BLL
Imports Vendas.BLL
Imports View.Cadastros
Imports Solar.Rotinas.DataGridMultiColumn
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Formatacao_Campos
Imports Key.Mensagens
Imports View.Funcoes
#End Region

Partial Public Class frmCalcularPreco
    Inherits System.Windows.Forms.Form

#Region " Controles "

#End Region

#Region " Declarações "

#End Region

#Region " Rotinas de importação da NFe "

    Public Sub Relaciona()

#Region " Variaveis "
        Dim o_RelacaoProdutosBo As New ObterRelacaoProdutos_2Bo
#End Region

        Try
            ' Each filter reads at most the first five characters of its box and converts them
            ' with Val, so "00012 - NAME" yields 12 and an empty box yields 0, which the queries
            ' receive as the filter value.
            Dim prm_GrupoNota As Integer = Val(ExtencaoSolar.Left(CType(txtGrupo, TextBox).Text.Trim, 5))
            Dim prm_SubGrupoNota As Integer = Val(ExtencaoSolar.Left(CType(txtSubGrupo, TextBox).Text.Trim, 5))
            Dim prm_SecaoNota As Integer = Val(ExtencaoSolar.Left(CType(txtSecao, TextBox).Text.Trim, 5))
            Dim prm_ProdutoNota As Integer = Val(ExtencaoSolar.Left(CType(txtCProd, TextBox).Text.Trim, 5))

            'Relação de Produtos
            If cboFiltrar.SelectedIndex = 2 Then
                ' Index 2 lists products directly. This query runs before the grid is cleared, so
                ' if it throws, the Catch below is reached with the existing rows still in place.
                dtProduto = o_RelacaoProdutosBo.ObterRelacaoProdutos(LinhaConexao, "", prm_ProdutoNota, "", "", "", "", "M", prm_GrupoNota, prm_SubGrupoNota, prm_SecaoNota, False, "",
                                                                     "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                ' When manter is False the previous rows are discarded first; otherwise the new
                ' rows are appended after those already loaded.
                If manter = False Then
                    'Limpando o Grid
                    Try
                        gridNF.Rows.Clear()
                        gridNF.Refresh()
                    Catch ex As Exception
                        ' Rows.Clear throws on a grid bound to a data source. In that case the
                        ' rows are emptied through a DataTable obtained from the grid, which is
                        ' then rebound.
                        Dim dt As New DataTable
                        dt = GetDataTableFromDataGridView(gridNF)
                        dt.Clear()
                        gridNF.DataSource = dt
                    End Try

                    VerificaDadosDataGrid()
                End If

                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1
                Pb.Maximum = dtProduto.Rows.Count
                Pb.DisplayFormat = "{0}% Carregando Produtos !!!"
                Pb.Visible = True

                Dim iCont As Integer = 0

                ' The row itself is not passed on; AdcionaProdutosnoGrid gets the position iCont,
                ' and rowNew is a form-level field created just before the call and added just
                ' after it, so the call works on that shared row.
                For Each row As DataRow In dtProduto.Rows

                    ' parar is checked before each row. Because DoEvents lets queued UI events run
                    ' between rows, anything that sets it during loading ends the loop after the
                    ' current row.
                    If parar = True Then Exit For

                    rowNew = dtProdutosDGV.NewRow
                    AdcionaProdutosnoGrid(iCont)
                    dtProdutosDGV.Rows.Add(rowNew)

                    ' AcceptChanges marks each added row as unchanged at once, so dtProdutosDGV
                    ' keeps no pending Added rows.
                    dtProdutosDGV.AcceptChanges()

                    ' A full bar restarts at zero before stepping instead of staying at the
                    ' maximum.
                    If Pb.Value = Pb.Maximum Then Pb.Value = 0
                    Pb.PerformStep()
                    iCont += 1
                    ' DoEvents keeps the form responsive and repaints the bar during a long load,
                    ' at the cost of letting other handlers run in the middle of the loop.
                    Application.DoEvents()
                Next

                'Relação Por Entradas
            ElseIf cboFiltrar.SelectedIndex = 0 Then

                If manter = False Then
                    'Limpando o Grid
                    Try
                        gridNF.Rows.Clear()
                        gridNF.Refresh()
                    Catch ex As Exception
                        Dim dt As New DataTable
                        dt = GetDataTableFromDataGridView(gridNF)
                        dt.Clear()
                        gridNF.DataSource = dt
                    End Try

                    VerificaDadosDataGrid()
                End If

                ' dtEntradas is replaced with an empty table before the lookup, so a failed lookup
                ' leaves it empty rather than holding results from an earlier run.
                dtEntradas = Nothing
                dtEntradas = New DataTable
                dtEntradas.Clear()

                Dim prm_DOCUMENTO As String = CType(txtParametro, TextBox).Text.Trim
                Dim prm_Cliente As String = CType(txtNClifor, TextBox).Text.Trim

                _ObterRelacaoProdutosEntradas = New ObterRelacaoProdutosEntradasBo
                ' Index 0 lists products from entries between the two date pickers, narrowed by
                ' the supplier text, the document text and the numeric filters.
                dtProduto = _ObterRelacaoProdutosEntradas.ObterRelacaoProdutosEntradas(dtInicio.Value, dtFim.Value, prm_Cliente, prm_DOCUMENTO, 0,
                                                                                       prm_GrupoNota, prm_SubGrupoNota, prm_SecaoNota, prm_ProdutoNota, "")

                _ObterEntradas = New ObterRelacaoComprasBo
                ' The purchase lookup uses the supplier code and document of the first product row
                ' only. When dtProduto is empty, Rows(0) throws, and that error (like any error
                ' from the lookup) is turned into the "no results, widen the period" message shown
                ' by the outer Catch.
                Try
                    ' Both dates are passed as short-date strings in the current culture, not as
                    ' Date values.
                    dtEntradas = _ObterEntradas.ObterRelacaoCompras(FormatDateTime(dtInicio.Value, DateFormat.ShortDate), FormatDateTime(dtFim.Value, DateFormat.ShortDate),
                                                                    ObterRelacaoComprasBo.oQueBuscar.ENTRADAS,
                                                                    "", Val(dtProduto.Rows(0).Item("CClifor").ToString.Trim), False,
                                                                    0, dtProduto.Rows(0).Item("Doc").ToString.Trim, 0, "", "", "", 0, "", "", "DEmis", "")
                Catch ex As Exception
                    Throw New Exception("Não encontramos resultados para sua pesquisa." & vbNewLine &
                                        "Talvez seja necessário aumentar o período de busta.")
                End Try

                _ObterEntradas = Nothing

                Dim iCont As Integer = 0

                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1
                Pb.Maximum = dtProduto.Rows.Count
                Pb.DisplayFormat = "{0}% Carregando Produtos !!!"
                Pb.Visible = True

                For Each dtrow As DataRow In dtProduto.Rows

                    ' Same stop check, progress handling and shared rowNew use as the product-list
                    ' loop above.
                    If parar = True Then Exit For

                    rowNew = dtProdutosDGV.NewRow
                    AdcionaProdutosnoGrid(iCont)
                    dtProdutosDGV.Rows.Add(rowNew)

                    dtProdutosDGV.AcceptChanges()

                    iCont += 1

                    If Pb.Value = Pb.Maximum Then Pb.Value = 0
                    Pb.PerformStep()

                    Application.DoEvents()
                Next

            ElseIf cboFiltrar.SelectedIndex = 1 Then

                ' Index 1 lists the products of a document typed in txtParametro, with the same
                ' clearing rule as the other branches.
                If manter = False Then
                    'Limpando o Grid
                    Try
                        gridNF.Rows.Clear()
                        gridNF.Refresh()
                    Catch ex As Exception
                        Dim dt As New DataTable
                        dt = GetDataTableFromDataGridView(gridNF)
                        dt.Clear()
                        gridNF.DataSource = dt
                    End Try

                    VerificaDadosDataGrid()
                End If

                Dim bTipoNota As String = ""

                ' Only the first two characters decide the query: "OA123" goes to
                ' ObterRelacaoProdutosDocumentoOSABo, while "NF123" or an empty box goes to
                ' ObterRelacaoProdutosDocumentoBo.
                If ExtencaoSolar.Left(CType(txtParametro, TextBox).Text.Trim, 2) = "OA" Then bTipoNota = "OA"

                Dim prm_DOCUMENTO As String = CType(txtParametro, TextBox).Text.Trim
                Dim prm_Cliente As String = CType(txtNClifor, TextBox).Text.Trim

                If bTipoNota.Trim <> "" Then

                    Dim dtProdutoDoc As New ObterRelacaoProdutosDocumentoOSABo

                    dtProduto = dtProdutoDoc.ObterRelacaoProdutosDocumentos(CType(txtParametro, TextBox).Text.Trim, dtInicio.Value, dtFim.Value, 0,
                                                                            prm_GrupoNota, prm_SubGrupoNota, prm_SecaoNota, prm_ProdutoNota, "",
                                                                            prm_Cliente, True)

                    Dim iCont As Integer = 0

                    Pb.Minimum = 0
                    Pb.Value = 0
                    Pb.Step = 1
                    Pb.Maximum = dtProduto.Rows.Count
                    Pb.DisplayFormat = "{0}% Carregando Produtos !!!"
                    Pb.Visible = True

                    For Each dtrow As DataRow In dtProduto.Rows

                        If parar = True Then Exit For

                        rowNew = dtProdutosDGV.NewRow
                        AdcionaProdutosnoGrid(iCont)
                        dtProdutosDGV.Rows.Add(rowNew)

                        dtProdutosDGV.AcceptChanges()

                        iCont += 1

                        If Pb.Value = Pb.Maximum Then Pb.Value = 0
                        Pb.PerformStep()

                        Application.DoEvents()
                    Next
                Else
                    Dim bTipoDocumento As String = ""
                    If cboFiltrar.SelectedIndex = 0 Then bTipoDocumento = "E"
                    Dim dts As New ObterRelacaoProdutosDocumentoBo
                    ' This query takes the same document, dates, filters and supplier as the "OA"
                    ' query, plus two extra trailing arguments.
                    dtProduto = dts.ObterRelacaoProdutosDocumentos(CType(txtParametro, TextBox).Text.Trim, dtInicio.Value, dtFim.Value, 0,
                                                                   prm_GrupoNota, prm_SubGrupoNota, prm_SecaoNota, prm_ProdutoNota, "",
                                                                   prm_Cliente, True, "", Nothing)

                    Pb.Minimum = 0
                    Pb.Value = 0
                    Pb.Step = 1
                    Pb.Maximum = dtProduto.Rows.Count
                    Pb.DisplayFormat = "{0}% Carregando Produtos !!!"
                    Pb.Visible = True

                    Dim iCont As Integer = 0
                    For Each dtrow As DataRow In dtProduto.Rows

                        If parar = True Then Exit For
                        rowNew = dtProdutosDGV.NewRow
                        AdcionaProdutosnoGrid(iCont)
                        dtProdutosDGV.Rows.Add(rowNew)

                        dtProdutosDGV.AcceptChanges()

                        iCont += 1

                        If Pb.Value = Pb.Maximum Then Pb.Value = 0
                        Pb.PerformStep()
                        Application.DoEvents()
                    Next
                End If
            End If

        Catch ex As Exception
            ' Errors from every branch arrive here. The bar is hidden and the message shown in a
            ' modal box, and the Finally block still runs after Exit Sub.
            Pb.Value = 0
            Pb.Visible = False

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, enumModalButtonTypes.OK, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub

        Finally
            ' Whatever path was taken, dtProduto is Nothing once Relaciona returns, so query rows
            ' can only be used inside the loops above.
            Pb.Value = 0
            Pb.Visible = False
            dtProduto = Nothing
            o_RelacaoProdutosBo = Nothing
            GC.Collect()
        End Try
    End Sub


#End Region


#Region " Carrega Configuração "

    Public Sub CarregaConfiguracao()

        ' The form starts on the product-list filter, index 2 in Relaciona.
        cboFiltrar.SelectedIndex = 2

        ' Default dates are set only when both the document box and the supplier box are empty, so
        ' dates prepared alongside those values are kept.
        If CType(txtParametro, TextBox).Text.Trim = "" AndAlso CType(txtNClifor, TextBox).Text.Trim = "" Then
            ' The start date is built as text in day/month/year order with the month fixed at 01
            ' and a four-digit year; the end date is the last day of the current month.
            dtInicio.Value = ZeroFill(PrimeiroDiaAno(Now), 2) & "/01/" & ZeroFill(Year(Now).ToString, 4)
            dtFim.Value = PegaUltimoDiaMes(Date.Now)
        End If

        'Preencher Grupos e Subgrupos Com NFe
        CarregarRelacaoGrupos()
        CarregarRelacaoSubGrupos()
        CarregarRelacaoSecao()

        PFormataGridView()
        VerificaDadosDataGrid()

        Dim Parametro As String

        ' Each key is found by filtering dv on CHAVE and reading Dados from the first match. A
        ' missing key leaves the field with the value it already had.
        Parametro = "CHAVE = 202"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblASimples = dv.Item(0).Row("Dados").ToString

        Parametro = "CHAVE = 204"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblAComis = dv.Item(0).Row("Dados").ToString

        Parametro = "CHAVE = 207"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblMAV = dv.Item(0).Row("Dados").ToString

        Parametro = "CHAVE = 208"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblMAP = dv.Item(0).Row("Dados").ToString

        Parametro = "CHAVE = 209"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblMin = dv.Item(0).Row("Dados").ToString

        Parametro = "CHAVE = 210"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblMPromo = dv.Item(0).Row("Dados").ToString


        Parametro = "CHAVE = 211"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblICMSUF = dv.Item(0).Row("Dados").ToString

        Parametro = "CHAVE = 216"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblOutro = dv.Item(0).Row("Dados").ToString

        Parametro = "CHAVE = 95"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then bytOptanteSimplesNacional = dv.Item(0).Row("Dados").ToString

        'Detectar Chaves de Configuração
        Parametro = "CHAVE = 202"
        ' Keys 202 and 204 are read again through isNumero, replacing the raw text stored for them
        ' above.
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblASimples = isNumero(dv.Item(0).Row("Dados").ToString)

        Parametro = "CHAVE = 1107"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then sAlicPISN = isNumero(dv.Item(0).Row("Dados").ToString)
        Parametro = "CHAVE = 1109"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then sAlicCOFINSN = isNumero(dv.Item(0).Row("Dados").ToString)

        Parametro = "CHAVE = 213"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblagSTPadaro = isNumero(dv.Item(0).Row("Dados").ToString)

        Parametro = "CHAVE = 204"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then dblAComis = isNumero(dv.Item(0).Row("Dados").ToString)

        Parametro = "CHAVE = 592"
        dv.RowFilter = Parametro
        ' Key 592 replaces formuladePreco only when its Dados converts to an integer above zero.
        If dv.Count > 0 Then If CInt(dv.Item(0).Row("Dados").ToString) > 0 Then formuladePreco = dv.Item(0).Row("Dados").ToString

        Parametro = "CHAVE = 125"
        dv.RowFilter = Parametro
        ' Keys 125 and 126 are converted with CDbl and rounded to two decimals. After this, dv is
        ' left filtered on CHAVE = 126 for any later code that uses it.
        If dv.Count > 0 Then bc5295DE = FormatNumber(CDbl(dv.Item(0).Row("Dados").ToString), 2)

        Parametro = "CHAVE = 126"
        dv.RowFilter = Parametro
        If dv.Count > 0 Then bc5295FE = FormatNumber(CDbl(dv.Item(0).Row("Dados").ToString), 2)

        ' With no positive formula value, key 592 is inserted with the default "1". formuladePreco
        ' stays 0 for this load either way, and the Select below maps 0 to the same combo entry as
        ' 1.
        If formuladePreco = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim bResultado As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(592, "USAR PARA CALCULO DE CUSTO 1-ALFA-PADRAO 2-BETA-SEBRAE 3-GAMA-GARANTIDO", "1", False)
                ' A False result only shows a warning asking for the key to be added by hand. Only
                ' IncluirKey_SysExceptions is caught here; other exceptions propagate to the
                ' caller.
                If bResultado = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592",
                                                                    "USAR PARA CALCULO DE CUSTO 1-ALFA-PADRAO 2-BETA-SEBRAE 3-GAMA-GARANTIDO" & vbNewLine &
                                                                    "INCLUA MANUALMENTE.", enumModalButtonTypes.Warning, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, enumModalButtonTypes.OK, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' Formula value to combo index: 0 and 1 give index 0, 2 gives index 2, 3 gives index 1.
        ' Any other value leaves the combo as it was.
        Select Case formuladePreco
            Case 0
                cboFormula.SelectedIndex = 0
            Case 1
                cboFormula.SelectedIndex = 0
            Case 2
                cboFormula.SelectedIndex = 2
            Case 3
                ' For value 3 the label text also changes to "% S.T" before index 1 is selected.
                Label7.Text = "% S.T"
                cboFormula.SelectedIndex = 1
        End Select

        Try
            ' A non-blank cstPisCofins overrides the rate read from key 202. Any conversion error
            ' is ignored and the previous value is kept.
            If cstPisCofins.Trim <> "" Then dblASimples = cstPisCofins
        Catch ex As Exception

        End Try

        ' txtAIF is filled only when its current text evaluates to zero, so a non-zero value
        ' already present is kept.
        If isNumero(txtAIF.Text) = 0 Then txtAIF.Text = dblASimples

        ' Every rate is rounded to two decimals as text, for example "5" becomes "5.00", with the
        ' culture's decimal separator.
        dblASimples = FormatNumber(dblASimples, 2)
        dblAComis = FormatNumber(dblAComis, 2)
        dblMAV = FormatNumber(dblMAV, 2)
        dblMAP = FormatNumber(dblMAP, 2)
        dblMin = FormatNumber(dblMin, 2)
        dblMPromo = FormatNumber(dblMPromo, 2)
        dblICMSUF = FormatNumber(dblICMSUF, 2)
        dblOutro = FormatNumber(dblOutro, 2)

        ' The formatted values fill the rate boxes and the four margin boxes; txtAIF was handled
        ' separately above.
        txtACOmis.Text = dblAComis
        txtAOutros.Text = dblOutro
        txtAICMSD.Text = dblICMSUF

        txtMP.Text = dblMAP
        txtMV.Text = dblMAV
        txtMM.Text = dblMin
        txtMPr.Text = dblMPromo

    End Sub

#End Region

#Region " Eventos "

    Private Sub gridNF_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles gridNF.RowPostPaint
        Try
            ' Row numbers are left-padded with zeros to the digit count of the total, so with 120
            ' rows the fifth row shows "005".
            Dim row_number As String = (e.RowIndex + 1).ToString()
            While row_number.Length < gridNF.RowCount.ToString.Length
                row_number = "0" & row_number
            End While

            Dim size As SizeF = e.Graphics.MeasureString(row_number, Font)

            ' The header only ever grows, to the text width plus 20 pixels, and never shrinks when
            ' fewer rows remain.
            If gridNF.RowHeadersWidth < CInt(size.Width + 20) Then
                gridNF.RowHeadersWidth = CInt(size.Width + 20)
            End If

            Dim row_brush As Brush = SystemBrushes.ControlText
            ' The number is drawn 15 pixels in from the row's left edge and centred vertically.
            ' Any paint error is ignored so the grid keeps drawing.
            e.Graphics.DrawString(row_number, Font, row_brush, e.RowBounds.Location.X + 15,
            e.RowBounds.Location.Y + (e.RowBounds.Height - size.Height) / 2)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' The timer turns itself off on its first tick, so focus moves to cboFiltrar only once.
        tm1.Enabled = False
        cboFiltrar.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

#End Region

End Class
