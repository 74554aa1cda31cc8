' Builds the sale record and its payment installments for the point-of-sale form. DetalhesDaVenda
' creates the shared _VENDA field and fills it from the form totals, the oFormRecebimento payment
' boxes, the first dtCOI row, a filtered configuration view and, when present, the _FiscalNFXml
' result. ParcelasDaVenda sets payment flags on that same _VENDA, adds one installment through
' AdicionarParcelasBo for each payment box above zero, and then writes a log line. _VENDA must
' already exist when ParcelasDaVenda runs, or the first flag assignment throws into its catch.
' Both methods show errors in a MetroMessageBox instead of rethrowing them.
Imports Key.Entidades
Imports Key.BLL
Imports Key.BLL.EmpresaBLL
Imports System.Security.Cryptography.X509Certificates
Imports ChamaBoleto.BLL
Imports EmailUnidanfe.BLL
Imports Key.LOG
Imports Solar.Fiscal
Imports Solar.Fiscal.ClassFEDERAL
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports View.Cadastros
Imports Loguin.Entidades

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

#Region "A definir"

#End Region
    ''' <summary>
    ''' Creates a fresh AdicionarParcelasBo for each call and submits installments one at a time by
    ''' reusing its _Parcela property; the Finally block releases both objects.
    ''' </summary>
    Public Sub ParcelasDaVenda()

        Try
            _AdicionarParcela = New AdicionarParcelasBo
            Dim bRetorno As Boolean = False
            ' Credit and "other" amounts switch TRcbto to "AP", but debit only sets Cartao, so a
            ' sale paid by cash and debit keeps whatever TRcbto it already had.
            If isNumero(oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then
                _VENDA.CX = True
            End If

            If isNumero(oFormRecebimento.txtCCredito.Text.Trim) > 0 Then
                _VENDA.Cartao = True
                _VENDA.TRcbto = "AP"
            End If
            If isNumero(oFormRecebimento.txtCDebito.Text.Trim) > 0 Then
                _VENDA.Cartao = True
            End If
            If isNumero(oFormRecebimento.txtOutros.Text.Trim) > 0 Then
                _VENDA.Carteira = True
                _VENDA.TRcbto = "AP"
            End If

            ' When any cash is entered, VDocAV becomes the whole sale total and replaces the split
            ' value DetalhesDaVenda computed. For example, with a total of 100, cash of 40 and
            ' credit of 60, VDocAV ends at 100, not 40.
            If isNumero(oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then
                _VENDA.VDocAV = FormatNumber(CDbl(txtVTotal.Text.Trim), 2)

            End If

            With oFormRecebimento

                ' The cash installment falls due on the emission date. With document "1234" and
                ' cash of 50, it is added as Doc "1234-00", Valor 50.
                If isNumero(Me.oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then
                    _PARCELA = New PARCELA
                    _PARCELA.DVenc = FormatDateTime(Me.dtEmis.Value, DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim & "-00"
                    _PARCELA.Valor = isNumero(.txtDinheiro.Text.Trim)
                    _AdicionarParcela._Parcela = _PARCELA
                    bRetorno = _AdicionarParcela.AdicionarParcelas()
                    ' A failed insert only shows a message; the remaining installments are still
                    ' attempted, and none already added are undone.
                    If Not bRetorno Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " & _PARCELA.Doc & " para esta operação.", Solar.Core.MetroMessageBox.enmButton.OK, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If


                ' Card and "other" installments fall due one calendar month after emission.
                ' DateAdd clamps to the last day of the month, so an emission on Jan 31 gives a
                ' due date at the end of February.
                If isNumero(Me.oFormRecebimento.txtCCredito.Text.Trim) > 0 Then
                    _PARCELA = New PARCELA
                    _PARCELA.DVenc = FormatDateTime(DateAdd("m", 1, Me.dtEmis.Value), DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim & "-CC"
                    _PARCELA.Valor = isNumero(.txtCCredito.Text.Trim)
                    _AdicionarParcela._Parcela = _PARCELA
                    bRetorno = _AdicionarParcela.AdicionarParcelas()
                    If Not bRetorno Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " & _PARCELA.Doc & " para esta operação.", Solar.Core.MetroMessageBox.enmButton.OK, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If
                If isNumero(Me.oFormRecebimento.txtCDebito.Text.Trim) > 0 Then
                    _PARCELA = New PARCELA
                    _PARCELA.DVenc = FormatDateTime(DateAdd("m", 1, Me.dtEmis.Value), DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim & "-CD"
                    _PARCELA.Valor = isNumero(.txtCDebito.Text.Trim)
                    _AdicionarParcela._Parcela = _PARCELA
                    bRetorno = _AdicionarParcela.AdicionarParcelas()
                    If Not bRetorno Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " & _PARCELA.Doc & " para esta operação.", Solar.Core.MetroMessageBox.enmButton.OK, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If
                If isNumero(Me.oFormRecebimento.txtOutros.Text.Trim) > 0 Then
                    _PARCELA = New PARCELA
                    _PARCELA.DVenc = FormatDateTime(DateAdd("m", 1, CDate(Me.dtEmis.Value)), DateFormat.ShortDate)
                    _PARCELA.Doc = txtDoc.Text.Trim & "-OP"
                    _PARCELA.Valor = isNumero(.txtOutros.Text.Trim)
                    _AdicionarParcela._Parcela = _PARCELA
                    bRetorno = _AdicionarParcela.AdicionarParcelas()
                    If Not bRetorno Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir a parcela :  " & _PARCELA.Doc & " para esta operação.", Solar.Core.MetroMessageBox.enmButton.OK, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                End If

            End With
            _log = New KeyLog
            ' The third argument to the logger joins the user code, the user name and the current
            ' short date after PreparaStringNFe processing.
            Dim bub As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" &
                                  ExtencaoSolar.PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Incluiu PARCELAS à Operação Documento : " & Me.txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, bub)
            _log = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.enmButton.OK, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on error, so no installment or business object remains
            ' referenced after the call.
            _PARCELA = Nothing
            _AdicionarParcela = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' _VENDA is assigned before the Try, so the caller always gets an object back, even if an
    ''' exception leaves it only partly filled.
    ''' </summary>
    Public Function DetalhesDaVenda() As VENDA
        _VENDA = New Key.Entidades.VENDA
        Try
            _VENDA.Doc = Me.txtDoc.Text.Trim
            _VENDA.DEmis = FormatDateTime(Me.dtEmis.Value, DateFormat.ShortDate)
            _VENDA.CCliFor = Me.cliPadraoCx_Venda
            _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
            _VENDA.CVend = CType(usuario, IntCClifor).CCLifor
            ' Requires dtCOI to have at least one row. With no rows this throws, and the rest of
            ' the record stays unset.
            _VENDA.CCoi = CInt(dtCOI.Rows(0)("CCOi").ToString)
            ' The configuration row with key 215 supplies the cost center, with 1 used when no
            ' such row exists. The filter stays applied to the shared dv after this method
            ' returns.
            filtro = "CHAVE = 215"
            dv.RowFilter = filtro
            If dv.Count = 0 Then
                _VENDA.CCusto = 1

            Else
                _VENDA.CCusto = CInt(dv(0).Row("Dados").ToString)

            End If

            ' Bruto and SubTot both come from the subtotal box, and iDesc and Desc both come from
            ' the discount box.
            _VENDA.Bruto = FormatNumber(Me.txtSubTotal.Text.Trim, 2)
            _VENDA.SubTot = FormatNumber(Me.txtSubTotal.Text.Trim, 2)
            _VENDA.Acresc = FormatNumber(Me.txtVOutro.Text.Trim, 2)
            _VENDA.iDesc = FormatNumber(Me.txtVDesc.Text.Trim, 2)
            _VENDA.Desc = FormatNumber(Me.txtVDesc.Text.Trim, 2)
            _VENDA.VDoc = FormatNumber(Me.txtVTotal.Text.Trim, 2)
            _VENDA.CDoc = _VENDA.VDoc
            ' The sale starts as "AV" with one installment. The checks below switch it to "AP"
            ' only for credit or "other" amounts.
            _VENDA.TRcbto = "AV"
            _VENDA.NParc = 1

            If isNumero(Me.oFormRecebimento.txtDinheiro.Text.Trim) > 0 Then
                _VENDA.CX = True
            End If
            If isNumero(Me.oFormRecebimento.txtCCredito.Text.Trim) > 0 Then
                _VENDA.Cartao = True
                _VENDA.TRcbto = "AP"
            End If
            If isNumero(Me.oFormRecebimento.txtCDebito.Text.Trim) > 0 Then
                _VENDA.Cartao = True
            End If
            If isNumero(Me.oFormRecebimento.txtOutros.Text.Trim) > 0 Then
                _VENDA.Carteira = True
                _VENDA.TRcbto = "AP"
            End If
            ' The tax amounts come from the form fields blBCICMS and txtvICMS, not from the
            ' product grid.
            _VENDA.BICMS = CDbl(FormatNumber(blBCICMS, 2))
            _VENDA.VICMS = CDbl(FormatNumber(txtvICMS, 2))
            _VENDA.VOutro = FormatNumber(CDbl(Me.txtVOutro.Text.Trim), 2)
            _VENDA.VProd = FormatNumber(CDbl(Me.txtVTotal.Text.Trim), 2)


            _VENDA.Printer = True
            _VENDA.Status = ("NORMAL")
            ' Close mirrors the chkProcessar checkbox and also selects the fiscal branch further
            ' down.
            If Me.chkProcessar.Checked = True Then
                _VENDA.Close = True
            Else
                _VENDA.Close = False
            End If
            _VENDA.CUsuario = usuario.CUsuario
            _VENDA.HEmis = FormatDateTime(Date.Now, DateFormat.ShortTime)
            ' Splits the total into deferred and immediate parts. For example, a total of 100 with
            ' credit 30 and debit 20 gives VdocAp 50 and VDocAV 50. With no card or "other"
            ' amount, neither field is set here.
            If isNumero(Me.oFormRecebimento.txtCCredito.Text.Trim) > 0 OrElse isNumero(Me.oFormRecebimento.txtCDebito.Text.Trim) > 0 _
              OrElse isNumero(Me.oFormRecebimento.txtOutros.Text.Trim) > 0 Then
                _VENDA.VdocAp = isNumero(Me.oFormRecebimento.txtCCredito.Text.Trim) + isNumero(Me.oFormRecebimento.txtCDebito.Text.Trim) + isNumero(Me.oFormRecebimento.txtOutros.Text.Trim)
                _VENDA.VDocAV = isNumero(Me.txtVTotal.Text.Trim) - _VENDA.VdocAp
            End If
            _VENDA.NFe = True
            _VENDA.TFrete = "9"
            _VENDA.FORMA = 160
            _VENDA.Lote = False

            ' CFOP and CST come only from the first product row, so an empty grid throws here.
            Me._VENDA.CCFOPP = CInt(Me.dgvProdutos.Rows(0).Cells.Item("CFOP").Value.ToString)
            Me._VENDA.CCSTP = CInt(Me.dgvProdutos.Rows(0).Cells.Item("CST").Value.ToString)
            obsSt1 = ""
            ' Blank list entries are skipped. Each kept entry is trimmed and ends with a line
            ' break.
            For Each RES As Object In ListaObssT.Items
                If Not RES.ToString = "" Then
                    obsSt1 &= RES.ToString.Trim & vbCrLf
                End If
            Next
            obsCoi = dtCOI.Rows(0)("OBSCOI").ToString
            ' The four parts are always joined with line breaks, so any empty part leaves a blank
            ' line in ObsTrib.
            _VENDA.ObsTrib = obsCoi & vbCrLf &
                            obsSt1 & vbCrLf &
                            obsPROCON & vbCrLf &
                            deolhonoimposto
            ' When unchecked, the sale is flagged as contingency and StatusNFe is forced to
            ' "Aguardando Envio", overwriting the xMotivo assigned just before. When checked,
            ' StatusNFe keeps xMotivo. In both XML branches, NRemNFe takes cStat and StatusRemNFe
            ' takes the XML's NRemNFe.
            If chkProcessar.Checked = False Then
                If Not _FiscalNFXml Is Nothing Then
                    _VENDA.NRemNFe = _FiscalNFXml.cStat.ToString
                    _VENDA.StatusRemNFe = _FiscalNFXml.NRemNFe.ToString
                    _VENDA.StatusNFe = _FiscalNFXml.xMotivo.ToString
                    _VENDA.DocNFe = _FiscalNFXml.chNFe.ToString
                    _VENDA.Contingencia = True
                    _VENDA.StatusNFe = "Aguardando Envio"
                    _VENDA.NProt = _FiscalNFXml.nProt.ToString
                    _VENDA.CaminProt = _FiscalNFXml.CaminProt.ToString
                    _VENDA.XMLString = ""

                Else
                    ' Without an XML result, the fiscal fields are blanked and XMLString is left
                    ' untouched.
                    _VENDA.NRemNFe = ""
                    _VENDA.StatusRemNFe = ""
                    _VENDA.DocNFe = ""
                    _VENDA.Contingencia = True
                    _VENDA.StatusNFe = "Aguardando Envio"
                    _VENDA.NProt = ""
                    _VENDA.CaminProt = ""
                End If
            Else
                If Not _FiscalNFXml Is Nothing Then
                    _VENDA.NRemNFe = _FiscalNFXml.cStat.ToString
                    _VENDA.StatusRemNFe = _FiscalNFXml.NRemNFe.ToString
                    _VENDA.StatusNFe = _FiscalNFXml.xMotivo.ToString
                    _VENDA.DocNFe = _FiscalNFXml.chNFe.ToString
                    _VENDA.Contingencia = False
                    _VENDA.StatusNFe = _FiscalNFXml.xMotivo.ToString
                    _VENDA.NProt = _FiscalNFXml.nProt.ToString
                    _VENDA.CaminProt = _FiscalNFXml.CaminProt.ToString
                    _VENDA.XMLString = ""
                Else
                    _VENDA.NRemNFe = ""
                    _VENDA.StatusRemNFe = ""
                    _VENDA.DocNFe = ""
                    _VENDA.Contingencia = False
                    _VENDA.StatusNFe = "Aguardando Envio"
                    _VENDA.NProt = ""
                    _VENDA.CaminProt = ""
                End If
            End If
            ' Copies the access key and protocol path into form-level fields so other members can
            ' read them after this method returns.
            sChaveNFe = _VENDA.DocNFe
            sCaminProt = _VENDA.CaminProt
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.enmButton.OK, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return _VENDA
    End Function


End Class
