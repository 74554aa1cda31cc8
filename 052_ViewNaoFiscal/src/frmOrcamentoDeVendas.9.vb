' Removes and rewrites a sales document's stock movements and financial records, tracks a
' document's edit status per table, saves a converted document, and turns image bytes into a file
' and back. IniciaEdicao first clears the document named in txtDoc through Excluir_EX_PRODUTODoc
' and ExcluirFinanceiro, then updates the sale details and writes products and parcels again
' before printing. IniciaGravacaoOSConv first secures an unused document number, then writes
' either a sale or a TMP_DOS record depending on cboFiltrar. The methods share form fields such as
' retorno, _VENDA, _log, msgLog, dtCOI and usuario. After each successful step, KeyLog appends a
' pipe-separated line under _pathApp\LOG\.
Imports System.IO
Imports Solar.Core
Imports Key.Entidades
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Solar.Key.BLL.Exceptions
Imports Cadastro.BLL
Imports View.Cadastros
Imports Vendas.BLL
Imports View.Fiscal
Imports Loguin.Entidades
Imports Financeiro.BLL
Imports GENERIC.BLL.Exceptions
Imports Wait.BLL


Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Deletes every ES_PRODUTO movement of the document in txtDoc through Excluir_EX_PRODUTODocBo.
    ''' When AjustarEstoque is True, it first shows a wait window and reads each ES_PRODUTOS row of
    ''' dsDadosDocumento. For each row it looks up the product and checks the NEstoque flag against
    ''' the Tipo, Fisico and Fiscal columns of dtCOI. The deletion runs whether AjustarEstoque is
    ''' True or False.
    ''' </summary>
    Public Sub Excluir_EX_PRODUTODoc(Optional LancarES_Produtos As Boolean = False, Optional AjustarEstoque As Boolean = False)
        Try
            Dim resultado As Boolean

            ' A blank document number raises the exception caught at the end of this method, so
            ' the user sees a modal and the caller carries on.
            If txtDoc.Text.Trim = "" Then
                Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If

            resultado = True

            If AjustarEstoque Then
                Wait.BLL.Wait.Show("Aguarde... manipulando estoque da operação...")
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    For Each linha As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                        ' Quant is converted from its string form to a number for this comparison,
                        ' so rows with zero or negative quantity are skipped.
                        If linha("Quant").ToString > 0 Then
                            Dim obtercProduto As New ObterRelacaoProdutos_2Bo
                            ' Only the product code filter is filled in. The next lines read
                            ' Rows(0), so the code in CProd must return at least one product or an
                            ' exception leaves the method.
                            dtProduto = obtercProduto.ObterRelacaoProdutos(LinhaConexao, "", linha("CProd").ToString, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            obtercProduto = Nothing
                            GC.Collect()

                            ' Products whose NEstoque flag is set skip the operation checks. The
                            ' operation type comes from row 0 of dtCOI, and Tipo "S" takes the
                            ' first branch.
                            If Not CBool(dtProduto.Rows(0)("NEstoque")) Then
                                If dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                    If CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal")) Then

                                    End If
                                Else
                                    If CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal")) Then

                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If

            ' The deletion is keyed only by the trimmed document number, so every movement line of
            ' that document goes.
            _Excluir_EX_PRODUTODoc = New Excluir_EX_PRODUTODocBo
            resultado = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(txtDoc.Text.Trim)
            If resultado Then
                _log = New KeyLog
                ' identificacao is built from the user code, the user name and the short date
                ' passed through PreparaStringNFe, and it identifies the log entry.
                Dim identificacao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)

                ' The fields are separated by "|": document, application user, Windows user and
                ' full timestamp.
                msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, identificacao)
                _log = Nothing
                GC.Collect()
            End If

            ' A False result from the BO becomes an exception so that it reaches the same message
            ' box as the blank-document case.
            If resultado = False Then
                Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbNewLine _
                                                          & "Excluir movimento da ES_PRODUTO da  : " & txtDoc.Text.Trim)
            End If
        Catch ex As Excluir_EX_PRODUTODocExceptions
            ' Only Excluir_EX_PRODUTODocExceptions is caught here. Any other exception leaves the
            ' method after the Finally block runs.
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Close is called even when AjustarEstoque was False and no wait window was shown by
            ' this method.
            Wait.BLL.Wait.Close()
            dtProduto = Nothing
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the document's financial trail in a fixed order: parcels, accounts receivable,
    ''' received entries, then cash. Each step uses the trimmed txtDoc. A False return only skips
    ''' that step's log line and does not stop the following steps.
    ''' </summary>
    Public Sub ExcluirFinanceiro()
        Try
            Dim retorno As Boolean
            Try
                ' ExcluirParcelasExceptions is not among the types caught below, so this guard's
                ' exception propagates to the caller. IniciaEdicao catches it in its generic
                ' handler.
                If txtDoc.Text.Trim = "" Then
                    Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
                End If
                _ExcluirParcelasBo = New ExcluirParcelasBo
                retorno = _ExcluirParcelasBo.ExcluirParcelas(txtDoc.Text.Trim)
                If retorno = False Then

                Else
                    _log = New KeyLog
                    Dim identificacao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)

                    msgLog = "Excluiu Parcelas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, identificacao)
                    _log = Nothing
                    GC.Collect()
                End If
                ' The receivable BO reads its entity from the _Areceber property, and only Doc is
                ' set, so it must be assigned before ExcluirAReceber is called.
                _ExcluirAReceber = New ExcluirAReceberBo
                _Areceber = New AReceber With {.Doc = txtDoc.Text.Trim}
                _ExcluirAReceber._Areceber = _Areceber
                retorno = _ExcluirAReceber.ExcluirAReceber()
                If retorno = False Then

                Else
                    _log = New KeyLog
                    Dim identificacao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)

                    msgLog = "Excluiu Contas à Receber da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, identificacao)
                    _log = Nothing
                    GC.Collect()
                End If

                ' The received-entries BO follows the same pattern, taking a CX_RECEBIDAS that
                ' carries only the document number.
                _ExcluirRecebidas = New ExcluirCX_RecebidasBo
                _CX_RECEBIDAS = New CX_RECEBIDAS With {.Doc = txtDoc.Text.Trim}
                _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS
                retorno = _ExcluirRecebidas.ExcluirCX_Recebidas()
                If retorno = False Then

                Else
                    _log = New KeyLog
                    Dim identificacao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)

                    msgLog = "Excluiu Contas Recebidas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, identificacao)
                    _log = Nothing
                    GC.Collect()
                End If
                ' The cash BO also receives an entity with only Doc set before ExcluirCaixa runs.
                _ExcluirCaixa = New ExcluirCX_CAIXABo
                _CX_CAIXA = New CX_CAIXA With {.Doc = txtDoc.Text.Trim}
                _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
                retorno = _ExcluirCaixa.ExcluirCaixa(False)

                If retorno = False Then

                Else
                    _log = New KeyLog
                    Dim identificacao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)

                    msgLog = "Excluiu CAIXA da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

                    _log.Log(_pathApp & "\LOG\", msgLog, identificacao)
                    _log = Nothing
                    GC.Collect()
                End If
            Catch ex As ExcluirAreceberExceptions
                frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas à Receber.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As ExcluirCX_RecebidasExceptions
                frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas Recebidas.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As ExcluirCX_CAIXAExceptions
                frmModalGlobal = New MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Finally
            ' The entity and BO fields are cleared whether the steps succeeded or not.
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
    ''' Sets the edit status of document oDoc in table TABELA and returns the BO's result. This
    ''' method takes STATUS before TABELA, but the BO receives TABELA before STATUS, so callers must
    ''' keep this method's order. On any exception it shows a message and returns False.
    ''' </summary>
    Public Function AlterarStatusEDICAO(oDoc As String, STATUS As String, TABELA As String) As Boolean
        Dim resultado As Boolean = False
        Dim _AlterarStatusEDITANDOBo As AlterarStatusEDITANDOBo
        Try
            _AlterarStatusEDITANDOBo = New AlterarStatusEDITANDOBo
            resultado = _AlterarStatusEDITANDOBo.AlterarStatusEDITANDOBo(oDoc, TABELA, STATUS)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            _AlterarStatusEDITANDOBo = Nothing

        End Try

        Return resultado
    End Function

    ''' <summary>
    ''' Returns the Status column of the first row that the BO finds for oDOc in TABELA. It returns
    ''' "" when no row exists or the lookup throws, so an empty result cannot tell "no status" apart
    ''' from an error.
    ''' </summary>
    Public Function VeriricaDocumentoemEDICAO(oDOc As String, TABELA As String) As String
        Dim vr As String = ""
        Dim _ObterStatusEDITANDOBo As ObterStatusEDITANDOBo
        Try
            Dim DT As New DataTable
            _ObterStatusEDITANDOBo = New ObterStatusEDITANDOBo
            DT = _ObterStatusEDITANDOBo.ObterStatusEDITANDOBo(oDOc, TABELA)
            If DT.Rows.Count > 0 Then
                vr = DT.Rows(0)("Status").ToString
            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            _ObterStatusEDITANDOBo = Nothing

        End Try

        Return vr
    End Function
    ''' <summary>
    ''' Saves changes to an existing document. It clears the old stock movements and finances,
    ''' updates the sale header, writes products and parcels again, logs the change and prints. It
    ''' returns the form field retorno, which reflects the AlterarDetalhesVenda result. A later
    ''' failure in products, parcels, logging or printing shows "Erro Inesperado." but leaves
    ''' retorno True.
    ''' </summary>
    Public Function IniciaEdicao() As Boolean
        retorno = False

        Try

            ' The old movements, with stock adjustment, and the old financial rows are removed
            ' before ProdutosDaVenda and ParcelasDaVenda write the document's rows again.
            Excluir_EX_PRODUTODoc(False, True)
            ExcluirFinanceiro()
            Try
                ' Each stage wraps its failure in AdicionarDetalhesVendaExceptions with a
                ' stage-specific text. The generic catch below then shows the original message
                ' after that text.
                _VENDA = DetalhesDaVenda()
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine _
                                                           & "Problemas em formar os Detalhes da Venda para Gravar." & vbNewLine & ex.Message)
            End Try

            ' An update BO is used here, not an insert, because the document number already
            ' exists.
            _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
            _AlterarDetalhesVenda._Venda = _VENDA
            retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda()
            If retorno = True Then
                Try
                    ProdutosDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine _
                                                           & "Problemas em formar os Produtos da Venda." & vbNewLine & ex.Message)
                End Try
                Try
                    ParcelasDaVenda()

                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine _
                                                           & "Problemas em formar o Parcelamento da Venda." & vbNewLine & ex.Message)
                End Try
            End If
            If retorno = False Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If

            'INSERIR LOG
            _log = New KeyLog
            Dim identificacao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)

            msgLog = "Alterou Documento :  " & txtDoc.Text.Trim & " do Cliente : " & txtCClifor.Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, identificacao)
            _log = Nothing
            GC.Collect()

            ' Printing runs only after the update and the log have succeeded.
            ImprimirDocumento()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Closing here makes sure no wait window stays open on either the success or the error
            ' path.
            Wait.BLL.Wait.Close()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Saves a converted document. It first loops until the number in oNumeroUltimoDocVr is judged
    ''' free for the operation class in dtCOI, then writes either a sale or a TMP_DOS record. Like
    ''' IniciaEdicao, it returns retorno.
    ''' </summary>
    Public Function IniciaGravacaoOSConv() As Boolean
        retorno = False

        Try
            ' Example: if the number is already used, the first pass shows the warning once, sets
            ' both flags, releases the number and calls NovoCodigoDoc. Because
            ' _passeiPorumProcessoDeTroca is True, the loop resets it and checks again. If the new
            ' number is free, the loop exits. The warning and the forced re-check happen only
            ' while _JaPasseiPorIsso is False.
            Do
                Dim Verificado As Boolean = False
                Dim Usado As String = ""
                ' Usado keeps the number that was checked, because NovoCodigoDoc may replace
                ' oNumeroUltimoDocVr before ultimoDoc is derived from it.
                Usado = oNumeroUltimoDocVr
                _VerificoSeEsteNumeroDOc_EstaUSadoBO = New VerificoSeEsteNumeroDOC_EstaUSadoBO
                Verificado = _VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(oNumeroUltimoDocVr, dtCOI.Rows(0)("Class").ToString.Trim)

                If Verificado = True Then
                    If _JaPasseiPorIsso = False Then
                        frmModalGlobal = New MetroMessageBox("Número já Utilizado.", "A Documento " & txtDoc.Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbNewLine & "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        _JaPasseiPorIsso = True
                        _passeiPorumProcessoDeTroca = True
                    End If
                    ultimoDoc = PegaNUmerodeumaString(Usado)
                    blUsouNumero = True
                    ExcluirUltimoNumeroUsadoDoc()
                    jaExecuteiele = True
                    NovoCodigoDoc(False)
                End If
                If _passeiPorumProcessoDeTroca = True Then
                    _passeiPorumProcessoDeTroca = False

                Else
                    Exit Do
                End If
            Loop


            ' Both flags are reset so that the next save starts with a fresh collision check and
            ' warning.
            _JaPasseiPorIsso = False
            _passeiPorumProcessoDeTroca = False
            Try
                ' Index 0 of cboFiltrar selects the TMP_DOS path, which uses DetalhesDaVenda_OSA,
                ' AdicionarDetalhesTMP_DOSBo and ProdutosDaVenda_TMP_POS and writes no parcels or
                ' receivables. Any other index writes a sale, its parcels and its receivables.
                If cboFiltrar.SelectedIndex <> 0 Then
                    _VENDA = DetalhesDaVenda()
                Else
                    _TMP_DOS = DetalhesDaVenda_OSA()
                End If
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine _
                                                           & "Problemas em formar os Detalhes da Venda para Gravar." & vbNewLine & ex.Message)
            End Try
            If cboFiltrar.SelectedIndex <> 0 Then
                _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo
                _AdicionarDetalhesVenda._Venda = _VENDA
                retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda()
            Else
                _AdicionarDetalhesTMP_DOS = New AdicionarDetalhesTMP_DOSBo
                _AdicionarDetalhesTMP_DOS._Venda = _TMP_DOS
                retorno = _AdicionarDetalhesTMP_DOS.AdicionarDetalhesTMP_DOS()
            End If

            If retorno = True Then
                Try
                    If cboFiltrar.SelectedIndex <> 0 Then
                        ProdutosDaVenda_COnv()
                    Else
                        ProdutosDaVenda_TMP_POS()
                    End If
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine _
                                                           & "Problemas em formar os Produtos da Venda." & vbNewLine & ex.Message)
                End Try
                ' Parcels and receivables are written only for the sale path and only after the
                ' header and products were saved.
                If cboFiltrar.SelectedIndex <> 0 Then
                    Try
                        ParcelasDaVenda()

                    Catch ex As Exception
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine _
                                                               & "Problemas em formar o Parcelamento da Venda." & vbNewLine & ex.Message)
                    End Try
                    Try
                        AdicionarAReceber()

                    Catch ex As Exception
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine _
                                                               & "Problemas em Lançar Financeiro para a Venda." & vbNewLine & ex.Message)
                    End Try
                End If

            End If
            If retorno = False Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If

            'INSERIR LOG
            _log = New KeyLog
            Dim identificacao As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)

            ' The client in the log comes from row 0 of dtPessoa, so a client must be loaded
            ' before this method runs.
            msgLog = "Incluiu Documento :  " & oNumeroUltimoDocVr & " para o Cliente : " & dtPessoa.Rows(0)("CCLifor") & "-" & dtPessoa.Rows(0)("NCLifor") & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, identificacao)
            _log = Nothing
            GC.Collect()
            ' After a successful save, the reserved number is marked as used and released through
            ' ExcluirUltimoNumeroUsadoDoc.
            blUsouNumero = True
            ExcluirUltimoNumeroUsadoDoc()

            ' The wait window is closed before the success modal is shown.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Documento Convertido com Sucesso !!!" & vbNewLine & "Para completar o processo talvez seja necessário EDITAR o documento convertido para garantir que O 'FINANCEIRO' caso haja seja lançado de acordo com sua necessidade." & vbNewLine & "E caso precise remover algum produto ou serviço do documento convertido isso só será possível por meio da EDIÇÃO do documento.", 0, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            ' Clicking btnLimpar runs its handler to clear the form, and this happens only on the
            ' success path.
            btnLimpar.PerformClick()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()

        End Try
        Return retorno
    End Function

#Region "Imagens e Fotos"

    ''' <summary>
    ''' Decodes the bytes as an image and saves them as img.bmp in the application base directory,
    ''' replacing any earlier file of that name. It returns that path whether or not decoding and
    ''' saving succeeded, because failures are swallowed.
    ''' </summary>
    Private Function ImagemdeByte(img As Byte()) As String
        Try
            Dim mstream As New MemoryStream(img)
            Dim bm As Bitmap = Image.FromStream(mstream)
            bm.Save(System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp", Imaging.ImageFormat.Bmp)
            bm.Dispose()
            mstream.Dispose()
        Catch ex As Exception

        End Try
        Return System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp"
    End Function

    ''' <summary>
    ''' Returns the bytes of an image chosen in priority order: an existing file at filePath, then
    ''' the bytes in img written out through ImagemdeByte, then the resource sem when img is
    ''' Nothing. Example: carregaImagem(Nothing, "") finds no file and uses the resource. On any
    ''' read failure it returns Nothing.
    ''' </summary>
    Private Function carregaImagem(Optional img As Byte() = Nothing, Optional filePath As String = "") As Byte()
        Dim ImageData As Byte() = Nothing
        Dim imgP
        If System.IO.File.Exists(filePath) Then
            imgP = filePath
        Else
            If img Is Nothing Then
                imgP = My.Resources.sem
            Else
                imgP = ImagemdeByte(img)

            End If
        End If
        Dim fs As FileStream = Nothing
        Try
            fs = New FileStream(CStr(imgP), System.IO.FileMode.Open, FileAccess.Read)
            Dim reader As New System.IO.BinaryReader(fs)
            ' The whole stream is read in one call, and its length is converted to Int32 for
            ' ReadBytes.
            ImageData = reader.ReadBytes(Convert.ToInt32(reader.BaseStream.Length))

        Catch ex As Exception
        Finally
            ' The stream is disposed even when opening or reading failed, and the check skips
            ' disposal when opening itself failed.
            If fs IsNot Nothing Then
                fs.Dispose()
            End If
            GC.Collect()
        End Try
        Return ImageData
    End Function

#End Region



End Class
