' Deletes the records tied to the document typed in txtDoc. These are its payables, paid entries,
' cash entries, freight, installments and product movements, and stock can optionally be reversed
' first. The routines share the form fields retorno, _log, msgLog and the business-object and
' entity fields. Each routine creates a BO, gives it the trimmed document or an entity carrying
' it, and stores the outcome in retorno. On success it writes an audit line through KeyLog into
' _pathApp\LOG\. Failures of a routine's own exception types go to the "Erros View.Compras" log
' and are shown in a MetroMessageBox, while ExcluirFretes instead throws to its caller.
Imports System.Data
Imports System.Data.SqlClient

Imports Dfe = DFe.Classes
Imports Nfe = NFe.Classes

Imports Loguin.Entidades
Imports Key.Entidades

Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Permissions

Imports Solar.Core
Imports ImportarNFe.BLL
Imports Vendas.BLL
Imports Compras.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao

Imports Key.LOG

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form

#Region "VARIAVEIS"

#End Region

#Region "Mtds"

    ''' <summary>
    ''' Runs three deletions for the document in a fixed order: payables, then paid entries, then
    ''' cash entries, each behind a confirmation. Answering No to the first question skips the
    ''' payables deletion and jumps straight to the second question. Answering No to the second
    ''' question leaves the Try, so neither the paid-entries deletion nor the cash deletion runs.
    ''' </summary>
    Public Sub ExcluirFinanceiro()
        Try
            frmModalGlobal = New MetroMessageBox("Preste Atenção ?", "Deseja que o sistema EXCLUA o FINANCEIRO do Contas a" &
                                                          " Pagar para que o mesmo seja LANÇADO NOVAMENTE ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                          "O correto seria contactar o financeiro antes de tomar esta decisão.", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            With frmModalGlobal
                ' Only No is tested, so any other result of the dialog, including closing it, lets
                ' the deletion go ahead.
                Select Case .DialogResult

                    Case Windows.Forms.DialogResult.No
                        GoTo ContasPagas
                End Select
            End With

            ' This exception type is not among this method's Catch clauses, so an empty document
            ' propagates to the caller instead of being logged here. The check is also bypassed
            ' when the first question is answered No.
            If txtDoc.Text.Trim = "" Then Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")

            _ExcluirAPagar = New ExcluirAPagarBo
            _Apagar = New Apagar
            _Apagar.Doc = txtDoc.Text.Trim
            _ExcluirAPagar._APagar = _Apagar
            ' retorno is a shared field, and the next two deletions overwrite it, so its final
            ' value reflects only the cash step.
            retorno = _ExcluirAPagar.ExcluirAPagar()

            Dim LogNomeArquivo As String

            If retorno = True Then
                _log = New KeyLog

                ' The log file name joins the user code, the user name and the short date passed
                ' through PreparaStringNFe, so one user's actions on one date land in the same
                ' file.
                LogNomeArquivo = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                 PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                ' Audit lines are pipe-separated: the action and document, then user code-name,
                ' the Windows account name and the full timestamp.
                msgLog = "Excluiu Contas à Pagar da Operação" &
                         " Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
                _log = Nothing

                GC.Collect()
            End If

' Target of the GoTo above, reached both after the payables step and when that step was declined.
ContasPagas:
            frmModalGlobal = New MetroMessageBox("Preste Atenção ?", "Deseja que o sistema EXCLUA o de Contas PAGAS caso EXISTA ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                        "O correto seria contactar o financeiro antes de tomar esta decisão.", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            With frmModalGlobal
                Select Case .DialogResult

                    Case Windows.Forms.DialogResult.No
                        ' Exit Try jumps to Finally, so declining here also skips the cash
                        ' deletion further down.
                        Exit Try
                End Select
            End With

            _ExcluirPagas = New Excluircx_PagasBo
            _CX_PAGAS = New CX_PAGAS
            _CX_PAGAS.Doc = txtDoc.Text.Trim
            _ExcluirPagas._CX_Pagas = _CX_PAGAS
            retorno = _ExcluirPagas.ExcluirCX_Pagas()

            If retorno = True Then
                _log = New KeyLog

                LogNomeArquivo = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                 PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                msgLog = "Excluiu Contas Pagas da Operação" &
                       " Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
                _log = Nothing

                GC.Collect()
            End If

            ' The cash deletion runs whether or not the paid-entries deletion returned True; only
            ' its own False result suppresses its log line.
            _ExcluirCaixa = New ExcluirCX_CAIXABo
            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Doc = txtDoc.Text.Trim
            _ExcluirCaixa._CX_CAIXA = _CX_CAIXA
            retorno = _ExcluirCaixa.ExcluirCaixa(False)

            If retorno = False Then Exit Try

            _log = New KeyLog

            LogNomeArquivo = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                             PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

            msgLog = "Excluiu CAIXA da Operação" &
                   " Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
            _log = Nothing

            GC.Collect()

        Catch ex As ExcluirAreceberExceptions
            _log = New KeyLog

            Dim LogNomeArquivo As String
            LogNomeArquivo = "Erros View.Compras"

            msgLog = "Erro Origem ExcluirFinanceiro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.Message & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
            _log = Nothing

            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas à Pagar.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_RecebidasExceptions
            _log = New KeyLog

            Dim LogNomeArquivo As String
            LogNomeArquivo = "Erros View.Compras"

            msgLog = "Erro Origem ExcluirFinanceiro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.Message & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
            _log = Nothing

            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Contas Pagas.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ExcluirCX_CAIXAExceptions
            _log = New KeyLog

            Dim LogNomeArquivo As String
            LogNomeArquivo = "Erros View.Compras"

            msgLog = "Erro Origem ExcluirFinanceiro" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.Message & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
            _log = Nothing

            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Erro ao Excluir Caixa/Venda.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases every BO and entity field this method set, so a later call starts from new
            ' instances.
            _Apagar = Nothing
            _CX_PAGAS = Nothing
            _CX_CAIXA = Nothing
            _ExcluirAPagar = Nothing

            _ExcluirPagas = Nothing
            _ExcluirCaixa = Nothing

            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the freight found in the first row of dtFrete, looked up by its ID column. If
    ''' dtFrete has no rows, nothing is deleted and retorno keeps whatever value it already had. Any
    ''' failure is replaced by an ExcluirParcelasExceptions naming the document, including the
    ''' empty-document check, a missing dtFrete and a non-numeric ID. That replacement drops the
    ''' original message and stack trace, and the caller has to handle it.
    ''' </summary>
    Public Sub ExcluirFretes()
        Try
            If txtDoc.Text.Trim = "" Then Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")

            _ExcluirFretes = New ExcluirFreteBo
            If dtFrete.Rows.Count > 0 Then retorno = _ExcluirFretes.ExcluirFrete(CInt(dtFrete.Rows(0)("ID").ToString.Trim()), "")

        Catch ex As Exception
            Throw New ExcluirParcelasExceptions("Não conseguimos concluir com êxito esta operação." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                   "Excluir Fretes vinculados ao Documento  : " & txtDoc.Text.Trim)
        Finally
            _ExcluirFretes = Nothing

            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes all installments of the trimmed document in one BO call and writes an audit line on
    ''' success. A False result ends the method silently. ExcluirParcelasExceptions, including the
    ''' empty-document case, is logged and shown here, and other exception types reach the caller.
    ''' </summary>
    Public Sub ExcluirParcelas()
        Try
            If txtDoc.Text.Trim = "" Then Throw New ExcluirParcelasExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")

            _ExcluirParcelas = New ExcluirParcelasBo
            retorno = _ExcluirParcelas.ExcluirParcelas(txtDoc.Text.Trim)

            If retorno = False Then Exit Try

            _log = New KeyLog
            Dim LogNomeArquivo As String

            LogNomeArquivo = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                             PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

            msgLog = "Excluiu PARCELAS da Operação" &
                     " Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
            _log = Nothing

            GC.Collect()

        Catch ex As ExcluirParcelasExceptions
            _log = New KeyLog

            Dim LogNomeArquivo As String
            LogNomeArquivo = "Erros View.Compras"

            msgLog = "Erro Origem ExcluirParcelas" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.Message & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
            _log = Nothing

            GC.Collect()

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirParcelas = Nothing

            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Has two independent phases chosen by the flags. AjustarEstoque reverses stock for every
    ''' ES_PRODUTOS row of the loaded document. LancarES_Produtos then deletes the document's
    ''' product movement records. With both flags False nothing is changed. retorno is preset to
    ''' True so that skipping the deletion phase does not trip the failure check at the end.
    ''' </summary>
    Public Sub Excluir_EX_PRODUTODoc(Optional LancarES_Produtos As Boolean = False, Optional AjustarEstoque As Boolean = False)
        Try
            If txtDoc.Text.Trim = "" Then Throw New Excluir_EX_PRODUTODocExceptions("Você precisa mesmo Buscar um documento existente antes de tentar manipular esta Rotina.")
            retorno = True

            If AjustarEstoque Then
                If dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count > 0 Then

                    ' The progress bar counts rows: Maximum is the ES_PRODUTOS row count and each
                    ' row adds one step.
                    Pb.Minimum = 0
                    Pb.Value = 0
                    Pb.Step = 1
                    Pb.Maximum = dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count

                    Pb.Visible = True
                    Pb.DisplayFormat = "{0}% Excluindo Produtos !!!"

                    For Each dr As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows

                        ' Rows with zero or negative quantity skip both the lookup and the stock
                        ' change and only advance the bar.
                        If CDbl(dr("Quant").ToString()) > 0 Then
                            Dim _ObterRelacaoProdutos As New ObterRelacaoProdutos_2Bo
                            ' Fetches the current product record by CProd alone, and the other
                            ' arguments are left empty or zero; a fresh BO is used per row.
                            dtProduto = _ObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", CInt(dr("CProd").ToString), "", "", "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                            _ObterRelacaoProdutos = Nothing
                            GC.Collect()

                            ' When the product is missing, the user is warned and Continue For
                            ' skips to the next row. That also skips PerformStep, so the bar does
                            ' not advance for that row.
                            If dtProduto.Rows.Count <= 0 Then
                                'Não tem este produto, MAS PROVAVELMENTE ELE EXISTIU, ou então, o cadastro esta errado.
                                frmModalGlobal = New MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                                     dr("CProd").ToString() & "-" & dr("NProd").ToString() & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                                     "Não foi localizado em sua base de dados." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                                     "Este produto não será excluído da relação.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                Continue For
                            End If

                            'Conversão para Quantidade por Cx Fechada de Embalagem.
                            Dim QtdeAtualizacao As Double = CDbl(dr("Quant").ToString()) * CDbl(dtProduto.Rows(0)("QEmb").ToString())

                            ' QtdeAtualizacao converts the row quantity into units by the
                            ' product's QEmb, e.g. Quant 3 with QEmb 12 gives 36. Products whose
                            ' NEstoque flag is True get no stock change.
                            If CBool(dtProduto.Rows(0)("NEstoque")) = False Then

                                ' The reversal runs opposite to the operation in dtCOI's first
                                ' row: an "S" operation posts an "E" movement, and any other type
                                ' posts "S". It is done only when the operation has the Fisico or
                                ' Fiscal flag set. Both flags go to AtualizarEstoque together with
                                ' the product's current Fisico and Fiscal balances.
                                If dtCOI.Rows(0)("Tipo").ToString = "S" Then
                                    If CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal")) Then
                                        AtualizarEstoque("E", CBool(dtCOI.Rows(0)("Fisico")), CBool(dtCOI.Rows(0)("Fiscal")), CInt(dr("CProd").ToString), QtdeAtualizacao,
                                                         dr("NProd").ToString(), CDbl(dtProduto.Rows(0)("Fisico").ToString()),
                                                         CDbl(dtProduto.Rows(0)("Fiscal").ToString()), dtProduto, 0, 0, "", Nothing, "", Nothing)
                                    End If
                                Else
                                    If CBool(dtCOI.Rows(0)("Fisico")) OrElse CBool(dtCOI.Rows(0)("Fiscal")) Then
                                        AtualizarEstoque("S", CBool(dtCOI.Rows(0)("Fisico")), CBool(dtCOI.Rows(0)("Fiscal")), CInt(dr("CProd").ToString.ToString), QtdeAtualizacao,
                                                         dr("NProd").ToString(), CDbl(dtProduto.Rows(0)("Fisico").ToString()),
                                                         CDbl(dtProduto.Rows(0)("Fiscal").ToString()), dtProduto, 0, 0, "", Nothing, "", Nothing)
                                    End If
                                End If
                            End If
                        End If

                        ' Wraps the bar back to zero once it reaches Maximum, before stepping.
                        If Pb.Value = Pb.Maximum Then Pb.Value = 0
                        Pb.PerformStep()
                    Next
                End If
            End If

            If LancarES_Produtos Then
                _Excluir_EX_PRODUTODoc = New Excluir_EX_PRODUTODocBo
                ' Overwrites the preset True with the deletion result, which the check below turns
                ' into an exception when False.
                retorno = _Excluir_EX_PRODUTODoc.ExcluirES_PRODUTo(txtDoc.Text.Trim)

                If retorno = True Then
                    _log = New KeyLog
                    Dim LogNomeArquivo As String

                    LogNomeArquivo = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                     PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)

                    msgLog = "Excluiu a MOVIMENTAÇÃO de TODOS OS PRODUTOS pela ALTERAÇÃO da" &
                             " Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
                    _log = Nothing

                    GC.Collect()
                End If
            End If

            ' A False result hides the bar and throws. The Catch below then logs the message,
            ' shows it to the user and resets the bar again.
            If retorno = False Then
                Pb.Value = 0
                Pb.Visible = False
                Throw New Excluir_EX_PRODUTODocExceptions("Não conseguimos concluir com êxito esta operação." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                                                          "Excluir movimento da ES_PRODUTO da  : " & txtDoc.Text.Trim)
            End If


        Catch ex As Excluir_EX_PRODUTODocExceptions
            _log = New KeyLog

            Dim LogNomeArquivo As String
            LogNomeArquivo = "Erros View.Compras"

            msgLog = "Erro Origem Excluir_EX_ProdutoDoc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.Message & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                     ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, LogNomeArquivo)
            _log = Nothing

            GC.Collect()
            Pb.Value = 0
            Pb.Visible = False

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Hides and resets the bar on every path and releases the product table and BO fields
            ' used in this method.
            Pb.Value = 0
            Pb.Visible = False
            dtProduto = Nothing
            _Excluir_EX_PRODUTODoc = Nothing

            GC.Collect()
        End Try
    End Sub

#End Region

End Class
