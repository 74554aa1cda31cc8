' Builds the data behind the requisition screen. It lists requisition documents for the chosen
' period and filters, with the period total and the cancelled total. It also reads the user's
' module permission, fades, centres or fills the window, and releases a reserved document number.
' Finally, it assembles a VENDA record from the form, the payment form (oFormRecebimento) and the
' observation form (oFormOBS). Each business-object call follows the same pattern: create the
' object in a field, call it, show a MetroMessageBox on failure, then set the field to Nothing and
' force a GC in Finally. DetalhesDaVenda and ExcluirUltimoNumeroUsadoDoc read row 0 of dtCOI, so
' dtCOI must be loaded first.
Imports Vendas.BLL
Imports Key.Entidades
Imports System.Threading
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

#Region "Variaveis Globais"

#End Region

#Region "Metodos"

#Region "Listar"
    ''' <summary>
    ''' Clears the grid and totals, queries requisitions through ObterRelacaoFaturaBo, binds the
    ''' result to dgNFProcessos and sums VDoc into the two total boxes. VerificaGrid runs afterwards
    ''' whether the query succeeded or failed.
    ''' </summary>
    Public Sub Relaciona()
        dsPrimeira = Nothing
        dsPrimeira = New DataView
        dgvProdutos2.DataSource = Nothing
        Try
            ' Totals are reset before the query so a failed or empty query leaves them showing
            ' zero rather than the previous values.
            txtTotalPeriodo.Text = FormatNumber(0, 2)
            txtCanceladas.Text = FormatNumber(0, 2)

            dtFaturas = Nothing
            dgNFProcessos.DataSource = dtFaturas

            _ObterRelacaoFatura = New ObterRelacaoFaturaBo

            Dim orderByTermo As String = "REQUISIÇÃO"
            Dim codigoRelatorio As Integer = 0
            Dim relatorioSelecionado As String = ""
            Dim cboFiliais As String = ""

            Dim bscanceladas = If(Me.chkCancel.Checked, Canceladas.Sim, Canceladas.Nao)
            ' The nested If picks NCLifor when optCCli is checked, otherwise Valor when optNCli is
            ' checked, otherwise Doc.
            Dim buscarTermo = If(Me.optCCli.Checked, oQueBuscar.NCLifor, If(Me.optNCli.Checked, oQueBuscar.Valor, oQueBuscar.Doc))

            ' With optCOI checked, a positive numeric parameter is sent as a report code and
            ' anything else as report text. For example "12" gives codigoRelatorio 12, while "ABC"
            ' and "0" both give Val 0 and are sent as relatorioSelecionado.
            If optCOI.Checked = True Then
                If Val(txtParametro1.Text) > 0 Then
                    codigoRelatorio = CInt(Val(txtParametro1.Text))
                Else
                    relatorioSelecionado = txtParametro1.Text.Trim
                End If
            End If

            ' The seller filter is the user's own CCLifor only when umVendedosopodeversuasvendas
            ' is set. The admin check comes after it, so an admin always ends with vendedor 0.
            Dim admin As Boolean = usuario.Admin
            Dim vendedor As Integer = 0
            If umVendedosopodeversuasvendas = True Then
                vendedor = usuario.CCLifor
            End If
            If admin = True Then
                vendedor = 0
            End If

            dtFaturas = _ObterRelacaoFatura.ObterRelacaoFatura(Vendas.BLL.ObterRelacaoFaturaBo.TipoDoc.REQUISICAO, Vendas.BLL.ObterRelacaoFaturaBo.TipoVenda.REQUISICAO, bscanceladas, dtInicio1.Value, dtFim1.Value, txtNVend_.Text.Trim, ObterRelacaoFaturaBo.Convertidas.NAO, buscarTermo, txtParametro1.Text.Trim, "", 0, vendedor, Nothing, orderByTermo, codigoRelatorio, relatorioSelecionado, True, 0, False, cboFiliais)
            ' A Nothing result is turned into ObterRelacaoFaturaExceptions so the specific catch
            ' shows the consultation error instead of a null-reference message.
            If (dtFaturas Is Nothing) Then
                Throw New ObterRelacaoFaturaExceptions
            End If

            dgNFProcessos.DataSource = dtFaturas

            ' Compute returns DBNull when there are no rows, which ToString makes "", so the total
            ' keeps its reset value of zero.
            Dim sum As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString
            If sum.Trim <> "" Then
                txtTotalPeriodo.Text = FormatNumber(sum, 2)
            End If

            ' Same sum restricted to rows whose Status is exactly 'CANCELADA'.
            Dim totalCancelado As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString
            If (totalCancelado.Trim <> "") Then
                txtCanceladas.Text = FormatNumber(totalCancelado, 2)
            End If

        Catch ex As ObterRelacaoFaturaExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFatura = Nothing
            GC.Collect()
            VerificaGrid()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns the permission table for the fixed module "VENDAS PERDIDAS". The field is reset
    ''' first, so callers get Nothing whenever the query throws and must check for it.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing

        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VENDAS PERDIDAS", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0, three passes with a refresh and a 2 ms sleep on the
    ''' calling thread. The next value, 1.5, exceeds 1.1 and ends the loop.
    ''' </summary>
    Public Sub fade_in()
        Dim db_opc As Double = 0

        Do

            Me.Opacity = db_opc
            Me.Refresh()
            Thread.Sleep(2)

            db_opc = db_opc + 0.5

        Loop While db_opc <= 1.1
    End Sub

    Public Sub CentralizaForm()
        ' Centring uses the primary screen's full bounds, whatever screen the form is on.
        Me.Top = CInt((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
    End Sub

    Private Sub Maximizar()
        ' The size comes from the working area of the screen containing the form's top-left
        ' corner, and the location is then set to (0,0).
        Dim telaAtual As Screen = Screen.FromPoint(Me.Location)

        Me.Size = telaAtual.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    Public Sub ExcluirUltimoNumeroUsadoDoc()
        Try
            ' Runs only when a document number is shown. It passes ultimoDoc as an Integer plus
            ' the Class column of the first COI row. Only the two NFe/NFCe exception types are
            ' caught, so any other exception reaches the caller after Finally.
            If txtDoc.Text.Trim <> "" Then
                _ExcluirNumeradorUsadoDoc = New ExcluirNumeradorUsadoDocBo
                _ExcluirNumeradorUsadoDoc.ExcluirNumeradorUsadoDoc(CInt(ultimoDoc), dtCOI.Rows(0)("Class").ToString.Trim)
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a fresh _VENDA on each call and fills it from the screen. If any step throws, the
    ''' message is shown and the partly filled object is still returned.
    ''' </summary>
    Public Function DetalhesDaVenda() As VENDA
        _VENDA = New VENDA
        Try
            _VENDA.Doc = txtDoc.Text.Trim

            ' Formatting as a short date and parsing it back drops the time part of the emission
            ' date.
            _VENDA.DEmis = CDate(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate))

            Dim cPessoa As Integer = 0
            If txtCClifor.Tag Is "d" Then 'pessoa cadastrada
                ' For a registered person the code is the first five characters of the text, e.g.
                ' "00123 - CLIENTE" gives "00123" and then 123.
                cPessoa = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)))
                RelacaoPessoa(cPessoa, "")
            Else
                ' For an unregistered buyer, dtPessoa is rebuilt as a single row carrying the
                ' default customer code and the typed name as both name and trade name.
                dtPessoa.Clear()

                Dim _DTPessoa As New DataTable
                _DTPessoa.Columns.Add("CClifor", GetType(Integer))
                _DTPessoa.Columns.Add("NClifor", GetType(String))
                _DTPessoa.Columns.Add("Fant", GetType(String))
                _DTPessoa.Columns.Add("End", GetType(String))
                _DTPessoa.Columns.Add("Bair", GetType(String))
                _DTPessoa.Columns.Add("Cid", GetType(String))
                _DTPessoa.Columns.Add("UF", GetType(String))
                _DTPessoa.Columns.Add("CEP", GetType(String))
                _DTPessoa.Columns.Add("FONE1", GetType(String))
                _DTPessoa.Columns.Add("email", GetType(String))
                _DTPessoa.Columns.Add("CGC", GetType(String))
                _DTPessoa.Columns.Add("ie", GetType(String))
                _DTPessoa.Columns.Add("nCid", GetType(String))
                _DTPessoa.Columns.Add("CPF", GetType(String))

                ' Clone copies only the columns, so dtPessoa starts empty before the row is added.
                dtPessoa = _DTPessoa.Clone

                rowNew = dtPessoa.NewRow()
                rowNew("CCLifor") = cliPadraoCx_Venda
                rowNew("NClifor") = txtCClifor.Text.Trim
                rowNew("Fant") = txtCClifor.Text.Trim
                dtPessoa.Rows.Add(rowNew)
                dtPessoa.AcceptChanges()
            End If

            ' Customer data comes from dtPessoa's first row. Without a row it falls back to
            ' cliPadraoCx_Venda, with a fixed label for a registered person or the typed text
            ' otherwise.
            If dtPessoa IsNot Nothing Then
                If dtPessoa.Rows.Count > 0 Then
                    _VENDA.CCliFor = CInt(dtPessoa.Rows(0)("CClifor").ToString)
                    _VENDA.NCliFor = dtPessoa.Rows(0)("NClifor").ToString
                Else
                    If txtCClifor.Tag Is "d" Then 'pessoa cadastrada
                        _VENDA.CCliFor = cliPadraoCx_Venda
                        _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                    Else
                        _VENDA.CCliFor = cliPadraoCx_Venda
                        _VENDA.NCliFor = txtCClifor.Text.Trim
                    End If
                End If
            Else
                If txtCClifor.Tag Is "d" Then 'pessoa cadastrada
                    _VENDA.CCliFor = cliPadraoCx_Venda
                    _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
                Else
                    _VENDA.CCliFor = cliPadraoCx_Venda
                    _VENDA.NCliFor = txtCClifor.Text.Trim
                End If
            End If
            _VENDA.Conv = "A"
            ' Requires dtVendedor and dtCOI to hold at least one row; otherwise the exception is
            ' caught below.
            _VENDA.CVend = CInt(dtVendedor.Rows(0)("CCLifor").ToString.Trim)
            _VENDA.CCoi = CInt(dtCOI.Rows(0)("CCOi").ToString)
            _VENDA.CCusto = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)))
            ' FormatNumber then CDbl rounds to two decimals, e.g. "10.456" becomes 10.46. Bruto
            ' and SubTot both come from the subtotal, and iDesc and Desc both from the discount.
            _VENDA.Bruto = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.SubTot = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.Acresc = CDbl(FormatNumber(txtvOutroT.Text.Trim, 2))
            _VENDA.iDesc = CDbl(FormatNumber(txtvDescT.Text.Trim, 2))
            _VENDA.Desc = CDbl(FormatNumber(txtvDescT.Text.Trim, 2))
            _VENDA.VDoc = CDbl(FormatNumber(txtVTotal.Text.Trim, 2))
            _VENDA.CDoc = CDbl(_VENDA.VDoc)

            ' These defaults (all flags off, "AV", one installment) stand when the payment grid is
            ' empty.
            _VENDA.Cheque = False
            _VENDA.Cartao = False
            _VENDA.CX = False
            _VENDA.Banco = False
            _VENDA.Duplic = False
            _VENDA.Contrato = False
            _VENDA.Carteira = False
            _VENDA.Boleto = False
            _VENDA.TRcbto = "AV"
            _VENDA.NParc = 1
            If oFormRecebimento.dgParcelas.Rows.Count > 0 Then

                ' Only a single zero-day "Dinheiro" installment counts as "AV" with cash and
                ' wallet flags set. Any other single installment, and any multiple-installment
                ' plan, is "AP".
                If oFormRecebimento.dgParcelas.Rows.Count = 1 Then
                    If Val(oFormRecebimento.dgParcelas.Rows(0).Cells("Dias").Value.ToString) = 0 AndAlso oFormRecebimento.dgParcelas.Rows(0).Cells("Tipo").Value.ToString = "Dinheiro" Then
                        _VENDA.TRcbto = "AV"
                        _VENDA.CX = True
                        _VENDA.Carteira = True
                    Else
                        _VENDA.TRcbto = "AP"
                    End If
                Else
                    _VENDA.TRcbto = "AP"
                End If

                ' Each installment can only switch flags on. "Cheque", "Boleto", "Crediário" and
                ' "Dinheiro" must match exactly, while "Cartão", "Banc", "Dupli" and "Contr" match
                ' anywhere in the text. For example, "Dinheiro" plus "Cartão Crédito" sets CX and
                ' Cartao, with "AP" and NParc 2.
                For i As Integer = 0 To oFormRecebimento.dgParcelas.RowCount - 1 Step 1
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Cheque" Then _VENDA.Cheque = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Cartão") Then _VENDA.Cartao = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Boleto" Then
                        _VENDA.Boleto = True
                        _VENDA.Banco = True
                    End If
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Crediário" Then _VENDA.Carteira = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Banc") Then _VENDA.Banco = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Dupli") Then _VENDA.Duplic = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Contr") Then _VENDA.Contrato = True
                    If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Dinheiro" Then _VENDA.CX = True
                Next
                _VENDA.NParc = oFormRecebimento.dgParcelas.Rows.Count
            End If

            _VENDA.BICMS = CDbl(FormatNumber(0, 2))
            _VENDA.VICMS = CDbl(FormatNumber(0, 2))

            _VENDA.VOutro = 0

            _VENDA.VProd = CDbl(FormatNumber(CDbl(txtVTotal.Text.Trim), 2))
            _VENDA.Printer = True
            _VENDA.Status = "NORMAL"
            _VENDA.Close = True
            _VENDA.CUsuario = usuario.CUsuario
            ' Only the time of day survives, because the value is parsed back from a short-time
            ' string.
            _VENDA.HEmis = CDate(FormatDateTime(Date.Now, DateFormat.ShortTime))

            ' With installments and the COI flagged AReceber or CXV, both amounts come from
            ' txtAPrazo when the payment form has data, otherwise from the total according to
            ' TRcbto. Without either COI flag, both are zero.
            If oFormRecebimento.dgParcelas.Rows.Count > 0 Then
                If CBool(dtCOI.Rows(0)("AReceber")) OrElse CBool(dtCOI.Rows(0)("CXV")) Then
                    If oFormRecebimento.temDados = True Then

                        _VENDA.VdocAp = CDbl(FormatNumber(CDbl(oFormRecebimento.txtAPrazo.Text.Trim), 2))
                        _VENDA.VDocAV = CDbl(FormatNumber(CDbl(oFormRecebimento.txtAPrazo.Text.Trim), 2))
                    Else
                        If _VENDA.TRcbto = "AV" Then
                            _VENDA.VdocAp = 0
                            _VENDA.VDocAV = CDbl(FormatNumber(CDbl(txtVTotal.Text.Trim), 2))
                        Else
                            _VENDA.VdocAp = CDbl(FormatNumber(CDbl(txtVTotal.Text.Trim), 2))
                            _VENDA.VDocAV = 0
                        End If
                    End If
                Else
                    _VENDA.VdocAp = 0
                    _VENDA.VDocAV = 0
                End If
            Else
                ' With no installments, VdocAp keeps the value the new VENDA started with, and
                ' VDocAV is the total minus that amount.
                _VENDA.VdocAp = _VENDA.VdocAp
                _VENDA.VDocAV = ExtencaoSolar.isNumero(txtVTotal.Text.Trim) - _VENDA.VdocAp
            End If


            _VENDA.NFe = False '------------------------------------------Respeita o  COI
            _VENDA.TFrete = "9" '---------------------------------------------Sem Frete
            _VENDA.FORMA = 160 '----------------------------------------------Código no Sefaz

            _VENDA.Lote = False
            _VENDA.CCFOPP = 5949
            _VENDA.CCSTP = 90

            ' Non-empty list items are trimmed and joined with a CRLF after each. The result and
            ' the COI note go into form fields, not onto _VENDA.
            obsSt1 = ""
            For Each item As Object In ListaObssT.Items
                If item.ToString <> "" Then
                    obsSt1 &= item.ToString.Trim & vbCrLf
                End If
            Next

            obsCoi = dtCOI.Rows(0)("OBSCOI").ToString

            ' The free-text note is taken only when the observation form reports it has data.
            If oFormOBS.temDados = True Then
                _VENDA.Obs = oFormOBS.txtObsDiversas.Text.Trim
            Else
                _VENDA.Obs = ""
            End If

            ' The electronic-invoice tracking fields start blank, with Contingencia set to True.
            _VENDA.NRemNFe = "" ''aqui temos o num do portal do fisco
            _VENDA.StatusRemNFe = "" ''aqui temos o status do remessa
            _VENDA.DocNFe = "" ''aqui temos o num documento da NFE
            _VENDA.Contingencia = True
            _VENDA.StatusNFe = "" ''aqui o retorno da venda
            _VENDA.NProt = "" ''aqui temos a mensagem do sefaz
            _VENDA.CaminProt = "" '' caminho do PDF da NFe

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return _VENDA
    End Function

#End Region

End Class
