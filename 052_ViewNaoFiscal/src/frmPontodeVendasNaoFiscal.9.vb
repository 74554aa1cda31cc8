' Records the installments of a point-of-sale operation and the matching received-account entries.
' Parcel data comes from the receipt form oFormRecebimento, either from its installment grid or
' from the amount typed for each payment method. Each parcel is built into the shared _PARCELA
' field and saved through one AdicionarParcelasBo held in _AdicionarParcela. Header values come
' from dtCoi, dtEmissao, txtDoc and txtVTotal. Failures appear as modal MetroMessageBox dialogs
' through frmModalGlobal, and successful runs append a line to a log under _pathApp\LOG.
Imports Loguin.Entidades
Imports Key.Entidades
Imports System.Data.SqlClient
Imports Key.Conexao
Imports Key.Conexao.Conexao
Imports Key.Uteis
Imports Key.Uteis.Enumeradores
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports CrystalDecisions.CrystalReports.Engine
Imports Key.LOG
Imports View.Fiscal
Imports View.Cadastros
Imports Vendas.BLL
Imports Vendas.BLL.AdicionarVendasBoExceptions
Imports Financeiro.BLL
Imports Financeiro.BLL.AdicionarCX_RECEBIDASBoExceptions
Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

#Region "Atributos Private"

#End Region

#Region "Atributos Public"


#End Region

#Region "Métodos Private"

#End Region

#Region "Métodos Public"

    ''' <summary>
    ''' Saves the sale's installments with one AdicionarParcelas call per parcel. A False return
    ''' only shows a dialog and processing goes on, so a sale can end with some parcels saved and
    ''' others not. Any exception stops the remaining inserts and is shown as a dialog. The Finally
    ''' clears _PARCELA and _AdicionarParcela, so they are only valid during this call.
    ''' </summary>
    Public Sub ParcelasDaVenda()
        Try

            _AdicionarParcela = New AdicionarParcelasBo()

            ' Rows in dtParcelarOperacao mean an installment plan exists, so parcels come from the
            ' grid. Otherwise the Else branch splits them by payment method.
            If Not oFormRecebimento.dtParcelarOperacao.Rows.Count <= 0 Then
                With oFormRecebimento.oFormParcelas.dgParcelas
                    ' Each grid row becomes its own parcel, and Doc joins Documento and Parcela
                    ' with a dash, so 1234 and 2 give 1234-2. A cell whose Value is Nothing throws
                    ' on ToString, and the Catch then ends the whole run.
                    For i As Integer = 0 To .RowCount - 1

                        Me._PARCELA = New PARCELA()
                        Me._PARCELA.DVenc = CDate(.Rows(i).Cells("Vencimento").Value.ToString)
                        Me._PARCELA.Doc = .Rows(i).Cells("Documento").Value.ToString & "-" & .Rows(i).Cells("Parcela").Value.ToString
                        Me._PARCELA.Valor = CDbl(.Rows(i).Cells("Valor").Value.ToString)
                        Me._AdicionarParcela._Parcela = Me._PARCELA

                        Dim retorno As Boolean = Me._AdicionarParcela.AdicionarParcelas()

                        If retorno = False Then

                            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            Me.frmModalGlobal.ShowDialog()

                        End If

                    Next
                End With

                ' When the parcel subform holds no data, a single parcel for the whole total is
                ' added, shaped by the first row of dtCoi. Areceber is checked before AVista, and
                ' if neither is set nothing is added. dtCoi needs at least one row here.
                If oFormRecebimento.oFormParcelas.temDados = False Then

                    Me._PARCELA = New PARCELA()

                    If dtCoi.Rows(0).Item("Areceber") Then

                        ' The date goes through a short-date string and back, which drops any time
                        ' part. Exactly 30 days are added, not one calendar month.
                        Me._PARCELA.DVenc = CDate(FormatDateTime(DateAdd("d", 30, dtEmissao), DateFormat.ShortDate))
                        Me._PARCELA.Doc = Me.txtDoc.Text.Trim & "-01"
                        ' FormatNumber rounds to two decimals before CDbl reads it back, so a
                        ' total of 150.456 is stored as 150.46.
                        Me._PARCELA.Valor = CDbl(FormatNumber(CDbl(Me.txtVTotal.Text.Trim), 2))
                        Me._AdicionarParcela._Parcela = Me._PARCELA

                        Dim retorno As Boolean = Me._AdicionarParcela.AdicionarParcelas()

                        If retorno = False Then

                            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            Me.frmModalGlobal.ShowDialog()

                        End If

                    ElseIf dtCoi.Rows(0).Item("AVista") Then


                        ' Paid-at-once case: a single parcel due on the emission day, with suffix
                        ' -00 instead of -01.
                        Me._PARCELA.DVenc = CDate(FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate))
                        Me._PARCELA.Doc = Me.txtDoc.Text.Trim & "-00"
                        Me._PARCELA.Valor = CDbl(FormatNumber(CDbl(Me.txtVTotal.Text.Trim), 2))
                        Me._AdicionarParcela._Parcela = Me._PARCELA

                        Dim retorno As Boolean = Me._AdicionarParcela.AdicionarParcelas()

                        If retorno = False Then

                            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela : " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            Me.frmModalGlobal.ShowDialog()

                        End If

                    End If

                End If
            Else

                ' Without an installment plan, the sale's payment flags are set, and one parcel is
                ' added for each payment method whose amount is above zero.
                _AdicionarParcela = New AdicionarParcelasBo()

                ' These flags only change _VENDA in memory, and nothing in this method saves
                ' _VENDA. Credit card and Outros also set TRcbto to AP, while debit sets only
                ' Cartao.
                If isNumero(oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then

                    Me._VENDA.CX = True

                End If

                If isNumero(oFormRecebimento.txtCCredito.Text.Trim) > 0 Then

                    Me._VENDA.Cartao = True
                    Me._VENDA.TRcbto = "AP"

                End If

                If isNumero(oFormRecebimento.txtCDebito.Text.Trim) > 0 Then

                    Me._VENDA.Cartao = True

                End If

                If isNumero(oFormRecebimento.txtOutros.Text.Trim) > 0 Then

                    Me._VENDA.Carteira = True
                    Me._VENDA.TRcbto = "AP"

                End If

                ' With any cash amount, VDocAV receives the full sale total rounded to two
                ' decimals, not just the cash portion.
                If isNumero(oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then

                    Me._VENDA.VDocAV = CDbl(FormatNumber(CDbl(Me.txtVTotal.Text.Trim), 2))
                End If

                ' retornoParcela is reused across the four inserts, so only the latest result is
                ' kept once the block ends.
                Dim retornoParcela As Boolean = False

                With oFormRecebimento
                    ' The cash parcel is due on the emission date with suffix -00. Its value is
                    ' the amount typed for cash, not the sale total.
                    If isNumero(oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then
                        _PARCELA = New PARCELA()

                        _PARCELA.DVenc = CDate(FormatDateTime(CDate(dtEmissao), DateFormat.ShortDate))
                        _PARCELA.Doc = Me.txtDoc.Text.Trim() + "-00"
                        _PARCELA.Valor = isNumero(.txtDinheiro.Text.Trim)
                        _AdicionarParcela._Parcela = _PARCELA

                        retornoParcela = _AdicionarParcela.AdicionarParcelas()

                        If retornoParcela = False Then

                            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            Me.frmModalGlobal.ShowDialog()
                        End If

                    End If

                    ' Card and Outros parcels fall due one calendar month after emission. DateAdd
                    ' with m keeps the day of month and clamps it to the month's last day when
                    ' that day does not exist. The suffixes -CC, -CD and -OP keep each method's
                    ' document distinct within one sale.
                    If isNumero(oFormRecebimento.txtCCredito.Text.Trim) > 0 Then

                        _PARCELA = New PARCELA()

                        _PARCELA.DVenc = CDate(FormatDateTime(DateAdd("m", 1, dtEmissao), DateFormat.ShortDate))
                        _PARCELA.Doc = Me.txtDoc.Text.Trim() + "-CC"
                        _PARCELA.Valor = isNumero(.txtCCredito.Text.Trim)
                        _AdicionarParcela._Parcela = _PARCELA

                        retornoParcela = _AdicionarParcela.AdicionarParcelas()

                        If retornoParcela = False Then

                            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            Me.frmModalGlobal.ShowDialog()
                        End If

                    End If

                    If isNumero(oFormRecebimento.txtCDebito.Text.Trim) > 0 Then

                        _PARCELA = New PARCELA()

                        _PARCELA.DVenc = CDate(FormatDateTime(DateAdd("m", 1, dtEmissao), DateFormat.ShortDate))
                        _PARCELA.Doc = Me.txtDoc.Text.Trim() + "-CD"
                        _PARCELA.Valor = isNumero(.txtCDebito.Text.Trim)
                        _AdicionarParcela._Parcela = _PARCELA

                        retornoParcela = _AdicionarParcela.AdicionarParcelas()

                        If retornoParcela = False Then

                            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            Me.frmModalGlobal.ShowDialog()
                        End If

                    End If

                    If isNumero(oFormRecebimento.txtOutros.Text.Trim) > 0 Then

                        _PARCELA = New PARCELA()

                        _PARCELA.DVenc = CDate(FormatDateTime(DateAdd("m", 1, dtEmissao), DateFormat.ShortDate))
                        _PARCELA.Doc = Me.txtDoc.Text.Trim() + "-OP"
                        _PARCELA.Valor = isNumero(.txtOutros.Text.Trim)
                        _AdicionarParcela._Parcela = _PARCELA

                        retornoParcela = _AdicionarParcela.AdicionarParcelas()

                        If retornoParcela = False Then


                            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " + _PARCELA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                            Me.frmModalGlobal.ShowDialog()
                        End If

                    End If

                End With

            End If


            ' The log line is written after either branch, even if some inserts returned False;
            ' only an exception skips it. The file name joins user code, user name and today's
            ' short date passed through PreparaStringNFe, so entries from the same user on the
            ' same day share one name.
            Me._log = New KeyLog()
            Dim NomeLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
            Me.msgLog = "Incluiu PARCELAS à Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName() & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            Me._log.Log(Me._pathApp & "\LOG\", Me.msgLog, NomeLog)
            Me._log = Nothing

            GC.Collect()

        Catch ex As Exception

            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally

            Me._PARCELA = Nothing
            Me._AdicionarParcela = Nothing
            GC.Collect()

        End Try
    End Sub

    ''' <summary>
    ''' Stores the given receipt in _CX_RECEBIDAS, hands it to a new AdicionarCX_RECEBIDASBo and
    ''' saves it once. A False result shows a dialog. Only AdicionarCX_RECEBIDASExceptions is caught
    ''' and shown; any other exception reaches the caller after the Finally has run.
    ''' </summary>
    Public Sub AdicionoCX_RECEIDAS(ByVal _oCX_RECEBIDAS As CX_RECEBIDAS)

        Dim retorno As Boolean = False
        Try

            _AdicionarCX_RECEBIDAS = New AdicionarCX_RECEBIDASBo()

            Me._CX_RECEBIDAS = _oCX_RECEBIDAS

            _AdicionarCX_RECEBIDAS._CX_RECEBIDAS = Me._CX_RECEBIDAS
            retorno = _AdicionarCX_RECEBIDAS.AdicionarCX_RECEBIDAS()

            If retorno = False Then

                Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Contas Recebidas do Documento :  " + _CX_CAIXA.Doc + " para esta operação.", 2, 0, "", "", False, False, "")
                Me.frmModalGlobal.ShowDialog()

            End If

        Catch ex As AdicionarCX_RECEBIDASExceptions

            Me.frmModalGlobal = New Global.Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally

            ' retorno becomes True only when the save succeeded, so nothing is logged after a
            ' False result or an exception.
            If retorno Then
                _log = New KeyLog()
                Dim NomeLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                Me.msgLog = "Incluiu Contas Recebidas pela Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName() & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Me._log.Log(Me._pathApp & "\LOG\", Me.msgLog, NomeLog)
                _log = Nothing

            End If

            ' Both fields are cleared whatever the outcome, so the form does not keep the passed
            ' object after the call.
            Me._AdicionarCX_RECEBIDAS = Nothing
            Me._CX_RECEBIDAS = Nothing

            GC.Collect()

        End Try

    End Sub

#End Region


End Class
