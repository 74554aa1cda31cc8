' Handles the button that looks up a taxpayer registration (by CPF, CNPJ or IE) and fills the
' form's text boxes with the result. The handler first checks the chosen state and maps it to the
' shared authorizer code, then runs one of two query paths chosen by optZeus. The Zeus path ends
' early with its own Exit Sub; the other path calls FuncoesLocal.ConsultaCadastro and turns a
' response with no records into an exception that the Catch block shows to the user. Both paths
' write each record into the same class-level fields (CPF, xNome, xIE, IBGE and others). When
' there are several records, a frmConsultaCadastro dialog lists them, and the text boxes end up
' holding the last record's values.
Imports Solar.Core
Imports Solar.Fiscal
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmColetarDadosOnline

    Private Sub btnConsultarCT_Click(sender As Object, e As EventArgs) Handles btnConsultarCT.Click
        Dim tpDoc As ConsultaCadastroTipoDocumento
        Try
            ' A state is required because it decides which authorizer is queried. Without one the
            ' handler warns the user and stops before any query.
            If cboUF.Text.Trim = "" Then
                frmModalGlobal = New MetroMessageBox("Informar o Estado", "Por Favor Informe o estado de onde é o CNPJ/CPF ou Inscrição que deseja consultar.", MetroMessageBox.Icons.info, MetroMessageBox.Buttons.OK)
                frmModalGlobal.ShowDialog()
                cboUF.Focus()
                Exit Sub
            End If

            ' Copies the selected company table into FuncoesLocal so it is already set when
            ' ConsultaCadastro is called further down.
            FuncoesLocal.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

            Dim cnpj As String = txtOQ.Text.Trim
            Dim retorno As New NFeClasses.RetConsCad

            ' An empty query puts focus back on the input and exits without a message.
            If cnpj.Trim = "" Then
                txtOQ.Focus()
                Exit Sub
            End If

            ' x starts as the state code and becomes the authorizer target passed to both query
            ' paths. States not listed below keep their own code.
            Dim x As String = cboUF.Text.Trim

            ' States served by a shared environment are redirected to it. For example "RJ" becomes
            ' "SVRS", "PA" becomes "SVAN", and "SP" stays "SP".
            Select Case x.Trim
                Case "AC", "AL", "AP", "DF", "ES", "PB", "RJ", "RN", "RO", "RR", "SC", "SE", "TO"
                    x = "SVRS"
                Case "MA", "PA", "PI"
                    x = "SVAN"
            End Select

            If x.Trim = "SVRS" Then
                ' Of the states sent to SVRS, only AC, RN, PB and SC go on; the empty Case lets
                ' them through. Every other SVRS state gets an error message and the handler
                ' exits. SVAN states are not checked here.
                Select Case cboUF.Text.Trim
                    Case "AC", "RN", "PB", "SC"
                    Case Else
                        frmModalGlobal = New MetroMessageBox("Este estado Não tem este serviço.", "O Estado " & cboUF.Text.Trim & " não da suporte a este serviço, pois usa o SVRS para operações relacionadas ao serviços de NF-e.", MetroMessageBox.Icons.error, MetroMessageBox.Buttons.OK)
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                End Select
            End If

            Dim quem As UsarQuem = UsarQuem.Zeus

            ' optZeus picks the Zeus path; any other choice falls to Uninfe, so the default on the
            ' line above is always replaced.
            If optZeus.Checked = True Then
                quem = UsarQuem.Zeus
            Else
                quem = UsarQuem.Uninfe
            End If

            If quem = UsarQuem.Zeus Then
                ' The wait window opened here is closed on this path by one of the two Close calls
                ' below, before the Exit Sub.
                Wait.BLL.Wait.Show("Aguarde... juntando informações de sua consulta.")
                Dim GerarXMLCadastro As New GerarXMLConsultaCadastro

                ' dt_uninfeEmpresaSelecionada is set through the class name, unlike the instance
                ' members set on the next lines.
                GerarXMLConsultaCadastro.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                GerarXMLCadastro.dtConfigGeral = dtConfigGeral
                GerarXMLCadastro._pathApp = _pathApp
                GerarXMLCadastro.executavelUninfe = executavelUninfe
                GerarXMLCadastro.permissaoUsuario = permissaoUsuario
                GerarXMLCadastro.usuario = usuario
                GerarXMLCadastro.DadosEmpresaLogada = DadosEmpresaLogada
                GerarXMLCadastro.LinhaConexao = LinhaConexao

                ' The checkbox order gives the priority: CPF first, then CNPJ, then IE.
                If chkCPF.Checked = True Then
                    tpDoc = ConsultaCadastroTipoDocumento.Cpf
                ElseIf chkCNPJ.Checked = True Then
                    tpDoc = ConsultaCadastroTipoDocumento.Cnpj
                ElseIf chkIE.Checked = True Then
                    tpDoc = ConsultaCadastroTipoDocumento.Ie
                End If

                ' The columns are in the same order as the values passed to Rows.Add below. The
                ' xLgr column receives the full address line, cMun the IBGE code, and cSit the
                ' combined status text.
                Dim Tabela As DataTable = New DataTable

                Tabela.Columns.Add("IE", GetType(System.String))
                Tabela.Columns.Add("CPF", GetType(System.String))
                Tabela.Columns.Add("xNome", GetType(System.String))
                Tabela.Columns.Add("xFant", GetType(System.String))
                Tabela.Columns.Add("UF", GetType(System.String))
                Tabela.Columns.Add("xLgr", GetType(System.String))
                Tabela.Columns.Add("xBairro", GetType(System.String))
                Tabela.Columns.Add("CEP", GetType(System.String))
                Tabela.Columns.Add("xMun", GetType(System.String))
                Tabela.Columns.Add("cMun", GetType(System.String))
                Tabela.Columns.Add("cSit", GetType(System.String))

                ' This path always sends layout version "4.00". The Uninfe path uses the version
                ' chosen in cboVersao.
                Dim ret As NFeClasses.RetConsCad = GerarXMLCadastro.GerarXMLZeus(cnpj, tpDoc, x, quem, "4.00")


                If ret IsNot Nothing Then
                    For I As Integer = 0 To ret.infCad.Count - 1

                        ' The CPF field holds whichever document the record carries: if the CPF
                        ' comes out blank, the CNPJ is used instead.
                        CPF = PreparaStringNFe(ret.infCad(I).CPF.Trim.ToUpper.ToString, True, True)

                        If CPF.Trim = "" Then CPF = PreparaStringNFe(ret.infCad(I).CNPJ.Trim.ToUpper.ToString, True, True)

                        xIE = ret.infCad(I).IE.Trim.ToUpper

                        xNome = PreparaStringNFe(ret.infCad(I).xNome.Trim.ToUpper.ToString, True, False)
                        ' xFant receives the same xNome value as the name itself.
                        xFant = PreparaStringNFe(ret.infCad(I).xNome.Trim.ToUpper.ToString, True, False)
                        xEnder = PreparaStringNFe(ret.infCad(I).ender.xLgr.Trim.ToUpper.ToString, True, False)
                        nro = ret.infCad(I).ender.nro.Trim.ToUpper

                        ' When xCpl is Nothing the field is left unchanged, so a complement from
                        ' an earlier record or consult carries over. xBairro and xMun are reset to
                        ' empty when Nothing.
                        If ret.infCad(I).ender.xCpl IsNot Nothing Then xCpl = PreparaStringNFe(ret.infCad(I).ender.xCpl.Trim.ToUpper.ToString, True, True)
                        If ret.infCad(I).ender.xBairro IsNot Nothing Then xBairro = PreparaStringNFe(ret.infCad(I).ender.xBairro.Trim.ToUpper.ToString, True, True) Else xBairro = ""
                        If ret.infCad(I).ender.xMun IsNot Nothing Then xMun = ret.infCad(I).ender.xMun.Trim.ToUpper Else xMun = ""

                        IBGE = ret.infCad(I).ender.cMun.ToString.ToUpper
                        UF = ret.infCad(I).UF.Trim.ToUpper

                        ' A cMun of "0" or blank starts a lookup by state and municipality name.
                        ' The code is then read back from txtIBGE. If the lookup throws, the error
                        ' is ignored and IBGE keeps "0" or blank.
                        If IBGE.Trim = "0" OrElse IBGE.Trim = "" Then
                            Try
                                CarregaDadosIBGE(UF, xMun, True, Nothing)
                                IBGE = txtIBGE.Text.Trim
                            Catch ex As Exception
                            End Try
                        End If

                        CEP = ret.infCad(I).ender.CEP.ToString.ToUpper
                        xRegApur = ret.infCad(I).xRegApur.Trim.ToUpper

                        If ret.infCad(I).IEUnica IsNot Nothing Then
                            IEUnica = ret.infCad(I).IEUnica.Trim.ToUpper
                        End If


                        If ret.infCad(I).IEAtual IsNot Nothing Then
                            IEAtual = ret.infCad(I).IEAtual.Trim.ToUpper
                        End If
                        cSit = ret.infCad(I).cSit.Trim.ToUpper

                        CNAE = ret.infCad(I).CNAE.ToString.ToUpper
                        dBaixa = ret.infCad(I).dBaixa.ToString.ToUpper
                        ' A failure while converting dUltSit is ignored, and the field keeps its
                        ' previous value.
                        Try
                            dUltSit = ret.infCad(I).dUltSit.ToString.ToUpper
                        Catch ex As Exception
                        End Try
                        dIniAtiv = ret.infCad(I).dIniAtiv.ToString.ToUpper

                        Dim exi As String = ""
                        ' Builds the display address from the street plus the number and
                        ' complement when present. For example, "RUA A", "10" and "" give "RUA A,
                        ' 10".
                        exi = xEnder & IIf(nro <> "", ", " & nro, "") & IIf(xCpl <> "", ", " & xCpl, "")

                        Dim reg As String = ""
                        ' Only non-empty values become labelled lines, each ending in CRLF. With
                        ' xRegApur "NORMAL" and cSit "1" but no CNAE, the result has two lines.
                        reg = IIf(xRegApur <> "", "REGIME DE APURAÇÃO : " & xRegApur & vbCrLf, "")
                        reg += IIf(cSit <> "", "SITUAÇÃO CADASTRAL : " & cSit & vbCrLf, "")
                        reg += IIf(CNAE <> "", "CNAE PRINCIPAL : " & CNAE & vbCrLf, "")

                        Tabela.Rows.Add(xIE, CPF, xNome, xFant, UF, exi, xBairro, CEP, xMun, IBGE, reg)
                    Next
                    ' xNome is a class-level field, so it is Nothing here only if no record and no
                    ' earlier consult ever set it. In that case the dialog is skipped.
                    If xNome Is Nothing Then
                        Exit Sub
                    End If

                    Dim frm As New frmConsultaCadastro

                    ' The dialog receives the whole table; the text boxes below are filled
                    ' separately from the last record in the loop.
                    frm.dt = Tabela

                    frm.ShowDialog()

                End If

                If xNome Is Nothing Then
                    Wait.BLL.Wait.Close()
                    Exit Sub

                End If

                ' A blank name leaves the form unchanged. txtCEP is right-padded with zeros to 8
                ' characters, so "8930" becomes "89300000".
                If xNome.Trim <> "" Then
                    txtxNome.Text = xNome
                    txtCPF_CNPJ.Text = CPF
                    txtxIE.Text = xIE
                    txtxFant.Text = xFant
                    txtxEnder.Text = xEnder
                    txtxBairro.Text = xBairro
                    txtxMun.Text = xMun
                    txtIBGE.Text = IBGE
                    txtCEP.Text = CEP.ToString.PadRight(8, "0")
                    txtUF2.Text = UF
                    txtSit.Text = cSit
                End If
                Wait.BLL.Wait.Close()
                Exit Sub
            End If


            ' The query goes into a different argument of ConsultaCadastro depending on its type:
            ' 5th for CPF, 3rd for CNPJ, 4th for IE. If no box is checked, retorno stays the empty
            ' object created earlier.
            If chkCPF.Checked = True Then
                retorno = FuncoesLocal.ConsultaCadastro("", x.Trim, "", "", cnpj, cboVersao.Text.Trim)

            ElseIf chkCNPJ.Checked = True Then
                retorno = FuncoesLocal.ConsultaCadastro("", x.Trim, cnpj, "", "", cboVersao.Text.Trim)

            ElseIf chkIE.Checked = True Then

                retorno = FuncoesLocal.ConsultaCadastro("", x.Trim, "", cnpj, "", cboVersao.Text.Trim)

            End If


            ' A response is handled only when its CNPJ or CPF header is set. Otherwise the handler
            ' falls through to the final block with whatever xNome already holds.
            If retorno.CNPJ IsNot Nothing OrElse retorno.CPF IsNot Nothing Then

                If retorno.infCad.Count = 1 Then
                    If retorno.infCad(0).CPF IsNot Nothing Then
                        ' The document is zero-filled to 11 digits for a CPF or 14 for a CNPJ, the
                        ' digit lengths of those documents.
                        CPF = PreparaStringNFe(ZeroFill(retorno.infCad(0).CPF.Trim.ToUpper, 11).ToString, True, True)
                    Else
                        CPF = ""
                    End If

                    If CPF.Trim = "" Then CPF = PreparaStringNFe(ZeroFill(retorno.infCad(0).CNPJ.Trim.ToUpper, 14).ToString, True, True)

                    xIE = PreparaStringNFe(retorno.infCad(0).IE.Trim.ToUpper.ToString, True, True)

                    xNome = PreparaStringNFe(retorno.infCad(0).xNome.Trim.ToUpper.ToString, True, False)
                    xFant = PreparaStringNFe(retorno.infCad(0).xNome.Trim.ToUpper.ToString, True, False)
                    xEnder = PreparaStringNFe(retorno.infCad(0).ender.xLgr.Trim.ToUpper.ToString, True, False)
                    nro = retorno.infCad(0).ender.nro.Trim.ToUpper

                    If retorno.infCad(0).ender.xCpl IsNot Nothing Then xCpl = retorno.infCad(0).ender.xCpl.Trim.ToUpper



                    xBairro = PreparaStringNFe(retorno.infCad(0).ender.xBairro.Trim.ToUpper.ToString, True, False)
                    xMun = PreparaStringNFe(retorno.infCad(0).ender.xMun.Trim.ToUpper.ToString, True, False)

                    IBGE = retorno.infCad(0).ender.cMun.ToString.ToUpper
                    UF = retorno.infCad(0).UF.Trim.ToUpper

                    ' txtUF2 is filled before the IBGE lookup runs.
                    txtUF2.Text = UF

                    If IBGE.Trim = "" OrElse IBGE.Trim = "0" Then
                        Try
                            CarregaDadosIBGE(UF.Trim, PreparaStringNFe(xMun.Trim.ToString, True, False), False, Nothing)
                        Catch ex As Exception
                        End Try
                    End If
                    ' Unlike the multi-record loop, IBGE is reassigned from txtIBGE outside the
                    ' If. The text box value therefore replaces cMun even when cMun was valid.
                    IBGE = txtIBGE.Text.Trim


                    CEP = PreparaStringNFe(retorno.infCad(0).ender.CEP.ToString.ToUpper.ToString, True, True)
                    xRegApur = retorno.infCad(0).xRegApur.Trim.ToUpper

                    IEUnica = retorno.infCad(0).IEUnica.Trim.ToUpper
                    IEAtual = retorno.infCad(0).IEAtual.Trim.ToUpper
                    cSit = retorno.infCad(0).cSit.Trim.ToUpper
                    CNAE = retorno.infCad(0).CNAE.ToString.ToUpper
                    dBaixa = retorno.infCad(0).dBaixa.ToString.ToUpper
                    dUltSit = retorno.infCad(0).dUltSit.ToString.ToUpper
                    dIniAtiv = retorno.infCad(0).dIniAtiv.ToString.ToUpper

                    ' txtNasc receives the date the activity started.
                    txtNasc.Text = dIniAtiv

                    txtCPF_CNPJ.Text = CPF
                    txtxNome.Text = xNome
                    txtxIE.Text = xIE
                    txtxFant.Text = xFant


                    ' The combined address and status text written here are replaced further down.
                    ' Because xNome is not blank, the final block rewrites txtxEnder with xEnder
                    ' alone and txtSit with cSit alone.
                    txtxEnder.Text = xEnder & IIf(nro <> "", ", " & nro, "") & PreparaStringNFe(IIf(xCpl <> "", ", " & xCpl, "").ToString, True, False)


                    txtxBairro.Text = xBairro
                    txtxMun.Text = xMun
                    txtIBGE.Text = IBGE
                    txtCEP.Text = CEP.ToString.PadRight(8, "0")

                    txtSit.Text = IIf(xRegApur <> "", "REGIME DE APURAÇÃO : " & xRegApur & vbCrLf, "")
                    txtSit.Text += IIf(cSit <> "", "SITUAÇÃO CADASTRAL : " & cSit & vbCrLf, "")
                    txtSit.Text += IIf(CNAE <> "", "CNAE PRINCIPAL : " & CNAE & vbCrLf, "")

                ElseIf retorno.infCad.Count > 1 Then
                    Dim t As DataTable = New DataTable

                    t.Columns.Add("IE", GetType(System.String))
                    t.Columns.Add("CPF", GetType(System.String))
                    t.Columns.Add("xNome", GetType(System.String))
                    t.Columns.Add("xFant", GetType(System.String))
                    t.Columns.Add("UF", GetType(System.String))
                    t.Columns.Add("xLgr", GetType(System.String))
                    t.Columns.Add("xBairro", GetType(System.String))
                    t.Columns.Add("CEP", GetType(System.String))
                    t.Columns.Add("xMun", GetType(System.String))
                    t.Columns.Add("cMun", GetType(System.String))
                    t.Columns.Add("cSit", GetType(System.String))

                    ' Same per-record handling as the Zeus loop, but the rows go into table t,
                    ' which is shown in the dialog after the loop.
                    For I As Integer = 0 To retorno.infCad.Count - 1
                        CPF = PreparaStringNFe(retorno.infCad(I).CPF.Trim.ToUpper.ToString, True, True)

                        If CPF.Trim = "" Then CPF = PreparaStringNFe(retorno.infCad(I).CNPJ.Trim.ToUpper.ToString, True, True)

                        xIE = retorno.infCad(I).IE.Trim.ToUpper

                        xNome = PreparaStringNFe(retorno.infCad(I).xNome.Trim.ToUpper.ToString, True, False)
                        xFant = PreparaStringNFe(retorno.infCad(I).xNome.Trim.ToUpper.ToString, True, False)
                        xEnder = PreparaStringNFe(retorno.infCad(I).ender.xLgr.Trim.ToUpper.ToString, True, False)
                        nro = retorno.infCad(I).ender.nro.Trim.ToUpper

                        If retorno.infCad(I).ender.xCpl IsNot Nothing Then xCpl = PreparaStringNFe(retorno.infCad(I).ender.xCpl.Trim.ToUpper.ToString, True, True)
                        If retorno.infCad(I).ender.xBairro IsNot Nothing Then xBairro = PreparaStringNFe(retorno.infCad(I).ender.xBairro.Trim.ToUpper.ToString, True, True) Else xBairro = ""
                        If retorno.infCad(I).ender.xMun IsNot Nothing Then xMun = retorno.infCad(I).ender.xMun.Trim.ToUpper Else xMun = ""

                        IBGE = retorno.infCad(I).ender.cMun.ToString.ToUpper
                        UF = retorno.infCad(I).UF.Trim.ToUpper

                        If IBGE.Trim = "0" OrElse IBGE.Trim = "" Then
                            Try
                                CarregaDadosIBGE(UF, xMun, True, Nothing)
                                IBGE = txtIBGE.Text.Trim
                            Catch ex As Exception
                            End Try
                        End If

                        CEP = retorno.infCad(I).ender.CEP.ToString.ToUpper
                        xRegApur = retorno.infCad(I).xRegApur.Trim.ToUpper
                        If retorno.infCad(I).IEUnica IsNot Nothing Then IEUnica = retorno.infCad(I).IEUnica.Trim.ToUpper
                        If retorno.infCad(I).IEAtual IsNot Nothing Then IEAtual = retorno.infCad(I).IEAtual.Trim.ToUpper

                        cSit = retorno.infCad(I).cSit.Trim.ToUpper

                        CNAE = retorno.infCad(I).CNAE.ToString.ToUpper
                        dBaixa = retorno.infCad(I).dBaixa.ToString.ToUpper
                        ' dUltSit is read from the first record on every pass, while the other
                        ' fields come from record I.
                        dUltSit = retorno.infCad(0).dUltSit.ToString.ToUpper
                        dIniAtiv = retorno.infCad(I).dIniAtiv.ToString.ToUpper

                        Dim exi As String = ""
                        exi = xEnder & IIf(nro <> "", ", " & nro, "") & IIf(xCpl <> "", ", " & xCpl, "")

                        Dim reg As String = ""
                        reg = IIf(xRegApur <> "", "REGIME DE APURAÇÃO : " & xRegApur & vbCrLf, "")
                        reg += IIf(cSit <> "", "SITUAÇÃO CADASTRAL : " & cSit & vbCrLf, "")
                        reg += IIf(CNAE <> "", "CNAE PRINCIPAL : " & CNAE & vbCrLf, "")

                        t.Rows.Add(xIE, CPF, xNome, xFant, UF, exi, xBairro, CEP, xMun, IBGE, reg)
                    Next
                    If xNome Is Nothing Then
                        Exit Sub
                    End If

                    Dim frm As New frmConsultaCadastro

                    frm.dt = t

                    frm.ShowDialog()
                Else
                    ' A valid header with zero records is turned into an exception whose message
                    ' is cStat, a dash and xMotivo. The Catch block below handles it.
                    Throw New ObterRetornoConsultaCadastroExceptions(retorno.cStat.ToString & "-" & retorno.xMotivo.ToString)
                End If

            End If
            ' Runs after the single-record and multi-record cases and after an unrecognised
            ' response. It copies the class-level fields, holding the last record's values, into
            ' the text boxes.
            If xNome.Trim <> "" Then
                txtxNome.Text = xNome
                txtCPF_CNPJ.Text = CPF
                txtxIE.Text = xIE
                txtxFant.Text = xFant
                txtxEnder.Text = xEnder
                txtxBairro.Text = xBairro
                txtxMun.Text = xMun
                txtIBGE.Text = IBGE
                txtCEP.Text = CEP.ToString.PadRight(8, "0")
                txtUF2.Text = UF
                txtSit.Text = cSit
            End If
        Catch ex As ObterRetornoConsultaCadastroExceptions
            Wait.BLL.Wait.Close()

            Dim TX = ex.Message

            ' InStr is 1-based. If the message contains "Linha:", only the text from that point on
            ' is shown, up to 500 characters. For example, in "Erro X Linha: 12", y1 is 8 and the
            ' shown text starts at "Linha:".
            Dim y1 As Integer = InStr(1, TX, "Linha:")
            Dim txt As String = ""

            If y1 > 0 Then
                txt = Mid(TX, y1, 500)
            Else
                txt = TX
            End If

            ' After a rejection, the identification box shows the typed query and the other result
            ' fields are cleared.
            txtCPF_CNPJ.Text = txtOQ.Text
            txtxNome.Text = ""
            txtxIE.Text = ""
            txtxFant.Text = ""
            txtxEnder.Text = ""
            txtxBairro.Text = ""
            txtxMun.Text = ""
            txtIBGE.Text = ""
            txtCEP.Text = ""
            txtSit.Text = ""

            frmModalGlobal = New MetroMessageBox("Erro de Consulta.", txt.ToString, MetroMessageBox.Icons.error, MetroMessageBox.Buttons.OK)
            frmModalGlobal.ShowDialog()

        End Try

        ' Reached after the Uninfe path and after a handled rejection. Exceptions of any other
        ' type are not caught here and leave the handler before this point.
        Wait.BLL.Wait.Close()

        txtOQ.Focus()

    End Sub
End Class
