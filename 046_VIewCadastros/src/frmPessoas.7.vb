' Saves the person record currently typed into the form as a client, supplier or employee, and
' returns the result flag held in retorno. It first cleans the document numbers and fills in
' defaults. It checks the required fields, then copies the form fields into new Pessoa, Cliente,
' Fornecedor and Funcionario objects. The pair of Tag strings on btnNovo and btnEditar picks the
' mode: "sim"/"nao" means insert and "nao"/"sim" means update. In update mode, dtPessoaPesquisada
' must already hold the searched record in row 0, and nomeOld must hold its earlier name. In
' update mode, a changed name is also copied into the finance and sales tables. The Finally block
' then records field changes through AlteracaoParticipante, comparing the values read at the start
' with the current field values.
#Region " Imports  "

Imports Key.Entidades
Imports System.IO
Imports System.Drawing.Imaging
Imports Key.Utilidades.NFe
Imports Key.Utilidades
Imports Solar.Core
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Key.BLL
Imports System.Net.Mail
Imports Key.LOG
Imports GENERIC.BLL
Imports System.Net.Http
Imports Financeiro.BLL

#End Region

Partial Public Class frmPessoas
    Inherits System.Windows.Forms.Form

#Region " Methods "

#Region " Gravar "


    ''' <summary>
    ''' The function has no As clause, so it returns Object. The early Exit Function paths run
    ''' before anything is assigned, so they return Nothing rather than False.
    ''' </summary>
    Public Function GravarDados()
        ' Holds values taken from the searched record before saving. The Finally block compares
        ' them with the current fields. Starting them as "" lets the empty-value guards there skip
        ' a comparison when no earlier value was read.
        Dim clienteant, ocidant, endcidbairantant, BairroA, Jurosa As String
        clienteant = ""
        ocidant = ""
        endcidbairantant = ""
        BairroA = ""
        Jurosa = ""
        Try
            ' Keeps only the digits of CPF/CNPJ and IE, then passes them through PreparaStringNFe.
            ' If this fails, the empty Catch leaves the text as the user typed it.
            txtCPF_CNPJ.Text = PreparaStringNFe(PegaNUmerodeumaString(txtCPF_CNPJ.Text), True, True)
            txtxIE.Text = PreparaStringNFe(PegaNUmerodeumaString(txtxIE.Text), True, True)
        Catch ex As Exception

        End Try

        ' When a name is given, a blank fantasy-name box is filled with the trimmed name.
        If txtxNome.Text.Trim <> "" Then
            If txtFant.Text.Trim = "" Then
                txtFant.Text = txtxNome.Text.Trim
            End If
        End If

        ' Country code 1058 is treated as the domestic case. Only in that case do the
        ' neighbourhood default and the IBGE and CNPJ/CPF checks apply.
        If txtCPais.Text.Trim = "1058" Then

            ' A non-empty address with no neighbourhood gets the fixed value "CENTRO".
            If txtxEnder.Text.Trim <> "" Then
                If txtxBairro.Text.Trim = "" Then
                    txtxBairro.Text = "CENTRO"
                End If
            End If


            ' An address without an IBGE code stops the save before the main Try runs. The user
            ' sees an alert, focus moves to the municipality box, and nothing is written.
            If txtxEnder.Text.Trim <> "" Then
                If txtIBGE.Text.Trim = "" Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Dados inconsistentes.", "O Campo Código do IBGE deve ser completado!.", TMENS.Tipo.Alerta, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    txtxMun.Focus()
                    Exit Function
                End If
            End If
            ' Entering an IE without a CPF/CNPJ also stops the save here, with focus moved to the
            ' document box.
            If txtxIE.Text.Trim <> "" Then
                If txtCPF_CNPJ.Text.Trim = "" Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Dados inconsistentes.", "O Campo CNPJ / CPF deve ser completado!.", TMENS.Tipo.Alerta, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    txtCPF_CNPJ.Focus()
                    Exit Function
                End If
            End If

        End If


        ' For any other country code, including a blank one, CEP, IBGE code, municipality and UF
        ' are overwritten with fixed values. Whatever the user typed in those boxes is lost.
        If txtCPais.Text.Trim <> "1058" Then
            txtCEP.Text = ""
            txtIBGE.Text = "9999999"
            txtxMun.Text = "EXTERIOR"
            txtUF2.Text = "EX"
        End If

        'verifica se há campos obrigatórios não preenchidos
        retorno = False
        ' From here on, the exception type decides which dialog heading the user sees in the Catch
        ' blocks at the end.
        Try
            ' Only direct children of pnCadastros are scanned, so boxes inside nested containers
            ' are not checked. A SolarTextBox_ whose MEUObrigatorio equals 0 counts as required.
            ' Any such box left blank, except MetroTextBox1, aborts the whole save.
            For Each ctr As Control In pnCadastros.Controls
                If TypeOf ctr Is SolarTextBox_ Then
                    Dim caixa As SolarTextBox_ = ctr
                    If caixa.MEUObrigatorio = 0 And caixa.Text.Trim = "" And caixa.Name <> "MetroTextBox1" Then
                        Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                    End If
                End If
            Next

            ' In new mode the edit tag is forced to "nao", so the insert test below sees the exact
            ' pair "nao"/"sim".
            If btnNovo.Tag = "sim" Then
                btnEditar.Tag = "nao"
            End If

            ' Fresh entity objects are created on every save, and the Finally block sets them back
            ' to Nothing. No field values carry over from a previous call.
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            ' cod stays 0 for inserts. It is only filled in the edit branch, and it becomes the
            ' record key in the update calls.
            Dim cod = 0

            ' If the two tags match neither pair, no business object is created and neither the
            ' insert nor the update block below runs. The function then returns the False set
            ' before the Try.
            If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
                Select Case cboTipoCadastro.Text.Trim
                    Case "CLIENTES"
                        _IncluirCliente = New AdicionarClienteBo
                    Case "FORNECEDORES"
                        _incluirFornecedor = New AdicionarFornecedorBo
                    Case "FUNCIONÁRIOS"
                        _IncluirFuncionario = New AdicionarFuncionarioBo
                End Select

            ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then

                ' Reads the stored name, IBGE code, address composite, neighbourhood and interest
                ' tolerance from the searched record. These feed the change tracking in Finally.
                ' Row 0 must exist, otherwise this throws and the general error dialog is shown.
                clienteant = dtPessoaPesquisada.Rows(0).Item("NClifor").ToString
                ocidant = dtPessoaPesquisada.Rows(0).Item("NCID").ToString
                ' This composite must be built exactly like the one compared in Finally.
                ' Otherwise, an unchanged address would still be recorded as a change.
                endcidbairantant = dtPessoaPesquisada.Rows(0).Item("END").ToString & " CID : " & dtPessoaPesquisada.Rows(0).Item("CID").ToString & "-" & dtPessoaPesquisada.Rows(0).Item("UF").ToString & " CEP : " & dtPessoaPesquisada.Rows(0).Item("CEP").ToString & " " & dtPessoaPesquisada.Rows(0).Item("Fone1").ToString
                BairroA = dtPessoaPesquisada.Rows(0).Item("Bair").ToString
                Jurosa = dtPessoaPesquisada.Rows(0).Item("TolJuro").ToString


                Select Case cboTipoCadastro.Text.Trim
                    Case "CLIENTES"
                        _AlterarCliente = New AlterarClienteBo
                    Case "FORNECEDORES"
                        _AlterarFornecedor = New AlterarFornecedorBo
                    Case "FUNCIONÁRIOS"
                        _AlterarFuncionario = New AlterarFuncionarioBo
                End Select

                ' cod takes the last five characters of the code label. Text that cannot become a
                ' number makes this assignment throw. For example, a label "00042" gives 42, while
                ' a label that yields 0 is rejected as "no record selected".
                cod = Strings.Right(lblCCLifor.Text.Trim, 5)
                If Val(cod) = 0 Then
                    Throw New AlterarClienteExceptions("Você precisa selecionar antes uma CADASTRADA para prosserguir !!!.")
                End If
            End If

            ' The key is taken from the label's leading characters as returned by
            ' ExtencaoSolar.Left(…, 5). For an insert with an empty label, Val gives 0. In edit
            ' mode this value is later replaced by cod.
            _Pessoa.IdClifor = Val(ExtencaoSolar.Left(lblCCLifor.Text.Trim, 5))


            ' Any registration type other than CLIENTES or FORNECEDORES, including an empty combo,
            ' is stored as "FUN".
            Select Case cboTipoCadastro.Text.Trim
                Case "CLIENTES"
                    _Pessoa.Tipo = "CLI"
                Case "FORNECEDORES"
                    _Pessoa.Tipo = "FOR"
                Case Else
                    _Pessoa.Tipo = "FUN"
            End Select

            ' Only "FÍSICA" maps to "F". Every other value, blank included, is saved as "J".
            Select Case cboTipoPessoa.Text.Trim
                Case "FÍSICA"
                    _Pessoa.Pessoa = "F"
                Case Else
                    _Pessoa.Pessoa = "J"
            End Select


            ' Any concept value other than "A" or "B", including blank, is saved as "C".
            If cboConc.Text = "A" Then
                _Cliente.Conc = "A"
            ElseIf cboConc.Text = "B" Then
                _Cliente.Conc = "B"
            Else
                _Cliente.Conc = "C"
            End If

            _Pessoa.Fone1 = txtFone.Text

            _Pessoa.NCliFor = txtxNome.Text.Trim
            _Pessoa.Fant = txtxFant.Text.Trim
            _Pessoa.End = txtxEnder.Text.Trim
            _Pessoa.Bair = txtxBairro.Text.Trim
            _Pessoa.Cid = txtxMun.Text.Trim
            _Pessoa.UF = txtUF2.Text.Trim
            _Pessoa.Cep = txtCEP.Text.Trim
            _Pessoa.Postal = txtPostalCob.Text.Trim
            _Pessoa.Fone1 = txtFone.Text.Trim
            _Pessoa.Fone2 = txtFone2.Text.Trim
            _Pessoa.Fone3 = txtFone3.Text.Trim
            _Pessoa.Celu = txtCeluAval.Text.Trim
            _Pessoa.Fax = txtFone2x.Text.Trim
            _Pessoa.Fone2 = txtFone2x.Text.Trim
            _Pessoa.Email = txtEmail.Text.Trim.Replace(" ", "")
            _Pessoa.Home = txtHome.Text.Trim
            _Pessoa.Obs = txtcSit.Text.Trim
            _Pessoa.DCad = lblCadastro.Text.Trim
            _Pessoa.NCID = txtIBGE.Text.Trim
            _Pessoa.CPais = txtCPais.Text.Trim
            _Pessoa.NPais = txtNPais.Text.Trim
            ' Lock follows the "S" option directly. NHabil is inverted: it is False when optHabilS
            ' is checked and True otherwise.
            _Pessoa.Lock = IIf(optBloqS.Checked = True, True, False)
            _Pessoa.NHabil = IIf(optHabilS.Checked = True, False, True)
            ' SelectedValue is Nothing when the combo has no selection, so CCusto can be saved
            ' empty.
            _Pessoa.CCusto = cboCCusto.SelectedValue


            ' The photo path is kept only if the file exists at the moment of saving. Otherwise an
            ' empty string is stored.
            If System.IO.File.Exists(caminhoImagem.Trim) Then
                _Pessoa.Foto = caminhoImagem.Trim
            Else
                _Pessoa.Foto = ""
            End If

            ' Resp records the name of the logged-in user who performs the save.
            _Pessoa.Resp = usuario.NUsuario.Trim
            _Pessoa.RC1 = txtRC1.Text.Trim
            _Pessoa.RC2 = txtRC2.Text.Trim
            _Pessoa.RC3 = txtRC3.Text.Trim
            _Pessoa.RC4 = txtRC4.Text.Trim
            _Pessoa.FoneRC1 = txtFoneRC1.Text.Trim
            _Pessoa.FoneRC2 = txtFoneRC2.Text.Trim
            _Pessoa.FoneRC3 = txtFoneRC3.Text.Trim
            _Pessoa.FoneRC4 = txtFoneRC4.Text.Trim
            _Pessoa.NConRC1 = txtNConRC1.Text.Trim
            _Pessoa.NConRC2 = txtNConRC2.Text.Trim
            _Pessoa.NConRC3 = txtNConRC3.Text.Trim
            _Pessoa.NConRC4 = txtNConRC4.Text.Trim
            _Pessoa.RB1 = txtRB1.Text.Trim
            _Pessoa.RB2 = txtRB2.Text.Trim
            _Pessoa.RB3 = txtRB3.Text.Trim
            _Pessoa.AgRB1 = txtAgRB1.Text.Trim
            _Pessoa.AgRB2 = txtAgRB2.Text.Trim
            _Pessoa.AgRB3 = txtAgRB3.Text.Trim
            _Pessoa.CCRB1 = txtCCRB1.Text.Trim
            _Pessoa.CCRB2 = txtCCRB2.Text.Trim
            _Pessoa.CCRB3 = txtCCRB3.Text.Trim
            _Pessoa.FoneRB1 = txtFoneRB1.Text.Trim
            _Pessoa.FoneRB2 = txtFoneRB2.Text.Trim
            _Pessoa.FoneRB3 = txtFoneRB3.Text.Trim
            _Pessoa.CidRB1 = txtCidRB1.Text.Trim
            _Pessoa.CidRB2 = txtCidRB2.Text.Trim
            _Pessoa.CidRB3 = txtCidRB3.Text.Trim
            ' The credit box is parsed through isNumero into the person's interest tolerance. The
            ' same text goes into _Cliente.TolJuro and is compared against Jurosa in Finally.
            _Pessoa.TolJuro = isNumero(txtCredito.Text.Trim)
            _Pessoa.Desab = False

            ' The document, identity and birth fields are written into _Cliente for all three
            ' registration types. The supplier and employee business objects receive _Cliente as
            ' well, not only their own entity.
            Select Case cboTipoCadastro.Text.Trim
                Case "CLIENTES"
                    ' CPF and CNPJ are told apart by digit count. Exactly 11 digits go to Cpf. Any
                    ' other length, such as 14 digits or an empty box, goes to Cgc with Cpf left
                    ' blank.
                    If PreparaStringNFe(txtCPF_CNPJ.Text.Trim, True, True).Length = 11 Then
                        _Cliente.Cpf = txtCPF_CNPJ.Text.Trim
                        _Cliente.Cgc = ""
                    Else
                        _Cliente.Cpf = ""
                        _Cliente.Cgc = txtCPF_CNPJ.Text.Trim
                    End If

                    _Cliente.IE = txtxIE.Text.Trim
                    _Cliente.RG = txtRG.Text.Trim

                    ' The RG date takes the picker's Value. The birth date below takes the
                    ' picker's Text and relies on implicit conversion. In both cases an
                    ' unparseable entry stores Nothing.
                    If IsDate(dtDRG.Text.Trim) Then
                        _Cliente.DRG = dtDRG.Value
                    Else
                        _Cliente.DRG = Nothing
                    End If

                    _Cliente.Natu = txtNatu.Text.Trim

                    If IsDate(dtNasc.Text.Trim) Then
                        _Cliente.DNasc = dtNasc.Text.Trim
                    Else
                        _Cliente.DNasc = Nothing
                    End If

                    ' Monetary and percentage boxes go through isNumero. Day boxes use Val, so
                    ' non-numeric text there becomes 0.
                    _Cliente.FatuAcimaDE = isNumero(txtFaturarAcimade.Text.Trim)
                    _Cliente.SalNor = isNumero(txtSalNor.Text.Trim)
                    _Cliente.Limite = isNumero(txtLimite.Text.Trim)
                    ' These client fields are not edited on this form and are reset to blank or
                    ' zero on every save. Any earlier values are overwritten.
                    _Cliente.Civil = ""
                    _Cliente.Dep = txtDep.Text.Trim
                    _Cliente.TRes = ""
                    _Cliente.Casa = ""
                    _Cliente.Aluguel = 0
                    _Cliente.NConj = txtNConj.Text.Trim
                    _Cliente.CpfConj = txtCpfConj.Text.Trim
                    _Cliente.Pai = ""
                    _Cliente.Mae = ""
                    _Cliente.EndPais = ""
                    _Cliente.FonePais = ""
                    _Cliente.CidPais = ""
                    _Cliente.Trab = ""
                    _Cliente.EndTrab = ""
                    _Cliente.CidTrab = ""
                    _Cliente.FoneTrab = ""
                    _Cliente.Cargo = ""
                    _Cliente.TServ = ""
                    _Cliente.SalReg = 0
                    _Cliente.TSalario = ""
                    _Cliente.Dia = Val(txtDia.Text.Trim)
                    _Cliente.dia2 = Val(txtDiA2.Text.Trim)
                    _Cliente.ADesc = isNumero(txtADesc.Text.Trim)
                    _Cliente.NAval = txtNAval.Text.Trim
                    _Cliente.EndAval = txtEndAval.Text.Trim
                    _Cliente.BairAval = txtBairAval.Text.Trim
                    _Cliente.CidAval = txtCidAval.Text.Trim
                    _Cliente.UFAval = txtUFAval.Text.Trim
                    _Cliente.CepAval = txtCepAval.Text.Trim
                    _Cliente.FoneAval = txtFoneAval.Text.Trim
                    _Cliente.CeluAval = txtCeluAval.Text.Trim
                    _Cliente.CPFAval = txtCPFAval.Text.Trim
                    _Cliente.RGAval = txtRGAval.Text.Trim
                    If IsDate(dtDNascAval.Text.Trim) Then
                        _Cliente.DNascAval = dtDNascAval.Text.Trim
                    Else
                        _Cliente.DNascAval = Nothing
                    End If
                    _Cliente.NAut1 = txtNAut1.Text.Trim
                    _Cliente.NAut2 = txtNAut2.Text.Trim
                    _Cliente.NAut3 = txtNAut3.Text.Trim
                    _Cliente.NAut4 = txtNAut4.Text.Trim
                    _Cliente.NCom = ""
                    _Cliente.DNascCom = Nothing
                    _Cliente.CeluCom = ""
                    _Cliente.NCon1 = txtNCon1.Text.Trim
                    _Cliente.NCon2 = txtNCon2.Text.Trim
                    ' IIf evaluates both branches. This is harmless here because each branch only
                    ' reads the box text. A non-date entry stores Nothing.
                    _Cliente.DNascCon1 = IIf(IsDate(dtDNascCon1.Text.Trim), dtDNascCon1.Text.Trim, Nothing)
                    _Cliente.DNascCon2 = IIf(IsDate(dtDNascCon2.Text.Trim), dtDNascCon2.Text.Trim, Nothing)
                    _Cliente.Ramo = ""
                    _Cliente.DUVen = Nothing
                    _Cliente.VUVen = 0
                    _Cliente.EndCob = txtEndCob.Text.Trim
                    _Cliente.BairCob = txtBairCob.Text.Trim
                    _Cliente.CidCob = txtCidCob.Text.Trim
                    _Cliente.UFCob = txtUFCob.Text.Trim
                    _Cliente.CepCob = txtCepCob.Text.Trim
                    _Cliente.PostalCob = txtPostalCob.Text.Trim
                    _Cliente.FoneCob = txtFoneCob.Text.Trim
                    _Cliente.FaxCob = txtFaxCob.Text.Trim
                    _Cliente.TemLocal = False
                    _Cliente.DUBloq = Nothing
                    _Cliente.Placa = ""
                    _Cliente.UFPlaca = ""
                    _Cliente.CTrans = 0
                    _Cliente.TDoc = ""
                    _Cliente.CVend = 0
                    _Cliente.Parc = ""
                    _Cliente.TolDesc = 0
                    _Cliente.TolJuro = isNumero(txtCredito.Text.Trim)
                    _Cliente.AJuro = 0
                    _Cliente.CCOIPadrao = 0
                    _Cliente.Suframa = txtSuframa.Text.Trim

                    ' The tax type comes from the first character of the combo text. For example,
                    ' "1 - …" gives 1. Val of a blank gives 0 (non-contributor). A leading digit
                    ' other than 0, 1, 2 or 9 leaves tTributo at the new object's default.
                    Select Case Val(ExtencaoSolar.Left(cbotTributo.Text.Trim, 1))
                        Case 0 'não contribuinte
                            _Cliente.tTributo = 0
                        Case 1 'contribuinte icms
                            _Cliente.tTributo = 1
                        Case 2 'contribuinte isento
                            _Cliente.tTributo = 2
                        Case 9 'zona franca(NfEfs) ou outros
                            _Cliente.tTributo = 9
                    End Select

                    ' The tax rate is not read from the form and is always saved as 0.
                    _Cliente.AliqTributo = 0

                Case "FORNECEDORES"

                    ' Suppliers store document, RG, dates, Suframa and credit limit in _Cliente.
                    ' Their commercial fields go into _Fornecedor.
                    If PreparaStringNFe(txtCPF_CNPJ.Text.Trim, True, True).Length = 11 Then
                        _Cliente.Cpf = txtCPF_CNPJ.Text.Trim
                        _Cliente.Cgc = ""
                    Else
                        _Cliente.Cpf = ""
                        _Cliente.Cgc = txtCPF_CNPJ.Text.Trim
                    End If

                    _Cliente.IE = txtxIE.Text.Trim
                    _Cliente.RG = txtRG.Text.Trim

                    If IsDate(dtDRG.Text.Trim) Then
                        _Cliente.DRG = dtDRG.Value
                    Else
                        _Cliente.DRG = Nothing
                    End If

                    _Cliente.Natu = txtNatu.Text.Trim

                    If IsDate(dtNasc.Text.Trim) Then
                        _Cliente.DNasc = dtNasc.Text.Trim
                    Else
                        _Cliente.DNasc = Nothing
                    End If

                    _Cliente.Suframa = txtSuframa.Text.Trim
                    _Cliente.Limite = isNumero(txtLimite.Text.Trim)

                    _Fornecedor.Marca = txtMarca.Text.Trim
                    _Fornecedor.NRepr = txtNRepr.Text.Trim
                    _Fornecedor.Ramo = txtRamo.Text.Trim
                    _Fornecedor.FoneRepr = txtFoneRepr.Text.Trim

                    ' Only "SIM" counts as owned housing, with rent forced to 0. Any other value
                    ' is saved as rented, using the parsed rent box.
                    If cboCasaF.Text = "SIM" Then
                        _Fornecedor.Casa = "PRÓPRIA"
                        _Fornecedor.Aluguel = 0
                    Else
                        _Fornecedor.Casa = "ALUGADA"
                        _Fornecedor.Aluguel = isNumero(txtAluguel.Text.Trim)
                    End If

                    ' Maps the document-type combo to a three-letter code. Text matching none of
                    ' the six options leaves TDoc unset.
                    Select Case cboTDoc.Text.Trim
                        Case "CARTEIRA"
                            _Fornecedor.TDoc = "CAR"
                        Case "BOLETO"
                            _Fornecedor.TDoc = "BOL"
                        Case "CHEQUE"
                            _Fornecedor.TDoc = "CHQ"
                        Case "TRANSFERÊNCIA"
                            _Fornecedor.TDoc = "BCO"
                        Case "DINHEIRO"
                            _Fornecedor.TDoc = "DIN"
                        Case "OUTROS"
                            _Fornecedor.TDoc = "OUT"
                    End Select

                    ' The leading characters of the installment box are parsed with Val. For
                    ' example, "3 - …" gives 3. A zero result stores an empty string instead of
                    ' the number.
                    If Val(ExtencaoSolar.Left(txtParc.Text.Trim, 5)) = 0 Then
                        _Fornecedor.Parc = ""
                    Else
                        _Fornecedor.Parc = Val(ExtencaoSolar.Left(txtParc.Text.Trim, 5))
                    End If

                    ' The default account code follows the same rule, but stores 0 instead of an
                    ' empty string when the parsed value is zero.
                    If Val(ExtencaoSolar.Left(txtCCOIPadrao.Text.Trim, 5)) = 0 Then
                        _Fornecedor.CCOIPadrao = 0
                    Else
                        _Fornecedor.CCOIPadrao = Val(ExtencaoSolar.Left(txtCCOIPadrao.Text.Trim, 5))
                    End If

                    ' This mirrors the client tax-type mapping, but writes to _Fornecedor, so
                    ' suppliers carry their own tTributo.
                    Select Case Val(ExtencaoSolar.Left(cbotTributo.Text.Trim, 1))
                        Case 0 'não contribuinte
                            _Fornecedor.tTributo = 0
                        Case 1 'contribuinte icms
                            _Fornecedor.tTributo = 1
                        Case 2 'contribuinte isento
                            _Fornecedor.tTributo = 2
                        Case 9 'zona franca(NfEfs) ou outros
                            _Fornecedor.tTributo = 9
                    End Select

                Case "FUNCIONÁRIOS"
                    ' Employees also put their document, RG, naturalness, birth date and Suframa
                    ' into _Cliente, using the same 11-digit CPF rule.
                    If PreparaStringNFe(txtCPF_CNPJ.Text.Trim, True, True).Length = 11 Then
                        _Cliente.Cpf = txtCPF_CNPJ.Text.Trim
                        _Cliente.Cgc = ""
                    Else
                        _Cliente.Cpf = ""
                        _Cliente.Cgc = txtCPF_CNPJ.Text.Trim
                    End If
                    _Cliente.IE = txtxIE.Text.Trim
                    _Cliente.RG = txtRG.Text.Trim

                    If IsDate(dtDRG.Text.Trim) Then
                        _Cliente.DRG = dtDRG.Value
                    Else
                        _Cliente.DRG = Nothing
                    End If

                    _Cliente.Natu = txtNatu.Text.Trim
                    If IsDate(dtNasc.Text.Trim) Then
                        _Cliente.DNasc = dtNasc.Text.Trim
                    Else
                        _Cliente.DNasc = Nothing
                    End If
                    _Cliente.Suframa = txtSuframa.Text.Trim

                    ' Both TRes and Casa are filled from the same cboCasa combo.
                    _Funcionario.Civil = cboCivil.Text.Trim
                    _Funcionario.Dep = Val(txtDepFunc.Text.Trim)
                    _Funcionario.TRes = cboCasa.Text.Trim
                    _Funcionario.Casa = cboCasa.Text.Trim
                    _Funcionario.Pai = txtPai.Text.Trim
                    _Funcionario.Mae = txtMae.Text.Trim
                    _Funcionario.EndPais = txtEndPais.Text.Trim
                    _Funcionario.FonePais = txtFonePais.Text.Trim
                    _Funcionario.CidPais = txtCidPais.Text.Trim

                    _Funcionario.Cargo = txtCargo.Text.Trim
                    _Funcionario.CTrab = txtCTrab.Text.Trim

                    _Funcionario.SalNor = isNumero(txtSalNorF.Text.Trim)
                    _Funcionario.SalReg = isNumero(txtSalRegF.Text.Trim)

                    ' Only the exact text "SIM" marks the employee as a seller.
                    If cboVendas.Text.Trim = "SIM" Then
                        _Funcionario.Venda = True
                    Else
                        _Funcionario.Venda = False
                    End If


                    ' Each employment date is assigned only when its box holds a valid date.
                    ' Otherwise the field keeps the default of the new Funcionario.
                    If IsDate(dtDEnt.Text.Trim) Then
                        _Funcionario.DEnt = dtDEnt.Text.Trim
                    End If

                    If IsDate(dtDSai.Text.Trim) = True Then
                        _Funcionario.DSai = dtDSai.Text.Trim
                    End If

                    If IsDate(dtDFer.Text.Trim) = True Then
                        _Funcionario.DFer = dtDFer.Text.Trim
                    End If

                    If IsDate(txtDUfer.Text.Trim) = True Then
                        _Funcionario.DUfer = txtDUfer.Text.Trim
                    End If

                    _Funcionario.SAfast = 0
                    _Funcionario.MFunc = ""
                    _Funcionario.TSal = cboTSal.Text.Trim
                    _Funcionario.PIS = txtPIS.Text.Trim

                    ' Maps the commission combo to a one-letter code. Unmatched text leaves TComis
                    ' unset.
                    If cboTComis.Text.Trim = "NENHUMA" Then _Funcionario.TComis = "N"
                    If cboTComis.Text.Trim = "SERVICOS" Then _Funcionario.TComis = "S"
                    If cboTComis.Text.Trim = "PRODUTOS" Then _Funcionario.TComis = "M"
                    If cboTComis.Text.Trim = "GERAL" Then _Funcionario.TComis = "G"
                    _Funcionario.AComisAP = isNumero(txtAComisAP.Text.Trim)
                    _Funcionario.AComisAV = isNumero(txtAComisAV.Text.Trim)
                    _Funcionario.ADescAP = isNumero(txtADescAP.Text.Trim)
                    _Funcionario.ADescAV = isNumero(txtADescAV.Text.Trim)
                    _Funcionario.AComisG = isNumero(txtAComisG.Text.Trim)


                    ' A zero or blank cash-group code defaults to the digits of the record-code
                    ' label. For example, a label "00042" fills txtCCaixa with "00042" before it
                    ' is copied into CGru.
                    If cboTipoCadastro.Text = "FUNCIONÁRIOS" Then
                        If txtCCaixa.Text.Trim = "0" Or Val(txtCCaixa.Text) = 0 Then
                            If CDbl(PegaNUmerodeumaString(lblCCLifor.Text.Trim)) > 0 Then
                                txtCCaixa.Text = PegaNUmerodeumaString(lblCCLifor.Text.Trim)
                            End If
                        End If
                    End If

                    ' CGru and CList are stored as the raw trimmed box text.
                    _Funcionario.CGru = txtCCaixa.Text.Trim
                    _Funcionario.CList = txtCPDV.Text.Trim

            End Select

            ''--------------------
            ''Parte Aleatória
            ''--------------------

            _Cliente.CidPlaca = txtCContaBCO.Text.Trim

            ''--------------------
            ''Gravação dados
            ''--------------------
            If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
                'Inclusao

                Select Case cboTipoCadastro.Text.Trim
                    ' Insert path: each business object gets the filled entities, and its
                    ' Adicionar… call sets retorno. Only the object created earlier for the same
                    ' registration type is used.
                    Case "CLIENTES"
                        _IncluirCliente._Pessoa = _Pessoa
                        _IncluirCliente._Cliente = _Cliente
                        retorno = _IncluirCliente.AdicionarCliente()
                    ' The supplier and employee inserts also receive _Cliente, which carries their
                    ' document and identity fields.
                    Case "FORNECEDORES"
                        _incluirFornecedor._Pessoa = _Pessoa
                        _incluirFornecedor._Fornecedor = _Fornecedor
                        _incluirFornecedor._Cliente = _Cliente
                        retorno = _incluirFornecedor.AdicionarFornecedor()
                    Case "FUNCIONÁRIOS"
                        _IncluirFuncionario._Pessoa = _Pessoa
                        _IncluirFuncionario._Funcionario = _Funcionario
                        _IncluirFuncionario._Cliente = _Cliente
                        retorno = _IncluirFuncionario.AdicionarFuncionario()
                End Select
            ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then
                'Edição
                Select Case cboTipoCadastro.Text.Trim
                    ' Edit path: the key is replaced with cod, taken from the label's trailing
                    ' characters, before the entities are handed to the Alterar… business object.
                    Case "CLIENTES"
                        _Pessoa.IdClifor = cod
                        _AlterarCliente._Pessoa = _Pessoa
                        _AlterarCliente._Cliente = _Cliente
                        retorno = _AlterarCliente.AlterarCliente()
                    Case "FORNECEDORES"
                        _Pessoa.IdClifor = cod
                        _AlterarFornecedor._Pessoa = _Pessoa
                        _AlterarFornecedor._Fornecedor = _Fornecedor
                        _AlterarFornecedor._Cliente = _Cliente
                        retorno = _AlterarFornecedor.AlterarFornecedor()
                    Case "FUNCIONÁRIOS"
                        _Pessoa.IdClifor = cod
                        _AlterarFuncionario._Pessoa = _Pessoa
                        _AlterarFuncionario._Funcionario = _Funcionario
                        _AlterarFuncionario._Cliente = _Cliente
                        retorno = _AlterarFuncionario.AlterarFuncionario()
                End Select

                ' When the name differs from nomeOld, the new name is written into NCliFor in five
                ' finance and sales tables, matched by CCliFor = cod. Single quotes are doubled
                ' for the SQL literal, so O'NEIL becomes O''NEIL. Each UPDATE overwrites retorno,
                ' so after a rename retorno holds the result of the VENDA update.
                Try
                    Dim nome As String
                    nome = txtxNome.Text.Trim
                    If nomeOld.Trim <> nome.Trim Then
                        Dim nomeSql As String = nome.Replace("'", "''")
                        _AlterarporQuery = New AlterarporQueryBo
                        retorno = _AlterarporQuery.AlterarporQuery("UPDATE APAGAR SET NCliFor = '" & nomeSql & "' Where CCliFor = " & Val(cod))
                        retorno = _AlterarporQuery.AlterarporQuery("UPDATE CX_PAGAS SET NCliFor = '" & nomeSql & "' Where CCliFor = " & Val(cod))
                        retorno = _AlterarporQuery.AlterarporQuery("UPDATE ARECEBER SET NCliFor = '" & nomeSql & "' Where CCliFor = " & Val(cod))
                        retorno = _AlterarporQuery.AlterarporQuery("UPDATE CX_RECEBIDAS SET NCliFor = '" & nomeSql & "' Where CCliFor = " & Val(cod))
                        retorno = _AlterarporQuery.AlterarporQuery("UPDATE VENDA SET NCliFor = '" & nomeSql & "' Where CCliFor = " & Val(cod))
                    End If
                Catch ex As Exception
                    ' Any failure while propagating the name becomes an
                    ' AdicionarClienteExceptions, so it is shown under the "Faltam Informações!"
                    ' heading.
                    Throw New AdicionarClienteExceptions("Não conseguimos alterar dados de financeiro e vendas !!!.")
                Finally
                    ' The query object is released whether the updates succeeded or not.
                    _AlterarporQuery = Nothing

                End Try
            End If


            ' A False result raises an exception whose type depends on the mode. The type only
            ' selects which dialog heading the Catch blocks below show.
            If retorno = False Then
                If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
                    Throw New AdicionarClienteExceptions("Não conseguimos completar a operação !!!.")
                ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then
                    Throw New AlterarClienteExceptions("Não conseguimos completar a operação !!!.")
                End If
            Else
                'log
                If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
                    ' On success, a log line is written under _pathApp\LOG\. The login key is user
                    ' code, user name and the short date after PreparaStringNFe. The message joins
                    ' the action, user, Windows account and timestamp with "|".
                    _log = New KeyLog
                    Dim login As String
                    login = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Incluiu nova pessoa " & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, login)
                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then
                    ' The edit log also includes the record key, which at this point is cod.
                    _log = New KeyLog
                    Dim login As String
                    login = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Alterou pessoa " & _Pessoa.IdClifor & "-" & _Pessoa.NCliFor & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, login)

                    _log = Nothing
                    GC.Collect()
                End If
            End If

        Catch ex1 As AdicionarClienteExceptions
            ' Validation and propagation failures are shown under "Faltam Informações!". The
            ' function then returns the current retorno instead of rethrowing.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Faltam Informações!.", ex1.Message, TMENS.Tipo.Alerta, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex2 As AlterarClienteExceptions
            ' AlterarClienteExceptions, raised for a missing selection or a failed update, is
            ' shown under a heading telling the user to search first.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex2.Message, TMENS.Tipo.Alerta, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            ' Any other exception, including a row missing from dtPessoaPesquisada, shows its raw
            ' message as an error dialog.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, TMENS.Tipo.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block runs on success and on every caught error inside the Try. It does
            ' not run on the early exits before the Try, because those happen outside it.
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            ' Only the business object for the current registration type was created, so only that
            ' one is set back to Nothing.
            If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
                Select Case cboTipoCadastro.Text.Trim
                    Case "CLIENTES"
                        _IncluirCliente = Nothing
                    Case "FORNECEDORES"
                        _incluirFornecedor = Nothing
                    Case "FUNCIONÁRIOS"
                        _IncluirFuncionario = Nothing
                End Select
            ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then

                Select Case cboTipoCadastro.Text.Trim
                    Case "CLIENTES"
                        _AlterarCliente = Nothing
                    Case "FORNECEDORES"
                        _AlterarFornecedor = Nothing
                    Case "FUNCIONÁRIOS"
                        _AlterarFuncionario = Nothing
                End Select


                ' Change tracking runs whenever the tags are in edit mode, even if the save
                ' failed. Each difference between an earlier value and the current field calls
                ' AlteracaoParticipante with a fixed code and the earlier value. An empty earlier
                ' value skips the call.
                If clienteant.Trim <> txtxNome.Text.Trim And clienteant.Trim <> "" Then
                    AlteracaoParticipante("03", clienteant.Trim)
                End If
                If ocidant.Trim <> txtIBGE.Text.Trim And ocidant.Trim <> "" Then
                    AlteracaoParticipante("08", ocidant.Trim)
                End If

                ' The current address, city, UF, CEP and phone are joined in the same format as
                ' the snapshot. Any difference in one of them records a single change carrying the
                ' old composite.
                If endcidbairantant.Trim <> txtxEnder.Text.Trim & " CID : " & txtxMun.Text.ToString.Trim & "-" & txtUF2.Text.ToString.Trim & " CEP : " & txtCEP.Text.ToString.Trim & " " & txtFone.Text.Trim And endcidbairantant.Trim <> "" Then
                    AlteracaoParticipante("10", endcidbairantant.Trim)
                End If
                If BairroA.Trim <> txtxBairro.Text.Trim And BairroA.Trim <> "" Then
                    AlteracaoParticipante("13", BairroA.Trim)
                End If
                ' The interest check has no empty-value guard, and it passes the new credit text
                ' instead of the old one. Any text difference, even just in formatting, triggers a
                ' record.
                If Jurosa.Trim <> txtCredito.Text.Trim Then
                    AlteracaoParticipante("99", txtCredito.Text.Trim)
                End If
            End If


            GC.Collect()
        End Try
        ' After a caught exception, retorno keeps whatever value it had when the exception was
        ' thrown: the False set before the Try, unless an earlier save call had already set it
        ' True.
        Return retorno

    End Function
#End Region

#End Region

End Class
