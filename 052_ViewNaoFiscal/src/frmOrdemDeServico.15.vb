' Handles the editing cycle of a service order or sale on this form: IniciaEdicao first undoes
' what the saved document produced, then rewrites it from the current screen data, logs the change
' and reprints it. For a sale (cboTipoOS index 1), the undo step removes the financial records
' through ExcluirFinanceiro, then reverses and deletes the product stock movements through
' Excluir_EX_PRODUTODoc. For the other type it hands the open order's products back instead. The
' methods share form fields such as txtDoc, dtCOI, dtProduto, dtServicosTec, oFrmTecnicoOS and the
' log objects, and each successful deletion or change writes a log line keyed by user and date.
' Helpers read and set a per-document editing status and load technician services into the
' technician form.
Imports Solar.Core
Imports Key.LOG
Imports Wait.BLL
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports System
Imports Cadastro.BLL
Imports Key.Entidades
Imports Key.BLL
Imports Vendas.BLL
Imports Solar
Imports Key.BLL.Util
Imports Loguin.Entidades
Imports System.Drawing
Imports Financeiro.BLL
Imports View.Fiscal
Imports System.Runtime.InteropServices
Imports Generic.BLL
Imports EmailUnidanfe.BLL
Imports Solar.Form.Base
Imports RPT.Vendas.Generic
Imports ChamaBoleto.BLL
Imports View.Cadastros

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form


#Region "FUNÇÕES/ROTINAS/METODOS"

#Region "ROTINAS"


#End Region

#Region "FUNÇÕES"

    ''' <summary>
    ''' Reverses the stock effect of every product line loaded in dsDadosDocumento when
    ''' AjustarEstoque is True, then deletes the document's ES_PRODUTO movements by the number in
    ''' txtDoc. Only Excluir_EX_PRODUTODocExceptions is shown to the user here; any other exception
    ''' goes to the caller after the Finally block closes the wait screen.
    ''' </summary>
    Public Sub Excluir_EX_PRODUTODoc(Optional ByVal LancarES_Produtos As Boolean = False, Optional ByVal AjustarEstoque As Boolean = False)
        Try

            Dim Excluir_EX_PRODUTODocOK As Boolean

            ' A blank document number stops the routine before any stock or database change.
            If txtDoc.Text.Trim = "" Then
                Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If

            Excluir_EX_PRODUTODocOK = True

            If AjustarEstoque Then
                Wait.BLL.Wait.Show("Aguarde... manipulando estoque da operação...")
                ' Each row is expected to carry CProd, NProd and Quant; rows whose Quant is not
                ' above zero are skipped, so a zero line never moves stock.
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    For Each xDr As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                        If xDr("Quant").ToString > Val(0) Then
                            Dim _oBuscarProdutos As New ObterRelacaoProdutos_2Bo
                            ' Reloads the product by its code so its own Fisico, Fiscal and
                            ' NEstoque flags decide the reversal; the code reads Rows(0), so the
                            ' product must still exist.
                            dtProduto = _oBuscarProdutos.ObterRelacaoProdutos(LinhaConexao, "", xDr("CProd").ToString, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            _oBuscarProdutos = Nothing
                            GC.Collect()
                            ' The direction is the opposite of the original operation, read from
                            ' the first dtCOI row: Tipo "S" is put back with "E", and any other
                            ' Tipo is undone with "S". Example: with the flag off, NEstoque False,
                            ' Tipo "S" and Fisico True give an "E" entry. NEstoque True with the
                            ' flag off skips the line. With the flag on and Tipo "S", the entry
                            ' happens even when NEstoque is True.
                            If movimentarestoquemesmoqueachave440seja0 AndAlso dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                AtualizarEstoque("E", dtCOI.Rows(0)("Fisico"), dtCOI.Rows(0)("Fiscal"), _
                                                 xDr("CProd").ToString, xDr("Quant").ToString.ToString, _
                                                 xDr("NProd").ToString, (dtProduto.Rows(0).Item("Fisico").ToString), (dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, 0, 0, "")
                            ElseIf dtProduto.Rows(0).Item("NEstoque") Then
                            ElseIf dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                ' For Tipo "S" the entry is made only when the operation touches
                                ' the physical or the fiscal stock.
                                If dtCOI.Rows(0)("Fisico") OrElse dtCOI.Rows(0)("Fiscal") Then
                                    AtualizarEstoque("E", dtCOI.Rows(0)("Fisico"), dtCOI.Rows(0)("Fiscal"), _
                                                     xDr("CProd").ToString, xDr("Quant").ToString.ToString, _
                                                     xDr("NProd").ToString, (dtProduto.Rows(0).Item("Fisico").ToString), (dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, 0, 0, "")
                                End If
                            ElseIf movimentarestoquemesmoqueachave440seja0 OrElse dtCOI.Rows(0)("Fisico") OrElse dtCOI.Rows(0)("Fiscal") Then
                                AtualizarEstoque("S", dtCOI.Rows(0)("Fisico"), dtCOI.Rows(0)("Fiscal"), _
                                                 xDr("CProd").ToString.ToString, xDr("Quant").ToString, _
                                                 xDr("NProd").ToString, (dtProduto.Rows(0).Item("Fisico").ToString), (dtProduto.Rows(0).Item("Fiscal").ToString), dtProduto, 0, 0, "")
                            End If
                        End If
                    Next
                End If
            End If

            ' The deletion runs whether or not stock was adjusted above; its Boolean result
            ' decides between writing the log and raising the error below.
            _Excluir_EX_PRODUTODoc = New Excluir_EX_PRODUTODocBo
            Excluir_EX_PRODUTODocOK = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(txtDoc.Text.Trim)


            If Excluir_EX_PRODUTODocOK = True Then
                '' LOG
                _log = New KeyLog
                ' The third log argument is a key built from the user code, the user name and the
                ' short date passed through PreparaStringNFe; the message joins document, user,
                ' Windows user name and timestamp with "|".
                Dim PrepararPicote As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, PrepararPicote)
                _log = Nothing : GC.Collect()
            End If
            ' A False result becomes an Excluir_EX_PRODUTODocExceptions so it reaches the Catch
            ' below and the user sees the document number that failed.
            If Excluir_EX_PRODUTODocOK = False Then
                Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf & "Excluir movimento da ES_PRODUTO da  : " & txtDoc.Text.Trim)
            End If
        Catch ex As Excluir_EX_PRODUTODocExceptions
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every exit, including exceptions not caught here, so the wait screen opened
            ' for stock handling is closed and the shared dtProduto is cleared.
            Wait.BLL.Wait.Close()
            dtProduto = Nothing
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Removes the document's financial records in a fixed order: installments, accounts
    ''' receivable, received accounts and cash entries. Each step is keyed by the number in txtDoc
    ''' and logged when its business object reports success. A False result from one step does not
    ''' stop the next ones. Only the receivable, received and cash exception types are shown here;
    ''' the ExcluirParcelasExceptions thrown for a blank document, and any other exception, reach
    ''' the caller.
    ''' </summary>
    Public Sub ExcluirFinanceiro()

        Try

            Dim Excluir_PARCELASOK As Boolean


            If txtDoc.Text.Trim = "" Then
                Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If

            _ExcluirParcelasBo = New ExcluirParcelasBo
            Excluir_PARCELASOK = _ExcluirParcelasBo.ExcluirParcelas(txtDoc.Text.Trim)
            If Excluir_PARCELASOK = True Then
                '' LOG
                _log = New KeyLog
                Dim PrepararPicote As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Parcelas da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, PrepararPicote)
                _log = Nothing : GC.Collect()
            End If
            Dim Excluir_AReceberOK As Boolean
            ' The receivable, received and cash deleters each receive an entity object holding
            ' only Doc, assigned before the delete call.
            _ExcluirAReceber = New Global.Financeiro.BLL.ExcluirAReceberBo
            _Areceber = New AReceber
            _Areceber.Doc = txtDoc.Text.Trim
            _ExcluirAReceber._Areceber = _Areceber
            Excluir_AReceberOK = _ExcluirAReceber.ExcluirAReceber
            If Excluir_AReceberOK = True Then
                '' LOG
                _log = New KeyLog
                Dim PrepararPicote As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas à Receber da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, PrepararPicote)
                _log = Nothing : GC.Collect()
            End If

            Dim Excluir_CXRecebudas As Boolean
            _ExcluirRecebidas = New ExcluirCX_RecebidasBo
            _CX_RECEBIDAS = New CX_RECEBIDAS
            _CX_RECEBIDAS.Doc = txtDoc.Text.Trim
            _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS
            Excluir_CXRecebudas = _ExcluirRecebidas.ExcluirCX_Recebidas
            If Excluir_CXRecebudas = True Then
                '' LOG
                _log = New KeyLog
                Dim PrepararPicote As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas Recebidas da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, PrepararPicote)
                _log = Nothing : GC.Collect()
            End If

            Dim Excluir_CXCAIXA As Boolean
            _ExcluirCaixa = New ExcluirCX_CAIXABo
            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Doc = txtDoc.Text.Trim
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
            ' The Boolean result only controls the log line; a False result raises no error here.
            Excluir_CXCAIXA = _ExcluirCaixa.ExcluirCaixa(True)
            If Excluir_CXCAIXA = True Then
                '' LOG
                _log = New KeyLog
                Dim PrepararPicote As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu CAIXA da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, PrepararPicote)
                _log = Nothing : GC.Collect()
            End If

        Catch ex As ExcluirAReceberExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas à Receber.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_RecebidasExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas Recebidas.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears the entity and business-object fields on every exit, so the next call starts
            ' from new objects for its own document.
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
    ''' Sets the editing status of document oDoc in table TABELA. The business object takes the
    ''' table before the status, the reverse of this function's parameter order. Returns the
    ''' object's result, or False after showing the error when it throws.
    ''' </summary>
    Public Function AlterarStatusEDICAO(ByVal oDoc As String, ByVal STATUS As String, ByVal TABELA As String) As Boolean
        AlterarStatusEDICAO = False
        Dim _oAlterarStatusEDITANDOBo As AlterarStatusEDITANDOBo
        Try

            _oAlterarStatusEDITANDOBo = New AlterarStatusEDITANDOBo
            AlterarStatusEDICAO = _oAlterarStatusEDITANDOBo.AlterarStatusEDITANDOBo(oDoc, TABELA, STATUS)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _oAlterarStatusEDITANDOBo = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the Status column of the first row found for oDoc in TABELA, or an empty string when
    ''' no row exists or the query throws (the error is shown first).
    ''' </summary>
    Public Function VeriricaDocumentoemEDICAO(ByVal oDOc As String, ByVal TABELA As String) As String
        VeriricaDocumentoemEDICAO = ""
        Dim _oObterStatusEDITANDOBo As ObterStatusEDITANDOBo
        Try

            Dim dt As New DataTable
            _oObterStatusEDITANDOBo = New ObterStatusEDITANDOBo
            dt = _oObterStatusEDITANDOBo.ObterStatusEDITANDOBo(oDOc, TABELA)
            If dt.Rows.Count > 0 Then
                VeriricaDocumentoemEDICAO = dt.Rows(0).Item("Status").ToString
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro inesperado.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _oObterStatusEDITANDOBo = Nothing
        End Try
    End Function

#End Region


    ''' <summary>
    ''' Saves changes to an existing document and reprints it. Index 1 of cboTipoOS selects the sale
    ''' path (header, products, installments and receivables); any other index selects the open
    ''' service order path through TMP_DOS and its products. Old records are undone first, then
    ''' rewritten from the screen. Returns retorno, the result of the header save.
    ''' </summary>
    Public Function IniciaEdicao() As Boolean

        Try
            ' retorno is a form field, reset so a previous call's result is not carried over.
            retorno = False

            If cboTipoOS.SelectedIndex = 1 Then
                Dim Possui As Boolean
                Possui = False
                _ObterRelacaoContasRecebidas = New Global.Financeiro.BLL.ObterrelacaoContasRecebidasBo
                Dim dt As DataTable

                ' Looks for amounts already received from this client for this document. The
                ' client code is the numeric value of the first five characters of txtCClifor; for
                ' example, "00123 Cliente" gives 123.
                dt = _ObterRelacaoContasRecebidas.ObterrelacaoContasRecebidas(Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)), "", "", Nothing, Nothing, 0, "", "", Nothing, Nothing, Nothing, 0, "S", "", "", "", "", 0, "DVenc", 0, Nothing, 0, "", Nothing, Nothing, False, "", 0,
                                                                              txtDoc.Text.Trim)
                If dt.Rows.Count > 0 Then
                    Possui = True
                End If
                If Possui Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", _
                                                    "Já foi recebido um saldo deste documento." & vbCrLf & _
                                                    "Optar por SIM é uma escolha SUA não do SISTEMA, e esta escolha irá EXCLUIR o que já foi recebido, e as parcelas no contas a receber caso tenha, e relançar tudo novamente de acordo com seu novo parcelamento." & vbCrLf & _
                                           "Deseja REALMENTE prosseguir com este Lançamento ?", _
                                                    eTipoMessagem.Informação, eBotoesMsg.SimNao, "", "", False, True, "")
                    frmModalGlobal.ShowDialog()
                    ' Only an explicit No cancels. The function then leaves with its implicit
                    ' False result before any record is touched, and Finally still closes the wait
                    ' screen.
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.No
                            Exit Function
                    End Select
                End If

                ' Financial records are deleted before stock. Excluir_EX_PRODUTODoc is called with
                ' AjustarEstoque True, so stock is reversed before the product movements are
                ' deleted.
                ExcluirFinanceiro()
                Excluir_EX_PRODUTODoc(False, True)
            Else
                ' The open service order path hands the document's products back through
                ' DevolverProduto_OSABERTA_EDICAO instead of deleting financial records.
                DevolverProduto_OSABERTA_EDICAO(txtDoc.Text.Trim, True)

            End If

            ' Building the header object is wrapped so any error is rethrown as
            ' AdicionarDetalhesVendaExceptions with a message naming the failing step; the same
            ' pattern repeats for products, installments and receivables.
            Try
                If cboTipoOS.SelectedIndex = 1 Then
                    _VENDA = DetalhesDaVenda()
                Else
                    _TMP_DOS = DetalhesDaVenda_OSA()
                End If
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)
            End Try

            ' Writes the rebuilt header through the matching business object; its Boolean result
            ' becomes retorno and gates every following step.
            If cboTipoOS.SelectedIndex = 1 Then

                _AlterarDetalhesVenda = New AlterarDetalhesVendaBo
                _AlterarDetalhesVenda._Venda = _VENDA
                retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda
            Else
                _AltearTMP_DOS = New AltearTMP_DOSBo
                _AltearTMP_DOS._TMP_DOS = _TMP_DOS
                retorno = _AltearTMP_DOS.AltearTMP_DOS
            End If

            ' Products are rewritten for both types; installments and receivables are rewritten
            ' only for a sale.
            If retorno Then

                Try
                    If cboTipoOS.SelectedIndex = 1 Then
                        ProdutosDaVenda()
                    Else
                        ProdutosDaVenda_TMP_POS()
                    End If

                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    If cboTipoOS.SelectedIndex = 1 Then
                        ParcelasDaVenda()
                    End If
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar o Parcelamento da Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    If cboTipoOS.SelectedIndex = 1 Then
                        AdicionarAReceber()
                    End If
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em Lançar Financeiro para a Venda." & vbCrLf & ex.Message)
                End Try
                Try
                    ' The technician form is created on first use so its temDados flag can be
                    ' read; when it holds data, the technician services are processed through
                    ' TratoServicosTecnicoOS.
                    If oFrmTecnicoOS Is Nothing Then oFrmTecnicoOS = New View.NaoFiscal.frmTecnicosOS
                Catch ex As Exception

                End Try
                If oFrmTecnicoOS.temDados Then
                    TratoServicosTecnicoOS()
                End If
            End If

            ' A False save result ends here with an error, so the log and the print below only
            ' happen after a successful save.
            If Not retorno Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If
            '' LOG
            _log = New KeyLog
            Dim PrepararPicote As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alterou Documento : " & " " & Me.txtDoc.Text.Trim & " do Cliente : " & Me.txtCClifor.Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, PrepararPicote)
            _log = Nothing : GC.Collect()

            ' Printing is the last step; an exception from it is shown by the Catch below.
            ImprimirDocumento()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
        ' An error raised after the header save succeeded is shown to the user while retorno still
        ' holds the True set by that save.
        Return retorno
    End Function
    ''' <summary>
    ''' Reports whether technician service id exists on the emission date in dtEmissao, using that
    ''' short date as both ends of the range. The rows stay in the shared dtServicosTec field.
    ''' ObterRelacaoFaturaExceptions shows a fixed message, and other exceptions show their own;
    ''' both cases return False.
    ''' </summary>
    Public Function ServicoTecnicoExiste(ByVal id As Integer) As Boolean
        ServicoTecnicoExiste = False
        Try
            Try
                _ObterServicos_Tecnico = New ObterServicos_TecnicoBo
                dtServicosTec = _ObterServicos_Tecnico.ObterServicos_Tecnico(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate), FormatDateTime(dtEmissao.Value, DateFormat.ShortDate), 0, "", "", Nothing, 0, 0, 0, 0, "", "", 0, id, "")
                If dtServicosTec.Rows.Count > 0 Then
                    ServicoTecnicoExiste = True
                End If

            Catch ex As ObterRelacaoFaturaExceptions
                frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterServicos_Tecnico = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Loads the technician services of document Doc, optionally filtered by cServ, into the
    ''' technician form. When that form already has data, its list is cleared first unless
    ''' eConversaoOSA is True. New entries are appended to this form's ListaTecniCoseServicos, which
    ''' then replaces the technician form's list.
    ''' </summary>
    Public Sub ServicoTecnicoRelacaoPraAddaoForm(ByVal Doc As String, Optional ByVal cServ As Integer = 0, Optional ByVal eConversaoOSA As Boolean = False)
        Try
            Try
                _ObterServicos_Tecnico = New ObterServicos_TecnicoBo
                dtServicosTec = _ObterServicos_Tecnico.ObterServicos_Tecnico(Nothing, Nothing, 0, "", Doc, Nothing, cServ, 0, 0, 0, "", "", 0, 0, "")
                ' No rows leaves the technician form and both lists untouched.
                If dtServicosTec.Rows.Count > 0 Then
                    If oFrmTecnicoOS Is Nothing Then oFrmTecnicoOS = New View.NaoFiscal.frmTecnicosOS
                    Dim Serv As New ListaTecnicosEServicosOS
                    If oFrmTecnicoOS.temDados Then If Not eConversaoOSA Then oFrmTecnicoOS.ListaTecniCoseServicos.Clear()
                    For Each xDr As DataRow In dtServicosTec.Rows
                        Serv = New ListaTecnicosEServicosOS
                        ' LinhaID and CServ both take the service code. VServ is the value
                        ' formatted with two decimals, so 150.5 becomes "150.50" with the current
                        ' culture's separators.
                        Serv.LinhaID = Val(xDr("CServ"))
                        Serv.ID = xDr("ID")
                        Serv.CServ = Val(xDr("CServ"))
                        Serv.CTec = Val(xDr("CTec"))
                        Serv.NClifor = xDr("NTec")
                        Serv.VServ = FormatNumber(xDr("VServ"), 2)
                        Serv.nServ = xDr("NProd")
                        Serv.Doc = xDr("Doc")
                        ListaTecniCoseServicos.Add(Serv)
                    Next
                    oFrmTecnicoOS.ListaTecniCoseServicos = ListaTecniCoseServicos
                    ' temDados is set only when the list has entries; an empty list leaves the
                    ' flag as it was.
                    If oFrmTecnicoOS.ListaTecniCoseServicos.Count > 0 Then
                        oFrmTecnicoOS.temDados = True
                    End If
                End If

            Catch ex As ObterRelacaoFaturaExceptions
                frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, eTipoMessagem.Erro, eBotoesMsg.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterServicos_Tecnico = Nothing
        End Try
    End Sub



#End Region

End Class
