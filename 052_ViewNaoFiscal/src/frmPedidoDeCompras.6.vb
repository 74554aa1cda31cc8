' Builds a purchase-order screen's data from its controls and shared fields. Relaciona queries the
' purchase document list for the chosen period and filters, binds it to dgNFProcessos and totals
' its VDoc column. DetalhesDaVenda fills a VENDA record from the form, from the first rows of
' dtPessoa, dtVendedor and dtCOI, and from the payment grid of oFormRecebimento. The window
' helpers fade, center and size the form. Each business object here is created into a form field,
' used once, then set to Nothing in a Finally block followed by GC.Collect.
Imports Vendas.BLL
Imports Loguin.Entidades
Imports Key.BLL
Imports Solar.Core
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports Key.Entidades
Imports GENERIC.BLL
Imports Key.EmpresaBLL
Imports View.Fiscal
Imports ChamaBoleto.BLL
Imports Wait.BLL

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region "Controles"
#End Region

#Region "Variaives"
#End Region

#Region "Propriedades"
#End Region

#Region "Metodos"
    ''' <summary>
    ''' Clears both grids and resets both totals to 0.00 before querying, so a failed query leaves
    ''' an empty list with zero totals rather than stale data.
    ''' </summary>
    Public Sub Relaciona()
        dsPrimeira = Nothing
        dsPrimeira = New DataView
        dgvProdutos2.DataSource = Nothing
        dgNFProcessos.DataSource = Nothing
        Try

            txtTotalPeriodo.Text = FormatNumber(0, 2)
            txtCanceladas.Text = FormatNumber(0, 2)
            dtFaturas = Nothing
            dgNFProcessos.DataSource = dtFaturas
            _ObterRelacaoFatura = New ObterRelacaoFaturaBo
            ' A checked chkCancel passes Canceladas.Sim, otherwise Canceladas.Nao.
            Dim cancel As Canceladas = If(chkCancel.Checked = True,
                        Canceladas.Sim,
                        Canceladas.Nao)
            ' optCCli selects NCLifor, optNCli selects Valor, and when neither is checked the
            ' search falls back to Doc.
            Dim BusDescricao As oQueBuscar = If(optCCli.Checked = True,
                                    oQueBuscar.NCLifor,
                                    If(optNCli.Checked = True,
                                    oQueBuscar.Valor,
                                    oQueBuscar.Doc))
            'bloco de variaveis para validaçao 
            Dim Aonde As String = "P.COMPRA"
            Dim Loja As Integer = 0
            Dim CaixaEmpresa As String = ""
            ' With optCOI checked, txtParametro1 is read as a store number when Val gives a
            ' positive value, otherwise as a text key. For example, "12" gives Loja 12 and
            ' CaixaEmpresa "", while "ABC" gives Loja 0 and CaixaEmpresa "ABC".
            If optCOI.Checked = True Then
                If Val(txtParametro1.Text) > 0 Then
                    Loja = CInt(Val(txtParametro1.Text))
                Else
                    CaixaEmpresa = txtParametro1.Text.Trim
                End If
            End If
            'quando nao visualizar os demais cadastros 
            'Nao podera visualzar as vendas de outro 
            Dim Adm As Boolean = usuario.Admin
            Dim vend As Integer = 0
            ' The cast fails if usuario is not an IntCClifor, and that InvalidCastException is
            ' shown by the generic handler. Whatever the flag, admins are reset to 0 on the next
            ' check.
            If umVendedosopodeversuasvendas Then vend = CType(usuario, IntCClifor).CCLifor
            'Fim restricao 
            If Adm Then vend = 0
            dtFaturas = _ObterRelacaoFatura.ObterRelacaoFatura(
                                                     ObterRelacaoFaturaBo.TipoDoc.Todos,
                                                      ObterRelacaoFaturaBo.TipoVenda.Compras,
                                                      cancel,
                                                      dtInicio1.Value,
                                                      dtFim1.Value,
                                                      txtNVend_.Text.Trim,
                                                      ObterRelacaoFaturaBo.Convertidas.Todas,
                                                       BusDescricao,
                                                      txtParametro1.Text.Trim,
                                                      "",
                                                      0,
                                                      vend,
                                                      Nothing,
                                                      Aonde,
                                                      Loja,
                                                      CaixaEmpresa,
                                                      True,
                                                      0,
                                                      False,
                                                      "")
            ' Turns a Nothing result into ObterRelacaoFaturaExceptions, so the user sees the
            ' specific query message and the grid is not bound to Nothing.
            If dtFaturas Is Nothing Then
                Throw New ObterRelacaoFaturaExceptions
            End If
            dgNFProcessos.DataSource = dtFaturas
            ' Compute returns DBNull when there are no rows or all VDoc values are null, and its
            ' ToString is "", so the text box keeps 0.00. Rows of 100.5 and 20 give "120.5", which
            ' is shown as 120.50.
            Dim total As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString
            If total.Trim <> "" Then
                txtTotalPeriodo.Text = FormatNumber(total, 2)
            End If
            ' Only rows whose Status is exactly CANCELADA are counted in the cancelled total.
            Dim canc As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString
            If canc.Trim <> "" Then
                txtCanceladas.Text = FormatNumber(canc, 2)
            End If

        Catch ex As ObterRelacaoFaturaExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta",
                                                 "Erro na tentativa de buscar informações da Fatura Selecionada.",
                                                 MessageType.Erro)
            frmModalGlobal.ShowDialog()
        Catch exs As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exs.Message, MessageType.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs after success or either error, so VerificaGrid always sees the grid's final
            ' state.
            _ObterRelacaoFatura = Nothing
            GC.Collect()
            VerificaGrid()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the permission table for the VENDAS module. On any failure it shows a message and
    ''' returns Nothing, because permissaoUsuario is cleared first.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VENDAS", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta",
                                                 "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.",
                                                 MessageType.Alert)
            frmModalGlobal.ShowDialog()
        Catch exs As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
                                                 exs.Message,
                                                 MessageType.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0 with a 2 ms pause each. The next value, 1.5, exceeds
    ''' 1.1 and ends the loop, leaving the form fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i += 0.5
        Loop Until i > 1.1
    End Sub
    Public Sub CentralizaForm()
        ' Centers against the full bounds of the primary screen, taskbar included, not the monitor
        ' the form is on. A height of 1080 with a form of 600 gives Top 240.
        Me.Top = CInt((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
    End Sub
    ''' <summary>
    ''' Takes its size from the working area of the monitor holding the form's top-left corner, then
    ''' moves the form to the desktop coordinate origin.
    ''' </summary>
    Private Sub Maximizar()
        Dim monitory As Screen = Screen.FromPoint(Me.Location)
        Me.Size = monitory.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
    ''' <summary>
    ''' Acts only when txtDoc has text. It needs ultimoDoc to convert to Integer and dtCOI to have a
    ''' row. Only the two NF exception types are caught, so any other error reaches the caller.
    ''' </summary>
    Public Sub ExcluirUltimoNumeroUsadoDoc()
        Try
            If txtDoc.Text.Trim <> "" Then
                _ExcluirNumeradorUsadoDoc = New ExcluirNumeradorUsadoDocBo
                _ExcluirNumeradorUsadoDoc.ExcluirNumeradorUsadoDoc(CInt(ultimoDoc), dtCOI.Rows(0).Item("Class").ToString.Trim)
            End If
        Catch ex As ObterUltimaNFeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, MessageType.Erro)
            frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, MessageType.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoDoc = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a new VENDA in the _VENDA field on every call and returns it. If any step throws, a
    ''' message is shown and the partly filled record is still returned.
    ''' </summary>
    Public Function DetalhesDaVenda() As VENDA
        _VENDA = New VENDA
        Try
            _VENDA.Doc = txtDoc.Text.Trim
            _VENDA.DEmis = CDate(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate))
            ' The client code is the first five characters of txtCClifor, so "00042 - X" gives 42.
            ' If dtPessoa then has no row, the default client and a fixed name are used.
            Dim codigoPessoa As Double = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            RelacaoPessoa(CInt(codigoPessoa), "")
            If dtPessoa.Rows.Count > 0 Then
                _VENDA.CCliFor = CInt(dtPessoa.Rows(0).Item("CClifor").ToString)
                _VENDA.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
            Else
                _VENDA.CCliFor = cliPadraoCx_Venda
                _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
            End If
            _VENDA.Conv = "A"
            ' Requires dtVendedor and dtCOI to have at least one row; otherwise the generic
            ' handler reports the error.
            _VENDA.CVend = CInt(dtVendedor.Rows(0).Item("CCLifor").ToString.Trim)
            _VENDA.CCoi = CInt(dtCOI.Rows(0).Item("CCOi").ToString)
            _VENDA.CCusto = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(cboCCusto.Text.Trim, 5)))
            ' Bruto and SubTot both come from txtSubTotal, and iDesc and Desc both come from
            ' txtvDescT. FormatNumber rounds to two places before CDbl, so "10.456" becomes 10.46
            ' under the current culture.
            _VENDA.Bruto = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.SubTot = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.Acresc = CDbl(FormatNumber(txtvOutroT.Text.Trim, 2))
            _VENDA.iDesc = CDbl(FormatNumber(txtvDescT.Text.Trim, 2))
            _VENDA.Desc = CDbl(FormatNumber(txtvDescT.Text.Trim, 2))
            _VENDA.VDoc = CDbl(FormatNumber(txtVTotal.Text.Trim, 2))
            _VENDA.CDoc = CDbl(_VENDA.VDoc)
            ''''''''''''''''''''Detalhes recebimento '''''''''''''''''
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
            ' Without payment data, the operation row decides the terms. Areceber gives AP on
            ' Carteira, AVista gives AV on cash, and otherwise the result is NT with zero
            ' installments.
            If oFormRecebimento.temDados = False Then
                If CBool(dtCOI.Rows(0).Item("Areceber")) = True Then
                    _VENDA.TRcbto = "AP"
                    _VENDA.NParc = 1
                    _VENDA.Carteira = True
                Else
                    If CBool(dtCOI.Rows(0).Item("AVista")) = True Then
                        _VENDA.TRcbto = "AV"
                        _VENDA.NParc = 1
                        _VENDA.CX = True
                    Else
                        _VENDA.TRcbto = "NT"
                        _VENDA.NParc = 0
                    End If
                End If
            Else
                ' A single row with zero Dias and type Dinheiro counts as AV on cash and Carteira.
                ' Any other single row, or several rows, gives AP. NParc stays 1 in this branch
                ' whatever the row count.
                If oFormRecebimento.dgParcelas.Rows.Count > 0 Then
                    If oFormRecebimento.dgParcelas.Rows.Count = 1 Then
                        If Val(oFormRecebimento.dgParcelas.Rows(0).Cells("Dias").Value.ToString) = 0 AndAlso
                            oFormRecebimento.dgParcelas.Rows(0).Cells("Tipo").Value.ToString = "Dinheiro" Then
                            _VENDA.TRcbto = "AV"
                            _VENDA.CX = True
                            _VENDA.Carteira = True
                        Else
                            _VENDA.TRcbto = "AP" '' todo contas receber esta o carteira 
                            '' Todo cheque, cartao, esta nos pendentes
                        End If
                    Else
                        _VENDA.TRcbto = "AP" ''multiplas parcelas
                    End If 'fim qtd parcela
                    ' Flags are only ever set true, never cleared. Cheque, Boleto, Crediário and
                    ' Dinheiro must match exactly, while Cartão, Banc, Dupli and Contr match as
                    ' substrings. For example, "Cartão de Crédito" sets Cartao, and Boleto also
                    ' sets Banco.
                    For i As Integer = 0 To oFormRecebimento.dgParcelas.RowCount - 1
                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Cheque" Then _VENDA.Cheque = True
                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Cartão") Then _VENDA.Cartao = True
                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Boleto" Then
                            _VENDA.Boleto = True
                            _VENDA.Banco = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Crediário" Then
                            _VENDA.Carteira = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Banc") Then
                            _VENDA.Banco = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Dupli") Then
                            _VENDA.Duplic = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString.Contains("Contr") Then
                            _VENDA.Contrato = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(i).Cells("Tipo").Value.ToString = "Dinheiro" Then
                            _VENDA.CX = True
                        End If
                    Next
                End If
            End If
            _VENDA.BICMS = CDbl(FormatNumber(0, 2))
            _VENDA.VICMS = CDbl(FormatNumber(0, 2))
            _VENDA.VOutro = 0
            _VENDA.VProd = CDbl(FormatNumber(CDbl(txtVTotal.Text.Trim), 2))
            _VENDA.Printer = True
            _VENDA.Status = "NORMAL"
            _VENDA.Close = True
            _VENDA.CUsuario = usuario.CUsuario
            ' ShortTime keeps only hours and minutes, so HEmis carries no date of its own.
            _VENDA.HEmis = CDate(FormatDateTime(Date.Now, DateFormat.ShortTime))

            ' With payment rows and an AReceber or CXV operation, filled payment data puts
            ' txtAPrazo into both VdocAp and VDocAV. Without payment data, AV puts the total in
            ' VDocAV and anything else puts it in VdocAp. Other operations zero both.
            If oFormRecebimento.dgParcelas.Rows.Count > 0 Then
                If CBool(dtCOI.Rows(0).Item("AReceber")) = True OrElse
                    CBool(dtCOI.Rows(0).Item("CXV")) = True Then
                    If oFormRecebimento.temDados Then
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
                ' With no payment rows, VDocAV becomes the numeric total minus whatever VdocAp
                ' already holds. A total of 150 with VdocAp at 0 gives 150.
                _VENDA.VdocAp = _VENDA.VdocAp
                _VENDA.VDocAV = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim) - _VENDA.VdocAp
            End If

            ' These fields are fixed for every record built here, independent of the form's
            ' contents.
            _VENDA.NFe = False
            _VENDA.TFrete = "9"
            _VENDA.FORMA = 160
            _VENDA.Lote = False
            _VENDA.CCFOPP = 5949
            _VENDA.CCSTP = 90
            ' Rebuilds obsSt1 from scratch, adding each non-empty item trimmed and followed by a
            ' line break, so items "A" and "B " give "A", CRLF, "B", CRLF. A whitespace-only item
            ' still passes the check and adds an empty line.
            obsSt1 = ""
            For Each obsT As Object In ListaObssT.Items
                If obsT.ToString <> "" Then
                    obsSt1 += obsT.ToString.Trim & vbCrLf
                End If
            Next

            obsCoi = dtCOI.Rows(0).Item("OBSCOI").ToString

            ' Obs is taken from oFormOBS only when that form reports data; otherwise it is blank.
            If oFormOBS.temDados Then
                _VENDA.Obs = oFormOBS.txtObsDiversas.Text.Trim
            Else
                _VENDA.Obs = ""
            End If

            ' The NFe tracking fields start empty, with Contingencia set to True.
            _VENDA.NRemNFe = ""
            _VENDA.StatusRemNFe = ""
            _VENDA.DocNFe = ""
            _VENDA.Contingencia = True
            _VENDA.StatusNFe = ""
            _VENDA.NProt = ""
            _VENDA.CaminProt = ""
        Catch exs As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
                                                 exs.Message,
                                                 MessageType.Erro)
            frmModalGlobal.ShowDialog()
        End Try

        Return _VENDA
    End Function
#End Region

End Class
