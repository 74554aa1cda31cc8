' Implements the non-fiscal side of the sales-order form: listing orders, loading permissions,
' sizing and fading the window, releasing a document number, and building a VENDA record from the
' screen. Relaciona queries orders for the chosen period and filters, binds them to dgNFProcessos
' and sums VDoc into the period and cancelled totals. DetalhesDaVenda combines the header fields,
' a customer lookup, the first rows of dtVendedor and dtCOI, and the installment grid of
' oFormRecebimento into a new VENDA. These methods rely on form fields such as dtCOI, usuario and
' frmModalGlobal already being loaded. Relaciona, ChecarPermissaoUsuarioModulo and DetalhesDaVenda
' show any exception in a MetroMessageBox instead of rethrowing it.
Imports Loguin.Entidades
Imports Solar.Core
Imports Key.Entidades
Imports Key.BLL
Imports System.Threading
Imports System.Data.SqlClient
Imports Key.Geral
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL
Imports Financeiro.BLL
Imports RPT.Vendas.Generic
Imports GENERIC.BLL
Imports Wait.BLL
Imports Cadastro.BLL
Imports Loguin.BLL
Imports View.Fiscal
Imports View.Financeiro
Imports System.Drawing.Printing
Imports CrystalDecisions

Partial Public Class frmPedidoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Não Fiscal"
    ''' <summary>
    ''' Clears both grids and sets both totals to 0.00 before querying, so a failed query leaves an
    ''' empty grid and zero totals. VerificaGrid runs in Finally whatever the outcome.
    ''' </summary>
    Public Sub Relaciona()
        dsPrimeira = Nothing
        dsPrimeira = New DataView
        Me.dgvProdutos2.DataSource = Nothing
        Me.dgNFProcessos.DataSource = Nothing

        Try
            Me.txtTotalPeriodo.Text = FormatNumber(0, 2)
            Me.txtCanceladas.Text = FormatNumber(0, 2)

            dtFaturas = Nothing
            dgNFProcessos.DataSource = dtFaturas
            _ObterRelacaoFatura = New ObterRelacaoFaturaBo
            Dim _Cancelada As Canceladas
            Dim _Por As oQueBuscar
            _Cancelada = IIf(Me.chkCancel.Checked, Canceladas.Sim, Canceladas.Nao)
            ' The search mode follows the radio buttons: optCCli searches by customer, optNCli by
            ' value, and anything else by document.
            _Por = IIf(optCCli.Checked, oQueBuscar.NCLifor, IIf(optNCli.Checked, oQueBuscar.Valor, oQueBuscar.Doc))

            Dim _Tipo As String = "PEDIDO"
            Dim _COI As Integer = 0
            Dim StrCOI As String = ""

            ' With optCOI, a numeric parameter is sent as the integer _COI and any other text as
            ' StrCOI. For example, "12" gives _COI=12 and StrCOI="", while "VENDA" gives _COI=0
            ' and StrCOI="VENDA".
            If Me.optCOI.Checked = True Then
                If Val(Me.txtParametro1.Text) > 0 Then
                    _COI = Val(Me.txtParametro1.Text)
                Else
                    StrCOI = Me.txtParametro1.Text.Trim
                End If
            End If

            Dim _Admin As Boolean = usuario.Admin
            Dim _CCliFor As Integer = 0

            ' The user's own customer code is passed only when umVendedosopodeversuasvendas is
            ' set. An admin always sends 0, even when that flag is on.
            If Me.umVendedosopodeversuasvendas = True Then
                _CCliFor = usuario.CCLifor
            End If
            If _Admin = True Then
                _CCliFor = 0
            End If

            dtFaturas = _ObterRelacaoFatura.ObterRelacaoFatura(ObterRelacaoFaturaBo.TipoDoc.VENDA, ObterRelacaoFaturaBo.TipoVenda.PEDIDO, _Cancelada, Me.dtInicio1.Value, Me.dtFim1.Value, Me.txtNVend_.Text.Trim, ObterRelacaoFaturaBo.Convertidas.Nao, _Por, Me.txtParametro1.Text.Trim, "", 0, _CCliFor, Nothing, _Tipo, _COI, StrCOI)

            ' A Nothing result is turned into ObterRelacaoFaturaExceptions so the user sees the
            ' specific query-failure message rather than the generic one.
            If dtFaturas Is Nothing Then
                Throw New ObterRelacaoFaturaExceptions
            End If
            dgNFProcessos.DataSource = dtFaturas

            ' DataTable.Compute returns DBNull when no row has a VDoc, and its ToString is empty,
            ' so the box keeps 0.00. This period total includes cancelled rows.
            Dim total As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString

            If total.Trim <> "" Then
                Me.txtTotalPeriodo.Text = FormatNumber(total, 2)
            End If

            ' Uses the same sum restricted to rows whose Status is CANCELADA, so it is a part of
            ' the period total shown above.
            Dim totalCanceladas As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString

            If totalCanceladas.Trim <> "" Then
                Me.txtCanceladas.Text = FormatNumber(totalCanceladas, 2)
            End If


        Catch oEx As ObterRelacaoFaturaExceptions
            Me.frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", Telas.Alerta)
            Me.frmModalGlobal.ShowDialog()
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Telas.Alerta)
            Me.frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFatura = Nothing
            GC.Collect()
            Call VerificaGrid()
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' First calls AlterarKey_Modulo with 16, "Permis24" and "ALTERAR PREÇO", then loads the
    ''' current user's permissions for "PEDIDOS". permissaoUsuario is cleared at the start, so a
    ''' failure in either step returns Nothing.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Dim _AlterarKey_ModuloBo As New Key.BLL.AlterarKey_ModuloBo
        Try
            _AlterarKey_ModuloBo.AlterarKey_Modulo(16, "Permis24", "ALTERAR PREÇO")
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PEDIDOS", 0)

            Catch oEx As ObterPermissaoUsuarioAoModuloExceptions
                Me.frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", Telas.Falha)
                Me.frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Telas.Alerta)
            Me.frmModalGlobal.ShowDialog()
        Finally
            _AlterarKey_ModuloBo = Nothing
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function


    ''' <summary>
    ''' Sets Opacity to 0, 0.5 and then 1.0, with a Refresh and a 2 ms sleep after each. The loop
    ''' stops once Inc reaches 1.5. It runs on the calling thread.
    ''' </summary>
    Public Sub fade_in()
        Dim Inc As Double = 0
        Do

            Me.Opacity = Inc
            Me.Refresh()
            Thread.Sleep(2)
            Inc += 0.5
        Loop Until Inc > 1.1
    End Sub

    ''' <summary>
    ''' Centers on the primary screen's full bounds, not its working area. The Double result of / is
    ''' converted to Integer by assignment.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub


    ''' <summary>
    ''' Sizes the form to the working area of the screen that contains its top-left corner, then
    ''' moves it to (0,0) without changing WindowState.
    ''' </summary>
    Private Sub Maximizar()
        Dim oScreen As Screen
        oScreen = Screen.FromPoint(Me.Location)
        Me.Size = oScreen.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Releases ultimoDoc for the numbering class in the first dtCOI row, but only when txtDoc has
    ''' text. Only the two listed exception types are caught; any other reaches the caller.
    ''' </summary>
    Public Sub ExcluirUltimoNumeroUsadoDoc()

        Try
            If Me.txtDoc.Text.Trim <> "" Then
                _ExcluirNumeradorUsadoDoc = New ExcluirNumeradorUsadoDocBo
                _ExcluirNumeradorUsadoDoc.ExcluirNumeradorUsadoDoc(ultimoDoc, dtCOI.Rows(0).Item("Class").ToString.Trim)
            End If
        Catch oEx As ObterUltimaNFeExceptions
            Me.frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, oEx.Message, Telas.Alerta)
            Me.frmModalGlobal.ShowDialog()
        Catch ex As ObterUltimaNFCeExceptions
            Me.frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, Telas.Alerta)
            Me.frmModalGlobal.ShowDialog()
        Finally
            _ExcluirNumeradorUsadoDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new VENDA and stores it in the shared _VENDA field. If an exception occurs, the
    ''' message is shown and the partly filled object is still returned.
    ''' </summary>
    Public Function DetalhesDaVenda() As VENDA
        _VENDA = New VENDA
        Try
            _VENDA.Doc = Me.txtDoc.Text.Trim
            _VENDA.DEmis = FormatDateTime(Me.dtEmissao.Value, 2)
            ' Looks up the customer by the first five characters of txtCClifor read as a number,
            ' so "00042 - NAME" gives 42. If there is no match, cliPadraoCx_Venda is used as a
            ' generic consumer.
            RelacaoPessoa(Val(ExtencaoSolar.Left(Me.txtCClifor.Text.Trim, 5)), "")
            If dtPessoa.Rows.Count > 0 Then
                _VENDA.CCliFor = dtPessoa.Rows(0).Item("CClifor").ToString
                _VENDA.NCliFor = dtPessoa.Rows(0).Item("NClifor").ToString
            Else
                _VENDA.CCliFor = cliPadraoCx_Venda
                _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
            End If

            _VENDA.Conv = "A"
            ' Needs at least one row in both dtVendedor and dtCOI, or the catch below handles the
            ' error.
            _VENDA.CVend = dtVendedor.Rows(0).Item("CCLifor").ToString.Trim
            _VENDA.CCoi = dtCOI.Rows(0).Item("CCOi").ToString
            _VENDA.CCusto = Val(ExtencaoSolar.Left(Me.cboCCusto.Text.Trim, 5))
            ' Bruto and SubTot both come from the subtotal box, and iDesc and Desc both come from
            ' the discount total.
            _VENDA.Bruto = FormatNumber(Me.txtSubTotal.Text.Trim, 2)
            _VENDA.SubTot = FormatNumber(Me.txtSubTotal.Text.Trim, 2)
            _VENDA.Acresc = FormatNumber(Me.txtvOutroT.Text.Trim, 2)
            _VENDA.iDesc = FormatNumber(Me.txtvDescT.Text.Trim, 2)
            _VENDA.Desc = FormatNumber(Me.txtvDescT.Text.Trim, 2)
            _VENDA.VDoc = FormatNumber(Me.txtVTotal.Text.Trim, 2)
            _VENDA.CDoc = _VENDA.VDoc
            If dtLocalCliente.Rows.Count > 0 Then
                _VENDA.CLocal = dtLocalCliente.Rows(0).Item("CLocal")
            Else
                _VENDA.CLocal = 0
            End If
            _VENDA.Cheque = False
            _VENDA.Cartao = False
            _VENDA.CX = False
            _VENDA.Banco = False
            _VENDA.Duplic = False
            _VENDA.Contrato = False
            _VENDA.Carteira = False
            _VENDA.Boleto = False
            ' Starts as cash "AV" with one installment. The branches below may overwrite these
            ' values.
            _VENDA.TRcbto = "AV"
            _VENDA.NParc = 1
            ' With no payment data in oFormRecebimento, the operation row decides the type:
            ' Areceber gives "AP" on Carteira, otherwise AVista gives "AV" in cash, otherwise "NT"
            ' with zero installments.
            If Me.oFormRecebimento.temDados = False Then
                If dtCOI.Rows(0).Item("Areceber") = True Then
                    _VENDA.TRcbto = "AP"
                    _VENDA.NParc = 1
                    _VENDA.Carteira = True
                Else
                    If dtCOI.Rows(0).Item("AVista") = True Then
                        _VENDA.TRcbto = "AV"
                        _VENDA.NParc = 1

                        _VENDA.CX = True
                    Else
                        _VENDA.TRcbto = "NT"
                        _VENDA.NParc = 0
                    End If
                End If
            Else
                If oFormRecebimento.dgParcelas.Rows.Count > 0 Then
                    ' A single Dinheiro row due in 0 days counts as "AV" and sets both CX and
                    ' Carteira. Any other single row, or two or more rows, gives "AP". NParc stays
                    ' at 1 in this branch.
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
                    ' Each installment row sets the flag for its payment type, and the flags add
                    ' up across rows. For example, Dinheiro plus Boleto rows set CX, Boleto and
                    ' Banco. The Contains tests match any type text that holds "Cartão", "Banc",
                    ' "Dupli" or "Contr".
                    For y = 0 To oFormRecebimento.dgParcelas.RowCount - 1
                        If oFormRecebimento.dgParcelas.Rows(y).Cells("Tipo").Value.ToString = "Cheque" Then
                            _VENDA.Cheque = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(y).Cells("Tipo").Value.ToString.Contains("Cartão") Then
                            _VENDA.Cartao = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(y).Cells("Tipo").Value.ToString = "Boleto" Then
                            _VENDA.Boleto = True
                            _VENDA.Banco = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(y).Cells("Tipo").Value.ToString = "Crediário" Then
                            _VENDA.Carteira = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(y).Cells("Tipo").Value.ToString.Contains("Banc") Then
                            _VENDA.Banco = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(y).Cells("Tipo").Value.ToString.Contains("Dupli") Then
                            _VENDA.Duplic = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(y).Cells("Tipo").Value.ToString.Contains("Contr") Then
                            _VENDA.Contrato = True
                        End If
                        If oFormRecebimento.dgParcelas.Rows(y).Cells("Tipo").Value.ToString = "Dinheiro" Then
                            _VENDA.CX = True
                        End If
                    Next
                End If
            End If
            _VENDA.BICMS = FormatNumber(0, 2)
            _VENDA.VICMS = FormatNumber(0, 2)
            _VENDA.VOutro = 0
            _VENDA.VProd = FormatNumber(CDbl(Me.txtVTotal.Text.Trim), 2)
            _VENDA.Printer = True
            _VENDA.Status = "NORMAL"
            _VENDA.Close = True
            _VENDA.CUsuario = Me.usuario.CUsuario
            _VENDA.HEmis = FormatDateTime(Date.Now, DateFormat.ShortTime)
            ' With payment rows and an operation that has AReceber or CXV set, entered payment
            ' data fills both amounts from txtAPrazo. Otherwise the whole total goes to VDocAV for
            ' "AV", or to VdocAp for any other TRcbto. For example, a total of 150.00 with "AP"
            ' gives VdocAp 150.00 and VDocAV 0.
            If Me.oFormRecebimento.dgParcelas.Rows.Count > 0 Then
                If dtCOI.Rows(0).Item("AReceber") = True OrElse dtCOI.Rows(0).Item("CXV") = True Then

                    If Me.oFormRecebimento.temDados = True Then
                        _VENDA.VdocAp = FormatNumber(CDbl(Me.oFormRecebimento.txtAPrazo.Text.Trim), 2)
                        _VENDA.VDocAV = FormatNumber(CDbl(Me.oFormRecebimento.txtAPrazo.Text.Trim), 2)
                    Else
                        If _VENDA.TRcbto = "AV" Then
                            _VENDA.VdocAp = 0
                            _VENDA.VDocAV = FormatNumber(CDbl(Me.txtVTotal.Text.Trim), 2)
                        Else
                            _VENDA.VdocAp = FormatNumber(CDbl(Me.txtVTotal.Text.Trim), 2)
                            _VENDA.VDocAV = 0
                        End If
                    End If
                Else
                    _VENDA.VdocAp = 0
                    _VENDA.VDocAV = 0
                End If
            Else
                ' With no payment rows, VdocAp keeps its current value and VDocAV gets the total
                ' minus that value.
                _VENDA.VdocAp = _VENDA.VdocAp
                _VENDA.VDocAV = isNumero(Me.txtVTotal.Text.Trim) - _VENDA.VdocAp
            End If
            ' Fixed values for this non-fiscal document are NFe off, freight mode "9", FORMA 160,
            ' CFOP 5949 and CST 90. The NFe fields further down are left blank.
            _VENDA.NFe = False
            _VENDA.TFrete = "9"
            _VENDA.FORMA = 160
            _VENDA.Lote = False
            _VENDA.CCFOPP = 5949
            _VENDA.CCSTP = 90
            ' obsSt1 collects every non-empty ListaObssT item, trimmed, one per line, each ending
            ' in CRLF. obsSt1 and obsCoi are form fields and are not stored on _VENDA here.
            obsSt1 = ""
            For Each obj As Object In ListaObssT.Items
                If obj.ToString <> "" Then
                    obsSt1 &= obj.ToString.Trim & vbCrLf

                End If
            Next

            obsCoi = dtCOI.Rows(0).Item("OBSCOI").ToString
            _VENDA.Obs = Me.txtObsDiversas_1.Text.Trim
            _VENDA.NRemNFe = ""
            _VENDA.StatusRemNFe = ""
            _VENDA.DocNFe = ""
            _VENDA.Contingencia = True
            _VENDA.StatusNFe = ""
            _VENDA.NProt = ""
            _VENDA.CaminProt = ""

        Catch oEx As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", oEx.Message, Telas.Alerta)
            Me.frmModalGlobal.ShowDialog()
        End Try
        Return _VENDA
    End Function
End Class
