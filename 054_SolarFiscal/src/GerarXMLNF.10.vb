' Builds the recipient address block of an NF-e from the customer's registration, and can also
' fill the shared enderretirada field with the customer's billing address. GetEnderecoDestinatario
' reads its source fields from dtPessoa, dtLocalCliente and dtFones, which the caller fills. It
' picks one address source from the _temEnderecoCobranca and _temLocal flags and a Yes/No dialog.
' For each field, a blank or malformed value is replaced by the logged-in company's value from
' DadosEmpresaLogada, and then the set is validated. Any failure comes back to the caller as a
' plain Exception whose message starts with a prompt to check the registration.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Solar.GerarNFe
Imports Solar.Fiscal.BLL.RegrasNegociosFiscalPadrao.RegraTributosPadrao
Imports NFe.Classes
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual
Imports NFe.Classes.Informacoes.Detalhe.Tributacao.Federal
Imports NFe.Servicos
Imports NFe.Servicos.Retorno
Imports NFe.Utils
Imports NFe.Utils.Email
Imports NFe.Utils.Formatacao
Imports Cadastro.BLL
Imports Solar.Fiscal.DAO

Partial Public Class GerarXMLNF


#Region "Propriedades"

#Region "Parametros Gerais"

    ''' <summary>
    ''' Returns the enderDest for the invoice and may also assign enderretirada. When no billing
    ''' address is moved to the pickup block, enderretirada is not touched, so it keeps whatever
    ''' value it already had. Two modal message boxes and up to three input boxes can appear, so the
    ''' caller must run on the UI thread. dtPessoa must have at least one row whenever the billing
    ''' or main address is used.
    ''' </summary>
    Protected Overridable Function GetEnderecoDestinatario() As NFe.Classes.Informacoes.Destinatario.enderDest

        Dim xLgr As String = String.Empty
        ' The street number is never read from the registration, so every recipient and pickup
        ' address goes out as "SN". The complement always stays empty.
        Dim nro As String = "SN"
        Dim xCpl As String = ""
        Dim xBairro As String = String.Empty
        Dim cMun As String = String.Empty
        Dim xMun As String = String.Empty
        Dim UF As String = String.Empty
        Dim CEP As String = String.Empty
        Dim phoneNumber As String = ""

        Dim enderDest As New NFe.Classes.Informacoes.Destinatario.enderDest

        Try

            ''destravando o endereço de entrega como endereço de cobrança
            ''para poder funcionar a transmissão liberando a tag <retirada> no XML da nota
            ''o fato é que não pode existir no XML a tag <retirada>com informações de endereço
            ''no mesmo momento em que existir a tag <entrega> com informações de endereço
            Dim endecsalvar As Boolean = False

            ' This prompt appears only when the customer has a billing address. Answering Yes sets
            ' endecsalvar and jumps into the main-address block at ONDEENTREGAsalvar. enderDest
            ' then uses the main address, and the billing address goes to enderretirada further
            ' down.
            If _temEnderecoCobranca = True Then
                frmModalGlobal = New Global.Solar.Core.MetroMessageBox("A ESCOLHA É SUA.", "Tratar o Endereço de Cobrança como Local de Entrega",
                                                                                                                   Global.Solar.Core.MetroMessageBox.Botoes.YesNo, 0, "", "", False, False, "")

                'Call the ShowDialog method to show the dialog as a modal dialog box.
                frmModalGlobal.ShowDialog()

                ' Only an explicit Yes causes the jump. No, or closing the dialog, falls through
                ' to the billing-address branch below.
                Select Case frmModalGlobal.DialogResult
                    Case Is <> DialogResult.Yes
                    Case Else
                        ''marca o endereço como de entrega
                        endecsalvar = True
                        GoTo ONDEENTREGAsalvar
                End Select
            End If


            If _temEnderecoCobranca = True Then
                ' Every text field is cleaned with PreparaStringNFe and cut to its first 60
                ' characters. A 75-character street, for example, keeps only its first 60. A value
                ' that is blank after this step takes the company's value, which is also capped at
                ' 60.
                xLgr = Left(PreparaStringNFe(dtPessoa.Rows(0)("EndCob").ToString(), True), 60)

                If xLgr.Trim = "" Then
                    xLgr = Left(DadosEmpresaLogada.End.Trim, 60)
                End If

                xBairro = Left(PreparaStringNFe(dtPessoa.Rows(0)("BairCob").ToString(), True), 60)

                If xBairro.Trim = "" Then
                    xBairro = Left(DadosEmpresaLogada.Bair.Trim, 60)
                End If

                ' The municipality code is looked up from the billing UF and city name. Val of a
                ' blank or non-numeric result is 0, so an empty or failed lookup falls back to the
                ' company's CCid.
                cMun = CarregaDadosIBGE(dtPessoa.Rows(0)("uFCob").ToString, PreparaStringNFe(dtPessoa.Rows(0)("CidCob").ToString(), True), False)

                If Val(cMun) <= 0 Then
                    cMun = DadosEmpresaLogada.CCid
                End If

                xMun = Left(PreparaStringNFe(dtPessoa.Rows(0)("CidCob").ToString(), True), 60)

                If xMun.Trim = "" Then
                    xMun = Left(DadosEmpresaLogada.Cid.Trim, 60)
                End If

                UF = dtPessoa.Rows(0)("uFCob").ToString()

                ' A UF whose trimmed length is anything but 2 is replaced by the company's UF. A
                ' blank UF or a full state name both fall back this way.
                If UF.Trim = "" OrElse UF.Trim.Length <> 2 Then
                    UF = DadosEmpresaLogada.UF.Trim
                End If

                ' The CEP keeps only digits and goes through FillLeft with width 8 and "0". Any
                ' result that is not exactly eight characters is replaced by the company's CEP,
                ' built the same way. That replacement is not checked again here.
                CEP = FillLeft(PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("CepCob").ToString(), True, True)), 8, "0")

                If CEP.Trim = "" OrElse CEP.Trim.Length <> 8 Then
                    CEP = FillLeft(PegaNUmerodeumaString(DadosEmpresaLogada.Cep.Trim), 8, "0")
                End If

                ''Monta o número de telefone 
                Try
                    ' The phone comes from the address's own phone column when that column is not
                    ' blank. If that column has fewer than eight digits, the phone stays empty,
                    ' and dtFones is not tried. The first dtFones row is used only when the column
                    ' is blank.
                    If String.IsNullOrEmpty(dtPessoa.Rows(0)("FoneCob").ToString.Trim) = False Then

                        Dim ftCliente As String = PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("FoneCob").ToString.Trim, True, True))

                        If ftCliente.Length >= 8 Then
                            phoneNumber = PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("FoneCob").ToString, True, True))
                        End If

                    Else
                        If dtFones.Rows.Count >= 1 Then
                            Dim ftCliente As String = PegaNUmerodeumaString(PreparaStringNFe(dtFones.Rows(0)("Fone").ToString, True, True))
                            If ftCliente.Length >= 8 Then
                                phoneNumber = PegaNUmerodeumaString(PreparaStringNFe(dtFones.Rows(0)("Fone").ToString, True, True))
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' Any error while reading the phone columns, such as a missing column or an
                    ' empty table, becomes this message. The outer Catch then wraps it again.
                    Throw New AdicionarMonofasicosExceptions("Seu cadastro de PESSOA está com o Endereço MAU FORMADO! TELEFONE.")
                End Try
            ElseIf _temLocal = True Then
                ' This branch uses the customer's delivery location in dtLocalCliente. It applies
                ' the same cleaning, 60-character cap and company fallbacks as the billing branch,
                ' but reads the prefixed CLI_LOCAL columns.
                xLgr = Left(PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.End").ToString(), True), 60)

                If xLgr.Trim = "" Then
                    xLgr = Left(DadosEmpresaLogada.End.Trim, 60)
                End If

                xBairro = Left(PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.Bair").ToString(), True), 60)

                If xBairro.Trim = "" Then
                    xBairro = Left(DadosEmpresaLogada.Bair.Trim, 60)
                End If

                cMun = CarregaDadosIBGE(dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString(), PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString(), True), False)

                If Val(cMun) <= 0 Then
                    cMun = DadosEmpresaLogada.CCid
                End If

                xMun = Left(PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.Cid").ToString(), True), 60)

                If xMun.Trim = "" Then
                    xMun = Left(DadosEmpresaLogada.Cid.Trim, 60)
                End If

                UF = dtLocalCliente.Rows(0)("CLI_LOCAL.UF").ToString()

                If UF.Trim = "" OrElse UF.Trim.Length <> 2 Then
                    UF = DadosEmpresaLogada.UF.Trim
                End If

                CEP = FillLeft(PegaNUmerodeumaString(PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.Cep").ToString(), True, True)), 8, "0")

                If CEP.Trim = "" OrElse CEP.Trim.Length <> 8 Then
                    CEP = FillLeft(PegaNUmerodeumaString(DadosEmpresaLogada.Cep.Trim), 8, "0")
                End If

                ''Monta o número de telefone
                Try
                    If String.IsNullOrEmpty(dtLocalCliente.Rows(0)("CLI_LOCAL.Fone1").ToString.Trim) = False Then

                        Dim ftCliente As String = PegaNUmerodeumaString(PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.Fone1").ToString.Trim, True, True))

                        If ftCliente.Length >= 8 Then
                            phoneNumber = PegaNUmerodeumaString(PreparaStringNFe(dtLocalCliente.Rows(0)("CLI_LOCAL.Fone1").ToString, True, True))
                        End If

                    Else
                        If dtFones.Rows.Count >= 1 Then
                            Dim ftCliente As String = PegaNUmerodeumaString(PreparaStringNFe(dtFones.Rows(0)("Fone").ToString, True, True))
                            If ftCliente.Length >= 8 Then
                                phoneNumber = PegaNUmerodeumaString(PreparaStringNFe(dtFones.Rows(0)("Fone").ToString, True, True))
                            End If
                        End If
                    End If
                Catch ex As Exception
                    Throw New AdicionarMonofasicosExceptions("Seu cadastro de PESSOA está com o Endereço MAU FORMADO! TELEFONE.")
                End Try
            Else
' This block is the default source and also the target of the Yes answer above. It holds the
' customer's main address from dtPessoa.
ONDEENTREGAsalvar:
                xLgr = Left(PreparaStringNFe(dtPessoa.Rows(0)("End").ToString(), True), 60)

                If xLgr.Trim = "" Then
                    xLgr = Left(DadosEmpresaLogada.End.Trim, 60)
                End If

                xBairro = Left(PreparaStringNFe(dtPessoa.Rows(0)("Bair").ToString(), True), 60)

                If xBairro.Trim = "" Then
                    xBairro = Left(DadosEmpresaLogada.Bair.Trim, 60)
                End If


                ' Unlike the other two branches, this one does not run an IBGE lookup. It takes
                ' the stored NCID code as it is, with the same Val fallback to the company code.
                cMun = dtPessoa.Rows(0)("NCID").ToString()

                If Val(cMun) <= 0 Then
                    cMun = DadosEmpresaLogada.CCid
                End If

                xMun = Left(PreparaStringNFe(dtPessoa.Rows(0)("Cid").ToString(), True), 60)

                If xMun.Trim = "" Then
                    xMun = Left(DadosEmpresaLogada.Cid.Trim, 60)
                End If

                UF = dtPessoa.Rows(0)("UF").ToString()

                If UF.Trim = "" OrElse UF.Trim.Length <> 2 Then
                    UF = DadosEmpresaLogada.UF.Trim
                End If

                CEP = FillLeft(PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("Cep").ToString(), True, True)), 8, "0")

                If CEP.Trim = "" OrElse CEP.Trim.Length <> 8 Then
                    CEP = FillLeft(PegaNUmerodeumaString(DadosEmpresaLogada.Cep.Trim), 8, "0")
                End If

                ''Monta o número de telefone
                Try
                    If String.IsNullOrEmpty(dtPessoa.Rows(0)("fONE1").ToString.Trim) = False Then

                        Dim ftCliente As String = PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("fONE1").ToString.Trim, True, True))

                        If ftCliente.Length >= 8 Then
                            phoneNumber = PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("Fone1").ToString(), True, True))
                        End If

                    Else
                        If dtFones.Rows.Count >= 1 Then
                            Dim ftCliente As String = PegaNUmerodeumaString(PreparaStringNFe(dtFones.Rows(0)("Fone").ToString, True, True))
                            If ftCliente.Length >= 8 Then
                                phoneNumber = PegaNUmerodeumaString(PreparaStringNFe(dtFones.Rows(0)("Fone").ToString, True, True))
                            End If
                        End If
                    End If
                Catch ex As Exception
                    Throw New AdicionarMonofasicosExceptions("Seu cadastro de PESSOA está com o Endereço MAU FORMADO! TELEFONE.")
                End Try
            End If


            ' Names that are too short are lengthened by appending a warning text instead of being
            ' rejected. For example, a neighbourhood "AB" becomes "AB BAIRRO DEMASIADAMENTE
            ' PEQUENO PROVOCA ERROS NA NF", and that text goes into the invoice.
            If xLgr.Length < 5 Then
                xLgr &= " ENDERECO DEMASIADAMENTE PEQUENO PROVOCA ERROS NA NF"
            End If

            If xBairro.Length < 3 Then
                xBairro &= " BAIRRO DEMASIADAMENTE PEQUENO PROVOCA ERROS NA NF"
            End If

            If xMun.Length < 4 Then
                xMun &= " MUNICÍPIO DEMASIADAMENTE PEQUENO PROVOCA ERROS NA NF"
            End If


            ' The CEP and UF are checked after the fallbacks. A value that is still too short here
            ' means the company's own registration value did not fit either.
            If CEP.Length < 8 Then
                Throw New Exception("O CEP do destinatário está em formato INCORRETO." & vbCr & "Valor do campo : " & CEP.Trim)
            End If


            If UF.Length < 2 Then
                Throw New Exception("A SIGLA UF do destinatário está em formato INCORRETO." & vbCr & "Valor do campo : " & UF.Trim)
            End If


            ' A non-empty phone shorter than eight characters aborts the address. Otherwise it is
            ' cleaned once more, because CLng below needs a string made only of digits.
            If phoneNumber.Trim <> "" Then
                If phoneNumber.Length < 8 Then
                    Throw New Exception("O TELEFONE do destinatário está em formato INCORRETO." & vbCr & "Valor do campo : " & phoneNumber.Trim)
                Else
                    phoneNumber = PreparaStringNFe(phoneNumber, True, True)
                End If
            End If

            If cMun.Trim = "" Then
                Throw New Exception("O Código do município do destinatário está em formato INCORRETO." & vbCr & "Valor do campo : " & cMun.Trim)
            End If


            If xBairro.Trim = "" Then
                Throw New Exception("O Bairro do destinatário está em formato INCORRETO." & vbCr & "Valor do campo : " & xBairro.Trim)
            End If

            If xMun.Trim = "" Then
                Throw New Exception("O Município do destinatário está em formato INCORRETO." & vbCr & "Valor do campo : " & xMun.Trim)

            Else ' Remove characteres especiais e acentuação da string
                ' xMun is cleaned here and cleaned again when it is assigned to enderDest. The
                ' same is true for xBairro and xLgr in the With block.
                xMun = PreparaStringNFe(xMun, True)
            End If


            If CEP.Trim = "" Then
                Throw New Exception("O CEP do destinatário está em formato INCORRETO." & vbCr & "Valor do campo : " & CEP.Trim)
            Else ' Remove characteres especiais e acentuação da string
                CEP = PreparaStringNFe(CEP, True, True)
            End If

            With enderDest
                .xLgr = PreparaStringNFe(xLgr, True)

                .nro = nro

                .xCpl = xCpl

                .xBairro = PreparaStringNFe(xBairro, True)

                .cMun = cMun

                .xMun = PreparaStringNFe(xMun, True)

                .UF = UF

                .CEP = CEP

                ' The phone is stored as a number, so any leading zero is lost. An empty phone
                ' leaves fone unset.
                If phoneNumber.ToString <> "" Then
                    .fone = CLng(phoneNumber)
                End If

                ' Country handling always reads dtPessoa, even when the address came from
                ' dtLocalCliente. The code pairs 1058 with "BRASIL".
                If Not dtPessoa Is Nothing Then
                    ' The address counts as foreign only when CPais is not blank, is not 1058, and
                    ' has a positive Val. A code of "0" or a non-numeric code is treated as
                    ' Brazil.
                    If dtPessoa.Rows(0)("CPais").ToString().Trim <> "1058" AndAlso
                        dtPessoa.Rows(0)("CPais").ToString().Trim <> "" AndAlso
                        Val(dtPessoa.Rows(0)("CPais").ToString().Trim) > 0 Then
                        .cPais = dtPessoa.Rows(0)("CPais").ToString().Trim
                        .xPais = dtPessoa.Rows(0)("NPais").ToString().Trim

                        ''trata o cadastro do endereço como internacional
                        .UF = "EX"
                        ' For a foreign address, the Brazilian UF, municipality code and city name
                        ' computed above are overwritten with "EX", 9999999 and "EXTERIOR". The
                        ' street, neighbourhood and CEP are kept.
                        .cMun = 9999999
                        .xMun = "EXTERIOR"

                    Else
                        .cPais = 1058
                        .xPais = "BRASIL"
                    End If

                End If

            End With


            ' This runs only after Yes to the first prompt. It builds the enderretirada block from
            ' the billing-address columns, using the same per-field fallbacks as the billing
            ' branch.
            If endecsalvar Then

                ' enderretirada is a class field, so the block is shared with whatever code
                ' assembles the rest of the XML. The local Retirada is only an alias to the same
                ' instance.
                enderretirada = New NFe.Classes.Informacoes.entrega
                Dim Retirada As NFe.Classes.Informacoes.entrega = enderretirada

                xLgr = Left(PreparaStringNFe(dtPessoa.Rows(0)("EndCob").ToString(), True), 60)

                If xLgr.Trim = "" Then
                    xLgr = Left(DadosEmpresaLogada.End.Trim, 60)
                End If

                xBairro = Left(PreparaStringNFe(dtPessoa.Rows(0)("BairCob").ToString(), True), 60)

                If xBairro.Trim = "" Then
                    xBairro = Left(DadosEmpresaLogada.Bair.Trim, 60)
                End If

                ' This differs from the first billing branch only in the extra False argument
                ' passed to PreparaStringNFe.
                cMun = CarregaDadosIBGE(dtPessoa.Rows(0)("uFCob").ToString, PreparaStringNFe(dtPessoa.Rows(0)("CidCob").ToString(), True, False), False)

                If Val(cMun) <= 0 Then
                    cMun = DadosEmpresaLogada.CCid
                End If

                xMun = Left(PreparaStringNFe(dtPessoa.Rows(0)("CidCob").ToString(), True, False), 60)

                If xMun.Trim = "" Then
                    xMun = Left(DadosEmpresaLogada.Cid.Trim, 60)
                End If

                UF = dtPessoa.Rows(0)("uFCob").ToString()

                If UF.Trim = "" OrElse UF.Trim.Length <> 2 Then
                    UF = DadosEmpresaLogada.UF.Trim
                End If

                CEP = FillLeft(PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("CepCob").ToString(), True, True)), 8, "0")

                If CEP.Trim = "" OrElse CEP.Trim.Length <> 8 Then
                    CEP = FillLeft(PegaNUmerodeumaString(DadosEmpresaLogada.Cep.Trim), 8, "0")
                End If

                ''Monta o número de telefone 
                Try
                    ' The phone is recomputed with the same rules as before and can still raise
                    ' the phone error. However, nothing below copies phoneNumber into Retirada.
                    If String.IsNullOrEmpty(dtPessoa.Rows(0)("FoneCob").ToString.Trim) = False Then

                        Dim ftCliente As String = PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("FoneCob").ToString.Trim, True, True))

                        If ftCliente.Length >= 8 Then
                            phoneNumber = PegaNUmerodeumaString(PreparaStringNFe(dtPessoa.Rows(0)("FoneCob").ToString, True, True))
                        End If

                    Else
                        If dtFones.Rows.Count >= 1 Then
                            Dim ftCliente As String = PegaNUmerodeumaString(PreparaStringNFe(dtFones.Rows(0)("Fone").ToString, True, True))
                            If ftCliente.Length >= 8 Then
                                phoneNumber = PegaNUmerodeumaString(PreparaStringNFe(dtFones.Rows(0)("Fone").ToString, True, True))
                            End If
                        End If
                    End If
                Catch ex As Exception
                    Throw New AdicionarMonofasicosExceptions("Seu cadastro de PESSOA está com o Endereço MAU FORMADO! TELEFONE.")
                End Try

                ' These values are copied as they are. They skip the short-name padding, the
                ' checks and the second PreparaStringNFe pass that enderDest received.
                With Retirada
                    .CEP = CEP
                    ' CLng fails on a code that is not numeric. That error reaches the outer Catch
                    ' and aborts the whole address, including enderDest.
                    .cMun = CLng(cMun)

                    ''destravando o endereço de entrega como endereço de cobrança
                    ''para poder funcionar a transmissão liberando a tag <retirada> no XML da nota
                    ''o fato é que não pode existir no XML a tag <retirada>com informações de endereço
                    ''no mesmo momento em que existir a tag <entrega> com informações de endereço
                    Dim usaRojeto As Boolean = False
                    ' The second prompt asks whether the receiver at the pickup address is the
                    ' invoice's recipient itself. The two button captions are passed as "Não" and
                    ' "Sim".
                    frmModalGlobal = New Global.Solar.Core.MetroMessageBox("A ESCOLHA É SUA.", "Tratar o Recebedor com dados do Destinatário da nota ?",
                                                                                           Global.Solar.Core.MetroMessageBox.Botoes.YesNo, 0, "Não", "Sim", False, False, "")

                    'Call the ShowDialog method to show the dialog as a modal dialog box.
                    frmModalGlobal.ShowDialog()

                    Dim tp As DialogResult
                    tp = frmModalGlobal.DialogResult
                    ' Only an explicit No leads to manual entry. Yes, closing the dialog, or any
                    ' other result reuses the recipient's own CNPJ/CPF, IE and name.
                    Select Case tp
                        Case DialogResult.No
                        Case Else
                            usaRojeto = True
                    End Select


                    If usaRojeto Then
                        ' A non-blank CGC wins and sets CNPJ. Otherwise CPF is set, even if it is
                        ' blank too.
                        If dtPessoa.Rows(0)("CGC").ToString.Trim <> "" Then
                            .CNPJ = dtPessoa.Rows(0)("CGC").ToString
                        Else
                            .CPF = dtPessoa.Rows(0)("CPF").ToString
                        End If

                        If dtPessoa.Rows(0)("IE").ToString.Trim <> "" Then
                            .IE = dtPessoa.Rows(0)("IE").ToString
                        End If

                        .xNome = dtPessoa.Rows(0)("NClifor").ToString

                    Else
                        ' _cnpjh starts with the customer's CGC, or with the CPF when the CGC is
                        ' blank. It is overwritten only when the user types something in the box
                        ' below.
                        Dim _cnpjh As String = ""
                        If dtPessoa.Rows(0)("CGC").ToString.Trim <> "" Then
                            _cnpjh = dtPessoa.Rows(0)("CGC").ToString
                        Else
                            _cnpjh = dtPessoa.Rows(0)("CPF").ToString
                        End If

                        ' The box is pre-filled from Retirada.CPF, not from _cnpjh. That value has
                        ' not yet been assigned on this new instance.
                        frmModalGlobalImput = New Global.Solar.Core.MetroImputBox("Informe o CPF ou CNPJ ", " do Recebedor", "", .CPF)
                        frmModalGlobalImput.ShowDialog()

                        If Not frmModalGlobalImput.Text.Trim = "" Then
                            _cnpjh = frmModalGlobalImput.Text.Trim
                        End If

                        ' If both the typed value and the registration values are blank, the same
                        ' CGC-then-CPF choice as above is made.
                        If _cnpjh.Trim = "" Then
                            If dtPessoa.Rows(0)("CGC").ToString.Trim <> "" Then
                                .CNPJ = dtPessoa.Rows(0)("CGC").ToString
                            Else
                                .CPF = dtPessoa.Rows(0)("CPF").ToString
                            End If
                        Else
                            ' The document type is chosen only by length. A trimmed entry of 14
                            ' characters goes to CNPJ, and any other length, such as 11, goes to
                            ' CPF. Punctuation is not removed first, so a formatted CNPJ with dots
                            ' and slashes is longer than 14 and lands in CPF.
                            If _cnpjh.Trim.Length = 14 Then
                                .CNPJ = _cnpjh.Trim
                            Else
                                .CPF = _cnpjh.Trim
                            End If
                        End If

                        Dim _ieh As String = ""
                        If dtPessoa.Rows(0)("IE").ToString.Trim <> "" Then
                            _ieh = dtPessoa.Rows(0)("IE").ToString
                        End If

                        ' The IE box is pre-filled with the registered IE. The IE is written only
                        ' when the box returns non-blank text, so clearing the box leaves the
                        ' pickup IE unset.
                        frmModalGlobalImput = New Global.Solar.Core.MetroImputBox("Informe a Inscrição ", " do Recebedor", "", _ieh)
                        frmModalGlobalImput.ShowDialog()

                        If Not frmModalGlobalImput.Text.Trim = "" Then
                            _ieh = frmModalGlobalImput.Text.Trim
                            .IE = _ieh
                        End If

                        ' A typed name is stored in upper case. A blank entry falls back to the
                        ' registered name as it is stored.
                        frmModalGlobalImput = New Global.Solar.Core.MetroImputBox("Informe a Razão Social-Nome ", " do Recebedor", "", dtPessoa.Rows(0)("NClifor").ToString)
                        frmModalGlobalImput.ShowDialog()

                        If Not frmModalGlobalImput.Text.Trim = "" Then
                            .xNome = frmModalGlobalImput.Text.Trim.ToUpper
                        Else
                            .xNome = dtPessoa.Rows(0)("NClifor").ToString
                        End If

                    End If

                    ' The pickup block is always marked as Brazil, unlike enderDest, which checks
                    ' CPais.
                    .xPais = "BRASIL"
                    .cPais = 1058

                    .UF = UF
                    .xMun = xMun
                    .xBairro = xBairro
                    .xLgr = xLgr
                    .nro = "SN"

                End With
            End If

        Catch ex As Exception
            ' Every failure in the method, including the phone-specific exception type, is turned
            ' into a plain Exception. Only the original message is kept, after a prefix asking the
            ' user to check the registration.
            Throw New Exception("Problemas com o Endereço do Destinatário VERIFIQUE SEU CADASTRO." & vbNewLine & ex.Message)
        End Try


        ' enderDest is returned even when its country data was never set. That happens only when
        ' dtPessoa is Nothing.
        Return enderDest

    End Function

#End Region



#End Region


End Class
