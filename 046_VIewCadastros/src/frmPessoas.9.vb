' Loads one person record, chosen by its identifier, into the registration form. Depending on the
' caller's flag it fills either a short header block or every tab. The single method creates fresh
' Pessoa, Cliente, Fornecedor and Funcionario entities and hands them to ObterRelacaoClientesBo.
' It keeps the returned table in the form-wide dtCliente and dtPessoaPesquisada for other members
' of the partial class. For the full load it also turns on the edit buttons and panel, calls the
' related-list loaders, and looks up descriptions for the installment plan and default internal
' operation. A wait dialog and the timer tm2 bracket the full load, and the Finally block closes
' the dialog and re-arms the timer.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Cadastro.BLL.RelacaoCoIBo
Imports Solar.Core
Imports Cadastro.BLL.CCustoBo
Imports System.Threading
Imports GENERIC.BLL
Imports RPT.Ficha.Pessoa
Imports Newtonsoft.Json
Imports Newtonsoft.Json.JsonConvert
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmPessoas
    Inherits Form

    ''' <summary>
    ''' The value in linha becomes _Pessoa.IdClifor, so it is a record identifier, not a list
    ''' position. With saltar True the form is cleared and every field is filled. With saltar False
    ''' the form is not cleared first, only the header text boxes are set, and the method returns
    ''' early. A negative value returns silently. Zero shows a "select a record" message. An empty
    ''' lstResultado does nothing beyond the two resets below.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaPessoa(ByVal linha As Integer, Optional ByVal saltar As Boolean = True)

        ' Cleared first so that any early return, empty result or error leaves no result from an
        ' earlier selection in the shared field.
        dtPessoaPesquisada = Nothing

        ' The panel stays disabled unless the full load reaches the point where it is re-enabled.
        ' Every failure path therefore leaves it locked.
        pnCadastros.Enabled = False

        Dim LinhaX As Integer

        ' With no items in lstResultado nothing is loaded and no message is shown, but the two
        ' resets above have already run.
        If lstResultado.Items.Count > 0 Then

            If Val(linha) < 0 Then
                Exit Sub
            End If

            LinhaX = linha

            ' Only positive identifiers are queried. Zero falls to the Else branch at the end,
            ' which clears the form and warns that no record was selected.
            If Val(LinhaX) > 0 Then

                Try

                    ' The wait dialog and the clearing of controls happen only for the full load.
                    ' The short path writes over the header boxes without clearing the rest of the
                    ' form.
                    If saltar Then
                        Wait.BLL.Wait.Show("Aguarde Carregando Documento!!!")
                        LimparControles(True, 1)
                    End If
                    ' The query object reads its filter from the entities attached to it rather
                    ' than from the arguments, which are passed empty.
                    Dim obtemDados As New ObterRelacaoClientesBo


                    ' New instances are created on every call, so no values from the previously
                    ' selected person reach the query. The only property set on them here is
                    ' IdClifor.
                    _Pessoa = New Pessoa
                    _Cliente = New Cliente
                    _Fornecedor = New Fornecedor
                    _Funcionario = New Funcionario

                    _Pessoa.IdClifor = LinhaX
                    obtemDados._Pessoa = _Pessoa
                    obtemDados._Pessoa.usarLockeBlok = False
                    obtemDados._Cliente = _Cliente
                    obtemDados._Funcionario = _Funcionario
                    obtemDados._Fornecedor = _Fornecedor

                    ' The result replaces the form-wide dtCliente. Every field assignment below
                    ' reads only row 0 of it.
                    dtCliente = obtemDados.ObterRelacaoClientes("", Nothing, "")

                    '*** alua APONTAMENTO
                    dtPessoaPesquisada = dtCliente

                    '*** Aqui vamos popar os dados
                    If dtCliente.Rows.Count > 0 Then

                        ' Short path: fills only country, document, name, phones and addresses,
                        ' then leaves the method. The Finally block still runs after the Exit Sub,
                        ' but it does not enable tm2 because saltar is False.
                        If saltar = False Then

                            ' Country code and name are taken as stored. When the code is blank,
                            ' both boxes fall back to the fixed default pair below.
                            txtCPais.Text = dtCliente.Rows(0)("CPais").ToString.Trim
                            txtNPais.Text = dtCliente.Rows(0)("NPais").ToString.Trim

                            If txtCPais.Text.Trim = "" Then
                                txtCPais.Text = "1058"
                                txtNPais.Text = "BRASIL"
                            End If

                            ' These boxes are blanked before filling, so a column holding only
                            ' spaces ends up empty rather than keeping the old text.
                            txtCCLifor.Text = ""
                            txtCGCCPF.Text = ""
                            txtNClifor.Text = ""
                            txtFant.Text = ""
                            txtRG2.Text = ""
                            txtIE.Text = ""
                            txtFonea.Text = ""
                            txtFonea2.Text = ""
                            txtFonea3.Text = ""
                            txtCelulara.Text = ""
                            txtFaxa.Text = ""

                            '*** tel CPF E CNPF
                            Dim XCPF2 As String
                            Dim XCGC2 As String

                            XCPF2 = dtCliente.Rows(0)("CPF").ToString.Trim
                            XCGC2 = dtCliente.Rows(0)("CGC").ToString.Trim

                            ' CPF takes precedence over CGC. The label switches to "CNPJ:" only
                            ' when the CPF is blank and the CGC is not. When both are blank, the
                            ' label reads "CPF:" and the box stays empty.
                            lblCPFCNPJ2.Text = "CPF:"
                            If XCPF2.Trim <> "" Then
                                txtCGCCPF.Text = XCPF2
                            Else
                                If XCGC2.Trim <> "" Then
                                    txtCGCCPF.Text = XCGC2
                                    lblCPFCNPJ2.Text = "CNPJ:"
                                End If
                            End If

                            txtCCLifor.Text = ExtencaoSolar.ZeroFill(dtCliente.Rows(0)("CClifor").ToString.Trim, 5)
                            txtNClifor.Text = dtCliente.Rows(0)("NClifor").ToString.Trim
                            txtFant.Text = dtCliente.Rows(0)("Fant").ToString.Trim
                            txtRG2.Text = dtCliente.Rows(0)("RG").ToString.Trim
                            txtIE.Text = dtCliente.Rows(0)("IE").ToString.Trim
                            txtFonea.Text = dtCliente.Rows(0)("Fone1").ToString.Trim
                            txtFonea2.Text = dtCliente.Rows(0)("Fone2").ToString.Trim
                            txtFonea3.Text = dtCliente.Rows(0)("Fone3").ToString.Trim
                            txtCelulara.Text = dtCliente.Rows(0)("Celu").ToString.Trim
                            txtFaxa.Text = dtCliente.Rows(0)("fax").ToString.Trim

                            txtCEP.Text = dtCliente.Rows(0)("CEP").ToString.Trim
                            txtCXPOstal.Text = dtCliente.Rows(0)("Postal").ToString.Trim
                            txtFone.Text = dtCliente.Rows(0)("Fone1").ToString.Trim
                            txtFone2.Text = dtCliente.Rows(0)("Fone2").ToString.Trim
                            txtFone3.Text = dtCliente.Rows(0)("Fone3").ToString.Trim

                            txtCelular.Text = dtCliente.Rows(0)("Celu").ToString.Trim
                            txtFone2x.Text = dtCliente.Rows(0)("Fone2").ToString.Trim
                            txtHome.Text = dtCliente.Rows(0)("Home").ToString.Trim
                            txtEmail.Text = dtCliente.Rows(0)("Email").ToString.Replace(" ", "")
                            txtcSit.Text = dtCliente.Rows(0)("Obs").ToString

                            txtCid_.Text = dtCliente.Rows(0)("Cid").ToString.Trim
                            txtEnd_.Text = dtCliente.Rows(0)("End").ToString.Trim

                            ' Closes the wait dialog explicitly before the Exit Sub; the Finally
                            ' block calls Close again.
                            Wait.BLL.Wait.Close()

                            Exit Sub

                        End If


                        '-------------------------------------------
                        '*** continua deamis daods se for saltar
                        '-------------------------------------------
                        btnPesquisar.Tag = "sim"
                        ' Puts the form in edit mode for the loaded record. New is disabled, and
                        ' the Edit button is relabelled "&Salvar" with Tag "sim" while the New
                        ' button gets Tag "nao".
                        btnNovo.Enabled = False

                        btnEditar.Enabled = True
                        btnEditar.Tag = "sim"
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True
                        pnCadastros.Enabled = True
                        btnEditar.Text = "&Salvar"
                        ' PadLeft pads the code with zeros to five characters. For example CCLifor
                        ' 42 shows as "Cadastro Código :00042". The caixa default for employees
                        ' further down reads its number back from this label.
                        lblCCLifor.Text = "Cadastro Código :" & dtCliente.Rows(0)("CCLifor").ToString.Trim.PadLeft(5, "0")

                        ' The related-list loaders run after the header state is set and before
                        ' the remaining fields are filled. An exception from them other than
                        ' ObterRelacaoClientesExceptions escapes the Catch, though the Finally
                        ' still closes the wait dialog.
                        RelacionaTelefonesPessoa()
                        RelacionaEmailsPessoa()
                        RelacaoAnexos("")
                        ObterRelacaoAlteracoes("")

                        Dim XCPF As String
                        Dim XCGC As String

                        XCPF = dtCliente.Rows(0)("CPF").ToString.Trim
                        XCGC = dtCliente.Rows(0)("CGC").ToString.Trim


                        ' "CLI" maps to CLIENTES and "FOR" to FORNECEDORES. Any other Tipo value,
                        ' including blank, is shown as FUNCIONÁRIOS.
                        If dtCliente.Rows(0)("Tipo").ToString.Trim = "CLI" Then
                            cboTipoCadastro.Text = "CLIENTES"
                        Else
                            If dtCliente.Rows(0)("Tipo").ToString.Trim = "FOR" Then
                                cboTipoCadastro.Text = "FORNECEDORES"
                            Else
                                cboTipoCadastro.Text = "FUNCIONÁRIOS"
                            End If
                        End If

                        ' Only "J" means legal entity. Any other value, blank included, is shown
                        ' as FÍSICA.
                        If dtCliente.Rows(0)("Pessoa").ToString.Trim = "J" Then
                            cboTipoPessoa.Text = "JURÍDICA"
                        Else
                            cboTipoPessoa.Text = "FÍSICA"
                        End If

                        ' Same CPF-before-CNPJ rule as the short path, applied to the main tab's
                        ' document box and label.
                        lblCPF_CNPJ.Text = "CPF:"
                        If XCPF.Trim <> "" Then
                            txtCPF_CNPJ.Text = XCPF
                        Else
                            If XCGC.Trim <> "" Then
                                txtCPF_CNPJ.Text = XCGC
                                lblCPF_CNPJ.Text = "CNPJ:"
                            End If
                        End If

                        txtCContaBCO.Text = dtCliente.Rows(0)("CidPlaca").ToString.Trim

                        txtxNome.Text = dtCliente.Rows(0)("NClifor").ToString.Trim
                        txtxFant.Text = dtCliente.Rows(0)("Fant").ToString.Trim
                        txtRG.Text = dtCliente.Rows(0)("RG").ToString.Trim

                        ' Date pickers are written only when the column is not DBNull. A null date
                        ' therefore leaves whatever value the picker already held. The formatted
                        ' short-date string is converted back to a Date when assigned to Value.
                        If Not IsDBNull(dtCliente.Rows(0)("DRG")) Then
                            dtDRG.Value = FormatDateTime(dtCliente.Rows(0)("DRG").ToString.Trim, vbShortDate)
                        End If

                        txtNatu.Text = dtCliente.Rows(0)("Natu").ToString.Trim
                        txtSuframa.Text = dtCliente.Rows(0)("Suframa").ToString.Trim
                        If Not IsDBNull(dtCliente.Rows(0)("DCad")) Then
                            lblCadastro.Text = FormatDateTime(dtCliente.Rows(0)("DCad").ToString.Trim, vbShortDate)
                        End If

                        If Not IsDBNull(dtCliente.Rows(0)("DNasc")) Then
                            dtNasc.Value = FormatDateTime(dtCliente.Rows(0)("DNasc").ToString.Trim, vbShortDate)
                        End If

                        txtxEnder.Text = dtCliente.Rows(0)("End").ToString.Trim
                        txtxBairro.Text = dtCliente.Rows(0)("Bair").ToString.Trim
                        txtxMun.Text = dtCliente.Rows(0)("Cid").ToString.Trim
                        txtUF2.Text = dtCliente.Rows(0)("UF").ToString.Trim
                        ' For UF "MT" a non-blank IE is first reduced to its numeric value by Val,
                        ' dropping leading zeros, and then zero-filled to 11 characters. For
                        ' example "0012345" becomes "12345" before the fill. A blank MT IE leaves
                        ' txtxIE untouched. Other states copy the IE as stored.
                        If txtUF2.Text = "MT" Then
                            If dtCliente.Rows(0)("IE").ToString.Trim <> "" Then
                                txtxIE.Text = Val(dtCliente.Rows(0)("IE").ToString.Trim)
                                txtxIE.Text = ExtencaoSolar.ZeroFill(txtxIE.Text, 11)
                            End If
                        Else
                            txtxIE.Text = dtCliente.Rows(0)("IE").ToString.Trim
                        End If

                        txtIBGE.Text = dtCliente.Rows(0)("NCID").ToString.Trim
                        txtCEP.Text = dtCliente.Rows(0)("CEP").ToString.Trim
                        txtCXPOstal.Text = dtCliente.Rows(0)("Postal").ToString.Trim
                        txtFone.Text = dtCliente.Rows(0)("Fone1").ToString.Trim
                        txtFone2.Text = dtCliente.Rows(0)("Fone2").ToString.Trim
                        txtFone3.Text = dtCliente.Rows(0)("Fone3").ToString.Trim
                        txtCelular.Text = dtCliente.Rows(0)("Celu").ToString.Trim
                        txtFone2x.Text = dtCliente.Rows(0)("fone2").ToString.Trim
                        txtHome.Text = dtCliente.Rows(0)("Home").ToString.Trim
                        txtEmail.Text = dtCliente.Rows(0)("Email").ToString.Replace(" ", "")
                        txtcSit.Text = dtCliente.Rows(0)("Obs").ToString

                        txtCid_.Text = dtCliente.Rows(0)("Cid").ToString.Trim
                        txtEnd_.Text = dtCliente.Rows(0)("End").ToString.Trim

                        ' Three outcomes. An existing file path loads into both picture boxes and
                        ' is kept in caminhoImagem. A non-blank path to a missing file shows the
                        ' placeholder image and clears caminhoImagem. A blank path changes
                        ' nothing.
                        If dtCliente.Rows(0)("Foto").ToString.Trim <> "" Then
                            If System.IO.File.Exists(dtCliente.Rows(0)("Foto").ToString.Trim) = True Then
                                picFoto.ImageLocation = dtCliente.Rows(0)("Foto").ToString.Trim
                                picFotoX.ImageLocation = dtCliente.Rows(0)("Foto").ToString.Trim
                                caminhoImagem = dtCliente.Rows(0)("Foto").ToString.Trim
                            Else
                                picFoto.Image = My.Resources.semImagem128
                                picFotoX.Image = My.Resources.semImagem128
                                caminhoImagem = ""
                            End If
                        End If

                        cboCCusto.SelectedValue = dtCliente.Rows(0)("CCusto").ToString.Trim

                        ' The column text is compared with True through implicit conversion. A
                        ' true NHabil selects the "N" option, and anything else selects "S".
                        If dtCliente.Rows(0)("NHabil").ToString = True Then
                            optHabilN.Checked = True
                        Else
                            optHabilS.Checked = True
                        End If
                        ' A true Lock selects the blocked "S" option; otherwise "N".
                        If dtCliente.Rows(0)("Lock").ToString = True Then
                            optBloqS.Checked = True
                        Else
                            optBloqN.Checked = True
                        End If

                        ' A and B pass through; every other value, blank included, is shown as C.
                        Select Case dtCliente.Rows(0)("Conc").ToString
                            Case "A"
                                cboConc.Text = "A"
                            Case "B"
                                cboConc.Text = "B"
                            Case Else
                                cboConc.Text = "C"
                        End Select

                        txtRC1.Text = dtCliente.Rows(0)("RC1").ToString
                        txtRC2.Text = dtCliente.Rows(0)("RC2").ToString
                        txtRC3.Text = dtCliente.Rows(0)("RC3").ToString
                        txtRC4.Text = dtCliente.Rows(0)("RC4").ToString

                        txtFoneRC1.Text = dtCliente.Rows(0)("FoneRC1").ToString
                        txtFoneRC2.Text = dtCliente.Rows(0)("FoneRC2").ToString
                        txtFoneRC3.Text = dtCliente.Rows(0)("FoneRC3").ToString
                        txtFoneRC4.Text = dtCliente.Rows(0)("FoneRC4").ToString

                        txtNConRC1.Text = dtCliente.Rows(0)("NConRC1").ToString
                        txtNConRC2.Text = dtCliente.Rows(0)("NConRC2").ToString
                        txtNConRC3.Text = dtCliente.Rows(0)("NConRC3").ToString
                        txtNConRC4.Text = dtCliente.Rows(0)("NConRC4").ToString

                        txtRB1.Text = dtCliente.Rows(0)("RB1").ToString
                        txtRB2.Text = dtCliente.Rows(0)("RB2").ToString
                        txtRB3.Text = dtCliente.Rows(0)("RB3").ToString

                        txtAgRB1.Text = dtCliente.Rows(0)("AgRB1").ToString
                        txtAgRB2.Text = dtCliente.Rows(0)("AgRB2").ToString
                        txtAgRB3.Text = dtCliente.Rows(0)("AgRB3").ToString

                        txtCCRB1.Text = dtCliente.Rows(0)("CCRB1").ToString
                        txtCCRB2.Text = dtCliente.Rows(0)("CCRB2").ToString
                        txtCCRB3.Text = dtCliente.Rows(0)("CCRB3").ToString

                        txtFoneRB1.Text = dtCliente.Rows(0)("FoneRB1").ToString
                        txtFoneRB2.Text = dtCliente.Rows(0)("FoneRB2").ToString
                        txtFoneRB3.Text = dtCliente.Rows(0)("FoneRB3").ToString

                        txtCidRB1.Text = dtCliente.Rows(0)("CidRB1").ToString
                        txtCidRB2.Text = dtCliente.Rows(0)("CidRB2").ToString
                        txtCidRB3.Text = dtCliente.Rows(0)("CidRB3").ToString

                        txtNAut1.Text = dtCliente.Rows(0)("NAut1").ToString
                        txtNAut2.Text = dtCliente.Rows(0)("NAut2").ToString
                        txtNAut3.Text = dtCliente.Rows(0)("NAut3").ToString
                        txtNAut4.Text = dtCliente.Rows(0)("NAut4").ToString
                        txtNCon1.Text = dtCliente.Rows(0)("NCon1").ToString
                        txtNCon2.Text = dtCliente.Rows(0)("NCon2").ToString

                        If Not IsDBNull(dtCliente.Rows(0)("DNascCon1")) Then
                            dtDNascCon1.Value = FormatDateTime(dtCliente.Rows(0)("DNascCon1").ToString, vbShortDate)
                        End If
                        If Not IsDBNull(dtCliente.Rows(0)("DNascCon2")) Then
                            dtDNascCon2.Value = FormatDateTime(dtCliente.Rows(0)("DNascCon2").ToString, vbShortDate)
                        End If

                        txtNAval.Text = dtCliente.Rows(0)("NAval").ToString
                        txtCPFAval.Text = dtCliente.Rows(0)("CPFAval").ToString
                        txtRGAval.Text = dtCliente.Rows(0)("RGAval").ToString

                        If Not IsDBNull(dtCliente.Rows(0)("DNascAval")) Then
                            dtDNascAval.Value = FormatDateTime(dtCliente.Rows(0)("DNascAval").ToString, vbShortDate)
                        End If

                        txtFoneAval.Text = dtCliente.Rows(0)("FoneAval").ToString
                        txtCeluAval.Text = dtCliente.Rows(0)("CeluAval").ToString
                        txtEndAval.Text = dtCliente.Rows(0)("EndAval").ToString
                        txtCepAval.Text = dtCliente.Rows(0)("CepAval").ToString
                        txtBairAval.Text = dtCliente.Rows(0)("BairAval").ToString
                        txtCidAval.Text = dtCliente.Rows(0)("CidAval").ToString
                        txtUFAval.Text = dtCliente.Rows(0)("UFAval").ToString
                        txtNConj.Text = dtCliente.Rows(0)("NConj").ToString
                        txtCpfConj.Text = dtCliente.Rows(0)("CpfConj").ToString
                        txtDep.Text = dtCliente.Rows(0)("Dep").ToString
                        txtDia.Text = dtCliente.Rows(0)("Dia").ToString
                        txtDiA2.Text = dtCliente.Rows(0)("DiA2").ToString
                        ' FormatNumber with 2 decimals uses the current culture's separators, so a
                        ' stored 5 shows as 5,00 under a Brazilian locale.
                        txtADesc.Text = FormatNumber(dtCliente.Rows(0)("ADesc").ToString, 2)

                        txtEnd_.Text = dtCliente.Rows(0)("End").ToString.Trim

                        txtCredito.Text = FormatNumber(dtCliente.Rows(0)("TolJuro").ToString, 2)
                        ' A null tTributo shows "9 - Não Contribuinte". A non-null value other
                        ' than 0, 1, 2 or 9 matches no Case and leaves the combo as it was.
                        If Not IsDBNull(dtCliente.Rows(0)("tTributo")) Then
                            Select Case Val(dtCliente.Rows(0)("tTributo"))
                                Case 0
                                    cbotTributo.Text = "0 - Substituto Tributário"
                                Case 1
                                    cbotTributo.Text = "1 - Contribuinte ICMS pagamento à vista"
                                Case 2
                                    cbotTributo.Text = "2 - Contribuinte isento de inscrição"
                                Case 9
                                    cbotTributo.Text = "9 - Não Contribuinte"
                            End Select

                        Else
                            cbotTributo.Text = "9 - Não Contribuinte"
                        End If

                        If Not IsDBNull(dtCliente.Rows(0)("SalNor")) Then
                            txtSalNor.Text = FormatNumber(dtCliente.Rows(0)("SalNor").ToString, 2)
                        End If

                        If Not IsDBNull(dtCliente.Rows(0)("Limite")) Then
                            txtLimite.Text = FormatNumber(dtCliente.Rows(0)("Limite").ToString, 2)
                        End If
                        If Not IsDBNull(dtCliente.Rows(0)("FatuAcimaDE")) Then
                            txtFaturarAcimade.Text = FormatNumber(dtCliente.Rows(0)("FatuAcimaDE").ToString, 2)
                        End If

                        txtEndCob.Text = dtCliente.Rows(0)("EndCob").ToString
                        txtBairCob.Text = dtCliente.Rows(0)("BairCob").ToString
                        txtCepCob.Text = dtCliente.Rows(0)("CepCob").ToString
                        txtPostalCob.Text = dtCliente.Rows(0)("PostalCob").ToString
                        txtFaxCob.Text = dtCliente.Rows(0)("FaxCob").ToString
                        txtFoneCob.Text = dtCliente.Rows(0)("FoneCob").ToString
                        txtCidCob.Text = dtCliente.Rows(0)("CidCob").ToString
                        txtUFCob.Text = dtCliente.Rows(0)("UFCob").ToString

                        txtMarca.Text = dtCliente.Rows(0)("Marca").ToString
                        txtNRepr.Text = dtCliente.Rows(0)("NRepr").ToString
                        txtRamo.Text = dtCliente.Rows(0)("Ramo").ToString
                        txtFoneRepr.Text = dtCliente.Rows(0)("FoneRepr").ToString

                        ' Only the exact text "PRÓPRIA" counts as owned housing, and then the rent
                        ' is forced to "0,00". Otherwise the rent is read through isNumero and
                        ' formatted with two decimals.
                        If dtCliente.Rows(0)("Casa").ToString.Trim = "PRÓPRIA" Then
                            cboCasaF.Text = "SIM"
                            txtAluguel.Text = "0,00"
                        Else
                            txtAluguel.Text = FormatNumber(isNumero(dtCliente.Rows(0)("Aluguel").ToString), 2)
                            cboCasaF.Text = "NÃO"
                        End If

                        ' Six payment-document codes are mapped to display names. Any other code
                        ' leaves cboTDoc unchanged.
                        Select Case dtCliente.Rows(0)("TDoc").ToString.Trim
                            Case "CAR"
                                cboTDoc.Text = "CARTEIRA"
                            Case "BOL"
                                cboTDoc.Text = "BOLETO"
                            Case "CHQ"
                                cboTDoc.Text = "CHEQUE"
                            Case "BCO"
                                cboTDoc.Text = "TRANSFERÊNCIA"
                            Case "DIN"
                                cboTDoc.Text = "DINHEIRO"
                            Case "OUT"
                                cboTDoc.Text = "OUTROS"
                        End Select

                        ' The installment code is padded. When its first five characters evaluate
                        ' to 0, the box is cleared. Otherwise the plan is fetched and its Dados
                        ' text is appended after two spaces, so code 7 shows as its padded code,
                        ' two spaces, then the plan's description.
                        txtParc.Text = ExtencaoSolar.ZeroFill(dtCliente.Rows(0)("Parc").ToString.Trim, 5)
                        If Val(ExtencaoSolar.Left(txtParc.Text.Trim, 5)) = 0 Then
                            txtParc.Text = ""
                        Else

                            Dim ObterDados As New ObterFormasDeParcelamentoBo

                            Dim dtX As New DataTable

                            ' The lookup uses the raw column value, not the padded text. If the
                            ' lookup returns no row, the box keeps just the padded code.
                            dtX = ObterDados.ObterFormasDeParcelamento(Val(dtCliente.Rows(0)("Parc").ToString.Trim), "", "")
                            If dtX.Rows.Count > 0 Then
                                txtParc.Text &= "  " & dtX.Rows(0)("Dados").ToString
                            End If
                            dtX = Nothing
                            ObterDados = Nothing
                            ' The lookup table and business object are released and a collection
                            ' is forced before the next lookup.
                            GC.Collect()
                        End If
                        ' Same pattern for the default internal operation. A zero code clears the
                        ' box; otherwise the NCoi name is appended after two spaces.
                        txtCCOIPadrao.Text = ExtencaoSolar.ZeroFill(dtCliente.Rows(0)("CCoipadrao").ToString.Trim, 5)
                        If Val(ExtencaoSolar.Left(txtCCOIPadrao.Text.Trim, 5)) = 0 Then
                            txtCCOIPadrao.Text = ""
                        Else

                            Dim obterDadosBo As New ObterOperacoesInternasBo
                            Dim dtX As New DataTable

                            ' The integers 1 and 2 are cast to the Apenas and MostrarNFSe
                            ' enumerations of ObterOperacoesInternasBo as filter options for this
                            ' lookup.
                            dtX = obterDadosBo.ObterOperacoesInternas(Val(dtCliente.Rows(0)("CCOiPadrao").ToString.Trim), "", "", "", CType(1, ObterOperacoesInternasBo.Apenas), "", CType(2, ObterOperacoesInternasBo.MostrarNFSe))
                            If dtX.Rows.Count > 0 Then
                                txtCCOIPadrao.Text &= "  " & dtX.Rows(0)("NCoi").ToString
                            End If
                            dtX = Nothing
                            obterDadosBo = Nothing
                            GC.Collect()
                        End If


                        cboCivil.Text = dtCliente.Rows(0)("Civil").ToString
                        ' Val turns a blank or non-numeric dependants value into 0, unlike txtDep
                        ' above, which shows the raw text.
                        txtDepFunc.Text = Val(dtCliente.Rows(0)("Dep").ToString)

                        cboCasa.Text = dtCliente.Rows(0)("Casa").ToString

                        txtPai.Text = dtCliente.Rows(0)("Pai").ToString

                        txtMae.Text = dtCliente.Rows(0)("Mae").ToString

                        txtEndPais.Text = dtCliente.Rows(0)("EndPais").ToString
                        txtFonePais.Text = dtCliente.Rows(0)("FonePais").ToString
                        txtCidPais.Text = dtCliente.Rows(0)("CidPais").ToString

                        txtCargo.Text = dtCliente.Rows(0)("Cargo").ToString
                        txtCTrab.Text = dtCliente.Rows(0)("CTrab").ToString

                        txtSalNorF.Text = FormatNumber(isNumero(dtCliente.Rows(0)("SalNor").ToString), 2)
                        txtSalRegF.Text = FormatNumber(isNumero(dtCliente.Rows(0)("SalReg").ToString), 2)

                        ' Venda is compared as a Boolean; true shows "SIM" and anything else
                        ' "NÃO".
                        cboVendas.Text = IIf(dtCliente.Rows(0)("Venda") = True, "SIM", "NÃO")

                        ' These employment dates use IsDate instead of a DBNull test, so any value
                        ' that does not parse as a date is skipped and the picker keeps its
                        ' previous value.
                        If IsDate(dtCliente.Rows(0)("DEnt")) Then
                            dtDEnt.Value = FormatDateTime(dtCliente.Rows(0)("DEnt").ToString.Trim, vbShortDate)
                        End If


                        If IsDate(dtCliente.Rows(0)("DSai")) Then
                            dtDSai.Value = FormatDateTime(dtCliente.Rows(0)("DSai").ToString.Trim, vbShortDate)
                        End If

                        If IsDate(dtCliente.Rows(0)("DFer")) Then
                            dtDFer.Value = FormatDateTime(dtCliente.Rows(0)("DFer").ToString.Trim, vbShortDate)
                        End If
                        If IsDate(dtCliente.Rows(0)("DUfer")) Then
                            txtDUfer.Value = FormatDateTime(dtCliente.Rows(0)("DUfer").ToString.Trim, vbShortDate)
                        End If

                        cboTSal.Text = dtCliente.Rows(0)("TSal").ToString
                        txtPIS.Text = dtCliente.Rows(0)("PIS").ToString

                        ' Four commission codes are mapped to display names. Any other code leaves
                        ' cboTComis unchanged.
                        If dtCliente.Rows(0)("TComis").ToString = "N" Then cboTComis.Text = "NENHUMA"
                        If dtCliente.Rows(0)("TComis").ToString = "S" Then cboTComis.Text = "SERVICOS"
                        If dtCliente.Rows(0)("TComis").ToString = "M" Then cboTComis.Text = "PRODUTOS"
                        If dtCliente.Rows(0)("TComis").ToString = "G" Then cboTComis.Text = "GERAL"

                        txtCCaixa.Text = If(dtCliente.Rows(0)("CGru").ToString, 0)
                        txtCPDV.Text = If(dtCliente.Rows(0)("CList").ToString, 0)

                        ' For employees whose caixa code is blank or zero, the number read back
                        ' from the code label is used instead when it is positive. For example, a
                        ' label ending in 00042 gives caixa 42.
                        If cboTipoCadastro.Text = "FUNCIONÁRIOS" Then
                            If txtCCaixa.Text.Trim = "0" OrElse Val(txtCCaixa.Text) = 0 Then
                                If ExtencaoSolar.PegaNUmerodeumaString(lblCCLifor.Text.Trim) > 0 Then
                                    txtCCaixa.Text = ExtencaoSolar.PegaNUmerodeumaString(lblCCLifor.Text.Trim)
                                End If
                            End If
                        End If
                        txtAComisAP.Text = FormatNumber(isNumero(dtCliente.Rows(0)("AComisAP").ToString), 2)
                        txtAComisAV.Text = FormatNumber(isNumero(dtCliente.Rows(0)("AComisAV").ToString), 2)
                        txtADescAP.Text = FormatNumber(isNumero(dtCliente.Rows(0)("ADescAP").ToString), 2)
                        txtADescAV.Text = FormatNumber(isNumero(dtCliente.Rows(0)("ADescAV").ToString), 2)
                        txtAComisG.Text = FormatNumber(isNumero(dtCliente.Rows(0)("AComisG").ToString), 2)

                    Else
                        ' No row for the identifier: the form is cleared and locked, and the throw
                        ' sends control to the Catch below, which shows the lookup error message.
                        LimparControles(True, 1)
                        pnCadastros.Enabled = False
                        Throw New ObterRelacaoClientesExceptions("Não encontramos dados para sua solicitação !!!")
                    End If

                Catch cx As ObterRelacaoClientesExceptions

                    LimparControles(True, 1)
                    pnCadastros.Enabled = False

                    frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", MetroMessageBox.Destino.normal, MetroMessageBox.Tipo.AvisoErro, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally
                    ' Runs on every exit from the Try, including the short path's Exit Sub. tm2 is
                    ' re-enabled only after a full load, whether it succeeded or not.
                    Wait.BLL.Wait.Close()
                    If saltar = True Then
                        tm2.Enabled = True
                    End If
                End Try


            Else

                ' Reached when the identifier is zero. The form is cleared and locked, and the
                ' user is told that no record was selected.
                LimparControles(True, 1)
                pnCadastros.Enabled = False

                frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", MetroMessageBox.Destino.metro, MetroMessageBox.Tipo.AvisoErro, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End If

        End If

    End Sub

End Class
