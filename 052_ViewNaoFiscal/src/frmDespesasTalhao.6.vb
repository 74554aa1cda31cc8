' Helper routines for this form: they position the window, build a sale from the form's controls
' and lookup tables, apply stock movements with a log entry and an inventory record, and delete a
' reserved document number. DetalhesDaVenda expects dtVendedor and dtCOI to already hold a row,
' and RelacaoPessoa to fill dtPessoa. AtualizarEstoque changes the stock first, then writes the
' log, then records the inventory movement. Failures are shown in a MetroMessageBox instead of
' being thrown, and the helper business objects kept in form fields are set to Nothing after each
' call.
Imports Loguin.Entidades
Imports Key.Entidades
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.LOG
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

#Region " Controles "

#End Region

#Region " Variáveis "

#End Region

#Region " Data Tables "

#End Region

#Region " Entidades "

#End Region

#Region " Features - Funções, Métodos e Procedimentos "

    ''' <summary>
    ''' Centers the form on the primary screen. For example, a screen 1080 high and a form 600 high
    ''' give Top = 240.
    ''' </summary>
    Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Sizes the form to the working area of the screen that holds its top-left corner, then moves
    ''' it to (0,0).
    ''' </summary>
    Private Sub Maximizar()

        Dim tela As Screen = Screen.FromPoint(Me.Location)
        Me.Size = tela.WorkingArea.Size
        Me.Location() = Point.Empty

    End Sub

    ''' <summary>
    ''' Builds a new VENDA on every call and stores it in _VENDA. If any step throws, the error is
    ''' shown and the partly filled object is still returned.
    ''' </summary>
    Public Function DetalhesDaVenda() As VENDA
        _VENDA = New VENDA
        Dim codPessoa As Double
        Try
            _VENDA.Doc = txtDoc.Text.Trim
            _VENDA.DEmis = CDate(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate))
            ' The client code is the first five characters of the client box. Val turns "00012 -
            ' X" into 12 and non-numeric text into 0.
            codPessoa = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
            RelacaoPessoa(CInt(codPessoa), "")
            ' When the lookup finds no person, the sale falls back to the default client
            ' cliPadraoCx_Venda.
            If dtPessoa.Rows.Count > 0 Then
                _VENDA.CCliFor = CInt(dtPessoa.Rows(0)("CClifor").ToString)
                _VENDA.NCliFor = dtPessoa.Rows(0)("NClifor").ToString
            Else
                _VENDA.CCliFor = cliPadraoCx_Venda
                _VENDA.NCliFor = "CONSUMIDOR NÃO IDENTIFICADO"
            End If
            _VENDA.Conv = "A"
            ' Reads the first row of dtVendedor and dtCOI. An empty table raises an error that the
            ' Catch below shows.
            _VENDA.CVend = CInt(dtVendedor.Rows(0)("CCLifor").ToString.Trim)
            _VENDA.CCoi = CInt(dtCOI.Rows(0)("CCOi").ToString)
            _VENDA.CCusto = indexX
            ' The subtotal text is formatted to two decimals and parsed back, so gross, subtotal
            ' and document value all match it, with no surcharge or discount.
            _VENDA.Bruto = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.SubTot = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.Acresc = 0
            _VENDA.iDesc = 0
            _VENDA.Desc = 0
            _VENDA.VDoc = CDbl(FormatNumber(txtSubTotal.Text.Trim, 2))
            _VENDA.CDoc = _VENDA.VDoc
            _VENDA.CLocal = CInt(ExtencaoSolar.Left(txtOperador.Text.Trim, 5))
            _VENDA.Cheque = False
            _VENDA.Cartao = False
            _VENDA.CX = False
            _VENDA.Banco = False
            _VENDA.Duplic = False
            _VENDA.Contrato = False
            _VENDA.Carteira = False
            _VENDA.Boleto = False
            ' Recorded as a single cash installment, with every other payment flag false.
            _VENDA.TRcbto = "AV"
            _VENDA.NParc = 1
            _VENDA.BICMS = CDbl(FormatNumber(0, 2))
            _VENDA.VICMS = CDbl(FormatNumber(0, 2))
            _VENDA.VOutro = 0
            _VENDA.VProd = CDbl(FormatNumber(CDbl(txtSubTotal.Text.Trim), 2))
            _VENDA.Printer = True
            _VENDA.Status = "NORMAL"
            _VENDA.Close = True
            _VENDA.CUsuario = usuario.CUsuario
            ' Only the short time is kept, so HEmis holds the hour and minute with no meaningful
            ' date part.
            _VENDA.HEmis = CDate(FormatDateTime(Now, DateFormat.ShortTime))
            _VENDA.NFe = False
            _VENDA.TFrete = "9"
            _VENDA.FORMA = 160
            _VENDA.Lote = False
            _VENDA.CCFOPP = 5949
            _VENDA.CCSTP = 90
            obsSt1 = ""
            ' Joins the non-empty list items, each trimmed and followed by CRLF, into the form
            ' field obsSt1. Neither obsSt1 nor obsCoi is stored on _VENDA here.
            For Each item As Object In ListaObssT.Items
                If item.ToString <> "" Then
                    obsSt1 &= item.ToString.Trim & vbCrLf
                End If
            Next
            obsCoi = dtCOI.Rows(0)("OBSCOI").ToString
            ' Obs is set only when the observations form reports data.
            If oFormOBS.temDados Then _VENDA.Obs = oFormOBS.txtObsDiversas.Text.Trim
            _VENDA.NRemNFe = ""
            _VENDA.StatusRemNFe = ""
            _VENDA.DocNFe = ""
            _VENDA.Contingencia = True
            _VENDA.StatusNFe = ""
            _VENDA.NProt = ""
            _VENDA.CaminProt = ""
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return _VENDA
    End Function

    ''' <summary>
    ''' An sTipo of "E" adds aQuant and any other value subtracts it. The physical and fiscal stock
    ''' are each changed only when their flag is True.
    ''' </summary>
    Public Sub AtualizarEstoque(sTipo As String, oFisico As Boolean, oFiscal As Boolean, cProd As Integer, aQuant As Double, nProd As String, FAnt As Double, FIAnt As Double, Optional _mdtProduto As DataTable = Nothing, Optional UVenda As Double = 0, Optional UFabrica As Double = 0, Optional _odoc As String = "")
        Try
            Try
                _Atualizar_AlterarEstoqueProduto = New AlterarEstoqueProdutoBo
                _Produto = New PRODUTO
                _Produto.CProd = cProd
                _Produto.UVenda = UVenda
                _Produto.UFabrica = UFabrica
                If oFisico Then _Produto.Fisico = aQuant
                If oFiscal Then _Produto.Fiscal = aQuant
                _Atualizar_AlterarEstoqueProduto._PRODUTO = _Produto
                ' A False result raises an exception that the outer Catch shows, so no log line
                ' and no inventory record are written.
                Dim ok As Boolean = _Atualizar_AlterarEstoqueProduto.AlterarEstoqueProduto(True, CStr(IIf(sTipo.Trim = "E", "+", "-")), _mdtProduto, UVenda, UFabrica)
                If Not ok Then Throw New AlterarEstoqueProdutoExceptions("Não conseguimos Atualizar o Estoque do Produto : " & cProd & "-" & nProd & " em " & CStr(IIf(sTipo.Trim = "E", "+", "-")))
                _log = New KeyLog
                ' The log file name combines the user code, the user name and today's date as
                ' prepared by PreparaStringNFe.
                Dim arquivoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Atualizou Estoque do Produto : " & ExtencaoSolar.ZeroFill(cProd.ToString, 5) & "-" & nProd & " em " & CStr(IIf(sTipo.Trim = "E", "+", "-")) & " : " & aQuant & " ,e o Estoque Físico Anterior deste Produto era : " & FAnt & " ,e o Estoque Fiscal Anterior deste Produto era : " & FIAnt & " , Pela Operação Documento : " & txtDoc.Text & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, arquivoLog)
                _log = Nothing
                GC.Collect()
                ' Works out the balances after the movement for the inventory record. For example,
                ' FAnt 10, aQuant 3, sTipo "S" and oFisico True give fisicoAtual 7. With oFiscal
                ' False, fiscalAtual stays FIAnt.
                Dim fisicoAtual As Double = FAnt
                Dim fiscalAtual As Double = FIAnt
                If oFisico Then
                    If sTipo.Trim = "E" Then
                        fisicoAtual = FAnt + aQuant
                    Else
                        fisicoAtual = FAnt - aQuant
                    End If
                End If
                If oFiscal Then
                    If sTipo.Trim = "E" Then
                        fiscalAtual = FIAnt + aQuant
                    Else
                        fiscalAtual = FIAnt - aQuant
                    End If
                End If
                Try
                    _AtualizarInventarioBo = New AtualizarInventarioBo
                    ' Sends movement type "E" or "S", with a quantity of 0 for any side that was
                    ' not changed. The returned ok is not checked.
                    ok = _AtualizarInventarioBo.AtualizarInventario(cProd, CDate(FormatDateTime(Now, DateFormat.ShortDate)), txtDoc.Text.Trim, CStr(IIf(sTipo.Trim = "E", "E", "S")), FAnt, FIAnt, CDbl(IIf(oFisico, aQuant, 0)), CDbl(IIf(oFiscal, aQuant, 0)), fisicoAtual, fiscalAtual, _odoc)
                Catch ex As AtualizarInventarioExceptions
                    frmModalGlobal = New MetroMessageBox("Não conseguimos atualizar o Inventário de seu produto: " & cProd, ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Finally
            ' Runs on every path and releases the helper objects whether or not the update worked.
            _Produto = Nothing
            _AtualizarInventarioBo = Nothing
            _Atualizar_AlterarEstoqueProduto = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

#Region " Consultas Sql "

    ''' <summary>
    ''' Deletes the number held in ultimoDoc for the operation class in dtCOI, and only when the
    ''' document box is not empty. Exceptions other than the two caught here propagate after the
    ''' Finally runs.
    ''' </summary>
    Sub ExcluirUltimoNumeroUsadoDoc()
        Try
            Try
                If txtDoc.Text.Trim <> "" Then
                    _ExcluirNumeradorUsadoDoc = New ExcluirNumeradorUsadoDocBo
                    _ExcluirNumeradorUsadoDoc.ExcluirNumeradorUsadoDoc(CInt(ultimoDoc), dtCOI.Rows(0)("Class").ToString.Trim)
                End If
            Catch ex As ObterUltimaNFeExceptions
                frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As ObterUltimaNFCeExceptions
                frmModalGlobal = New MetroMessageBox("Não conseguimos Excluir o Numerador : ." & ultimoDoc, ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Finally
            _ExcluirNumeradorUsadoDoc = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
