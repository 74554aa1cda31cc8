' Implements helper routines for the non-fiscal sales form: per-unit label printing, dispatch of
' the sale print, loading the operation record picked through frmCOnsultaCOI, and recording till
' withdrawals and supplies. ImprimirDocumento either hands off to ImprimirDocumento1a1 or
' ImprimirDocumento2, or opens frmEscolhaOS with the sale data. ImprimirDocumento1a1 calls
' PrintDocument1.Print, and PrintDocument1_PrintPage draws the grid row indexed by the shared
' field il. ChamaFormPesquisaCOI passes the chosen code to RelacaoCOI, which fills dtCoi;
' IncluirSangria later reads the cash account from dtCoi and gives the built CX_CAIXA to
' AdicionarMovimentoCaixa, which saves and logs it. Errors are shown in MetroMessageBox dialogs
' held in frmModalGlobal.
Imports System.IO
Imports Solar.Core
Imports Key.Entidades
Imports RPT.Vendas.Generic
Imports View.Cadastros.frmCOnsultaProduto
Imports Key.LOG
Imports Cadastro.BLL
Imports Financeiro.BLL
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports View.Fiscal

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form

#Region "Comum a todos"

    ''' <summary>
    ''' Draws one label page for the grid row at index il: logo, company name, current date and
    ''' time, a separator, the product name and a quantity/total line. HasMorePages is never set, so
    ''' each PrintDocument1.Print call produces exactly one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim C1 As New Rectangle(10, 10, 130, 140)
            '
            _pathApp = ExtencaoSolar.PegarPastadeumArquivo_PATH(System.Reflection.Assembly.GetExecutingAssembly().Location.ToUpper())
            '
            Dim imagePath As String = _pathApp & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"

            ' The logo file is named after DadosEmpresaLogada.CGC inside Debug\Imagens, under the
            ' folder derived from the executing assembly's upper-cased location. _pathApp is a
            ' field also read by ImprimirDocumento and the cash log, and it is overwritten here on
            ' every page.
            Dim newImage As Image
            If File.Exists(imagePath) Then
                newImage = Image.FromFile(imagePath)
            Else
                ' When the company bitmap is absent a fixed logo path is used; if that file is
                ' missing too, Image.FromFile throws and the catch below shows the error instead
                ' of drawing.
                newImage = Image.FromFile("C:\Solar\Debug\Imagens\minhalogo.bmp")
            End If
            Dim mesh_style As New StringFormat
            mesh_style.Alignment = StringAlignment.Center
            mesh_style.LineAlignment = StringAlignment.Center
            Dim ArialFont8 As Font = New Font("Arial", 8.72465F, FontStyle.Bold)
            Dim ArialFont12 As Font = New Font("Arial", 12.72465F, FontStyle.Bold)

            'Logo da Empresa
            Dim bmp2 As New Bitmap(newImage, New Size(80, 80))
            Dim i As Image
            ' The logo is scaled to 80x80 and drawn with its top-left at (100,10), so it ends at
            ' y=90, just above the first text line at y=100.
            i = resizeImage(bmp2, New Size(80, 80))
            e.Graphics.DrawImage(i, 100, 10)
            '
            Dim y As Integer = 100
            ' Text rows advance y by fixed steps: company name at 100, date at 116, separator at
            ' 130, product name in 12pt at 146, quantity/total at 162, and a lone dot at 242,
            ' which extends the printed area 80 units past the last text line.
            e.Graphics.DrawString(DadosEmpresaLogada.Fant, ArialFont8, Brushes.Black, 5, y)
            y = y + 16
            e.Graphics.DrawString("Data Hora: " & FormatDateTime(Date.Now, DateFormat.GeneralDate), ArialFont8, Brushes.Black, 5, y)
            y = y + 14
            e.Graphics.DrawString("--------------------------------------------------------------------------------", ArialFont8, Brushes.Black, 5, y)
            y = y + 16
            e.Graphics.DrawString(dgvProdutos.Rows(il).Cells("NProd").Value.ToString(), ArialFont12, Brushes.Black, 5, y)
            y = y + 16
            ' Quantity is fixed at 1 because ImprimirDocumento1a1 prints one page per unit, so
            ' TOTAL shows the unit price vUnCom. For example, a row with QCom 3 and vUnCom 5 gives
            ' three labels, each showing quantity 1 and total 5 formatted with two decimals.
            e.Graphics.DrawString("QTD.: " & FormatNumber(ExtencaoSolar.AlinN(1, 8), 2) & " - TOTAL R$ : " _
                                  & FormatNumber(ExtencaoSolar.AlinN(dgvProdutos.Rows(il).Cells("vUnCom").Value.ToString(), 12), 2), ArialFont8, Brushes.Black, 5, y)
            y = y + 80
            e.Graphics.DrawString(".", ArialFont8, Brushes.Black, 5, y)
            '

            bmp2.Dispose()
            i.Dispose()
            newImage.Dispose()

        Catch ex As Exception
            ' Any drawing failure, such as a missing logo, an il outside the grid or a Nothing
            ' cell, is shown with message, stack trace and inner exception; the handler then
            ' returns normally, so Print itself does not throw.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                           ex.Message & vbNewLine & _
                                                           ex.StackTrace & vbNewLine & _
                                                           If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Prints one label per unit for the product rows from the top of dgvProdutos, on the printer
    ''' stored in My.Settings.printer. When no printer is stored, the user picks one in PrintDialog1
    ''' and it is saved; cancelling returns with nothing printed.
    ''' </summary>
    Public Sub ImprimirDocumento1a1()
        Dim oQtdImpressao As Integer
        Try
            If My.Settings.printer = "" Then
                If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    My.Settings.printer = PrintDialog1.PrinterSettings.PrinterName
                    My.Settings.Save()
                End If
            End If
            '
            il = 0
            ' il, not the loop counter i, selects the row here and is the index PrintPage reads,
            ' so it is reset to 0 before the loop and advanced only after a row's pages are
            ' printed.
            For i = 0 To dgvProdutos.Rows.Count - 1
                ' Scanning stops at the first row whose CProd is zero or negative, and later rows
                ' are not printed; a non-numeric CProd throws and ends printing through the catch.
                If CInt(dgvProdutos.Rows(il).Cells("CProd").Value.ToString) > 0 Then
                    '
                    oQtdImpressao = 0
                    ' A QCom above 1 prints that many pages (3 gives three Print calls), while 1,
                    ' 0 or a negative value prints a single label.
                    oQtdImpressao = dgvProdutos.Rows(il).Cells("QCom").Value.ToString
                    '
                    If oQtdImpressao > 1 Then
                        For zxii = 1 To oQtdImpressao
                            '
                            PrintDocument1.PrinterSettings.PrinterName = My.Settings.printer
                            ' The printer name is assigned before every Print call, and each call
                            ' raises PrintDocument1_PrintPage once for the current il.
                            PrintDocument1.Print()
                            '
                        Next zxii
                    Else
                        '
                        PrintDocument1.PrinterSettings.PrinterName = My.Settings.printer
                        PrintDocument1.Print()
                        '
                    End If
                    '
                    il += 1
                Else
                    Exit For
                End If
            Next
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                           ex.Message & vbNewLine & _
                                                           ex.StackTrace & vbNewLine & _
                                                           If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' chpPrint1a1 label mode takes precedence. Otherwise the dv row with CHAVE 630 decides whether
    ''' ImprimirDocumento2 runs, and failing that the frmEscolhaOS dialog opens with the sale data.
    ''' chkImpedirImpressao suppresses the ImprimirDocumento2 path and the dialog, but not label
    ''' mode.
    ''' </summary>
    Public Sub ImprimirDocumento()
        If chpPrint1a1.Checked Then
            ImprimirDocumento1a1()
            Exit Sub
        End If
        '
        Dim _controleClick As Integer
        _controleClick = 0
        ' The RowFilter stays applied to dv after this method returns, so later readers of dv see
        ' only this row until the filter is changed.
        filtro = "CHAVE = 630"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only a Dados value of exactly 1 routes to ImprimirDocumento2 and returns; any other
            ' value, or no matching row, falls through to the dialog path.
            _controleClick = Val(dv(0).Row("Dados").ToString)
            If Val(_controleClick) = 1 Then
                '
                If chkImpedirImpressao.Checked = False Then
                    ImprimirDocumento2()
                End If
                Exit Sub
            End If
        End If
        ' FINAL
        '
        Try
            If chkImpedirImpressao.Checked Then
                Exit Sub
            End If
            '
            Dim myfrmEscolhaOS As New frmEscolhaOS
            '
            frmEscolhaOS.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
            myfrmEscolhaOS.dtConfigGeral = dtConfigGeral
            myfrmEscolhaOS._pathApp = _pathApp
            myfrmEscolhaOS.executavelUninfe = executavelUninfe
            myfrmEscolhaOS.permissaoUsuario = permissaoUsuario
            myfrmEscolhaOS.usuario = usuario
            myfrmEscolhaOS.DadosEmpresaLogada = DadosEmpresaLogada
            myfrmEscolhaOS.LinhaConexao = LinhaConexao
            '
            myfrmEscolhaOS.ShowInTaskbar = True
            '
            myfrmEscolhaOS.dtPessoa = dtPessoa
            myfrmEscolhaOS.txtDoc = txtDoc.Text.Trim
            ' Both Tag values are read with ToString, so they must be set before printing; a
            ' Nothing Tag throws, and the catch shows the message instead of opening the dialog.
            myfrmEscolhaOS.picEnderecoCobranca = picEnderecoCobranca.Tag.ToString.Trim
            myfrmEscolhaOS.picFazendaCliente = picFazendaCliente.Tag.ToString.Trim
            myfrmEscolhaOS.dtLocalCliente = dtLocalCliente
            '
            If frmRecebimentoPDV.valorTaxaEntrega.Trim <> "" Then
                ' The delivery fee is read from the frmRecebimentoPDV type and passed on only when
                ' it is not blank.
                myfrmEscolhaOS.valorTaxaEntrega = frmRecebimentoPDV.valorTaxaEntrega
            End If
            ' Payment amounts are passed only when oFormRecebimento exists; each text goes through
            ' isNumero, and a missing installment grid is passed as Nothing.
            If oFormRecebimento IsNot Nothing Then
                myfrmEscolhaOS.txtDinheiro = isNumero(oFormRecebimento.txtDinheiro.Text.Trim)
                myfrmEscolhaOS.txtCCredito = isNumero(oFormRecebimento.txtCCredito.Text.Trim)
                myfrmEscolhaOS.txtCDebito = isNumero(oFormRecebimento.txtCDebito.Text.Trim)
                myfrmEscolhaOS.txtOutros = isNumero(oFormRecebimento.txtOutros.Text.Trim)
                If oFormRecebimento.dgParcelas IsNot Nothing Then
                    myfrmEscolhaOS.dgParcelas = oFormRecebimento.dgParcelas
                Else
                    myfrmEscolhaOS.dgParcelas = Nothing
                End If
            End If
            '
            myfrmEscolhaOS.dtCoi = dtCoi
            myfrmEscolhaOS.dtEmissao = dtEmissao
            myfrmEscolhaOS.txtObsDiversas = txtObsDiversas.Text.Trim
            myfrmEscolhaOS.dgvProdutos = dgvProdutos
            myfrmEscolhaOS.mensagemPadrao1 = msgp1
            myfrmEscolhaOS.mensagemPadrao2 = msgp2
            myfrmEscolhaOS.dFuncionario = dtVendedor
            myfrmEscolhaOS.dtProdutoTMP = dtProdutoLista
            myfrmEscolhaOS.ShowDialog()
            '
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                           ex.Message, MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Closes the Wait indicator whether the dialog opened, was skipped by
            ' chkImpedirImpressao inside the Try or failed; the returns before the Try do not
            ' reach it.
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the search form after setting its _ScboClass and _ScboTipo to NÃO FISCAL and SAIDAS. A
    ''' chosen code above zero is loaded through RelacaoCOI. With oRetornoemVariavel True, txtCCoi
    ''' and obsCoi are not filled here, but RelacaoCOI still runs and sets them from the loaded row.
    ''' </summary>
    Public Sub ChamaFormPesquisaCOI(Optional ByVal oRetornoemVariavel As Boolean = False)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCOI = New VIew.Cadastros.frmCOnsultaCOI
            '
            oFormCOI.dtConfigGeral = dtConfigGeral
            oFormCOI.usuario = usuario
            '
            VIew.Cadastros.frmCOnsultaCOI._ScboClass = "NÃO FISCAL"
            VIew.Cadastros.frmCOnsultaCOI._ScboTipo = "SAIDAS"
            oFormCOI.DadosEmpresaLogada = DadosEmpresaLogada
            '
            Wait.BLL.Wait.Close()
            oFormCOI.ShowDialog()
            '
            If Val(VIew.Cadastros.frmCOnsultaCOI._sCCoi) > 0 Then
                If Not oRetornoemVariavel Then
                    txtCCoi.Text = ZeroFill(VIew.Cadastros.frmCOnsultaCOI._sCCoi.ToString, 5) & "  " & VIew.Cadastros.frmCOnsultaCOI._sNcoi.ToString
                    obsCoi = VIew.Cadastros.frmCOnsultaCOI._ObsCoi
                    txtBuscaProdutos.SelectAll()
                    txtNProd.Focus()
                End If
            End If
            '
            If VIew.Cadastros.frmCOnsultaCOI._sCCoi > 0 Then
                RelacaoCOI(VIew.Cadastros.frmCOnsultaCOI._sCCoi, True)
            End If
            '
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", _
                                                           ex.Message, MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the record for idCoi into the dtCoi field and shows its code, name and OBSCOI note. A
    ''' Nothing result raises ObterOperacoesInternasExceptions only when mostrarErro is True;
    ''' otherwise the display is left unchanged. An empty result clears txtCCoi and obsCoi and hides
    ''' picInfoCoi.
    ''' </summary>
    Public Sub RelacaoCOI(ByVal idCoi As Integer, Optional ByVal mostrarErro As Boolean = True, Optional ByVal mostrarInformacoesdoCoi As Boolean = True)
        Try
            '
            If Val(idCoi) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoCoi = New ObterOperacoesInternasBo
            'CODIGO CFOP PESQUISADO
            dtCoi = _ObterRelacaoCoi.ObterOperacoesInternas(idCoi, "", "", "S", ObterOperacoesInternasBo.Apenas.CodigoCOI, "", ObterOperacoesInternasBo.MostrarNFSe.nao)
            If dtCoi Is Nothing Then
                If mostrarErro Then
                    Throw New ObterOperacoesInternasExceptions
                End If
            Else
                '
                If dtCoi.Rows.Count > 0 Then
                    ' Only the first row is used: the code passed through ZeroFill with width 5,
                    ' then two spaces and the name.
                    txtCCoi.Text = ZeroFill(dtCoi.Rows(0).Item("CCOi").ToString, 5) & "  " & dtCoi.Rows(0).Item("NCoi").ToString
                    obsCoi = dtCoi.Rows(0).Item("OBSCOI").ToString
                    picInfoCoi.Visible = True
                Else
                    obsCoi = ""
                    picInfoCoi.Visible = False
                    txtCCoi.Text = ""
                End If
                '
            End If
        Catch ex As ObterOperacoesInternasExceptions
            ' Both handlers hide picInfoCoi even when the message is suppressed.
            If mostrarErro Then
                frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Operaões Internas.", _
                                   "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                                   "Informe o problema ao Suporte.", MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
            picInfoCoi.Visible = False
        Catch ex As Exception
            If mostrarErro Then
                frmModalGlobal = New MetroMessageBox("Erro.", _
                                                   ex.Message, MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
            picInfoCoi.Visible = False
        Finally
            ' The business object is dropped and a collection is forced on every exit.
            _ObterRelacaoCoi = Nothing
            GC.Collect()
        End Try

    End Sub
    ''' <summary>
    ''' Returns a document number from ObterNumeroRandonico for CX_CAIXA. If that call fails, the
    ''' error is shown and an empty string is returned instead of an exception.
    ''' </summary>
    Public Function ObtemCodigoDoc() As String
        Dim oRetorno As String
        oRetorno = String.Empty
        '
        Try
            Dim _NumeroOrigem As VerificarSeoNumeroOrigemEstaUsadoBo
            Dim msgRetorno As String
            '
            Try
                '
                _NumeroOrigem = New VerificarSeoNumeroOrigemEstaUsadoBo
                msgRetorno = ""
                '
                oRetorno = _NumeroOrigem.ObterNumeroRandonico("CX_CAIXA")
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                   ex.Message, MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _NumeroOrigem = Nothing
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", _
                                ex.Message, MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        '
        Return oRetorno
    End Function
    ''' <summary>
    ''' An empty creditar records a withdrawal as a debit with origin SANGRIA; any non-blank
    ''' creditar records a supply as a credit with origin SUPRIMENTO. The user types the amount and
    ''' the movement date, and an amount of zero or less records nothing. Timer2 is re-enabled after
    ''' the Try whether or not anything was saved.
    ''' </summary>
    Public Sub IncluirSangria(Optional ByVal creditar As String = "")
        '
        Dim oVal As Double
        oVal = 0
        '
        If creditar.Trim = "" Then
            frmModalGlobalImput = New MetroImputBox("Informe o Valor da ", " Retirada", "", "1,00")
        Else
            frmModalGlobalImput = New MetroImputBox("Informe o Valor do ", " Suprimento", "", "1,00")
        End If
        frmModalGlobalImput.ShowDialog()
        ' The amount prompt is prefilled with 1,00; blank text leaves oVal at 0, which leads to
        ' the Sem Valor message below.
        If frmModalGlobalImput.Text.Trim <> "" Then
            oVal = isNumero(frmModalGlobalImput.Text.Trim.ToString)
        End If
        '
        Try
            '
            If oVal > 0 Then
                _CX_CAIXA = New CX_CAIXA
                _CX_CAIXA.CCliFor = cliPadraoCx_Venda
                ' Doc can be empty when ObtemCodigoDoc failed; the movement is still built and
                ' submitted.
                _CX_CAIXA.Doc = ObtemCodigoDoc()
                '
                If creditar.Trim = "" Then
                    _CX_CAIXA.Origem1 = "SANGRIA"
                    _CX_CAIXA.Debito = oVal
                    _CX_CAIXA.Credito = 0
                    _CX_CAIXA.Natu = "D"
                    _CX_CAIXA.OBS = "RETIRADA DE CAIXA " & Label23.Text
                    _CX_CAIXA.Forma = "RETIRADA DE CAIXA"
                Else
                    _CX_CAIXA.Origem1 = "SUPRIMENTO"
                    _CX_CAIXA.Debito = 0
                    _CX_CAIXA.Credito = oVal
                    _CX_CAIXA.Natu = "C"
                    _CX_CAIXA.OBS = "SUPRIMENTO PARA O CAIXA " & Label23.Text
                    _CX_CAIXA.Forma = "SUPRIMENTO PARA O CAIXA"
                End If
                ' Valor always holds the amount, while Debito or Credito carries it according to
                ' direction; a withdrawal of 50 gives Debito 50, Credito 0 and Natu D.
                _CX_CAIXA.Valor = oVal

                _CX_CAIXA.Desab = False
                _CX_CAIXA.SaldoDisponivelEncerramento = 0
                _CX_CAIXA.SaldoTotalEncerramento = 0
                _CX_CAIXA.SaldoAbertura = 0
                _CX_CAIXA.Status = "CONCILIAÇÃO"
                _CX_CAIXA.CUsuario = usuario.CUsuario
                '
                _CX_CAIXA.Tipo = "CAIXA"
                _CX_CAIXA.CDestino = 0
                _CX_CAIXA.CCx = codigoCaixa
                '
                _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                '
                Dim d As String = String.Empty
                '
                frmModalGlobalImput = New MetroImputBox("Informe o dia de Movimento ", " da Retirada", "", FormatDateTime(Date.Now, DateFormat.ShortDate))
                ' A blank answer uses today for DMOv, DComp, DVenc and DEmis; text that CDate
                ' cannot parse throws, and the outer catch shows it without saving.
                frmModalGlobalImput.ShowDialog()
                '
                If frmModalGlobalImput.Text.Trim <> "" Then
                    d = frmModalGlobalImput.Text.Trim.ToString
                End If
                '
                If d.Trim <> "" Then
                    ' The short-date round trip drops any time part before the date is stored in
                    ' all four date fields.
                    _CX_CAIXA.DMOv = CDate(FormatDateTime(CDate(d), DateFormat.ShortDate))
                    _CX_CAIXA.DComp = CDate(FormatDateTime(CDate(d), DateFormat.ShortDate))
                    _CX_CAIXA.DVenc = CDate(FormatDateTime(CDate(d), DateFormat.ShortDate))
                    _CX_CAIXA.DEmis = FormatDateTime(CDate(d), DateFormat.ShortDate)
                Else
                    _CX_CAIXA.DMOv = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DComp = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                End If
                '
                Try
                    ' The account comes from CContaC1 in the first dtCoi row loaded by RelacaoCOI.
                    ' If dtCoi is Nothing, empty or lacks the column, the user is told and the
                    ' account search opens.
                    _CX_CAIXA.CCOnta = dtCoi.Rows(0).Item("CContaC1")
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Conta Gerencial.", "Informe a Conta GERENCIAL padrão para CAIXA. ", MsgBoxStyle.Information, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ChamaFormPesquisaContas()
                    ' After the search, contaPadraoCX_VENDA is used only if it is above zero;
                    ' otherwise the search is shown a second time and CCOnta is not assigned here.
                    If Val(contaPadraoCX_VENDA) <= 0 Then
                        ChamaFormPesquisaContas()
                    Else
                        _CX_CAIXA.CCOnta = contaPadraoCX_VENDA
                    End If
                End Try
                '
                AdicionarMovimentoCaixa(_CX_CAIXA, True, creditar)
            Else
                frmModalGlobal = New MetroMessageBox("Erro Esperado.", _
                                                              "Sem Valor mesmo ??? ", MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", _
                                                           ex.Message, MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Saves a CX_CAIXA movement through AdicionarCX_CAIXABo. Only when the save returns True is a
    ''' log line written with the document, the user and the Windows account, worded as Sangria or
    ''' Suprimento according to creditar. The _CX_CAIXA field is replaced by the argument and set to
    ''' Nothing on exit.
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA, Optional ByVal mensagemSucesso As Boolean = False, Optional ByVal creditar As String = "")
        '
        Dim oRetorno As Boolean
        oRetorno = False
        '
        Try
            _AdicionarCX_CAIXA = New Global.Financeiro.BLL.AdicionarCX_CAIXABo
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            '
            oRetorno = _AdicionarCX_CAIXA.AdicionarCX_CAIXA
            '
            If oRetorno = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                              "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc _
                                                              & " para esta operação.", MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            Else
                If mensagemSucesso Then
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", _
                                                                  "Caixa Iniciado com Sucesso !!!" & vbNewLine & _
                                                                  "Você já pode voltar ao Trabalho.", MsgBoxStyle.OkOnly, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            End If
        Catch ex As AdicionarCX_CAIXAExceptions
            ' Only AdicionarCX_CAIXAExceptions is handled here; other exceptions pass through the
            ' Finally to the caller, where IncluirSangria's own catch shows them.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", _
                                                          ex.Message, MsgBoxStyle.Exclamation, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If oRetorno Then
                _log = New KeyLog
                Dim _oUsuario As String
                ' The log user key joins the user code, the name and today's date passed through
                ' PreparaStringNFe; the entry is written to the LOG folder under _pathApp.
                _oUsuario = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                '
                If creditar.Trim = "" Then
                    msgLog = "Incluiu Caixa Sangria pela Operação Documento : " & _CX_CAIXA.Doc _
                        & "|" & usuario.CUsuario & "-" & usuario.NUsuario _
                        & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                Else
                    msgLog = "Incluiu Caixa Suprimento pela Operação Documento : " & _CX_CAIXA.Doc _
                        & "|" & usuario.CUsuario & "-" & usuario.NUsuario _
                        & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                End If
                _log.Log(_pathApp & "\LOG\", msgLog, _oUsuario)
                _log = Nothing
            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region
End Class
