' Reverses a document's stock and deletes its product movements, resets the form to an empty till,
' emits and records an NFC-e, and prints it through unidanfe. IniciaGravacao is the main path. It
' checks the document number against the database and swaps it on conflict through
' ExcluirUltimoNumeroUsadoNFe and NovoCodigoNCe, builds and optionally transmits the XML with
' GerarXMLNFe, then writes the sale header, items, installments and receivables before calling
' ImprimirDocumento. The methods share form fields such as txtDoc, sCaminProt, sChaveNFe,
' ultimaNFe, _FiscalNFXml and lixo, so each relies on earlier steps having filled them. Failures
' are shown in MetroMessageBox dialogs, but Excluir_EX_PRODUTODoc and ExcluirUltimoNumeroUsadoNFe
' catch only specific exception types, so other exceptions still leave them.
Imports System.IO
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Key.Enumeradores
Imports Solar.Core
Imports Solar.Core.MetroMessageBox
Imports Solar.Fiscal
Imports Extencoes_Solar.Solar.Extencao
Imports Key.EmpresaBLL
Imports EmailUnidanfe.BLL
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Cadastro.BLL
Imports Vendas.BLL


Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Variaveis Minhas"

#End Region

    ''' <summary>
    ''' Optionally undoes the stock effect of every ES_PRODUTOS row of the loaded document, then
    ''' always deletes that document's product movements through Excluir_EX_PRODUTODocBo and logs
    ''' the deletion.
    ''' </summary>
    Sub Excluir_EX_PRODUTODoc(Optional ByVal LancarES_Produtos As Boolean = False, Optional AjustarEstoque As Boolean = False)
        Try
            ' Precondition: a document number must be loaded in txtDoc; a blank value aborts
            ' before any stock or database change.
            If txtDoc.Text.Trim = "" Then Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            Dim rst As Boolean = True
            If AjustarEstoque Then
                Wait.BLL.Wait.Show("Aguarde... manipulando estoque da operação...")
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    For Each row As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                        ' Rows with zero or negative quantity are ignored, so they never call
                        ' AtualizarEstoque.
                        If CDbl(row("Quant").ToString) > 0 Then
                            Dim dao As ObterRelacaoProdutos_2Bo
                            dao = New ObterRelacaoProdutos_2Bo
                            ' The product row is fetched by its CProd into the shared dtProduto
                            ' field, which the Finally block clears; only Rows(0) is used below,
                            ' so the query must return the product.
                            dtProduto = dao.ObterRelacaoProdutos(LinhaConexao, "", CInt(row("CProd").ToString), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            dao = Nothing
                            GC.Collect()
                            'Estoque de produto
                            'Tem uma tributação que não movimenta em algumas tributações como (00 tributado integralmente)
                            If movimentarestoquemesmoqueachave440seja0 AndAlso dtCOI.Rows(0)("Tipo").ToString = "S" Then
                            Else
                                ' Skip rules: when movimentarestoquemesmoqueachave440seja0 is set
                                ' and the operation type is "S", the row is always processed.
                                ' Otherwise a product whose NEstoque is true is skipped. An "S"
                                ' operation with both Fisico and Fiscal false is also skipped. For
                                ' example, Tipo "S", Fisico False, Fiscal False and the flag off
                                ' gives Continue For.
                                If CBool(dtProduto.Rows(0)("NEstoque")) Then
                                    Continue For
                                Else
                                    If dtCOI.Rows(0)("Tipo").ToString <> "S" OrElse (CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal"))) Then
                                    Else
                                        Continue For
                                    End If
                                End If
                            End If

                            ' An "S" operation took stock out, so the reversal calls
                            ' AtualizarEstoque with "E" to put the quantity back, passing the
                            ' product's current Fisico and Fiscal balances.
                            If dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                Call AtualizarEstoque("E", CBool(dtCOI.Rows(0)("Fisico")), CBool(dtCOI.Rows(0)("Fiscal")),
                                           CInt(row("CProd").ToString), CDbl(row("Quant").ToString.ToString),
                                           row("NProd").ToString, CDbl(dtProduto.Rows(0)("Fisico").ToString),
                                           CDbl(dtProduto.Rows(0)("Fiscal").ToString), dtProduto, 0, 0)
                            Else
                                'Estorno
                                If movimentarestoquemesmoqueachave440seja0 Then
                                Else
                                    ' Any other operation type is reversed with "S". Unless the
                                    ' flag is set, it is skipped when neither the physical nor the
                                    ' fiscal stock was moved.
                                    If Not (CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal"))) Then Continue For
                                End If
                                Call AtualizarEstoque("S", CBool(dtCOI.Rows(0)("Fisico")), CBool(dtCOI.Rows(0)("Fiscal")),
                                           CInt(row("CProd").ToString.ToString), CDbl(row("Quant").ToString),
                                           row("NProd").ToString, CDbl(dtProduto.Rows(0)("Fisico").ToString),
                                           CDbl(dtProduto.Rows(0)("Fiscal").ToString), dtProduto, 0, 0)

                            End If
                        End If
                    Next
                End If
            End If
            _Excluir_EX_PRODUTODoc = New Excluir_EX_PRODUTODocBo
            ' Deletion runs whether or not stock was adjusted above; rst stays False on failure
            ' and triggers the exception below.
            rst = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(txtDoc.Text.Trim)
            If rst Then
                _log = New KeyLog
                ' The log key is user code, user name and a short date passed through
                ' PreparaStringNFe; the message adds the Windows user name and a full timestamp,
                ' and both go under the application's LOG folder.
                Dim logUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(Microsoft.VisualBasic.FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & Microsoft.VisualBasic.FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, logUsuario)
                _log = Nothing
                GC.Collect()
            End If
            If Not rst Then Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine & _
                                                                      "Excluir movimento da ES_PRODUTO da  : " & txtDoc.Text.Trim)
        Catch ex As Excluir_EX_PRODUTODocExceptions
            ' Only Excluir_EX_PRODUTODocExceptions is caught and shown here; other exceptions run
            ' the Finally block and then reach the caller.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Key.Enumeradores.MessageBoxButtonsVb.OK, MessageBoxBase.PicAt.Cancel)
            frmModalGlobal.ShowDialog()
        Finally
            ' Always closes the wait dialog and releases the product table and business object,
            ' even after an exception.
            Wait.BLL.Wait.Close()
            dtProduto = Nothing
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the till to its idle state: zeroed totals and tax work fields, cleared NFC-e key,
    ''' protocol path and status, an empty product grid, and today's issue date.
    ''' </summary>
    Public Sub Padrao()
        lblFiscal.Text = "0,00"
        lblFisico.Text = "0,00"
        ' LIBERANUMERO runs before the key, status and protocol fields are cleared.
        LIBERANUMERO()
        snProt = ""
        aPicCPF = ""
        aPicIE = ""
        sStatusNFe = ""
        sCaminProt = ""
        sChaveNFe = ""
        MotivodoCancelamento = ""
        ssaChave = ""
        ' Clearing _JaPasseiPorIsso lets IniciaGravacao show its "number already used" warning
        ' again for the next sale.
        _JaPasseiPorIsso = False
        txtSubTotal.Text = "0,00"
        txtVDesc.Text = "0,00"
        txtVTotal.Text = "0,00"
        txtVOutro.Text = "0,00"
        txtCFOP = ""
        txtPBCICms = 0

        ' "Caixa Livre" in txtDoc marks that no document is loaded.
        txtDoc.Text = "Caixa Livre"
        txtDoc.ForeColor = Color.White

        lblNProd.Text = "Informe o nome ou o código do produto."
        CType(txtBuscaProdutos, TextBox).Text = ""
        picImgProduto.Image = My.Resources.NFCe
        blPesquisando = False
        dgvProdutos.Rows.Clear()
        dgvProdutos.Refresh()
        ' Re-evaluates the grid state after it has been emptied.
        VerificaDadosDataGridProdutosVenda()
        jaExecuteiele = False
        Timer1.Enabled = True
        lixo.Items.Clear()
        txtPBCICms = 0
        txtQtib = 0
        txtVUnTrib = 0
        calcpRedBC = 0
        blBCICMS = 0
        blPbcICMS = 0
        txtvICMS = 0
        txtVTotProd = 0
        txtpICMS = 0

        sChaveNFe = ""
        sCaminProt = ""
        sStatusNFe = ""
        qRowSelecionada = 99999

        ' Only the date part of the current time is kept in the issue date picker.
        dtEmis.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
    End Sub
    ''' <summary>
    ''' Removes the number held in ultimaNFe from the NFC-e numbering store, but only while txtDoc
    ''' is not blank.
    ''' </summary>
    Sub ExcluirUltimoNumeroUsadoNFe()
        Try
            If txtDoc.Text.Trim <> "" Then
                _ExcluirNumeradorUsadoNFCe = New ExcluirUltimoNumeroUsadoNFCeBo
                ' The number comes from ultimaNFe, not from txtDoc, so callers must set ultimaNFe
                ' first, as IniciaGravacao does.
                _ExcluirNumeradorUsadoNFCe.ExcluirUltimoNumeroUsadoNFCe(ultimaNFe)
            End If
        Catch ex As ObterUltimaNFeExceptions
            ' Both numbering exceptions get the same dialog; any other exception type passes to
            ' the caller after the Finally block.
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimaNFe, ex.Message, MessageBoxButtonsVb.OK, MessageBoxBase.PicAt.Cancel)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimaNFe, ex.Message, MessageBoxButtonsVb.OK, MessageBoxBase.PicAt.Cancel)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoNFCe = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Emits the current document and, when it succeeds, writes the sale to the database and prints
    ''' it. It returns True only when emission and the sale header insert both succeed.
    ''' </summary>
    Function IniciaGravacao() As Boolean

        retorno = False
        Try
            ' The loop ends by Exit Do or Return. It repeats after a number swap or when the user
            ' accepts a new number after a duplicity rejection.
            Do While True
                _nfe = Nothing
                Dim int_TemODocumentoGravado As Boolean = False
                Dim str_numeroRequerido As String = ""
                str_numeroRequerido = PegaNUmerodeumaString(txtDoc.Text.Trim)
                _VerificoSeEsteNumeroNFCE_EstaUSadoBO = New VerificoSeEsteNumeroNFCE_EstaUSadoBO
                ' Asks the database whether the numeric part of txtDoc is already stored as an
                ' NFC-e.
                int_TemODocumentoGravado = _VerificoSeEsteNumeroNFCE_EstaUSadoBO.VerificoSeEsteNumeroEstaUSado(PegaNUmerodeumaString(txtDoc.Text.Trim))
                If int_TemODocumentoGravado Then
                    ' The warning appears only once per conflict sequence. Only the first conflict
                    ' sets _passeiPorumProcessoDeTroca and forces a recheck; a second conflict in
                    ' the same pass swaps the number and continues straight into generation.
                    If Not _JaPasseiPorIsso Then
                        frmModalGlobal = New MetroMessageBox("Número já Utilizado.", "A Nota Fiscal " & txtDoc.Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbNewLine & _
                                                         "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", MessageBoxButtonsVb.Nothing, MessageBoxBase.PicAt.Cancel)
                        frmModalGlobal.ShowDialog()
                        _JaPasseiPorIsso = True
                        _passeiPorumProcessoDeTroca = True
                    End If
                    ' ultimaNFe must be set before ExcluirUltimoNumeroUsadoNFe, which deletes that
                    ' number, and then NovoCodigoNCe is called for a new one.
                    ultimaNFe = CInt(PegaNUmerodeumaString(txtDoc.Text.Trim))
                    'excluir esse numero do banco
                    blUsouNumero = True
                    ExcluirUltimoNumeroUsadoNFe()
                    jaExecuteiele = True
                    NovoCodigoNCe()
                End If

                ' After a swap the loop restarts so the new number is checked before any XML is
                ' built.
                If _passeiPorumProcessoDeTroca Then
                    _passeiPorumProcessoDeTroca = False
                Else
                    _JaPasseiPorIsso = False
                    _passeiPorumProcessoDeTroca = False
                    ssaChave = ""

                    ' Without optZeus the XML is always generated once first, and a failure
                    ' returns False immediately; the Finally block still closes the wait dialog.
                    If Not optZeus.Checked Then
                        If Not GerarXMLNFe(True, Nothing) Then
                            Wait.BLL.Wait.Close()
                            retorno = False
                            Return False
                        End If
                    End If

                    Dim rstProcessar As Boolean = False
                    If optZeus.Checked Then
                        ' With optZeus and no processing, the generation result itself becomes the
                        ' return value.
                        If Not chkProcessar.Checked Then rstProcessar = True : retorno = GerarXMLNFe(rstProcessar, Nothing)
                    End If

                    ' Example: chkProcessar off and optZeus off gives retorno True and leaves the
                    ' loop; with chkProcessar off and optZeus on, retorno keeps the GerarXMLNFe
                    ' result.
                    If Not chkProcessar.Checked Then If Not optZeus.Checked Then retorno = True
                    If Not chkProcessar.Checked Then Exit Do
                    If Not optZeus.Checked Then
                        ' With processing on, GerarXMLNFe is called again with False to transmit;
                        ' the non-Zeus path passes _nfe, the Zeus path passes Nothing.
                        retorno = GerarXMLNFe(False, _nfe)

                    Else
                        retorno = GerarXMLNFe(False, Nothing)
                    End If

                    If Not retorno Then
                        Wait.BLL.Wait.Close()
                        _nfe = Nothing
                        retorno = False
                        Exit Do
                    End If


                    ' Only a reply whose error or reason contains "DUPLICIDADE", in any letter
                    ' case, keeps the loop going; any other successful reply ends it.
                    If Not (_FiscalNFXml.erroRetorno.Trim.ToUpper.Contains("DUPLICIDADE") OrElse _FiscalNFXml.xMotivo.Trim.ToUpper.Contains("DUPLICIDADE")) Then Exit Do
                    frmModalGlobal = New MetroMessageBox("LEIA COM ATENÇÃO O RETORNO." & vbNewLine & "(MUITA ATENÇÃO MESMO !!!)", _FiscalNFXml.erroRetorno.Trim & vbNewLine & "Deseja gravar esta nota em sua base de dados mesmo assim ?" & vbNewLine & _
                                                         "Esta é uma decisão SUA.!!! ", Key.Enumeradores.MessageBoxButtonsVb.YesNoCancel, MessageBoxBase.PicAt.Cancel)
                    frmModalGlobal.ShowDialog()
                    ' No cancels without saving and returns False; Yes or Cancel moves on to the
                    ' second question.
                    Select Case frmModalGlobal.DialogResult
                        Case System.Windows.Forms.DialogResult.No
                            frmModalGlobal = New MetroMessageBox("Processo Cancelado.", "Não gravamos esta nota fiscal no Sistema." & vbNewLine & _
                                                     "Se de fato quer esta nota no sistema, use o recurso IMPORTAR, " & vbNewLine & _
                                                     "Salve o arquivo XML da nota fiscal em sua máquina e IMPORTE ele para dentro Do sistema." & vbNewLine & _
                                                     "Contacte o suporte em caso de dúvidas.", Key.Enumeradores.MessageBoxButtonsVb.Nothing, MessageBoxBase.PicAt.Cancel)
                            frmModalGlobal.ShowDialog()
                            _nfe = Nothing
                            MyBase.Select()
                            retorno = False
                            Return retorno
                        Case Else
                    End Select
                    frmModalGlobal = New MetroMessageBox("LEIA COM ATENÇÃO O RETORNO." & vbNewLine & "(MUITA ATENÇÃO MESMO !!!)", "Podemos verificar OUTRO NÚMERO DISPONÍVEL para uso e refazer esta nota fiscal" & vbNewLine & _
                           "Quer que o sistema faça essa verificação para você ? então clique em SIM QUERO." & vbNewLine & _
                           "Esta é uma decisão SUA.!!! ", Key.Enumeradores.MessageBoxButtonsVb.YesNoCancel, MessageBoxBase.PicAt.Question)
                    frmModalGlobal.ShowDialog()
                    ' No keeps this note and saves it (retorno True). Yes or Cancel repeats the
                    ' loop, so the number check runs again.
                    Select Case frmModalGlobal.DialogResult
                        Case System.Windows.Forms.DialogResult.No
                            retorno = True
                            Exit Do
                        Case Else
                    End Select
                End If
            Loop
            ' For "NC" documents that were not transmitted, an auxiliary XML is created beside the
            ' protocol file and handed to unidanfe.
            If ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NC" Then
                If Not chkProcessar.Checked Then
                    Dim caminhoprot As String = ""
                    Dim caminhoArqAUX As String = ""
                    Dim caminhodestino As String = ""
                    caminhoprot = _FiscalNFXml.CaminProt
                    ' Replacing the whole path with itself leaves just "aux-" plus the key. For
                    ' key 123, the file becomes caminhodestino & "aux-123.xml".
                    caminhoArqAUX = caminhoprot.Replace(caminhoprot, "aux-" & _FiscalNFXml.chNFe)
                    caminhodestino = PegarPastadeumArquivo_PATH(_FiscalNFXml.CaminProt)

                    Dim em As New emailExt
                    em.DadosEmpresaLogada = DadosEmpresaLogada
                    em.CriarArquivoAuxiliar(caminhodestino, caminhoArqAUX & ".xml", "", 1, "RETRATO", "")
                    em.executavelUninfe = executavelUninfe
                    ' PastaExeUniDanfe is joined directly to "unidanfe.exe", so that folder value
                    ' must already end with a path separator. The auxiliary file is then queued in
                    ' lixo.
                    Call Shell(dt_uninfeEmpresaSelecionada.Rows(0)("PastaExeUniDanfe") & "unidanfe.exe " & "a=" & caminhoprot & " au=" & caminhodestino & caminhoArqAUX & ".xml", AppWinStyle.MinimizedFocus)
                    lixo.Items.Add(caminhodestino & caminhoArqAUX & ".xml")
                End If
            End If
            If retorno Then
                Dim ex As Exception
                Try
                    ' Any error while building the sale details is rewrapped with context and ends
                    ' in the outer Catch.
                    _VENDA = DetalhesDaVenda()
                Catch ex
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & _
           "Problemas em formar os Detalhes da Venda para Gravar." & vbNewLine & _
           ex.Message)
                End Try

                _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo
                _AdicionarDetalhesVenda._Venda = _VENDA
                ' Items, installments and receivables are written only after the sale header
                ' insert reports success, and in that order; each step's error is rewrapped with
                ' the name of the step that failed.
                retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda
                If retorno Then
                    Dim ex1 As Exception
                    Try
                        ProdutosDaVenda()
                    Catch ex1
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & _
           "Problemas em formar os Produtos da Venda." & vbNewLine & _
           ex1.Message)
                    End Try

                    Dim ex2 As Exception
                    Try
                        ParcelasDaVenda()
                    Catch ex2
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & _
           "Problemas em formar o Parcelamento da Venda." & vbNewLine & _
           ex2.Message)
                    End Try

                    Dim ex3 As Exception
                    Try
                        AdicionarAReceber()
                    Catch ex3
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & _
           "Problemas em Lançar Financeiro para a Venda." & vbNewLine & _
           ex3.Message)
                    End Try

                End If
                If Not retorno Then Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
                _log = New KeyLog
                Dim logUsuario As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(Microsoft.VisualBasic.FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Nova Nota Fiscal :  " & txtDoc.Text.Trim & " para o Consumidor " & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & Microsoft.VisualBasic.FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, logUsuario)
                _log = Nothing
                GC.Collect()
                ' The number is marked as used and removed from the numbering store only after the
                ' sale has been saved.
                blUsouNumero = True
                ExcluirUltimoNumeroUsadoNFe()
                ' Passing False means the thermal-specific launch inside ImprimirDocumento is
                ' suppressed, but its final unidanfe launch still runs.
                ImprimirDocumento(False)
                ' The auxiliary path puts "aux-" before the key inside sCaminProt. For example,
                ' "...\123-nfe.xml" becomes "...\aux-123-nfe.xml".
                Dim caminhoArqAUX As String = sCaminProt.Replace(sChaveNFe, "aux-" & sChaveNFe)
                If File.Exists(caminhoArqAUX) Then
                    Try
                        File.Delete(caminhoArqAUX) 'Apaga o aquivo dentro ddeste diretorio ou pasta
                    Catch exApagar As Exception
                        ' A file that cannot be deleted now is queued in lixo.
                        lixo.Items.Add(caminhoArqAUX)
                    End Try
                End If
            End If
        Catch ex As Exception
            ' Every exception from the emission and saving steps ends here. It is shown to the
            ' user, and the method returns the current value of retorno.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Key.Enumeradores.MessageBoxButtonsVb.OK, MessageBoxBase.PicAt.Cancel)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Opens the NFC-e in unidanfe from the protocol XML in sCaminProt. It catches every exception
    ''' and shows it, so callers never see one.
    ''' </summary>
    Sub ImprimirDocumento(Optional ByVal imprimir As Boolean = True)
        ' The "prevent printing" check box blocks all output, including the launches below.
        If chkImpedirImpressao.Checked Then Exit Sub

        Dim senviarArquivoTERMICA As Boolean = False
        Try
            ' If the company row lacks TermicaNFCe or it cannot be read, thermal output stays off.
            senviarArquivoTERMICA = dt_uninfeEmpresaSelecionada.Rows(0)("TermicaNFCe")
        Catch ex As Exception

        End Try
        Try
            Dim FlagCancelada As String = ""

            ' Any status containing "CANCELA" adds the CC=1 option to the unidanfe command line.
            If sStatusNFe.Contains("CANCELA") Then
                FlagCancelada = " CC=1"
            End If

            If sChaveNFe.Trim = "" Then
                If File.Exists(sCaminProt) Then
                    ' When no key is loaded, it is rebuilt from the digits of the protocol file
                    ' name, for example "123-nfe.xml" gives "123".
                    sChaveNFe = PegarArquivodeumCaminho_FILE(sCaminProt.Trim)
                    sChaveNFe = PegaNUmerodeumaString(sChaveNFe)
                End If
            End If

            Dim cami As String = String.Empty

            ' For "NC" documents the QR code text is read from the XML into cami.
            If ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NC" Then
                If File.Exists(sCaminProt) Then
                    _FiscalObterDadosNOTA = New ObterDadosNotaFiscalXML
                    Dim th As NFe.Classes.NFe = _FiscalObterDadosNOTA.DadosXML(sCaminProt)
                    If th IsNot Nothing Then
                        cami = th.infNFeSupl.qrCode
                    End If
                    _FiscalObterDadosNOTA = Nothing
                    th = Nothing
                    GC.Collect()
                End If
            End If
            ' In thermal mode a missing protocol file is an error; otherwise unidanfe is launched
            ' only when imprimir is True.
            If senviarArquivoTERMICA Then
                If File.Exists(sCaminProt) Then
                    Dim unidanfecomandos As String = ""

                    ' The auxiliary output goes to the Windows temp folder as the document number
                    ' plus "_aux.XML"; pastaUninfedaEmpresaSelecionada gets the backslash added
                    ' here.
                    unidanfecomandos = pastaUninfedaEmpresaSelecionada & "\unidanfe.exe " & "a=" & sCaminProt & FlagCancelada & " p=" & 1 & " au=" & Path.GetTempPath().ToString() & txtDoc.Text.Trim & "_aux.XML" 'enviar a pasta de auxilio

                    If ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NC" Then 'Formata o arquivoXML
                        If Not chkProcessar.Checked Then
                            unidanfecomandos = pastaUninfedaEmpresaSelecionada & "\unidanfe.exe " & "a=" & sCaminProt & FlagCancelada & " p=" & 1 & " au=" & Path.GetTempPath().ToString() & txtDoc.Text.Trim & "_aux.XML" 'enviar a pasta de auxilio
                        End If
                    End If
                    If imprimir Then Call Shell(unidanfecomandos, AppWinStyle.NormalFocus)
                Else
                    Throw New Exception("Seu documento não foi Gravado na base de dados de forma Consistente, contacte o suporte e informe o problema. (CAMINHO XML)")
                End If
            End If

            ' This launch runs whatever imprimir says, so with thermal output and imprimir True
            ' unidanfe is started twice.
            If File.Exists(sCaminProt) Then
                If chkProcessar.Checked Then
                    Try
                        ' For transmitted documents, the nfeProc node must contain infProt,
                        ' meaning authorization was received; without it nothing is printed and
                        ' the user is told to transmit.
                        Dim t As String = FuncoesXml.ObterNodeDeArquivoXml(GetType(NFe.Classes.nfeProc).Name, sCaminProt)
                        If Not t.Contains("infProt") Then
                            Throw New Exception("Seu documento XML não tem protocolo de autorização, neste caso, você tem que transmitir a nota para o sefaz pois pode estar em processamento." & vbNewLine & "Dúvidas ???" & vbNewLine & "Entre em contato com o Suporte.")
                        End If
                    Catch ex As Exception
                        Throw New Exception(ex.Message)
                    End Try
                End If
                Dim unidanfecomandos As String = ""
                unidanfecomandos = pastaUninfedaEmpresaSelecionada & "\unidanfe.exe " & "a=" & sCaminProt & FlagCancelada & " p=" & 1 & " au=" & Path.GetTempPath().ToString() & txtDoc.Text.Trim & "_aux.XML" 'enviar a pasta de auxilio

                If ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NC" Then 'Formata o arquivoXML
                    If Not chkProcessar.Checked Then
                        unidanfecomandos = pastaUninfedaEmpresaSelecionada & "\unidanfe.exe " & "a=" & sCaminProt & FlagCancelada & " p=" & 1 & " au=" & Path.GetTempPath().ToString() & txtDoc.Text.Trim & "_aux.XML" 'enviar a pasta de auxilio
                    End If
                End If
                ' Launched with normal focus so the viewer comes to the front.
                Call Shell(unidanfecomandos, AppWinStyle.NormalFocus)
            Else
                Throw New Exception("Seu documento não foi Gravado na base de dados de forma inconsistente, contacte o suporte e informe o problema. (CAMINHO XML)")
            End If
        Catch erHent As Exception
            ' All printing errors stop here and are shown; the caller carries on.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.", erHent.Message, Key.Enumeradores.MessageBoxButtonsVb.OK, MessageBoxBase.PicAt.Cancel)
            frmModalGlobal.ShowDialog()
            GC.Collect()
        End Try


    End Sub
End Class
