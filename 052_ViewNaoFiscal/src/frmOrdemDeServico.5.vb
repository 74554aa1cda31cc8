' Turns the products selected from open service orders into a new service order on this form, and
' writes the converted quantities back to the source orders. IniciaConversao reads the checked
' rows of gridOSa and dgProdutosOSa and collects distinct clients, vehicles and sellers. It makes
' the user pick an internal operation, and also a client or seller when more than one exists, then
' copies each checked product into dgvProdutos with its technicians and services. TratarConversao
' reads the same dgProdutosOSa rows, computes each item's attended total and balance, and updates
' TMP_POS line by line. It closes the source documents in TMP_DOS only when no balance remains in
' the grid. Both routines share form fields such as the progress bar Pb, the lookup tables and the
' toolbar button tags.
Imports System.Windows.Forms
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Atualizador
Imports Key.LOG
Imports System.Drawing.Printing
Imports RPT.Vendas.Generic.TratamentoVenda
Imports System.Data.SqlClient
Imports Key.EmpresaBLL.EmpresaBO
Imports System.BasicKeyEmpresa.EmpresaBasicasVariaveisModulePricipal
Imports Key.BLL.ES_PRODUTOBO
Imports Key.BLL.PRODUTO_TRIBUTOSBO
Imports Key.BLL.PRODUTO_CODIGOSBO
Imports Key.BLL.Pessoa_EnderecoBO
Imports Key.Entidades.Amostragem
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Environment
Imports ChamaBoleto.BLL.ChamaBoletoBO
Imports GENERIC.BLL.AgendaRetornoBO
Imports Solar.ManipuladorExcel.ManipularExcel
Imports System.Transactions
Imports View.Fiscal.frmSiegNfePro
Imports Solar.Core
Imports Vendas.BLL
Imports Cadastro.BLL

Partial Public Class frmOrdemDeServico
    Inherits Form

#Region "Conversão OS"

    ''' <summary>
    ''' Works in two passes over dgProdutosOSa. The first builds one ProdES per checked row with its
    ''' new attended total and balance, and groups the documents in listaDocs. The second decides,
    ''' from all rows, whether any balance would remain. Then each item is written to TMP_POS, and
    ''' every listed document is closed only when no balance remains. Any failure is logged and
    ''' shown, and the remaining updates stop; nothing in this method rolls back updates already
    ''' made.
    ''' </summary>
    Public Sub TratarConversao()
        Try
            ' listaDocsconversao is a form-level list; clearing it first means it only holds
            ' documents from this run, filled alongside listaDocs below.
            listaDocsconversao.Clear()
            Dim dgItens As DataGridView = dgProdutosOSa
            Dim strDoc As String = ""
            Dim NovaConversao As Boolean = True
            Dim listaDocs As New List(Of String)
            Dim ListaItens As New List(Of ProdES)
            ' The first bar is sized by the grid's row count; DisplayFormat shows the percentage
            ' with a status text.
            With Pb
                .Minimum = 0
                .Value = 0
                .Step = 1
                .Maximum = (dgItens.RowCount)
                .Visible = True
                .DisplayFormat = "{0}% Convertendo !!!"
            End With
            ' Only rows with FecharPOSA checked are considered. A checked row whose product code
            ' is zero or less ends the scan, so later rows are ignored. Rows whose QuantOSA is not
            ' above zero are skipped.
            For i As Integer = 0 To dgProdutosOSa.RowCount - 1
                If CBool(dgItens.Rows(i).Cells("FecharPOSA").Value) = True Then
                    If CInt(dgItens.Rows(i).Cells("CProdOSA").Value.ToString()) > 0 Then
                        ' QuantOSA is compared as text against 0, relying on VB's late conversion;
                        ' a non-numeric value raises an error that lands in the Catch.
                        If dgItens.Rows(i).Cells("QuantOSA").Value.ToString() > 0 Then
                            strDoc = dgItens.Rows(i).Cells("DocPOSa").Value.ToString()
                            ' listaDocs keeps each document once, in first-seen order. Both
                            ' branches continue at Reprocessar, so every qualifying row produces
                            ' an item even when its document is already listed.
                            If listaDocs.Contains(strDoc) = False Then
                                listaDocs.Add(strDoc)
                            Else
                                GoTo Reprocessar
                            End If
Reprocessar:
                            ' quant, atend and qAtual come from quantOSAEstepe, atendOSA and
                            ' QuantOSA, converted implicitly from text to Double.
                            Dim quant As Double = 0
                            Dim atend As Double = 0
                            Dim saldo As Double = 0
                            Dim qAtual As Double = 0
                            quant = dgItens.Rows(i).Cells("quantOSAEstepe").Value.ToString()
                            atend = dgItens.Rows(i).Cells("atendOSA").Value.ToString()
                            qAtual = dgItens.Rows(i).Cells("QuantOSA").Value.ToString()
                            ' Example: quant 10, atend 4, qAtual 6 gives saldo 6, then 0 because
                            ' 10 = 4 + 6; atend becomes 10 and the item is complete. With quant
                            ' 10, atend 2 and qAtual 3, saldo stays 8, atend becomes 5 and
                            ' completo is False.
                            saldo = quant - atend
                            ' When atend and saldo are both 0, quant must also be 0, so saldo is
                            ' set back to quant, which is 0.
                            If atend = 0 Then
                                If saldo = 0 Then
                                    saldo = quant
                                End If
                            End If
                            ' The balance is zeroed only when the current quantity exactly
                            ' finishes the line; otherwise saldo keeps quant minus the previous
                            ' atend and does not subtract qAtual.
                            If quant = atend + qAtual Then saldo = 0
                            atend += qAtual
                            ' ItemCOnversao is a form field reassigned on each row; each new
                            ' instance goes into ListaItens, so afterwards the field refers only
                            ' to the last row's item.
                            ItemCOnversao = New ProdES
                            ' Baixar carries the quantity taken in this run, which is later passed
                            ' to the stock return. Retirado holds the new cumulative total, which
                            ' is later written to TMP_POS.Atend.
                            ItemCOnversao.Baixar = CDbl(qAtual)
                            ItemCOnversao.CProd = CInt(dgItens.Rows(i).Cells("CProdOSA").Value)
                            ItemCOnversao.id = CInt(dgItens.Rows(i).Cells("idpOSA").Value)
                            ItemCOnversao.Saldo = CDbl(saldo)
                            ItemCOnversao.Retirado = CDbl(atend)
                            ItemCOnversao.Doc = strDoc
                            ' completo is True only when the cumulative total equals quant
                            ' exactly; a total above quant leaves it False.
                            If atend = quant Then
                                ItemCOnversao.completo = True
                            Else
                                ItemCOnversao.completo = False
                            End If

                            ListaItens.Add(ItemCOnversao)
                            If listaDocsconversao.Contains(strDoc) = False Then
                                listaDocsconversao.Add(strDoc)
                            End If
                            ' The bar restarts at zero once it reaches Maximum, so PerformStep
                            ' never pushes past the limit.
                            If Pb.Value = Pb.Maximum Then Pb.Value = 0
                            Pb.PerformStep()
                        End If
                    Else
                        Exit For
                    End If
                End If
            Next
            ' RETORNO_COMPLETO becomes True when any product row would still have a balance after
            ' this run. Unchecked rows count with qAtual 0, so an unchecked row with quant 5 and
            ' atend 0 has saldo 5 and sets the flag. The scan stops at the first such row, or at
            ' the first row with a product code of zero or less.
            Dim RETORNO_COMPLETO As Boolean = False
            For i As Integer = 0 To dgProdutosOSa.RowCount - 1
                If CInt(dgItens.Rows(i).Cells("CProdOSA").Value.ToString()) > 0 Then
                    Dim quant As Double = 0
                    Dim atend As Double = 0
                    Dim saldo As Double = 0
                    Dim qAtual As Double = 0
                    quant = dgItens.Rows(i).Cells("quantOSAEstepe").Value.ToString()
                    atend = dgItens.Rows(i).Cells("atendOSA").Value.ToString()
                    qAtual = dgItens.Rows(i).Cells("QuantOSA").Value.ToString()
                    If CBool(dgProdutosOSa.Rows(i).Cells("FecharPOSA").Value) = False Then
                        qAtual = 0
                    End If
                    saldo = quant - atend
                    If atend = 0 Then
                        If saldo = 0 Then
                            saldo = quant
                        End If
                    End If
                    If quant = atend + qAtual Then saldo = 0
                    If saldo > 0 Then RETORNO_COMPLETO = True
                    If RETORNO_COMPLETO = True Then
                        Exit For
                    End If
                Else
                    Exit For
                End If
            Next
            Pb.Value = 0
            Pb.Visible = False
            'INICIANDO ALTEAÇÕES NO BANCO DE DADOS TMP_POS e ES_PRODUTO e TMP_DOS
            Me._AlterarDetalhesVenda = New AlterarDetalhesVendaBo
            Me._AlterarItemES_PRODUTO = New AlterarItemES_PRODUTOBo
            Me._AlterarItemTMP_POS = New AlterarItemTMP_POSBo
            Me._AltearTMP_DOS = New AltearTMP_DOSBo
            Me._ES_PRODUTO = New ES_PRODUTO
            Me._TMP_POS = New TMP_POS
            Me._TMP_DOS = New TMP_DOS
            With Pb
                .Minimum = 0
                .Value = 0
                .Step = 1
                ' The second bar steps once per distinct document.
                .Maximum = listaDocs.Count
                .Visible = True
                .DisplayFormat = "{0}% Finalizando Conversão !!!"
            End With
            ' The outer loop runs once per document. DoEvents lets the form repaint and handle
            ' input between the database calls.
            For Each _doc As String In listaDocs
                Application.DoEvents()
                Dim str As String = _doc.ToString()
                ' Each item of the current document updates its TMP_POS line by id. Atend gets the
                ' new cumulative quantity, and Desab is set when the item's saldo is 0. A False
                ' return aborts the whole run through the Catch, leaving earlier documents already
                ' updated.
                For Each item As ProdES In ListaItens
                    If item.Doc = str Then
                        Me._TMP_POS.ID = item.id
                        Me._TMP_POS.Atend = item.Retirado
                        Me._TMP_POS.CProd = item.CProd
                        Me._TMP_POS.Doc = str
                        Me._TMP_POS.chkEdit = True
                        If item.Saldo = 0 Then
                            Me._TMP_POS.Desab = True
                        Else
                            Me._TMP_POS.Desab = False
                        End If

                        ' _TMP_POS is a single shared instance, overwritten for each item before
                        ' it is handed to the update object.
                        _AlterarItemTMP_POS._TMP_POS = _TMP_POS
                        retorno = _AlterarItemTMP_POS.AlterarItemTMP_POS(_TMP_POS.ID)
                        If retorno = False Then Throw New Exception("Não conseguimos atualizar as quantidades Convertidas do produto : " & _TMP_POS.CProd)
                        ' When bytEstoq_OSA is 1, the quantity converted in this run (Baixar) is
                        ' passed to DevolverProduto_OSABERTA together with the product and the
                        ' document.
                        If bytEstoq_OSA = 1 Then _
                        DevolverProduto_OSABERTA(item.CProd, item.Baixar, str)
                    End If
                Next
                ' NovaConversao is declared outside the loop, and RETORNO_COMPLETO is computed
                ' once for the whole grid, so either every document in listaDocs is closed or none
                ' is.
                If RETORNO_COMPLETO = True Then
                    NovaConversao = False
                End If
                If NovaConversao = True Then
                    ' Closing a document writes a note with the user name and the current date and
                    ' time, marks it disabled and sets STATUS to "CANCEL"; a False return aborts
                    ' through the Catch.
                    Me._TMP_DOS.ObsOS = " FINALIZADO POR : " & usuario.NUsuario & ", dia : " & FormatDateTime(Date.Now, 0)
                    Me._TMP_DOS.Doc = str
                    Me._TMP_DOS.Desab = True
                    Me._TMP_DOS.STATUS = "CANCEL" 'OS BACK-OFFICE CANCELADA
                    _AltearTMP_DOS._TMP_DOS = _TMP_DOS
                    retorno = _AltearTMP_DOS.AltearTMP_DOS()
                    If retorno = False Then Throw New Exception("Não conseguimos atualizar o status da Conversão do Documento : " & str)
                End If
                If Pb.Value = Pb.Maximum Then Pb.Value = 0
                Pb.PerformStep()
            Next
            dgItens = Nothing
        Catch ex As Exception
            ' The error is appended to a log under the application's LOG folder with the message,
            ' stack trace, user code and name and the Windows user name, then shown in a modal
            ' box.
            _log = New KeyLog
            Dim nomeMetodo As String = "Erros View.Nao_Fiscal_OS"
            msgLog = "Erro Origem TrataConversao" & vbCrLf &
                 ex.Message & vbCrLf & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, nomeMetodo)
            _log = Nothing
            GC.Collect()
            Pb.Value = 0
            Pb.Visible = False
            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on failure alike: it hides the bar, drops the business objects
            ' and gives _TMP_POS and _TMP_DOS fresh empty instances, so later calls start from
            ' blank entities.
            Pb.Value = 0
            Pb.Visible = False
            Me._AltearTMP_DOS = Nothing
            Me._AlterarDetalhesVenda = Nothing
            Me._AlterarItemES_PRODUTO = Nothing
            Me._VENDA = Nothing
            Me._TMP_POS = New TMP_POS
            Me._TMP_DOS = New TMP_DOS
            Me._ES_PRODUTO = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form for a new OS built from the open-OS selection. In order it validates that
    ''' products are selected, auto-checking the valued ones when none are checked, then gathers
    ''' clients, vehicles and sellers and switches the form into save mode. Next it requires an
    ''' internal operation and copies each checked product into dgvProdutos. The Finally block then
    ''' resolves the client and seller, with up to three attempts each, and totals the items; after
    ''' an error or a cancellation it restores the buttons instead.
    ''' </summary>
    Sub IniciaConversao()
        ' k is a synthetic Enter keypress passed to the KeyDown handlers of cboCOi, txtCClifor and
        ' txtCVend, so their lookups run as if the user had pressed Enter.
        Dim k As New KeyEventArgs(Keys.Enter)
        Dim _i As Integer = 0
        processoConversaoIniciado = True
        Dim listaClientes As New List(Of String)
        Dim listaTrans As New List(Of String)
        Dim listaVeiculos As New List(Of String)
        Dim hadError As Boolean = False
        Dim cClifor As Integer = 0
        Dim cTransp As Integer = 0
        ' The client and operation fields are cleared and dtPessoa and dtCOI are replaced with
        ' empty tables, so the later row-count checks show whether the lookups found anything.
        Me.txtCClifor.Text = ""
        Me.cboCOi.Text = ""
        Me.dtPessoa.Clear()
        Me.dtPessoa = New DataTable
        Me.dtCOI.Clear()
        Me.dtCOI = New DataTable

        Try
            ' The Finally block still runs after this Exit Sub.
            If Me.dgProdutosOSa.Rows.Count = 0 Then
                Me.frmModalGlobal = New MetroMessageBox("Você deve escolher pelo menos um documentos com produtos para converter.",
                                                    "Não existem produtos selecionados para esta Operação.", 6, MessageBoxButtons.OK,
                                                    "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
            ' _tem records whether any product row is already checked; an error while reading a
            ' row's checkbox is ignored, so that row simply counts as unchecked.
            Dim _tem As Boolean = False
            For i As Integer = 0 To dgProdutosOSa.RowCount - 1
                If CInt(dgProdutosOSa.Rows(i).Cells("CProdOSA").Value.ToString()) > 0 Then
                    Try
                        Dim _FecharPOSA As Boolean = CBool(dgProdutosOSa.Rows(i).Cells("FecharPOSA").Value)
                        If _FecharPOSA = True Then
                            _tem = True
                            If _tem Then Exit For
                        End If
                    Catch _ex As Exception

                    End Try
                End If
            Next
            ' With nothing checked, every product row whose vTotOSA is above zero is checked
            ' automatically. VerificaGridgridProdutosOSa then runs after each product row; when
            ' something was already checked, it runs only once.
            If _tem = False Then
                For i As Integer = 0 To dgProdutosOSa.RowCount - 1
                    If CInt(dgProdutosOSa.Rows(i).Cells("CProdOSA").Value.ToString()) > 0 Then
                        Try
                            If isNumero(dgProdutosOSa.Rows(i).Cells("vTotOSA").Value.ToString()) > 0 Then
                                dgProdutosOSa.Rows(i).Cells("FecharPOSA").Value = True
                            End If
                        Catch ex As Exception
                        Finally
                            VerificaGridgridProdutosOSa()
                        End Try
                    End If
                Next
            Else
                VerificaGridgridProdutosOSa()
            End If
            ' The selection total in txtSomaProdutosSelecionados must be positive. Otherwise
            ' hadError is set and Exit Sub hands control to Finally, which then only resets the
            ' buttons.
            If isNumero(Me.txtSomaProdutosSelecionados.Text.Trim()) <= 0 Then
                Me.frmModalGlobal = New MetroMessageBox("Você deve escolher pelo menos um produtos para converter.",
                                                    "Não existem produtos selecionados para esta Operação.", 6, MessageBoxButtons.OK,
                                                    "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                hadError = True
                Exit Sub
            End If
            ' Collects distinct client codes from the checked OS rows. cClifor keeps the last new
            ' one and is used directly when there is exactly one client. A row error is rethrown
            ' with its message only.
            For i As Integer = 0 To gridOSa.RowCount - 1
                If CInt(gridOSa.Rows(i).Cells("CCliforOSA").Value.ToString()) > 0 Then
                    Try
                        Dim chkRetorno As Boolean = CBool(gridOSa.Rows(i).Cells("fechar").Value)
                        If chkRetorno = True Then
                            If Not listaClientes.Contains(gridOSa.Rows(i).Cells("CCliforOSA").Value.ToString()) Then
                                listaClientes.Add(gridOSa.Rows(i).Cells("CCliforOSA").Value.ToString())
                                cClifor = CInt(gridOSa.Rows(i).Cells("CCliforOSA").Value.ToString())
                            End If
                        End If

                    Catch ex As Exception
                        Throw New Exception(ex.Message)
                    End Try
                End If
            Next
            ' The vehicle icon starts as the default image and switches when a vehicle lookup
            ' returns rows.
            Me.picVeiculosClientes.Image = My.Resources.car_insurance
            Me.picVeiculosClientes.Tag = "p"
            Dim cVeiC As Integer = 0
            Dim totVeic As Integer = 0
            ' Counts the distinct vehicle codes among the checked OS rows; cVeiC keeps the last
            ' one.
            For i As Integer = 0 To gridOSa.RowCount - 1
                If CInt(gridOSa.Rows(i).Cells("CVeicDOS").Value.ToString()) > 0 Then
                    Try
                        Dim chkRetorno As Boolean = CBool(gridOSa.Rows(i).Cells("fechar").Value)
                        If chkRetorno = True Then
                            If Not listaVeiculos.Contains(gridOSa.Rows(i).Cells("CVeicDOS").Value.ToString()) Then
                                listaVeiculos.Add(gridOSa.Rows(i).Cells("CVeicDOS").Value.ToString())
                                totVeic += 1
                                cVeiC = CInt(Val((gridOSa.Rows(i).Cells("CVeicDOS").Value.ToString())))
                            End If
                        End If

                    Catch ex As Exception
                        Throw New Exception(ex.Message)
                    End Try
                End If
            Next
            ' With more than one vehicle, dtVeiculos is just emptied. With zero or one, vehicles
            ' are queried using cVeiC, which is 0 when there is none, and the first local from
            ' dtLocalCliente, if it has one.
            If totVeic > 1 Then
                Me.dtVeiculos.Clear()
                Me.dtVeiculos = New DataTable
            Else

                Dim obterVeiculos As New ObterVeiculosClienteBo

                Me._Local = New CLI_LOCAL
                Me._Veiculo = New CLI_VEIC
                Me._Pessoa = New Pessoa
                Me._Veiculo.CVeic = cVeiC
                If dtLocalCliente.Rows.Count > 0 Then
                    Me._Local.CLocal = CInt(Val(dtLocalCliente.Rows(0)("CLocal").ToString().Trim()))
                End If

                obterVeiculos._Pessoa = _Pessoa
                obterVeiculos._Cli_Local = _Local
                obterVeiculos._Cli_Veic = _Veiculo
                Me.dtVeiculos = obterVeiculos.ObterVeiculosCliente()
                If Not Me.dtVeiculos Is Nothing Then
                    If Me.dtVeiculos.Rows.Count > 0 Then
                        Me.picVeiculosClientes.Image = My.Resources.car_insurance__1_
                    End If
                End If
            End If

            ' Collects distinct seller codes (cVend) from the checked rows; cTransp keeps the last
            ' one and is used when only one exists.
            For i As Integer = 0 To gridOSa.RowCount - 1
                If CInt(gridOSa.Rows(i).Cells("cVend").Value.ToString()) > 0 Then
                    Try
                        Dim chkRetorno As Boolean = CBool(gridOSa.Rows(i).Cells("fechar").Value)
                        If chkRetorno = True Then
                            If Not listaTrans.Contains(gridOSa.Rows(i).Cells("cVend").Value.ToString()) Then
                                listaTrans.Add(gridOSa.Rows(i).Cells("cVend").Value.ToString())
                                cTransp = CInt(gridOSa.Rows(i).Cells("cVend").Value.ToString())
                            End If
                        End If
                    Catch ex As Exception
                        Throw New Exception(ex.Message)
                    End Try
                End If
            Next
            ' Puts the form into new-document save mode: the OS type is fixed at index 1, and the
            ' Novo button is relabelled Salvar and tagged "sim".
            cboTipoOS.Enabled = False
            cboTipoOS.SelectedIndex = 1
            Me.btnNovo.Tag = "sim"
            Me.btnExcluir.Tag = "nao"
            Me.btnEditar.Tag = "nao"
            Me.btnNovo.Text = "&Salvar"
            ' Each pass warns when cboCOi is empty, copies Obs from the first dtFaturas row into
            ' the notes box (ignoring errors), and fires the cboCOi lookup. An empty dtCOI causes
            ' a retry. _i reaches 3 on the third failure, which cancels: the form state is
            ' reverted, Timer3 is enabled and the method exits.
            While True 'Escolher Operação Interna
                If Me.cboCOi.Text.Trim() = "" Then
                    Me.frmModalGlobal = New MetroMessageBox("Operação Interna.", "Você precisa Escolher a Operação Interna.", 6, MessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
                Try
                    If dtFaturas.Rows.Count > 0 Then
                        Me.txtObsDiversas_1.Text = dtFaturas.Rows(0)("Obs").ToString().Trim()
                    End If
                Catch ex As Exception
                End Try
                Me.cboCOi_KeyDown(Nothing, k)
                If Me.dtCOI Is Nothing OrElse Me.dtCOI.Rows.Count = 0 Then
                    _i += 1
                    If _i < 3 Then
                        Continue While
                    Else
                        Me.frmModalGlobal = New MetroMessageBox("Operação Cancelada.",
                                                  "Você não escolheu uma Operação Interna e por este motivo iremos interromper o processo.", 6, MessageBoxButtons.OK, "", "", False, False, "")
                        Me.frmModalGlobal.ShowDialog()
                        Me.Timer3.Enabled = True
                        cboTipoOS.SelectedIndex = 0
                        cboTipoOS.Enabled = True
                        Me.btnNovo.Tag = "nao"
                        Me.btnExcluir.Tag = "nao"
                        Me.btnEditar.Tag = "nao"
                        Me.btnNovo.Text = "&Novo"
                        Exit Sub
                    End If
                End If
                Exit While
            End While


            ' The DataSource is detached before products are added to dgvProdutos.
            Me.dgvProdutos.DataSource = Nothing

            ' For each checked product, its record is loaded into dtProduto by code and a grid row
            ' is added with AdicionarProdutoNoGrid. That row (index QLinhaestou) is then
            ' overwritten with the open-OS values, so quantity, price, total and discount come
            ' from the source OS.
            For i As Integer = 0 To dgProdutosOSa.RowCount - 1
                If CInt(dgProdutosOSa.Rows(i).Cells("CProdOSA").Value.ToString()) > 0 Then
                    Try
                        Dim _FecharProduto As Boolean = CBool(dgProdutosOSa.Rows(i).Cells("FecharPOSA").Value)
                        If _FecharProduto = True Then
                            Dim ObterRelacaoProdutos2Bo As New ObterRelacaoProdutos_2Bo
                            dtProduto = ObterRelacaoProdutos2Bo.ObterRelacaoProdutos(LinhaConexao, "", CInt(dgProdutosOSa.Rows(i).Cells("CProdOSA").Value.ToString()), "",
                                                            "", "", "", "", 0, 0, 0, False, "", "",
                                                            "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            ObterRelacaoProdutos2Bo = Nothing
                            AdicionarProdutoNoGrid(False, False)
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("Ref").Value = dgProdutosOSa.Rows(i).Cells("RefOSA").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("NProd").Value = dgProdutosOSa.Rows(i).Cells("NProdOSA").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("UN").Value = dgProdutosOSa.Rows(i).Cells("UNOSA").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("qCom").Value = dgProdutosOSa.Rows(i).Cells("QuantOSA").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("vUnCom").Value = dgProdutosOSa.Rows(i).Cells("vUn1OSA").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("vProd").Value = dgProdutosOSa.Rows(i).Cells("vTotOSA").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("vDesc").Value = dgProdutosOSa.Rows(i).Cells("vDescOSA").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("vOutro").Value = 0
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("Tipo").Value = dgProdutosOSa.Rows(i).Cells("TipoPOSA").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("ctec").Value = dgProdutosOSa.Rows(i).Cells("ctecosa").Value.ToString()
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("Documento").Value = dgProdutosOSa.Rows(i).Cells("DocPOSa").Value.ToString()
                            ' Margem_Lucro_Unitaria is called before sLblCustoTT, sLucroLiq and
                            ' sValorTT are read; non-numeric values fall back to 0, and all three
                            ' are formatted with two decimals.
                            Margem_Lucro_Unitaria(dgvProdutos, QLinhaestou)
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("CUSTO").Value = FormatNumber(If(IsNumeric(sLblCustoTT) = True, CDbl(sLblCustoTT), 0), 2)
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("LUCRO").Value = FormatNumber(If(IsNumeric(sLucroLiq) = True, CDbl(sLucroLiq), 0), 2)
                            Me.dgvProdutos.Rows(QLinhaestou).Cells("FEDERAIS").Value = FormatNumber(If(IsNumeric(sValorTT) = True, CDbl(sValorTT), 0), 2)

                            'Inicia Passagem de ListaTecnicosEServicosOS do produto em O.S.Aberta para os produtos que serão tratados na O.S.
                            If dgProdutosOSa.Rows(i).Cells("DocPOSa").Value.ToString().Trim() <> "" Then
                                ' Technicians and services are carried over only for rows that
                                ' have a source document; the list is created on first use.
                                If ListaTecniCoseServicos Is Nothing Then
                                    ListaTecniCoseServicos = New List(Of ListaTecnicosEServicosOS)
                                End If
                                ' A match needs both the product code and the document. When none
                                ' is found, or its ID is 0, ServicoTecnicoRelacaoPraAddaoForm is
                                ' called with that document and product.
                                Dim ListaTecnico As ListaTecnicosEServicosOS = _
                                    ListaTecniCoseServicos.Find(Function(predicate) _
                                                                  predicate.PRODUTO_ORIGEM_OSA = CInt(dgProdutosOSa.Rows(i).Cells("CProdOSA").Value.ToString()) _
                                                                And predicate.DOC_ORIGEM_OSA = dgProdutosOSa.Rows(i).Cells("DocPOSa").Value.ToString().Trim())
                                If ListaTecnico Is Nothing OrElse ListaTecnico.ID = 0 Then
                                    ServicoTecnicoRelacaoPraAddaoForm(dgProdutosOSa.Rows(i).Cells("DocPOSa").Value.ToString().Trim(), _
                                                        CInt(dgProdutosOSa.Rows(i).Cells("CProdOSA").Value.ToString()), True)
                                End If
                            End If
                            'Fim Passagem de ListaTecnicosEServicosOS do produto em O.S.Aberta para os produtos que serão tratados na O.S.

                        End If
                    Catch erro As Exception
                        ' The error is rethrown with its message only, so the outer Catch shows it
                        ' and sets hadError.
                        Throw New Exception(erro.Message)
                    End Try
                End If
            Next
        Catch ex As Exception
            hadError = True
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, MessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs on every exit from the Try, including the Exit Sub paths above. Unless hadError
            ' is set, it resolves the client and seller; when hadError is set, control falls
            ' through to TRATORS.
            If Not hadError Then
                _i = 0
                If _i < 3 Then
                    While True 'Escolher Cliente
                        ' More than one client forces a manual choice through the client lookup,
                        ' and an empty dtPessoa after three attempts cancels through TRATORS. With
                        ' one client, or none (code 0), the code is typed into txtCClifor and the
                        ' lookup runs directly.
                        If listaClientes.Count > 1 Then
                            Me.frmModalGlobal = New MetroMessageBox("Cliente da O.S.", "Você precisa Escolher um Cliente.",
                                                            6, MessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            txtCClifor_KeyDown(Nothing, k)

                            If Me.dtPessoa.Rows.Count = 0 Then
                                _i += 1
                                If _i < 3 Then
                                    Continue While
                                Else
                                    Me.frmModalGlobal = New MetroMessageBox("Operação Cancelada.",
                                                          "Você não escolheu um Cliente e por este motivo iremos interromper o processo.",
                                                          6, MessageBoxButtons.OK, "", "", False, False, "")
                                    Me.frmModalGlobal.ShowDialog()
                                    Me.Timer3.Enabled = True
                                    GoTo TRATORS
                                End If
                            End If
                        Else
                            Me.txtCClifor.Text = cClifor
                            txtCClifor_KeyDown(Nothing, k)
                        End If
                        Exit While
                    End While
                    _i = 0
                    'Escolher VENDEDOR/RESPONSÁVEL
                    While True
                        ' The seller choice follows the same pattern with txtCVend and dtVendedor,
                        ' and the field is cleared before each manual attempt.
                        If listaTrans.Count > 1 Then
                            Me.frmModalGlobal = New MetroMessageBox("Vendedor da O.S.", "Você precisa Escolher um Vendedor / Responsável.",
                                                                6, MessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            Me.txtCVend.Text = ""
                            txtCVend_KeyDown(Nothing, k)
                            If Me.dtVendedor.Rows.Count = 0 Then
                                _i += 1
                                If _i < 3 Then
                                    Continue While
                                Else
                                    Me.frmModalGlobal = New MetroMessageBox("Operação Cancelada.",
                                                          "Você não escolheu um Vendedor / Responsável e por este motivo iremos interromper o processo.",
                                                          6, MessageBoxButtons.OK, "", "", False, False, "")
                                    Me.frmModalGlobal.ShowDialog()
                                    Me.Timer3.Enabled = True
                                    GoTo TRATORS
                                End If
                            End If
                        Else
                            Me.txtCVend.Text = cTransp
                            txtCVend_KeyDown(Nothing, k)
                        End If
                        Exit While
                    End While

                    ' On success the items are totalled, the first tab is shown, the OS type stays
                    ' locked and the data panel is enabled; GoTo FIM skips the button reset below.
                    TotalizaItem(False)
                    TabControl1.SelectedIndex = 0
                    cboTipoOS.SelectedIndex = 1

                    btnEditar.Enabled = False
                    btnExcluir.Enabled = False
                    pnDados.Enabled = True
                    processoConversaoIniciado = True
                    cboTipoOS.Enabled = False

                End If
                GoTo FIM
            End If
' Reached after an error or a cancelled choice: the Novo, Editar and Excluir tags go back to "nao"
' and the button text to "&Novo".
TRATORS:
            Me.btnNovo.Tag = "nao"
            Me.btnExcluir.Tag = "nao"
            Me.btnEditar.Tag = "nao"
            Me.btnNovo.Text = "&Novo"
FIM:
        End Try
    End Sub
#End Region

End Class
