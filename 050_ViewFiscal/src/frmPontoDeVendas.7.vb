' Builds and sends an electronic invoice (NF-e/NFC-e) from the point-of-sale form, and records
' cash withdrawals or supplies for the open till. GerarXMLNFe fills the shared _FiscalNFXml
' generator from form state: the product grid, the dtCOI operation row, notes, the payment split
' from oFormRecebimento, series and emission type. It then hands the generator to either the Zeus
' or the UniNFe XML routine. It can also be called again with an existing NFe to resend using the
' generator already configured. IncluirSangria asks for an amount, a movement date and, for
' supplies, an account, then passes one CX_CAIXA entry to AdicionarMovimentoCaixa.
Imports Solar
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports CLA = Cadastro.BLL
Imports CTR = Key.BLL
Imports Key.LOG
Imports PDV = Key.BLL
Imports FIN = Key.BLL
Imports Filiais = Loguin.Entidades
Imports ComprasBLL = Compras.BLL
Imports VendasBLL = Vendas.BLL
Imports ChamaBoleto = ChamaBoleto.BLL
Imports System.Data.SqlClient
Imports System.Threading
Imports Solar.Fiscal
Imports EmailUniNFe = EmailUnidanfe.BLL
Imports View.Cadastros
Imports ImportarNFe = ImportarNFe.BLL
Imports Key.BLL.CNAE

Partial Public Class frmPontoDeVendas
    Inherits System.Windows.Forms.Form

    '*********************************************************************************************************************************************

    '*********************************************************************************************************************************************

#Region "PROPRIEDADES PÚBLICAS"


#End Region
    ''' <summary>
    ''' Returns True only when the chosen XML routine reports success. Any exception is shown to the
    ''' user and the function returns whatever retorno held, normally False. When _ANFE is given,
    ''' the whole setup block is skipped and the call reuses _FiscalNFXml and _nfe as left by an
    ''' earlier run, so a first call without it must come before.
    ''' </summary>
    Function GerarXMLNFe(Optional VALIDAR As Boolean = False, Optional _ANFE As NFe.Classes.NFe = Nothing) As Boolean
        Dim retorno As Boolean = False
        ' Stays at its default False on the resend path, because only the setup block assigns it.
        Dim autorizadoEnt As Boolean
        Try
            ' Disabled so the form cannot be cleared mid-transmission; the Finally block always
            ' re-enables it, including on early Exit Function.
            btnLimpar.Enabled = False
            If _ANFE Is Nothing = False Then
                Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Tentando Transmitir sua Nota Fiscal...")
            Else
                dtProdutoOperacao = Nothing
                dtProdutoOperacao = New DataTable

                ' Snapshot of the visible product grid; this table, not the grid, is what the
                ' generator reads.
                dtProdutoOperacao = dgvProdutos.GetDataTableFromDataGridView

                Wait.BLL.Wait.Show("Aguarde!!!" & vbNewLine & "Gerando arquivo XML para Validação...")

                ' A fresh generator per build, so no items, notes or payments carry over from a
                ' previous sale.
                _FiscalNFXml = New GerarXMLNF(executavelUninfe)
                _FiscalNFXml.dtCOI = dtCOI
                ' Assigned through the class name, so this value is shared by every GerarXMLNF
                ' instance, not just this one.
                GerarXMLNF.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                _FiscalNFXml.dtConfigGeral = dtConfigGeral
                _FiscalNFXml._pathApp = _pathApp
                _FiscalNFXml.executavelUninfe = executavelUninfe
                _FiscalNFXml.permissaoUsuario = permissaoUsuario
                _FiscalNFXml.usuario = usuario
                _FiscalNFXml.DadosEmpresaLogada = DadosEmpresaLogada
                _FiscalNFXml.LinhaConexao = LinhaConexao
                _FiscalNFXml.NumeroDoc = txtDoc.Text.Trim
                ' Customer data is cleared, so the document is generated without a recipient block
                ' from these tables.
                _FiscalNFXml.dtPessoa = Nothing
                _FiscalNFXml.dtLocalCliente = Nothing
                _FiscalNFXml.dtFones = Nothing

                _FiscalNFXml.fretePorConta = NFe.Classes.Informacoes.Transporte.ModalidadeFrete.mfSemFrete

                Dim finalidade As NFe.Classes.Informacoes.Identificacao.Tipos.FinalidadeNFe

                ' The first matching keyword wins, so a label containing both NORMAL and DEV is
                ' treated as Normal. If nothing matches, finalidade keeps the enum's default
                ' value.
                If lblTipoEmissao.Text.Trim.ToUpper.Contains("NORMAL") = True Then
                    finalidade = NFe.Classes.Informacoes.Identificacao.Tipos.FinalidadeNFe.fnNormal
                ElseIf lblTipoEmissao.Text.Trim.ToUpper.Contains("COMPLE") = True Then
                    finalidade = NFe.Classes.Informacoes.Identificacao.Tipos.FinalidadeNFe.fnComplementar
                ElseIf lblTipoEmissao.Text.Trim.ToUpper.Contains("AJUSTE") = True Then
                    finalidade = NFe.Classes.Informacoes.Identificacao.Tipos.FinalidadeNFe.fnAjuste
                ElseIf lblTipoEmissao.Text.Trim.ToUpper.Contains("DEV") = True Then
                    finalidade = NFe.Classes.Informacoes.Identificacao.Tipos.FinalidadeNFe.fnDevolucao
                End If
                _FiscalNFXml._FinalidadeNFe = finalidade
                Dim operadorNome As String = " --- OPERADOR: " & usuario.NUsuario.Trim & " -- "

                ' Read from row 0; dtCOI must already hold the selected operation row or this
                ' throws into the Catch.
                obsCoi = dtCOI.Rows(0).Item("OBSCOI").ToString.Trim

                obsSt1 = ""
                ' Non-empty list entries are joined one per line, then cleaned by PreparaStringNFe
                ' and trimmed at both ends.
                For Each iObsSt In ListaObssT.Items

                    If iObsSt.ToString <> "" Then
                        obsSt1 &= iObsSt.ToString.Trim & vbNewLine
                    End If
                Next
                obsSt1 = RTrim(LTrim(obsSt1.PreparaStringNFe(False, False)))

                Dim obsContrib As New NFe.Classes.Informacoes.Observacoes.obsCont
                obsContrib.xCampo = "-"
                ' The operation note, the ST notes, the PROCON text and the operator name are
                ' concatenated into one contributor note. For example, notes "A" and "B" with
                ' operator X give " A B  --- OPERADOR: X -- " before double spaces are collapsed.
                obsContrib.xTexto = " " & RemoveEspacosDuplos(RTrim(LTrim(dtCOI.Rows(0).Item("OBSCOI").ToString))) & " " & RemoveEspacosDuplos(obsSt1) & " " & RemoveEspacosDuplos(RTrim(LTrim(obsPROCON))) & operadorNome

                obsContrib.xTexto = obsContrib.xTexto.RemoveEspacosDuplos
                _FiscalNFXml.observacoes.Add(obsContrib)
                ' The tax-transparency text goes in a second, separate contributor note.
                Dim obsContrib2 As New NFe.Classes.Informacoes.Observacoes.obsCont
                obsContrib2.xCampo = "-"
                obsContrib2.xTexto = " " & RemoveEspacosDuplos(deolhonoimposto)
                obsContrib2.xTexto = obsContrib2.xTexto.RemoveEspacosDuplos
                _FiscalNFXml.observacoes.Add(obsContrib2)


                _FiscalNFXml.dtProdutoOperacao = dtProdutoOperacao

                ' Starts as True and is cleared below if the receipt form's CheckBox1 is
                ' unchecked.
                autorizadoEnt = True

                ' Payment table rebuilt from scratch on each call; each non-zero field on the
                ' receipt form adds one row.
                Dim dtP As New DataTable
                dtP.Columns.Add("Documento", GetType(String))
                dtP.Columns.Add("Parcela", GetType(String))
                dtP.Columns.Add("Dias", GetType(String))
                dtP.Columns.Add("Vencimento", GetType(Date))
                dtP.Columns.Add("Valor", GetType(Double))
                dtP.Columns.Add("Tipo", GetType(String))
                dtParcelarOperacao = dtP
                With oFormRecebimento

                    If .CheckBox1.Checked = False Then
                        autorizadoEnt = False

                    End If
                    ' Cash is dated on the emission date with 0 days. For example, 50 in cash and
                    ' 30 on credit give rows "00" (emission date, 50,00) and "CC" (today plus 30
                    ' days, 30,00).
                    If isNumero(.txtDinheiro.Text.Trim) > 0 Then

                        With dtParcelarOperacao
                            Dim nRowPecarcela As DataRow = .NewRow
                            nRowPecarcela("Documento") = txtDoc.Text.Trim
                            nRowPecarcela("Parcela") = "00"
                            nRowPecarcela("Dias") = "0"
                            nRowPecarcela("Vencimento") = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                            nRowPecarcela("Valor") = FormatNumber(CDbl(isNumero(oFormRecebimento.txtDinheiro.Text.Trim)), 2)
                            nRowPecarcela("Tipo") = "Dinheiro"

                            .Rows.Add(nRowPecarcela)
                        End With

                    End If

                    ' Credit, debit and other payments all get 30 days counted from the current
                    ' clock, not from dtEmis.
                    If isNumero(.txtCCredito.Text.Trim) > 0 Then

                        With dtParcelarOperacao
                            Dim nRowPecarcela As DataRow = .NewRow
                            nRowPecarcela("Documento") = txtDoc.Text.Trim
                            nRowPecarcela("Parcela") = "CC"
                            nRowPecarcela("Dias") = "30"
                            nRowPecarcela("Vencimento") = FormatDateTime(DateAdd("d", 30, Now), DateFormat.ShortDate)
                            nRowPecarcela("Valor") = FormatNumber(CDbl(isNumero(oFormRecebimento.txtCCredito.Text.Trim)), 2)
                            nRowPecarcela("Tipo") = "Cartão de Crédito"

                            .Rows.Add(nRowPecarcela)
                        End With

                    End If
                    If isNumero(.txtCDebito.Text.Trim) > 0 Then

                        With dtParcelarOperacao
                            Dim nRowPecarcela As DataRow = .NewRow
                            nRowPecarcela("Documento") = txtDoc.Text.Trim
                            nRowPecarcela("Parcela") = "CD"
                            nRowPecarcela("Dias") = "30"
                            nRowPecarcela("Vencimento") = FormatDateTime(DateAdd("d", 30, Now), DateFormat.ShortDate)
                            nRowPecarcela("Valor") = FormatNumber(CDbl(isNumero(oFormRecebimento.txtCDebito.Text.Trim)), 2)
                            nRowPecarcela("Tipo") = "Cartão de Débito"

                            .Rows.Add(nRowPecarcela)
                        End With

                    End If
                    If isNumero(.txtOutros.Text.Trim) > 0 Then

                        With dtParcelarOperacao
                            Dim nRowPecarcela As DataRow = .NewRow
                            nRowPecarcela("Documento") = txtDoc.Text.Trim
                            nRowPecarcela("Parcela") = "OP"
                            nRowPecarcela("Dias") = "30"
                            nRowPecarcela("Vencimento") = FormatDateTime(DateAdd("d", 30, Now), DateFormat.ShortDate)
                            nRowPecarcela("Valor") = FormatNumber(CDbl(isNumero(oFormRecebimento.txtOutros.Text.Trim)), 2)
                            nRowPecarcela("Tipo") = "Crediário"

                            .Rows.Add(nRowPecarcela)
                        End With

                    End If
                End With

                _FiscalNFXml.dtParcelarOperacao = dtParcelarOperacao

                ' The operation nature is cut to its first 60 characters.
                _FiscalNFXml.NatOP = ExtencaoSolar.Left(dtCOI.Rows(0).Item("NatOPP").ToString.Trim, 60)
                _FiscalNFXml.Serie = serieNFCe.Trim

                _FiscalNFXml._temLocal = False
                ' For documents whose number starts with NC, offline emission is set only when
                ' chkProcessar is unchecked. Otherwise the generator keeps its own default
                ' emission type.
                If ExtencaoSolar.Left(txtDoc.Text.Trim, 2) = "NC" Then
                    If chkProcessar.Checked = False Then
                        _FiscalNFXml._TipoEmissao = GerarXMLNF.TipoEmissao.teOffLine
                    End If
                Else
                    ' Exact string match on the label text. A label outside these five leaves
                    ' _TipoEmissao unchanged.
                    Select Case Label20.Text.Trim
                        Case "Emissão: 1-Normal"
                            _FiscalNFXml._TipoEmissao = GerarXMLNF.TipoEmissao.teNormal
                        Case "Emissão: 2-Contingência FS"
                            _FiscalNFXml._TipoEmissao = GerarXMLNF.TipoEmissao.teFS
                        Case "Emissão: 3-Contingência SCAN"
                            _FiscalNFXml._TipoEmissao = GerarXMLNF.TipoEmissao.teSCAN
                        Case "Emissão: 4-Contingência DPEC"
                            _FiscalNFXml._TipoEmissao = GerarXMLNF.TipoEmissao.teDPEC
                        Case "Emissão: 5-Contingência FS-DA"
                            _FiscalNFXml._TipoEmissao = GerarXMLNF.TipoEmissao.teFSDA
                    End Select
                End If

                _FiscalNFXml._temEnderecoCobranca = False
                _FiscalNFXml._TipoNFe = GerarXMLNF.TipoNFe.tpNFe_Saida

            End If

            ' Both dates come from dtEmis, so they compare equal and dhsai stays Nothing.
            Dim DEMIS As Date = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
            Dim DSAI As Date = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)

            Dim dhsai As Date? = Nothing
            If DateValue(DEMIS) <> DateValue(DSAI) Then
                dhsai = FormatDateTime(DEMIS, DateFormat.ShortDate)
            End If

            Dim ConsultaEmZeus As GerarXMLConsulta.UsarQuem = GerarXMLConsulta.UsarQuem.Zeus_svn123_UniNFe
            If optZeus.Checked = True Then
                ConsultaEmZeus = GerarXMLConsulta.UsarQuem.Zeus_svn123_UniNFe
            Else
                ConsultaEmZeus = GerarXMLConsulta.UsarQuem.UniNFe
            End If


            ' The two routines take different argument lists: the Zeus one adds aPicIE and two
            ' extra flags, while the other takes ConsultaEmZeus. The change amount comes from
            ' lblTroco and defaults to 0 when isNumero finds no number.
            If optZeus.Checked = True Then
                retorno = _FiscalNFXml.XMLNFeZeus(VALIDAR, _nfe, IIf(chkProcessar.Checked = True, True, False), dhsai, False, cboVersaoNFe.Text.Trim, cnaePrincipalDaEmpresa, True, CDec(isNumero(oFormRecebimento.lblTroco.Text.Trim)), aPicCPF.Trim, autorizadoEnt, False, aPicIE)
            Else
                retorno = _FiscalNFXml.XMLNFe(VALIDAR, _nfe, IIf(chkProcessar.Checked = True, True, False), dhsai, False, ConsultaEmZeus, cboVersaoNFe.Text.Trim, cnaePrincipalDaEmpresa, True, CDec(isNumero(oFormRecebimento.lblTroco.Text.Trim)), aPicCPF.Trim, autorizadoEnt)
            End If

            If retorno = False Then
                ' Leaving here still runs Finally and returns False.
                Exit Function
            End If
            ' Only a successful validation copies the generated NFe back into _nfe and extracts
            ' the digits of its Id into ssaChave for later use.
            If VALIDAR = True Then
                If retorno = True Then
                    _nfe = _FiscalNFXml._nfe
                    ssaChave = PegaNUmerodeumaString(_FiscalNFXml._nfe.infNFe.Id)
                End If
            End If

        Catch ex As Exception

            ' Re-enabled and the wait dialog closed here as well, so the error box is not hidden
            ' behind the wait screen.
            btnLimpar.Enabled = True

            Wait.BLL.Wait.Close()
            Dim msgerroc As String = ""

            ' Exceptions mentioning SSL get an extra hint about the digital certificate appended
            ' to the message shown.
            If ex.Message.Contains("SSL") = True Then
                Try
                    msgerroc = vbNewLine & "Erros com a mensagem SSL tem HAVER COM CERTIFICADO DIGITAL." & vbNewLine & _
                                "Se o seu certificado digital é modelo A3 (de cartão)." & vbNewLine & _
                                "Certifique-se de que ele esteja bem conectado, abra o administrador de token instalado em sua máquina, e então cefifique se o status do seu certificado está como OPERACIONAL." & vbNewLine & _
                                "Caso não esteja, troque a porta USB, tire o certificado da leitora e coloque denovo até que o status do adm de token seja operacional." & vbNewLine & _
                                "Se seu certificado for A1, verifique o vencimento dele, e ou se está bem instalado."
                Catch ex2 As Exception
                    Throw New Exception(msgerroc)
                End Try

            End If

            frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.", ex.Message & vbNewLine & msgerroc, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            ' Runs on success, failure and early exit alike, so the wait screen never stays open.
            ' A forced collection follows the large XML objects.
            Wait.BLL.Wait.Close()
            btnLimpar.Enabled = True
            GC.Collect()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' An empty creditar records a withdrawal (debit, nature D); any non-blank value records a
    ''' supply (credit, nature C). The prompted amount is parsed with isNumero, so a blank or
    ''' non-numeric entry gives 0 and shows the "no value" message instead of recording anything.
    ''' </summary>
    Sub IncluirSangria(Optional creditar As String = "")

        Dim valorSangria As Double = CDbl(0)
        If creditar.Trim = "" Then
            frmModalGlobalImput = New MetroImputBox("Informe o Valor da ", " Retirada", "", "1,00")
        Else
            frmModalGlobalImput = New MetroImputBox("Informe o Valor do ", " Suprimento", "", "1,00")
        End If
        frmModalGlobalImput.ShowDialog()
        If frmModalGlobalImput.Text.Trim <> "" Then
            valorSangria = isNumero(frmModalGlobalImput.Text.Trim.ToString)
        End If

        Try
            If valorSangria > 0 Then
                _CX_CAIXA = New Key.Entidades.CX_CAIXA
                _CX_CAIXA.CCliFor = cliPadraoCx_Venda

                ' Each movement gets a new document code from ObtemCodigoDoc.
                _CX_CAIXA.Doc = ObtemCodigoDoc()
                If creditar.Trim = "" Then
                    _CX_CAIXA.Origem1 = "SANGRIA"
                    _CX_CAIXA.Debito = valorSangria
                    _CX_CAIXA.Credito = 0
                    _CX_CAIXA.Natu = "D"
                    _CX_CAIXA.OBS = "RETIRADA DE CAIXA " & lblCodigoCaixa.Text
                    _CX_CAIXA.Forma = "RETIRADA DE CAIXA"
                Else
                    ' The account search keeps reopening until contaPadraoCX_VENDA holds a
                    ' positive number, so a supply cannot proceed without an account.
                    Do
                        ChamaFormPesquisaContas("C")
                    Loop While CDbl(Val(contaPadraoCX_VENDA)) <= 0

                    _CX_CAIXA.Origem1 = "SUPRIMENTO"
                    _CX_CAIXA.Debito = 0
                    _CX_CAIXA.Credito = valorSangria
                    _CX_CAIXA.Natu = "C"
                    _CX_CAIXA.OBS = "SUPRIMENTO PARA O CAIXA " & lblCodigoCaixa.Text
                    _CX_CAIXA.Forma = "SUPRIMENTO PARA O CAIXA"
                End If

                ' Valor always holds the positive amount, whichever of Debito or Credito is used.
                _CX_CAIXA.Valor = valorSangria


                _CX_CAIXA.Desab = False
                _CX_CAIXA.SaldoDisponivelEncerramento = 0
                _CX_CAIXA.SaldoTotalEncerramento = 0
                _CX_CAIXA.SaldoAbertura = 0
                ' Opening and closing balances are zeroed because this is a movement inside an
                ' open till, not an opening or a closing.
                _CX_CAIXA.Status = "CONCILIAÇÃO"

                _CX_CAIXA.CUsuario = usuario.CUsuario
                _CX_CAIXA.Tipo = "CAIXA"

                _CX_CAIXA.CDestino = codCliforPadraoCX_VENDA
                _CX_CAIXA.CCx = codigoCaixa


                ' Time of movement is taken from the clock, while the date is asked for next.
                _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                Dim critDataSangria As String = String.Empty
                frmModalGlobalImput = New MetroImputBox("Informe o dia de Movimento ", " da Retirada", "", FormatDateTime(Date.Now, DateFormat.ShortDate))
                frmModalGlobalImput.ShowDialog()
                If frmModalGlobalImput.Text.Trim <> "" Then
                    critDataSangria = frmModalGlobalImput.Text.Trim.ToString
                End If
                ' A blank answer falls back to today. Either way, the movement, competence, due
                ' and issue dates are all the same day.
                If critDataSangria.Trim <> "" Then
                    _CX_CAIXA.DMOv = FormatDateTime(critDataSangria, DateFormat.ShortDate)
                    _CX_CAIXA.DComp = FormatDateTime(critDataSangria, DateFormat.ShortDate)
                    _CX_CAIXA.DVenc = FormatDateTime(critDataSangria, DateFormat.ShortDate)
                    _CX_CAIXA.DEmis = FormatDateTime(critDataSangria, DateFormat.ShortDate)
                Else
                    _CX_CAIXA.DMOv = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DComp = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)

                End If


                Try
                    ' The default till account comes from the operation row. If reading it throws,
                    ' the user is asked to choose one, and only a positive choice is copied into
                    ' CCOnta.
                    _CX_CAIXA.CCOnta = dtCOI.Rows(0).Item("CContaC1")
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Conta Gerencial.", "Informe a Conta GERENCIAL padrão para CAIXA. ", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    ChamaFormPesquisaContas("")

                    If CDbl(Val(contaPadraoCX_VENDA)) <= 0 Then
                        ChamaFormPesquisaContas("")
                    Else
                        _CX_CAIXA.CCOnta = contaPadraoCX_VENDA
                    End If

                End Try

                ' Passes creditar through so AdicionarMovimentoCaixa can tell a supply from a
                ' withdrawal.
                AdicionarMovimentoCaixa(_CX_CAIXA, True, creditar)

            Else
                frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Sem Valor mesmo ??? ", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        ' Turned back on after either outcome of the Try, including when nothing was recorded.
        Timer1.Enabled = True
    End Sub

End Class
