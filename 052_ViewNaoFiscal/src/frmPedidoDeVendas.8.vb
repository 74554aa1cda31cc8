' Saves the financial records of a sale: its installments, cash-register entries and
' received-account entries. Each method fills a form-level entity field, gives it to a business
' object and calls that object's add method. A failure shows a modal box, and a line goes to a
' per-user daily log under _pathApp\LOG\. The shared fields are set to Nothing in each Finally, so
' callers must not read them after a method returns. ParcelasDaVenda reads oFormRecebimento,
' dtCOI, txtDoc and txtVTotal, so these must be filled before it is called.
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports Solar.Core
Imports Vendas.BLL
Imports Cadastro.BLL
Imports View.Fiscal
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Financeiro.BLL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Var Privadas"
#End Region


    ''' <summary>
    ''' Installments come from the receipt form's grid when it has data, otherwise as one
    ''' installment built from the document total. One _PARCELA instance is reused for every grid
    ''' row, so each AdicionarParcelas call must save the entity before the next row overwrites
    ''' DVenc, Doc and Valor.
    ''' </summary>
    Public Sub ParcelasDaVenda()
        ' Parcela(ou parcelas) esses valores serão gravados na Tabela FNF ( Finaqceiro Não fiscal)
        _AdicionarParcela = New AdicionarParcelasBo
        Try
            _PARCELA = New PARCELA
            If oFormRecebimento.temDados Then
                With oFormRecebimento.dgParcelas
                    For i As Integer = 0 To .RowCount - 1
                        ' Rows with an empty Documento are skipped; a cell whose Value is Nothing
                        ' throws here, and the Catch below ends the loop, while installments
                        ' already added stay saved.
                        If Not .Rows(i).Cells("Documento").Value.ToString = "" Then
                            ' Formatting as ShortDate and converting back drops the time part,
                            ' keeping only the due date.
                            _PARCELA.DVenc = CDate(FormatDateTime(CDate(.Rows(i).Cells("Vencimento").Value.ToString), DateFormat.ShortDate))
                            ' For example, Documento "123" and Parcela "2" give the installment
                            ' document "123-2".
                            _PARCELA.Doc = .Rows(i).Cells("Documento").Value.ToString + "-" + .Rows(i).Cells("Parcela").Value.ToString
                            ' FormatNumber rounds to two decimals through a formatted string, so
                            ' 10.456 is stored as 10.46.
                            _PARCELA.Valor = FormatNumber(CDbl(.Rows(i).Cells("Valor").Value.ToString), 2)
                            _AdicionarParcela._Parcela = _PARCELA
                            If Not _AdicionarParcela.AdicionarParcelas Then
                                ' emite mensagem de erro
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Next i

                End With
            Else
                ' Only the first row of dtCOI is checked, and Areceber wins over AVista; if
                ' neither is true no installment is written, yet the log line below is still
                ' recorded.
                If CBool(dtCOI.Rows(0)("Areceber")) Then
                    ' Essa venda provavelmente foi gerada de um pedido de uma entrada seco.
                    ' como nssa situação não existe - FORMA DE PAGAMENTO - Então fica assim, usas uma previsão de 30 dias com vencimento
                    _PARCELA.DVenc = CDate(FormatDateTime(DateAdd("d", 30, Date.Now), DateFormat.ShortDate))
                    ' The "-01" suffix marks the single 30-day installment, which carries the full
                    ' txtVTotal value.
                    _PARCELA.Doc = txtDoc.Text.Trim + "-01"
                    _PARCELA.Valor = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)
                    _AdicionarParcela._Parcela = _PARCELA
                    If Not _AdicionarParcela.AdicionarParcelas Then
                        ' emite mensagem de erro
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                ElseIf CBool(dtCOI.Rows(0)("AVista")) Then
                    _PARCELA.DVenc = CDate(FormatDateTime(Date.Now, DateFormat.ShortDate))
                    ' A cash sale gets one installment due today with suffix "-00".
                    _PARCELA.Doc = txtDoc.Text.Trim + "-00"
                    _PARCELA.Valor = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)
                    _AdicionarParcela._Parcela = _PARCELA
                    If Not _AdicionarParcela.AdicionarParcelas Then
                        ' emite mensagem de erro
                        frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            End If
            ' The log is written even when an AdicionarParcelas call returned False; only an
            ' exception skips it.
            _log = New KeyLog
            ' The log file name joins the user code, the user name and the current date passed
            ' through PreparaStringNFe, giving one file per user per day.
            Dim nomeArquivo = usuario.CUsuario & "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu PARCELAS à Operação Documento : " + txtDoc.Text + "|" & usuario.CUsuario & "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + (FormatDateTime(Date.Now, DateFormat.GeneralDate))
            _log.Log(_pathApp + "\LOG\", msgLog, nomeArquivo)
            _log = Nothing

            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _PARCELA = Nothing
            _AdicionarParcela = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' The caller supplies a filled CX_CAIXA. mensagemSucesso shows the "cash opened" notice after
    ''' a successful save. creditar only chooses the log wording and does not change the stored
    ''' entry.
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(_oCX_CAIXA As CX_CAIXA, Optional mensagemSucesso As Boolean = False, Optional creditar As String = "")
        Dim gravado As Boolean = False
        Try
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            gravado = _AdicionarCX_CAIXA.AdicionarCX_CAIXA
            If Not gravado Then
                ' emite mensagem de erro
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " + _CX_CAIXA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                If mensagemSucesso Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbCrLf & "Você já pode voltar ao Trabalho.", Tecnologia.Notificacao.tipoMensagem.Informacao, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            End If
        Catch ex As AdicionarCX_CAIXAExceptions
            ' Only AdicionarCX_CAIXAExceptions is caught here; any other exception reaches the
            ' caller after Finally has run.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The log is written only when the add method returned True, so a failed or thrown
            ' save leaves no log line.
            If gravado Then
                _log = New KeyLog
                Dim nomeArquivo = usuario.CUsuario & "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' A blank or all-space creditar logs the entry as "Sangria"; any other text logs
                ' it as "Suprimento".
                If creditar.Trim = "" Then
                    msgLog = "Incluiu Caixa Sangria pela Operação Documento : " + _CX_CAIXA.Doc + "|" & usuario.CUsuario & "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + (FormatDateTime(Date.Now, DateFormat.GeneralDate))
                Else
                    msgLog = "Incluiu Caixa Suprimento pela Operação Documento : " + _CX_CAIXA.Doc + "|" & usuario.CUsuario & "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + (FormatDateTime(Date.Now, DateFormat.GeneralDate))
                End If
                _log.Log(_pathApp + "\LOG\", msgLog, nomeArquivo)
                _log = Nothing
            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as AdicionarMovimentoCaixa, but its error message and log use
    ''' txtDoc.Text rather than a document field of the entity.
    ''' </summary>
    Public Sub AdicionoCX_RECEIDAS(_oCX_RECEBIDAS As CX_RECEBIDAS)
        Dim gravado As Boolean = False
        Try
            _AdicionarCX_RECEBIDAS = New AdicionarCX_RECEBIDASBo
            _CX_RECEBIDAS = _oCX_RECEBIDAS

            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = _CX_RECEBIDAS
            gravado = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS
            If Not gravado Then
                ' emite mensagem de erro
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " + txtDoc.Text + " para esta operação.", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As AdicionarCX_RECEBIDASExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If gravado Then
                _log = New KeyLog
                Dim nomeArquivo = usuario.CUsuario & "-" + usuario.NUsuario + "-" + PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Contas Recebidas pela Operação Documento : " + txtDoc.Text + "|" & usuario.CUsuario & "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + (FormatDateTime(Date.Now, DateFormat.GeneralDate))
                _log.Log(_pathApp + "\LOG\", msgLog, nomeArquivo)
                _log = Nothing
            End If
            ' The fields are cleared whether the save succeeded or not, so the next call starts
            ' with a fresh business object.
            _AdicionarCX_RECEBIDAS = Nothing
            _CX_RECEBIDAS = Nothing
            GC.Collect()
        End Try
    End Sub
End Class
