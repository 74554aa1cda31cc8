' Handles the financial side of a service invoice document and some of the form's screen
' behaviour. ParcelasDaVenda turns the rows of the installments form into PARCELA records and
' saves them through AdicionarParcelasBo, or saves one installment for the whole total when that
' form has no data. ExcluirFinanceiro deletes the document's installments, receivables, received
' payments and cash entries in that order, each keyed by the trimmed txtDOC text.
' AlterarStatusDaVenda reads the protocol file of a sent NFSe into a VENDA. Each successful step
' writes a KeyLog entry under the LOG folder of _pathApp. The Tag values "p", "v" and "a" on
' picEnderecoCobranca track which billing address applies and choose its icon and tooltip.
Imports System.Data.SqlClient
Imports ChamaBoleto
Imports NFe.Classes
Imports Solar.Fiscal
Imports Solar.Core
Imports Solar.Fiscal.Dominio
Imports Extencoes_Solar.Solar.Extencao
Imports DFe.Classes.Flags
Imports Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex
Imports RPT.NFSe.SOLLEMEX.MT
Imports Vendas.BLL
Imports Financeiro.BLL
Imports Key.Entidades
Imports Key.LOG

Partial Public Class frmNFSe
    Inherits Form

    ''' <summary>
    ''' Para primeira Nota Legenda Pedido
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub ParcelasDaVenda()
        ' Each grid row is saved as soon as it is built. A failed save shows a message, but the
        ' loop still goes on to the next row.
        Try
            _AdicionarParcela = New AdicionarParcelasBo

            With oFormParcelas.dgParcelas
                For i As Integer = 0 To .RowCount - 1
                    _PARCELA = New PARCELA
                    ' CDate and CDbl run on the ToString of the cell values. An empty cell value
                    ' throws, the Catch below handles it, and the remaining rows are not saved.
                    _PARCELA.DVenc = CDate(.Rows(i).Cells("Vencimento").Value.ToString)
                    ' Doc is the Documento cell, a hyphen, and the Parcela cell passed through
                    ' ZeroFill with width 3.
                    _PARCELA.Doc = .Rows(i).Cells("Documento").Value.ToString & "-" & ZeroFill(.Rows(i).Cells("Parcela").Value.ToString, 3)
                    _PARCELA.Valor = CDbl(.Rows(i).Cells("Valor").Value.ToString)
                    _AdicionarParcela._Parcela = _PARCELA
                    Dim retorno = _AdicionarParcela.AdicionarParcelas
                    If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " & _PARCELA.Doc & " para esta operação.", 2, 0)
                        frmModalGlobal.ShowDialog()
                    End If
                Next
            End With
            ' With no installment data, dtCOI row 0 decides the single installment. Areceber is
            ' checked before AVista. If neither flag is set, nothing is saved. The business object
            ' created before the loop is reused here.
            If oFormParcelas.temDados = False Then
                _PARCELA = New PARCELA
                If dtCOI.Rows(0).Item("Areceber") Then
                    ' Due date is today plus 30 days, cut to a short date and converted back to
                    ' Date so the time part is dropped. The document gets the suffix "-01".
                    _PARCELA.DVenc = CDate(FormatDateTime(DateAdd("d", 30, Date.Now), DateFormat.ShortDate))
                    _PARCELA.Doc = txtDOC.Text.Trim & "-01"
                    ' FormatNumber returns a string rounded to 2 decimals, and it is converted
                    ' implicitly into Valor.
                    _PARCELA.Valor = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
                    _AdicionarParcela._Parcela = _PARCELA
                    Dim retorno = _AdicionarParcela.AdicionarParcelas
                    If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " & _PARCELA.Doc & " para esta operação.", 2, 0)
                        frmModalGlobal.ShowDialog()
                    End If
                ElseIf dtCOI.Rows(0).Item("AVista") Then
                    ' Cash sale: due today with the time part dropped, suffix "-00", full total as
                    ' value.
                    _PARCELA.DVenc = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
                    _PARCELA.Doc = txtDOC.Text.Trim & "-00"
                    _PARCELA.Valor = FormatNumber(isNumero(txtVTotal.Text.Trim), 2)
                    _AdicionarParcela._Parcela = _PARCELA
                    Dim retorno = _AdicionarParcela.AdicionarParcelas
                    If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " & _PARCELA.Doc & " para esta operação.", 2, 0)
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            End If

            ' One log entry is written after all installments, even when some individual saves
            ' failed.
            _log = New KeyLog
            ' The action ID is user code, user name and today's short date passed through
            ' PreparaStringNFe with both flags True. The other methods here use the same pattern.
            Dim _stringIDAcao = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu PARCELAS à Operação Documento : " & txtDOC.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _stringIDAcao)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            ' Any exception, including a conversion failure on a grid cell, ends up in this single
            ' generic message.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            ' The installment and its business object are cleared whatever the outcome, so the
            ' next call starts fresh.
            _PARCELA = Nothing
            _AdicionarParcela = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Exclui apenas o CIaxa figurando com FAtura como transação.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ExcluirApenasCaixa_caixa()

        Try
            ' Deletes only the cash entries keyed by the trimmed document number. It passes False
            ' to ExcluirCaixa, as ExcluirFinanceiro does.
            _ExcluirCaixa = New ExcluirCX_CAIXABo
            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Doc = txtDOC.Text.Trim
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
            retorno = _ExcluirCaixa.ExcluirCaixa(False)
            ' A failed delete returns without a message or a log entry.
            If retorno = False Then
                Exit Sub
            End If
            _log = New KeyLog
            Dim _stringIDAcao = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu CAIXA da Operação Documento : " & txtDOC.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _stringIDAcao)
            _log = Nothing
            GC.Collect()

        Catch ex As Exception
            ' Exceptions are swallowed with no message. The fields are cleared only on this path,
            ' so after a normal run _ExcluirCaixa and _CX_CAIXA still hold their last objects.
            _ExcluirCaixa = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Exclui as Contas à Receber, as Recebidas e o Caixa.
    ''' </summary>
    ''' <param name="RecebidasECaixas"></param>
    ''' <remarks></remarks>
    Public Sub ExcluirFinanceiro(Optional RecebidasECaixas As Boolean = True)

        ' Each of the four deletions logs only when it returns True. A False from receivables or
        ' received payments does not stop the later steps. A False from cash leaves before the
        ' cash log, and Finally still runs.
        Try
            ' ExcluirParcelasExceptions is not among the types caught below, so an empty document
            ' number reaches the caller. The Finally block runs first.
            If txtDOC.Text.Trim = "" Then
                Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If
            ' ExcluirParcelas does its own empty check and shows its own error message. A failed
            ' installment delete therefore does not stop the receivables, received payments and
            ' cash deletions.
            ExcluirParcelas()
            _ExcluirAReceber = New ExcluirAReceberBo
            _Areceber = New AReceber
            _Areceber.Doc = txtDOC.Text.Trim
            _ExcluirAReceber._Areceber = _Areceber
            Dim retorno = _ExcluirAReceber.ExcluirAReceber
            If retorno Then
                _log = New KeyLog
                Dim _stringIDAcao = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas à Receber da Operação Documento : " & txtDOC.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, _stringIDAcao)
                _log = Nothing
                GC.Collect()
            End If

            _ExcluirRecebidas = New ExcluirCX_RecebidasBo
            _CX_RECEBIDAS = New CX_RECEBIDAS
            _CX_RECEBIDAS.Doc = txtDOC.Text.Trim
            _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS
            retorno = _ExcluirRecebidas.ExcluirCX_Recebidas
            If retorno Then
                _log = New KeyLog
                Dim _stringIDAcao = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas Recebidas da Operação Documento : " & txtDOC.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, _stringIDAcao)
                _log = Nothing
                GC.Collect()
            End If

            ' The cash step mirrors ExcluirApenasCaixa_caixa, but here its exceptions are reported
            ' through the ExcluirCX_CAIXAExceptions handler.
            _ExcluirCaixa = New ExcluirCX_CAIXABo
            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Doc = txtDOC.Text.Trim
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
            retorno = _ExcluirCaixa.ExcluirCaixa(False)
            If retorno = False Then
                Exit Sub
            End If
            _log = New KeyLog
            Dim _stringIDAcaoCaixa = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu CAIXA da Operação Documento : " & txtDOC.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _stringIDAcaoCaixa)
            _log = Nothing
            GC.Collect()

        Catch ex As ExcluirAreceberExceptions
            ' Only the three business-layer exception types show a titled message. Any other
            ' exception passes to the caller after Finally clears the fields.
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas à Receber.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_RecebidasExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas Recebidas.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            ' All entities and business objects are cleared here, including after the early Exit
            ' Sub of the cash step.
            _Areceber = Nothing
            _CX_RECEBIDAS = Nothing
            _CX_CAIXA = Nothing
            _ExcluirAReceber = Nothing
            _ExcluirRecebidas = Nothing
            _ExcluirCaixa = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Exclui todas as Parcelas da VENDA.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ExcluirParcelas()

        ' Runs on its own and also as the first step of ExcluirFinanceiro.
        Try
            If txtDOC.Text.Trim = "" Then
                Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If

            _ExcluirParcelas = New ExcluirParcelasBo

            Dim Retorno As Boolean
            ' Unlike the other deletions, this business object takes the trimmed document number
            ' directly instead of an entity with Doc set.
            Retorno = _ExcluirParcelas.ExcluirParcelas(txtDOC.Text.Trim)
            ' A False result skips the log silently and shows no message.
            If Retorno = False Then
                Exit Sub
            End If
            _log = New KeyLog
            Dim _stringIDAcao = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Excluiu PARCELAS da Operação Documento : " & txtDOC.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, _stringIDAcao)
            _log = Nothing
            GC.Collect()

        Catch ex As ExcluirParcelasExceptions
            ' Also catches the empty-document exception thrown above, so here that case only shows
            ' a message and returns.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirParcelas = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Inclui a NFe e/ou MODIFICA o status da VENDA de acordo auqui que foi autorizado/enviado.                           
    ''' </summary>
    ''' <param name="_FiscalNFXml"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AlterarStatusDaVenda(ByVal _FiscalNFXml As Solar.Fiscal.NFSeSollemex) As VENDA
        ' DadosparaImpressao on the response object reads the file at CaminProt and returns the
        ' ListaNfse used for the number and net value.
        Dim M As New ListaNfse
        Dim _EnviarLoteRpsSincronoResposta As New EnviarLoteRpsSincronoResposta
        ' A VENDA with only Doc set is always returned. If the input is Nothing, nothing else is
        ' filled. If a step throws, only the fields assigned before the failure are filled.
        _VENDA = New VENDA
        _VENDA.Doc = txtDOC.Text.Trim
        Try
            If _FiscalNFXml IsNot Nothing Then

                'Carrega a classe ListaNfse.
                M = _EnviarLoteRpsSincronoResposta.DadosparaImpressao(_FiscalNFXml.CaminProt)
                ' _ListaNFe_TMP keeps the parsed list after M is set to Nothing in Finally.
                _ListaNFe_TMP = M
                'Carrega a classe VENDA
                _VENDA.NRemNFe = _FiscalNFXml.cStat.ToString
                ' StatusRemNFe gets the RPS number of the first CompNfse entry. An empty list
                ' throws here, and the exception is shown as an unexpected error.
                _VENDA.StatusRemNFe = M.CompNfse(0).Nfse.InfNfse.DeclaracaoPrestacaoServico.InfDeclaracaoPrestacaoServico.Rps.IdentificacaoRps.Numero
                _VENDA.Origem = _FiscalNFXml.Origem
                _VENDA.StatusNFe = _FiscalNFXml.xMotivo.ToString
                _VENDA.DocNFe = _FiscalNFXml.chNFe.ToString
                _VENDA.NProt = _FiscalNFXml.nProt.ToString
                _VENDA.CaminProt = _FiscalNFXml.CaminProt.ToString
                _VENDA.XMLString = ""
                ' VProd is filled from the retention total text box, not from the parsed XML.
                _VENDA.VProd = isNumero(txtTotalRetencoes.Text.Trim)
                ' VDoc is the net value of the first NFSe, converted with ToDecimal and rounded to
                ' 2 decimals by FormatNumber.
                _VENDA.VDoc = FormatNumber(M.CompNfse(0).Nfse.InfNfse.ValoresNfse.ValorLiquidoNfse.ToString.ToDecimal, 2)
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            M = Nothing
            _EnviarLoteRpsSincronoResposta = Nothing
            GC.Collect()
        End Try

        Return _VENDA

    End Function

    ''' <summary>
    ''' Passes an empty string to ImprimirDocumento.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ImprimirDocumento("")
    End Sub

    Private Sub frmNFSe_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' If the reserved number was not used, LIBERANUMERO releases it before the temporary files
        ' are removed.
        If blUsouNumero = False Then LIBERANUMERO()
        Try

            ' lixo holds file paths. Each file is deleted in its own Try, so one locked or missing
            ' file does not stop the rest.
            If lixo.Items.Count > 0 Then
                For Each Pasta In lixo.Items
                    Dim pp As String = Pasta.ToString
                    Try
                        If IO.File.Exists(pp) Then IO.File.Delete(pp)
                    Catch ex As Exception

                    End Try

                Next
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        ' Clearing only happens while the reserved number is unused. Otherwise the click does
        ' nothing.
        If blUsouNumero = False Then
            LIBERANUMERO()
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            btnNovo.Focus()
        End If
    End Sub

    Private Sub btnPbs_Click(sender As Object, e As EventArgs) Handles btnPbs.Click

        ' When btnPesquisar's Tag is "nao", the observation form is recreated with empty fields.
        ' If it already has data, the user is asked first.
        If btnPesquisar.Tag = "nao" Then
            If oFormOBS.temDados Then

                ' Only No and Yes are handled. Any other dialog result keeps the existing
                ' observation form and its text.
                frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Escolher SIM irá limpar o Formulário que está querendo abrir. ?", 5, 0)
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case DialogResult.No
                        ' On No the method returns without opening the observation form.
                        Me.Select()
                        Exit Sub
                    Case DialogResult.Yes
                        oFormOBS.Dispose()
                        GC.Collect()
                        oFormOBS = New frmObservacao
                        oFormOBS.txtObsDiversas.Text = ""
                        oFormOBS.txtObsCoi.Text = ""
                        oFormOBS.txtDeolhoNoImposto.Text = ""
                End Select

            Else
                oFormOBS = New frmObservacao
                oFormOBS.txtObsDiversas.Text = ""
                oFormOBS.txtObsCoi.Text = ""
                oFormOBS.txtDeolhoNoImposto.Text = ""
            End If
        End If
        oFormOBS.usuario = usuario
        If btnPesquisar.Tag = "nao" Then
            ' obsConversao is appended to the Diversas text. If the existing form was kept, it is
            ' appended again to the text it already has.
            oFormOBS.txtObsDiversas.Text += obsConversao

            oFormOBS.txtObsCoi.Text = obsCoi
        End If

        oFormOBS.ShowDialog()

    End Sub

    Private Sub cboCOi_Leave(sender As Object, e As EventArgs) Handles cboCOi.Leave
        ' Keeps focus on the combo while dtCOI has no rows. ParcelasDaVenda reads dtCOI row 0 when
        ' there is no installment data.
        If dtCOI.Rows.Count = 0 Then
            cboCOi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Esta rotina serve para informar ao usuário qual endereço sera atualizado na fatura a ser emitida
    ''' </summary>
    ''' <param name="sender">Picture Endereço de Cobrança</param>
    ''' <param name="e"></param>
    ''' <remarks>Se estou mudando o Tag deve ser porque o Usário tem que saber qual o endereço da Fatura ser atualizado.</remarks>
    Private Sub picEnderecoCobranca_MouseHover(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseHover
        ' Tag "p" means the profile address applies, "v" means a billing address exists but is not
        ' chosen, and "a" means it is chosen. Hovering turns the icon blue for "v" and "a".
        ' MouseLeave restores the icon from the Tag.
        If dtPessoa.Rows.Count > 0 Then 'Para que haja o preechimento dos dados do Cliente ele tem que estar no banco de dados.
            If picEnderecoCobranca.Tag = "p" Then 'Endereço Padrão dos dados Cadastrados.
                Dim _Mens = "O Endereço de Cobrança para esta Fatura é o mesmo do Cadastro da Pessoa."
                ToolTip1.SetToolTip(Me.picEnderecoCobranca, _Mens)
            End If
            If picEnderecoCobranca.Tag = "v" Then
                Me.picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim _Mens = "Este Destinatário tem como endereço para correspondência.:" & vbNewLine
                _Mens += vbNewLine
                _Mens += dtPessoa.Rows(0).Item("EndCob").ToString & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("BairCob").ToString & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("CidCob").ToString & "-" & dtPessoa.Rows(0).Item("UFCob").ToString & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("CepCob").ToString & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("FoneCob").ToString & vbNewLine
                _Mens += vbNewLine
                _Mens += "Para que estes se tornem os dados que serão impressos em sua Fatura," & vbNewLine
                _Mens += "Você precisa clicar AQUI !!!" & vbNewLine

                ToolTip1.SetToolTip(Me.picEnderecoCobranca, _Mens)
            End If
            If picEnderecoCobranca.Tag = "a" Then
                Me.picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
                Dim _Mens = "O seguinte endereço foi selecionado para ser o edereço de correspondência para esta Fatura:" & vbNewLine
                _Mens += vbNewLine
                _Mens += dtPessoa.Rows(0).Item("EndCob").ToString & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("BairCob").ToString & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("CidCob").ToString & "-" & dtPessoa.Rows(0).Item("UFCob").ToString & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("CepCob").ToString & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("FoneCob").ToString & vbNewLine
                _Mens += vbNewLine
                _Mens += "Se você NÃO DESEJA que estes sejam os dados que serão impressos em sua Fatura," & vbNewLine
                _Mens += "Clique AQUI !!!" & vbNewLine

                ToolTip1.SetToolTip(Me.picEnderecoCobranca, _Mens)
            End If
        Else
            ' With no person loaded, the Tag is reset to "p", so a later click does nothing until
            ' a person is loaded.
            picEnderecoCobranca.Tag = "p"
            Dim _Mens = "Ainda não foi selecionado NENHUM cadastro."
            ToolTip1.SetToolTip(Me.picEnderecoCobranca, _Mens)
        End If

    End Sub
    ''' <summary>
    ''' Esta rotina serve para adicionar ou substituir os dados do endereço de correspondencia para esta fatura à emitir.
    ''' </summary>
    ''' <param name="sender">Picture Endereço de Cobrança</param>
    ''' <param name="e"></param>
    ''' <remarks>Se Substituindo um Endereço por outro.</remarks>
    Private Sub picEnderecoCobranca_Click(sender As Object, e As EventArgs) Handles picEnderecoCobranca.Click


        ' Click toggles "v" to "a" and "a" to "v" after a confirmation. A Tag of "p" is ignored.
        If picEnderecoCobranca.Tag = "v" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0)
            frmModalGlobal.ShowDialog()
            ' Only No cancels the change. Any other dialog result goes ahead with it.
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            picEnderecoCobranca.Tag = "a"
            Me.picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
            ' This exit is needed. Without it, the "a" branch below would fire at once on the Tag
            ' just set and switch it back to "v".
            Exit Sub
        End If

        If picEnderecoCobranca.Tag = "a" Then
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja mesmo alterar o Endereço de Cobrança desta Fatura.?", 5, 0)
            frmModalGlobal.ShowDialog()
            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select
            picEnderecoCobranca.Tag = "v"
            Me.picEnderecoCobranca.Image = My.Resources.cobranca128Verde
        End If

    End Sub
    ''' <summary>
    ''' Esta areas serve para informar ao usuário qual endereço sera atualizado na fatura a ser emitida
    ''' </summary>
    ''' <param name="sender">Picture Endereço de Cobrança</param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    Private Sub picEnderecoCobranca_MouseLeave(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseLeave
        ' Restores the icon after hover: green for "v", blue for "a", black for "p". The hover
        ' handler turns "v" blue, so leaving is what makes it green again.
        If picEnderecoCobranca.Tag = "v" Then
            Me.picEnderecoCobranca.Image = My.Resources.cobranca128Verde
        End If
        If picEnderecoCobranca.Tag = "a" Then
            Me.picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
        End If
        If picEnderecoCobranca.Tag = "p" Then
            Me.picEnderecoCobranca.Image = My.Resources.cobranca128Preto
        End If
    End Sub

    Private Sub picObsdoCliente_MouseHover(sender As Object, e As EventArgs) Handles picObsdoCliente.MouseHover
        If dtPessoa.Rows.Count > 0 Then 'Para que haja o preechimento dos dados do Cliente ele tem que estar no banco de dados.
            ' Tag "v" shows the person's Obs field in the tooltip and Tag "p" shows a
            ' no-observations text. With no person loaded, the tooltip is left unchanged.
            If picObsdoCliente.Tag = "v" Then

                Dim _Mens = "Esta pessoa possui observações em seu cadastro." & vbNewLine
                _Mens += dtPessoa.Rows(0).Item("Obs").ToString & vbNewLine
                _Mens += vbNewLine
                ToolTip1.SetToolTip(Me.picObsdoCliente, _Mens)
            End If
            If picObsdoCliente.Tag = "p" Then
                Dim _Mens = "Não Existem Observações para cadastro." & vbNewLine
                ToolTip1.SetToolTip(Me.picObsdoCliente, _Mens)
            End If

        End If
    End Sub


End Class
