' Reverses and rewrites a point-of-sale document from the form, saves new ones, and turns image
' bytes into file bytes. Editing runs through IniciaEdicao, which first undoes stock and deletes
' product movements (Excluir_EX_PRODUTODoc), then deletes installments, receivables, received
' amounts and cash entries (ExcluirFinanceiro), and only then writes the header, products,
' installments and receivables again. Saving runs through IniciaGravacao, which checks the number
' in txtDoc against numbers already used and may replace it before writing the same record groups.
' These methods read txtDoc, dtCoi and the logged user, share form fields such as retorno, _VENDA
' and _log, and write a pipe-separated line to the LOG folder after each successful step.
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key.LOG
Imports Key.Entidades
Imports Financeiro.BLL
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

#Region "Iniciar Edição"
    ''' <summary>
    ''' Undoes the stock effect of each ES_PRODUTOS row of the loaded document when AjustarEstoque
    ''' is True, then deletes the document's product movements. For a dtCoi Tipo of "S", quantities
    ''' come back in with "E"; for other types they go out with "S". Only
    ''' Excluir_EX_PRODUTODocExceptions is caught and shown here, so the caller keeps running after
    ''' an empty document or a failed delete; any other exception reaches the caller.
    ''' </summary>
    Public Sub Excluir_EX_PRODUTODoc(Optional LancarES_Produtos As Boolean = False, Optional AjustarEstoque As Boolean = False)


        Try

            ' An empty document number is reported in a message box by the Catch below, and
            ' nothing is adjusted or deleted.
            If txtDoc.Text.Trim = "" Then
                Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If

            ' The initial True is always overwritten by the delete result before it is read.
            Dim _excluido As Boolean

            _excluido = True

            If AjustarEstoque = True Then

                ' The wait window is closed in Finally on every path, including the paths where it
                ' was never shown.
                Wait.BLL.Wait.Show("Aguarde... manipulando estoque da operação...")

                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then
                    For Each dtr As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                        ' Rows with zero or negative quantity are skipped. CDbl throws on a
                        ' non-numeric Quant, and that exception is not handled here.
                        If CDbl(dtr("Quant").ToString) > 0 Then

                            Dim OrpBo As New ObterRelacaoProdutos_2Bo

                            ' Reloads the product by CProd to read NEstoque and the current Fisico
                            ' and Fiscal balances passed to AtualizarEstoque. Rows(0) is read
                            ' below, so a code with no product row raises an exception that leaves
                            ' this method.
                            dtProduto = OrpBo.ObterRelacaoProdutos(LinhaConexao, "", CInt(dtr("CProd").ToString), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            OrpBo = Nothing
                            GC.Collect()

                            ' With movimentarestoquemesmoqueachave440seja0 True and Tipo "S", the
                            ' empty branch falls through to the "E" call below, whatever NEstoque
                            ' and the Fisico/Fiscal flags hold. In every other case, a product
                            ' with NEstoque True moves no stock.
                            If movimentarestoquemesmoqueachave440seja0 = True AndAlso dtCoi.Rows(0)("Tipo").ToString = "S" Then

                            ElseIf CBool(dtProduto.Rows(0)("NEstoque")) = True Then
                                GoTo LancarEstoqueAgora

                            Else

                                ' For Tipo "S" with dtCoi Fisico or Fiscal set, the If ends and
                                ' control reaches the "E" call. With both flags False, nothing
                                ' moves.
                                If dtCoi.Rows(0)("Tipo").ToString = "S" Then

                                    If CBool(dtCoi.Rows(0)("Fisico")) = False AndAlso CBool(dtCoi.Rows(0)("Fiscal")) = False Then

                                        GoTo LancarEstoqueAgora

                                    End If

                                ElseIf movimentarestoquemesmoqueachave440seja0 = True Then

                                    ' When the flag is on, non-"S" types go out with "S" even if
                                    ' Fisico and Fiscal are both False.
                                    GoTo LancarEstoqueAgora2

                                ElseIf CBool(dtCoi.Rows(0)("Fisico")) = False AndAlso CBool(dtCoi.Rows(0)("Fiscal")) = False Then

                                    ' When the flag is off, non-"S" types with both dtCoi flags
                                    ' False move no stock; otherwise the Else sends them out with
                                    ' "S".
                                    GoTo LancarEstoqueAgora

                                Else

                                    GoTo LancarEstoqueAgora2

                                End If

                            End If


                            ' Example: a document of Tipo "S" with Fisico True and a row with
                            ' Quant 3 brings 3 units back in as "E", using the balances just read
                            ' into dtProduto.
                            AtualizarEstoque("E", CBool(dtCoi.Rows(0)("Fisico")), CBool(dtCoi.Rows(0)("Fiscal")), dtr("CProd").ToString, CDbl(dtr("Quant").ToString.ToString), dtr("NProd").ToString, CDbl(dtProduto.Rows(0)("Fisico").ToString), CDbl(dtProduto.Rows(0)("Fiscal").ToString), dtProduto, 0, 0)
                            ' Jumps past the "S" call, so each row moves stock at most once.
                            GoTo LancarEstoqueAgora

LancarEstoqueAgora2:
                            AtualizarEstoque("S", CBool(dtCoi.Rows(0)("Fisico")), CBool(dtCoi.Rows(0)("Fiscal")), dtr("CProd").ToString.ToString, dtr("Quant").ToString, dtr("NProd").ToString, CDbl(dtProduto.Rows(0)("Fisico").ToString), CDbl(dtProduto.Rows(0)("Fiscal").ToString), dtProduto, 0, 0)

' Every skip lands on this label at the end of the row body, and the loop goes on to the next row.
LancarEstoqueAgora:
                        End If
                    Next

                End If


            End If

            _Excluir_EX_PRODUTODoc = New Excluir_EX_PRODUTODocBo
            ' Product movements are deleted whether or not stock was adjusted. The result decides
            ' between writing the log and raising the error below.
            _excluido = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(txtDoc.Text.Trim)

            If _excluido = True Then

                '&&Grava Log
                _log = New KeyLog
                Dim tag As String
                ' The tag joins user code, user name and today's short date as formatted by
                ' PreparaStringNFe. The message is pipe-separated: action text, application user,
                ' Windows user name and full timestamp.
                tag = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, tag)
                _log = Nothing
                GC.Collect()


            End If


            If _excluido = False Then
                ' A False result is raised as the same exception type so the Catch below shows it;
                ' the log is written only on True.
                Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & vbCrLf & "Excluir movimento da ES_PRODUTO da  : " & txtDoc.Text.Trim)
            End If


        Catch ex As Excluir_EX_PRODUTODocExceptions
            ' The modal box blocks until closed, and the method then returns normally to its
            ' caller.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.TypeMsg.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' Cleanup runs even when another exception type escapes, so dtProduto and the Bo field
            ' are cleared in every case.
            Wait.BLL.Wait.Close()
            dtProduto = Nothing
            _Excluir_EX_PRODUTODoc = Nothing
            GC.Collect()
        End Try


    End Sub

    ''' <summary>
    ''' Deletes the document's financial records in a fixed order: installments, receivables,
    ''' received amounts, then the cash entry. A False result from a step only skips that step's log
    ''' line, and the next step still runs; an exception stops the steps after it.
    ''' ExcluirParcelasExceptions, including the one raised for an empty document, is not among the
    ''' caught types and reaches the caller, while receivable, received and cash exceptions are
    ''' shown here.
    ''' </summary>
    Public Sub ExcluirFinanceiro()
        Try
            If txtDoc.Text.Trim = "" Then
                Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            End If

            _ExcluirParcelasBo = New ExcluirParcelasBo()

            If _ExcluirParcelasBo.ExcluirParcelas(txtDoc.Text.Trim()) = True Then
                '&&Grava Log
                _log = New KeyLog
                Dim tag As String
                tag = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Parcelas da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, tag)
                _log = Nothing
                GC.Collect()

            End If


            ' The receivable, received and cash deletes each take an entity carrying only Doc,
            ' which is assigned to the Bo before the call.
            _ExcluirAReceber = New ExcluirAReceberBo()
            _AReceber = New AReceber()
            _AReceber.Doc = txtDoc.Text.Trim()
            _ExcluirAReceber._Areceber = _AReceber

            If _ExcluirAReceber.ExcluirAReceber() = True Then
                '&&Grava Log
                _log = New KeyLog
                Dim tag As String
                tag = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas à Receber da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, tag)
                _log = Nothing
                GC.Collect()

            End If

            _ExcluirRecebidas = New ExcluirCX_RecebidasBo()
            _CX_RECEBIDAS = New CX_RECEBIDAS()
            _CX_RECEBIDAS.Doc = txtDoc.Text.Trim()
            _ExcluirRecebidas._CX_Recebidas = _CX_RECEBIDAS

            If _ExcluirRecebidas.ExcluirCX_Recebidas() = True Then

                '&&Grava Log
                _log = New KeyLog
                Dim tag As String
                tag = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu Contas Recebidas da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, tag)
                _log = Nothing
                GC.Collect()


            End If

            _ExcluirCaixa = New ExcluirCX_CAIXABo
            _CX_CAIXA = New CX_CAIXA()
            _CX_CAIXA.Doc = txtDoc.Text.Trim()
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA

            If _ExcluirCaixa.ExcluirCaixa(False) = True Then

                '&&Grava Log
                _log = New KeyLog
                Dim tag As String
                tag = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Excluiu CAIXA da Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, tag)
                _log = Nothing
                GC.Collect()

            End If

        Catch ex As ExcluirAreceberExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao Excluir Contas à Receber.", ex.Message, Solar.Core.MetroMessageBox.TypeMsg.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_RecebidasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao Excluir Contas Recebidas.", ex.Message, Solar.Core.MetroMessageBox.TypeMsg.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, Solar.Core.MetroMessageBox.TypeMsg.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Clears the entities and the three Bo objects on every path, including when an
            ' uncaught exception escapes.
            _AReceber = Nothing
            _CX_RECEBIDAS = Nothing
            _CX_CAIXA = Nothing
            _ExcluirAReceber = Nothing
            _ExcluirRecebidas = Nothing
            _ExcluirCaixa = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites an existing document: the stored stock effect, product rows and financial records
    ''' are removed first, then written again from the form. It returns the result of
    ''' AlterarDetalhesVenda. Because retorno is set before products, installments and receivables
    ''' are written, a failure in one of those stages shows the error and still returns True.
    ''' </summary>
    Public Function IniciaEdicao() As Boolean

        retorno = False
        Try

            ' Stock reversal and deletions run before anything is written. Problems these calls
            ' report in their own message boxes do not stop the edit.
            Call Excluir_EX_PRODUTODoc(False, True)
            ' With an empty document, this throws ExcluirParcelasExceptions; the outer Catch shows
            ' it, and the method returns False.
            Call ExcluirFinanceiro()
            ' gravando Detalhes da venda

            Try
                ' DetalhesDaVenda builds the header from the form. Any error is rewrapped with the
                ' stage name so the final message says which stage failed.
                _VENDA = DetalhesDaVenda()
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)
            End Try


            'Gravando detalhe
            _AlterarDetalhesVenda = New AlterarDetalhesVendaBo()
            _AlterarDetalhesVenda._Venda = _VENDA
            retorno = _AlterarDetalhesVenda.AlterarDetalhesVenda()

            ' Products, installments and receivables are written only after the header update
            ' succeeds. An exception in one stage skips the stages after it, as well as logging
            ' and printing.
            If retorno = True Then
                ' grava Produtos da venda

                Try
                    ProdutosDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try

                ' grava parcelas da venda

                Try
                    ParcelasDaVenda()

                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar o Parcelamento da Venda." & vbCrLf & ex.Message)
                End Try

                ' grava Financeiro - Areceber da venda

                Try
                    AdicionarAReceber()

                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em Lançar Financeiro para a Venda." & vbCrLf & ex.Message)
                End Try


            End If


            ' A False header update becomes an exception, so the outer Catch shows it and nothing
            ' is logged or printed.
            If retorno = False Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If

            '&&Grava Log
            _log = New KeyLog
            Dim tag As String
            tag = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Alterou Documento :  " & Me.txtDoc.Text.Trim & " do Cliente : " & Me.txtCClifor.Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, tag)
            _log = Nothing
            GC.Collect()

            ' Printing runs only after the log is written; a checked chpPrint1a1 chooses
            ' ImprimirDocumento1a1 over the normal print.
            If chpPrint1a1.Checked = False Then
                ImprimirDocumento()
            Else
                ImprimirDocumento1a1()
            End If


        Catch ex As Exception
            ' Every failure ends in this modal box, and the method returns retorno instead of
            ' rethrowing.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TypeMsg.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


        Finally
            Wait.BLL.Wait.Close()
        End Try
        Return retorno
    End Function

#End Region


    ''' <summary>
    ''' Saves a new document. It makes sure the number in txtDoc is free for the dtCoi Class, then
    ''' writes header, products, installments and receivables, logs, calls
    ''' ExcluirUltimoNumeroUsadoDoc with blUsouNumero True, and prints. As in IniciaEdicao, it
    ''' returns the header insert result, so a later stage that fails still returns True after its
    ''' error is shown.
    ''' </summary>
    Public Function IniciaGravacao() As Boolean

        retorno = False

        Try


            Dim existe As Boolean
            Dim _docEnviouConsulta As String

            ' Only the digits of txtDoc, as extracted by PegaNUmerodeumaString, are checked. On a
            ' collision, the old number goes to ultimoDoc, ExcluirUltimoNumeroUsadoDoc runs with
            ' blUsouNumero True, and NovoCodigoDoc is called before the exit test.
            While (1 = 1)
                existe = False
                _docEnviouConsulta = ""

                _docEnviouConsulta = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim())

                _VerificoSeEsteNumeroDOc_EstaUSadoBO = New VerificoSeEsteNumeroDOC_EstaUSadoBO()
                existe = _VerificoSeEsteNumeroDOc_EstaUSadoBO.VerificoSeEsteNumeroDOC_EstaUSado(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim()), dtCoi.Rows(0)("Class").ToString.Trim)


                If existe = True Then

                    ' Guarded by _JaPasseiPorIsso, so the alert appears at most once per save.
                    If _JaPasseiPorIsso = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Número já Utilizado.", "A Documento " & txtDoc.Text.Trim & ", já foi utilizada por outro usuário do sistema, ou em outra sessão conectada" & vbCrLf & "Tentaremos encontrar uma sequência ainda não utilizada para emissão deste documento.", Solar.Core.MetroMessageBox.TypeMsg.Alerta, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()

                        _JaPasseiPorIsso = True
                        _passeiPorumProcessoDeTroca = True
                    End If

                    ultimoDoc = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PegaNUmerodeumaString(txtDoc.Text.Trim())
                    blUsouNumero = True
                    ExcluirUltimoNumeroUsadoDoc()


                    jaExecuteiele = True
                    Call NovoCodigoDoc()

                End If

                ' Trace with both flags False on entry. The first check collides, the alert shows,
                ' and both flags become True. This branch resets _passeiPorumProcessoDeTroca, and
                ' the loop checks the new number; if that number is free, the loop exits. If it
                ' collides too, _JaPasseiPorIsso is already True, so the swap flag stays False,
                ' and the loop exits after NovoCodigoDoc without checking the third number.
                If _passeiPorumProcessoDeTroca = True Then
                    _passeiPorumProcessoDeTroca = False

                Else
                    Exit While
                End If

            End While

            ' Both flags are reset so the next save starts with the alert enabled again.
            _JaPasseiPorIsso = False
            _passeiPorumProcessoDeTroca = False

            Try
                _VENDA = DetalhesDaVenda()
            Catch ex As Exception
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Detalhes da Venda para Gravar." & vbCrLf & ex.Message)
            End Try

            'Gravando detalhe
            _AdicionarDetalhesVenda = New AdicionarDetalhesVendaBo()
            _AdicionarDetalhesVenda._Venda = _VENDA
            ' retorno takes the insert result. Products, installments and receivables follow only
            ' when it is True, each rewrapped with its stage name.
            retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda()

            If retorno = True Then
                ' grava Produtos da venda

                Try
                    ProdutosDaVenda()
                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar os Produtos da Venda." & vbCrLf & ex.Message)
                End Try

                ' grava parcelas da venda

                Try
                    ParcelasDaVenda()

                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em formar o Parcelamento da Venda." & vbCrLf & ex.Message)
                End Try

                ' grava Financeiro - Areceber da venda

                Try
                    AdicionarAReceber()

                Catch ex As Exception
                    Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbCrLf & "Problemas em Lançar Financeiro para a Venda." & vbCrLf & ex.Message)
                End Try


            End If


            If retorno = False Then
                Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
            End If

            '&&Grava Log
            _log = New KeyLog
            Dim tag As String
            tag = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu Documento :  " & Me.txtDoc.Text.Trim & " para o Cliente : " & Me.txtCClifor.Text.Trim & " |" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, tag)
            _log = Nothing
            GC.Collect()

            ' This runs only after the header insert succeeds and the log is written; the loop
            ' above makes the same pairing of calls on a number collision.
            blUsouNumero = True
            Call ExcluirUltimoNumeroUsadoDoc()


            If chpPrint1a1.Checked = False Then
                ImprimirDocumento()
            Else
                ImprimirDocumento1a1()
            End If


        Catch ex As Exception
            ' Failures, including wrapped stage errors, are shown here, and retorno is returned as
            ' it stands.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBox.TypeMsg.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


        Finally
            Wait.BLL.Wait.Close()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Decodes image bytes with Image.FromStream, writes them as a BMP named img.bmp in the
    ''' application base directory, and returns that path. Errors are swallowed and the path is
    ''' returned anyway, so after bad bytes it names whatever file is already there, or no file at
    ''' all. Every call overwrites the same file.
    ''' </summary>
    Private Function ImagemdeByte(ByVal img As Byte()) As String

        Try
            Dim ms As New System.IO.MemoryStream(img)
            Dim bmp As Bitmap = CType(Image.FromStream(ms), Bitmap)
            bmp.Save(System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp", Imaging.ImageFormat.Bmp)
            bmp.Dispose()
            ms.Dispose()

        Catch ex As Exception
        End Try
        Return System.AppDomain.CurrentDomain.BaseDirectory & "img.bmp"

    End Function

    ''' <summary>
    ''' Returns the bytes of an image file, with the source chosen in this order: filePath when that
    ''' file exists; otherwise the sem resource when img is Nothing; otherwise img saved again as
    ''' BMP by ImagemdeByte. For example, PNG bytes passed in come back as the bytes of a BMP file,
    ''' not the original PNG. File.Exists returns False for the default empty filePath, so that case
    ''' falls to the other two sources.
    ''' </summary>
    Private Function carregaImagem(Optional ByVal img As Byte() = Nothing, Optional ByVal filePath As String = "") As Byte()
        Dim imgBytes As Byte() = Nothing
        ' Untyped, so it holds either a path string or the resource value, and it is passed
        ' late-bound to the FileStream constructor.
        Dim ArquivoImg


        If System.IO.File.Exists(filePath) Then
            ArquivoImg = filePath
        Else
            If img Is Nothing Then
                ArquivoImg = My.Resources.Resources.sem

            Else
                ArquivoImg = ImagemdeByte(img)
            End If

        End If


        Dim fs As FileStream = Nothing

        ' Any open or read failure leaves imgBytes as Nothing, and that is what the caller
        ' receives.
        Try
            fs = New FileStream(ArquivoImg, FileMode.Open, FileAccess.Read)
            Dim br As BinaryReader = New BinaryReader(fs)
            ' Reads the whole file in one call. The length is converted to Int32, so a file longer
            ' than Int32.MaxValue bytes fails the conversion and returns Nothing.
            imgBytes = br.ReadBytes(Convert.ToInt32((br.BaseStream.Length)))
        Catch ex As Exception

        Finally
            GC.Collect()
        End Try

        Return imgBytes
    End Function

End Class
