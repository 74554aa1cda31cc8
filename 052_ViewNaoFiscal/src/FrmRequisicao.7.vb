' Saves, edits and undoes a sale document on the requisition form, covering its stock movements,
' instalments, receivables, cash entries and the sale record itself. IniciaGravacao and
' IniciaEdicao drive the flow. Each first builds the sale, then saves its header, then adds its
' products and instalments, then logs and prints. Editing first calls Excluir_EX_PRODUTODoc so the
' stored product movements are removed before they are rewritten. All routines share form-level
' fields such as txtDoc, dtCOI, usuario and the business-object fields, and clear the
' business-object fields to Nothing when they finish. Each successful write appends a line to a
' per-user, per-day log under the application's LOG folder.
Option Explicit On

Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Key.EmpresaBLL
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports View.Cadastros
Imports View.Fiscal
Imports System
Imports System.Exception
Imports System.Data
Imports Vendas.BLL
Imports Solar.Form.Base
Imports Solar.Core
Imports Loguin.BLL
Imports RPT.Vendas
Imports Extencoes_Solar.Solar.Extencao
Imports WinForms = System.Windows.Forms
Imports Loguin.Entidades
Imports ChamaBoleto.BLL
Imports GENERIC.BLL
Imports Wait.BLL
Imports EmailUnidanfe.BLL
Imports View.Fiscal.StringDeConecao

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

#Region "Metrodo Cadastrar Obrigat[orio"

#End Region

    ''' <summary>
    ''' Writes one cash entry through AdicionarCX_CAIXABo and reports the result in a modal dialog
    ''' instead of returning it. The record is stored in the shared _CX_CAIXA field for the duration
    ''' of the call. Callers read nothing back, so a failure shows up only as the error dialog.
    ''' </summary>
    Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA, Optional ByVal mensagemSucesso As Boolean = False, Optional ByVal creditar As String = "")
        Dim Sucesso As Boolean = False
        Try
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo()
            _CX_CAIXA = _oCX_CAIXA

            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            Sucesso = _AdicionarCX_CAIXA.AdicionarCX_CAIXA()

            ' A False result from the business object is not an exception. It gets its own
            ' message, which names the document taken from the record passed in.
            If Not Sucesso Then

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Else
                ' The success dialog is opt-in, so routine cash postings made during a sale stay
                ' silent unless mensagemSucesso is True.
                If mensagemSucesso Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbCrLf & "Você já pode voltar ao Trabalho.", 0, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End If
            End If

        Catch ex As AdicionarCX_CAIXAExceptions
            ' Only AdicionarCX_CAIXAExceptions is handled here. Any other exception leaves the
            ' method after the Finally block has run.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally also runs after an exception, but Sucesso is still False then, so only a
            ' completed write is logged.
            If Sucesso Then
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                ' The log file name is the user code, the user name and the short date as prepared
                ' by PreparaStringNFe. Every logging block in this class builds the name this way,
                ' so entries for one user and day share a file.
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' A blank or whitespace-only creditar logs the entry as a withdrawal (Sangria);
                ' any other value logs it as a supply (Suprimento).
                If creditar.Trim = "" Then
                    msgLog = "Incluiu Caixa Sangria pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                Else
                    msgLog = "Incluiu Caixa Suprimento pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                End If

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
            End If
            ' The business object and record are released whether or not the write worked, so
            ' neither field can be relied on after this method returns.
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one received-payment record through AdicionarCX_RECEBIDASBo, following the same pattern
    ''' as AdicionarMovimentoCaixa but with no optional success dialog.
    ''' </summary>
    Sub AdicionoCX_RECEIDAS(ByVal _oCX_RECEBIDAS As CX_RECEBIDAS)
        Dim Sucesso As Boolean = False
        Try
            _AdicionarCX_RECEBIDAS = New AdicionarCX_RECEBIDASBo()
            _CX_RECEBIDAS = _oCX_RECEBIDAS

            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS
            Sucesso = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS()

            If Not Sucesso Then

                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " & _CX_RECEBIDAS.Doc & " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End If

        Catch ex As AdicionarCX_RECEBIDASExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If Sucesso Then
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' The log line cites the document number currently in txtDoc, not the Doc property
                ' of the record that was written.
                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
            End If
            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every stock movement stored for the document in txtDoc. When AjustarEstoque is True,
    ''' it first walks the document's ES_PRODUTOS rows behind a wait screen. LancarES_Produtos is
    ''' not read in this body. Errors of its own exception type are shown in a dialog rather than
    ''' raised, so callers carry on even if the deletion failed.
    ''' </summary>
    Sub Excluir_EX_PRODUTODoc(Optional ByVal LancarES_Produtos As Boolean = False, Optional ByVal AjustarEstoque As Boolean = False)
        Dim Sucesso As Boolean
        Try
            ' A document must already be loaded. A blank txtDoc ends the routine with a message
            ' before anything is touched.
            If txtDoc.Text.Trim = "" Then Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")

            ' Starts as True so that the later check reflects only the outcome of the ES_PRODUTO
            ' deletion.
            Sucesso = True
            '------------------------------------------------------------------------------------------------
            '----------------------Estorno no Estoque---------------------Ajuste no Estoque -------------------------------
            '------------------------------------------------------------------------------------------------
            '-----------Aqui estamos exlcuindo a Movimentação do Estoque dos produtos--------------
            '-------devido a possibilidade de alguem, incluir, excluir, alterar Cod de Produtos ---------------
            If AjustarEstoque Then
                ' Estoque Habilitado e Usuario vai sobre escrever movimentação da 
                Wait.BLL.Wait.Show("Aguarde... manipulando estoque da operação...")

                ' The loop reads the ES_PRODUTOS table already loaded into dsDadosDocumento, not
                ' fresh data from the database.
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    For Each row As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows()
                        ' Quant is parsed from its text form, so rows with zero or negative
                        ' quantity are skipped without a product lookup.
                        If CDbl(row("Quant").ToString) > 0 Then

                            Dim _ObterRelacaoProdutos As New ObterRelacaoProdutos_2Bo
                            ' Looks the product up by its CProd code through
                            ' ObterRelacaoProdutos_2Bo; most of the other arguments are empty or
                            ' zero.
                            dtProduto = _ObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", CInt(row("CProd").ToString), "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            _ObterRelacaoProdutos = Nothing
                            GC.Collect()

                            ' Expects the lookup to return at least one row. The NEstoque flag of
                            ' that first row decides whether the operation's Fisico and Fiscal
                            ' flags are examined.
                            If Not CBool(dtProduto.Rows(0)("NEstoque")) Then

                                ' Whether the operation type in dtCOI is "S" or not, a Fisico or
                                ' Fiscal flag leads to the same jump to Seguencia.
                                If dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                    '----Independente de qualquer nenhuma alteraçao de preco ou Aliquita - Vale o que foi gravado
                                    If CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal")) Then
                                        GoTo Seguencia
                                    End If
                                ElseIf CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal")) Then
                                    GoTo Seguencia
                                End If
                            End If
                        End If
' The label sits right before Next, so a jump here just ends the current row.
Seguencia:
                    Next
                End If
            End If

            '------------------Inciando Exclusao da ES_Produto----------------------

            If True Then
                ' The delete runs for every call, whether or not the stock walk above took place.
                _Excluir_EX_PRODUTODoc = New Excluir_EX_PRODUTODocBo()
                Sucesso = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(txtDoc.Text.Trim)
            End If

            If Sucesso Then
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
                GC.Collect()
            End If

            ' A failed delete raises this method's own exception type, which the Catch below turns
            ' into an error dialog.
            If Not Sucesso Then
                Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf & "Excluir movimento da ES_PRODUTO da  : " & txtDoc.Text.Trim)
            End If

        Catch ex As Excluir_EX_PRODUTODocExceptions
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Closing the wait screen here runs even when AjustarEstoque was False and it was
            ' never shown.
            Wait.BLL.Wait.Close()
            dtProduto = Nothing

            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the document's financial records in a fixed order: instalments, receivables,
    ''' received payments, then cash entries. Each step's result overwrites Sucesso, so a False
    ''' result only skips that step's log line and the next step still runs. An exception of a
    ''' handled type stops the remaining steps.
    ''' </summary>
    Sub ExcluirFinanceiro()
        Try
            ' ExcluirParcelasExceptions is not among the Catch clauses below, so a blank document
            ' propagates to the caller after Finally runs.
            If txtDoc.Text.Trim = "" Then Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            Dim Sucesso As Boolean
            '-------------Excluir Parcelas ------(Tabela Parcela)
            _ExcluirParcelasBo = New ExcluirParcelasBo()
            ' Instalments are removed by document number alone; the other three steps pass the
            ' number inside an entity object.
            Sucesso = _ExcluirParcelasBo.ExcluirParcelas(txtDoc.Text.Trim)
            If Sucesso Then
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Parcelas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
                GC.Collect()
            End If


            '--------------------------Excluir AReceber----------------------------
            _ExcluirAReceber = New ExcluirAReceberBo()
            ' Only Doc is set on the AReceber entity, so the document number is the selector
            ' passed to the delete.
            _Areceber = New AReceber()
            _Areceber.Doc = txtDoc.Text.Trim
            _ExcluirAReceber._Areceber = _Areceber

            Sucesso = _ExcluirAReceber.ExcluirAReceber()
            If Sucesso Then
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas à Receber da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
                GC.Collect()
            End If
            '--------------------------Excluir CX_Recebidas----------------------------
            _ExcluirRecebidas = New ExcluirCX_RecebidasBo()
            ' The shared _CX_RECEBIDAS field is reused as the filter object here and cleared in
            ' Finally.
            _CX_RECEBIDAS = New CX_RECEBIDAS()
            _CX_RECEBIDAS.Doc = txtDoc.Text.Trim
            _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS

            Sucesso = _ExcluirRecebidas.ExcluirCX_Recebidas()
            If Sucesso Then
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas Recebidas da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
                GC.Collect()
            End If

            '--------------------------Excluir Caixao----------------------------
            _ExcluirCaixa = New ExcluirCX_CAIXABo()
            _CX_CAIXA = New CX_CAIXA()
            _CX_CAIXA.Doc = txtDoc.Text.Trim
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
            ' The cash delete follows the same filter-object pattern with a CX_CAIXA carrying only
            ' Doc.
            Sucesso = _ExcluirCaixa.ExcluirCaixa(False)

            If Sucesso Then
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu CAIXA da Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
                GC.Collect()
            End If

        Catch ex As ExcluirAreceberExceptions
            ' Each handled exception type gets a title naming the step that failed, so the user
            ' can tell how far the sequence got.
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas à Receber.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_RecebidasExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas Recebidas.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Filter objects and business objects are cleared on every exit path, matching the
            ' cleanup in the add routines above.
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
    ''' Saves changes to an existing document. Stock movements are deleted first, then the sale
    ''' header is rebuilt and updated, then products and instalments are re-added. Logging and
    ''' printing happen only on success. It returns retorno, which reflects the header update only.
    ''' </summary>
    Function IniciaEdicao() As Boolean
        retorno = False
        Try
            ' AjustarEstoque is True here, so the stock walk runs before the delete. Errors inside
            ' that call are shown there and do not stop the edit.
            Excluir_EX_PRODUTODoc(, True)

            Try
                ' Any failure while building the sale is rewrapped with a message naming this
                ' stage, then shown by the outer Catch.
                _VENDA = DetalhesDaVenda()
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)
            End Try
            _AlterarDetalhesVenda = New AlterarDetalhesVendaBo()

            _AlterarDetalhesVenda._Venda = _VENDA
            ' retorno becomes the header update result. A later failure in products or instalments
            ' is shown in a dialog but leaves retorno True.
            retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda()

            ' Products and instalments are written only after the header update succeeds, so they
            ' follow the state just saved.
            If retorno Then
                Try
                    ProdutosDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    ParcelasDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar o Parcelamento da Venda." & vbCrLf & ex.Message)

                End Try
            End If
            If Not retorno Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")

            Else
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Alterou Documento :  " & txtDoc.Text.Trim & " do Cliente : " & txtCClifor.Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
                GC.Collect()

                ' Printing is the final step and is reached only after the header, products and
                ' instalments all finished without an exception.
                ImprimirDocumento()
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()

        End Try

        ' The outer Catch handles every exception, so callers always get a Boolean and never an
        ' error.
        Return retorno
    End Function

    ''' <summary>
    ''' Saves a new document. It first makes sure the number in txtDoc is not already used for the
    ''' operation's Class, then adds the sale header, products and instalments. After that it logs,
    ''' releases the reserved number and prints. Its return value follows the same rules as in
    ''' IniciaEdicao.
    ''' </summary>
    Function IniciaGravacao() As Boolean
        retorno = False
        Try
            ' On a first collision the user is warned once, a new number is requested, and the
            ' loop checks again. On that second pass another collision draws a new number, but
            ' _passeiPorumProcessoDeTroca stays False, so the loop ends without checking that
            ' number.
            While True
                Dim temDocIgual As Boolean = False
                Dim DocConvertido As String = ""
                DocConvertido = PegaNUmerodeumaString(txtDoc.Text.Trim)

                _VerificoSeEsteNumeroDOc_EstaUSadoBO = New VerificoSeEsteNumeroDOC_EstaUSadoBO()
                ' Only the digits extracted from txtDoc by PegaNUmerodeumaString are checked,
                ' together with the operation's Class from dtCOI.
                temDocIgual = _VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(PegaNUmerodeumaString(txtDoc.Text.Trim), dtCOI.Rows(0)("Class").ToString.Trim)


                If temDocIgual Then
                    ' _JaPasseiPorIsso keeps the "number already used" warning to one per save
                    ' attempt.
                    If Not _JaPasseiPorIsso Then
                        frmModalGlobal = New MetroMessageBox("Número já Utilizado.", "A Documento " & txtDoc.Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbCrLf & _
                                                             "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        _JaPasseiPorIsso = True
                        _passeiPorumProcessoDeTroca = True

                    End If

                    ' The colliding number is kept in ultimoDoc before the stored last-used number
                    ' is removed and a new one is generated.
                    ultimoDoc = CInt(PegaNUmerodeumaString(txtDoc.Text.Trim))

                    blUsouNumero = True
                    ' Excluir ultimo Usado 
                    ExcluirUltimoNumeroUsadoDoc()
                    jaExecuteiele = True
                    ' The next pass re-reads txtDoc, so the check applies to whatever number
                    ' NovoCodigoDoc leaves there.
                    NovoCodigoDoc()
                End If

                ' The loop runs again only when the warning branch has just set this flag; it is
                ' cleared before the next check.
                If Not _passeiPorumProcessoDeTroca Then Exit While

                _passeiPorumProcessoDeTroca = False

            End While

            ' Both flags are reset so the next save starts with the warning enabled. This happens
            ' only when the loop exits normally.
            _JaPasseiPorIsso = False
            _passeiPorumProcessoDeTroca = False

            Try
                _VENDA = DetalhesDaVenda()
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)

            End Try

            _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo()

            _AdicionarDetalhesVenda._Venda = _VENDA
            ' Adding the header is the step that decides retorno; products and instalments are
            ' skipped entirely if it fails.
            retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda()

            If retorno Then
                Try
                    ProdutosDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    ParcelasDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar o Parcelamento da Venda." & vbCrLf & ex.Message)
                End Try
            End If
            If Not retorno Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")

            Else
                '---------Aqui vamos fazer um Log de tudo que Fizemos no Curso de uma Venda pois o Sistema está falhando nas grvações... 
                '------Este Log vai nos ajudar a entender o que acontece com os registros  
                _log = New KeyLog()
                Dim PathLocalArquivoConf As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Documento :  " & txtDoc.Text.Trim & " para o Cliente : " & txtCClifor.Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, PathLocalArquivoConf)
                _log = Nothing
                GC.Collect()

                ' Once the save succeeds, the reserved last-used number entry is removed before
                ' printing, as it is after a collision in the loop.
                blUsouNumero = True
                ExcluirUltimoNumeroUsadoDoc()
                ImprimirDocumento()
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()

        End Try
        ' As in IniciaEdicao, True means the header was added; a later failure is shown to the
        ' user but not reflected here.
        Return retorno
    End Function
End Class
