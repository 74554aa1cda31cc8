' Builds the complete infNFe payload for an NF-e or NFC-e from state that the partial class
' GerarXMLNF already holds: product rows in dtProdutoOperacao, settings in dtConfigGeral, the
' operation row in dtCOI, the counterpart in dtPessoa, installments in dtParcelarOperacao, and the
' observation lists. GetInf first calls the sibling builders for identification, issuer, recipient
' and transport. It can then prompt the user through modal boxes for a pickup address. Next it
' maps each product row into a det holding its product, ICMS, IPI, PIS and COFINS groups. Totals
' come from the finished items, and payment, billing and additional-information blocks come from
' those totals and the operation flags. Along the way it writes some values back into the product
' rows and into shared fields such as mesmoDIparaTodososItens and numeroDIrepetido, which later
' calls will see unless something resets them.
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.Web.Script.Serialization
Imports System.Windows.Forms
Imports CTe.Classes
Imports CTe.Classes.Tipos
Imports DFe.Classes.Assinatura
Imports DFe.Classes.Flags
Imports DFe.Utils
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports NFe.Classes
Imports NFe.Classes.Flags
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Destinatario
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Detalhe.DeclaracaoImportacao
Imports NFe.Classes.Informacoes.Detalhe.ProdEspecifico
Imports NFe.Classes.Informacoes.Detalhe.Tributacao
Imports NFe.Classes.Informacoes.Observacoes
Imports NFe.Classes.Informacoes.Pagamento
Imports NFe.Classes.Informacoes.Total
Imports NFe.Classes.Informacoes.Transporte
Imports NFe.Classes.Servicos.Tipos
Imports NFe.Utils
Imports NFe.Utils.Tributacao.Estadual
Imports Solar.Fiscal.Notas.EmitirFiscal
Imports CTe.Classes.Informacoes

Partial Public Class GerarXMLNF


#Region "Classes Privadas"

    ''' <summary>
    ''' Assembles and returns one infNFe for document number numero. The order of steps matters. ide
    ''' is built first because later steps read its idDest, tpAmb, mod and finNFe. dest is built
    ''' before the pickup block, which uses it for defaults. The items must exist before GetTotal,
    ''' and the totals must exist before billing and payment. VersaoProcesso switches between the
    ''' "3.10" layout and newer ones (empty GTIN versus "SEM GTIN", cobr only versus pag).
    ''' valorTroco feeds both the payment group and a change note in infCpl.
    ''' </summary>
    Protected Overridable Function GetInf(ByVal numero As Integer, Optional ByVal Emissao As Nullable(Of Date) = Nothing, Optional ByVal FODEROBSERVACAO As Boolean = False, Optional VersaoProcesso As String = "4.00", Optional cnaePrincipalDaEmpresa As String = "", Optional ReferenciaNaDescricao As Boolean = True, Optional valorTroco As Decimal = 0) As infNFe

        ' The layout version is taken from the shared _versao field and is independent of the
        ' VersaoProcesso argument that drives the branching below.
        Dim nota = New infNFe With {.versao = _versao}

        nota.ide = GetIdentificacao(numero, Emissao, VersaoProcesso, cnaePrincipalDaEmpresa)
        nota.emit = GetEmitente("")
        nota.dest = GetDestinatario(VersaoProcesso)
        ' Transport receives the destination indicator that the identification step already
        ' computed, which is one reason ide has to be built first.
        nota.transp = GetTransporte(nota.ide.idDest, VersaoProcesso)

        With nota

            ' The pickup (retirada) group is only built when the shared retitadadiferente flag is
            ' set. Everything inside is gathered interactively, and each prompt is prefilled with
            ' the recipient's value, so confirming every box keeps the recipient data.
            If retitadadiferente = True Then

                Dim RETIRADA_ = New retirada

                With RETIRADA_

                    ' The recipient document serves as the default: its CNPJ when one is present,
                    ' otherwise its CPF.
                    Dim DOCLIMP As String = ""

                    If nota.dest.CNPJ IsNot Nothing Then

                        DOCLIMP = nota.dest.CNPJ

                    Else
                        DOCLIMP = nota.dest.CPF
                    End If

                    ' Answering "No" opens an input box for a different document. Any other result
                    ' falls through to the default assignment and reuses the recipient document.
                    frmModalGlobal = New Core.MetroMessageBox("Tem Certeza?", "O CPF/CNPJ de quem vai retirar é o MESMO do Destinatário da NF-e ?", 5, 0, "Não, é outro", "Sim, é o mesmo.", False, False, "")
                    frmModalGlobal.ShowDialog()

                    Dim int As DialogResult = frmModalGlobal.DialogResult

                    Dim varLimpo As String

                    Select Case int

                        Case DialogResult.No

                            ' The input box is prefilled with the recipient document, so the user
                            ' only edits it when it differs.
                            frmModalGlobalImput = New Core.MetroImputBox("Informe o CPF/CNPJ ", " de quem irá fazer a RETIRADA.", "", DOCLIMP)
                            frmModalGlobalImput.ShowDialog()

                            If frmModalGlobalImput.Text.Trim <> "" Then

                                ' Only the digits of the typed text are kept. A 14-digit result is
                                ' stored as CNPJ and any other length as CPF; for example
                                ' "123.456.789-09" becomes an 11-digit CPF. If the box is left
                                ' blank, neither CNPJ nor CPF is set on the pickup.
                                varLimpo = ExtencaoSolar.PegaNUmerodeumaString(frmModalGlobalImput.Text.Trim)

                                If varLimpo.Length = 14 Then
                                    .CNPJ = varLimpo
                                Else
                                    .CPF = varLimpo
                                End If

                            End If

                            ' Jumps past the default assignment below so that the recipient
                            ' document does not overwrite the typed one.
                            GoTo continuamegmo

                    End Select

                    ' Uses the same length rule as typed input: 14 characters means CNPJ, and
                    ' anything else means CPF.
                    If DOCLIMP.Length = 14 Then
                        .CNPJ = DOCLIMP
                    Else
                        .CPF = DOCLIMP
                    End If

continuamegmo:

                    ' Each of the following prompts keeps non-blank typed text, trimmed, and
                    ' uppercased for name, street, district, city and UF. A blank answer falls
                    ' back to the recipient's value. The name and street fallbacks are uppercased,
                    ' while the district, city and UF fallbacks are copied as stored.
                    frmModalGlobalImput = New Core.MetroImputBox("Informe o NOME ", " de quem irá fazer a RETIRADA.", "", nota.dest.xNome)
                    frmModalGlobalImput.ShowDialog()

                    If frmModalGlobalImput.Text.Trim <> "" Then
                        .xNome = frmModalGlobalImput.Text.Trim.ToUpper
                    Else
                        .xNome = nota.dest.xNome.ToUpper
                    End If

                    frmModalGlobalImput = New Core.MetroImputBox("Informe o ENDEREÇO ", " da RETIRADA.", "", nota.dest.enderDest.xLgr)
                    frmModalGlobalImput.ShowDialog()

                    If frmModalGlobalImput.Text.Trim <> "" Then
                        .xLgr = frmModalGlobalImput.Text.Trim.ToUpper
                    Else
                        .xLgr = nota.dest.enderDest.xLgr.ToUpper
                    End If

                    frmModalGlobalImput = New Core.MetroImputBox("Informe o BAIRRO ", " da RETIRADA.", "", nota.dest.enderDest.xBairro)
                    frmModalGlobalImput.ShowDialog()

                    If frmModalGlobalImput.Text.Trim <> "" Then
                        .xBairro = frmModalGlobalImput.Text.Trim.ToUpper
                    Else
                        .xBairro = nota.dest.enderDest.xBairro
                    End If

                    frmModalGlobalImput = New Core.MetroImputBox("Informe o CIDADE ", " da RETIRADA.", "", nota.dest.enderDest.xMun)
                    frmModalGlobalImput.ShowDialog()

                    If frmModalGlobalImput.Text.Trim <> "" Then
                        .xMun = frmModalGlobalImput.Text.Trim.ToUpper
                    Else
                        .xMun = nota.dest.enderDest.xMun
                    End If

                    frmModalGlobalImput = New Core.MetroImputBox("Informe o ESTADO (UF) ", " da RETIRADA.", "", nota.dest.enderDest.UF)
                    frmModalGlobalImput.ShowDialog()

                    If frmModalGlobalImput.Text.Trim <> "" Then
                        .UF = frmModalGlobalImput.Text.Trim.ToUpper
                    Else
                        .UF = nota.dest.enderDest.UF
                    End If

                    ' Municipality code and CEP are only assigned when text is typed. A blank
                    ' answer leaves them at the object's default instead of copying the
                    ' recipient's value.
                    frmModalGlobalImput = New Core.MetroImputBox("Informe o CÓDIGO IBGE ", " IBGE.", "", nota.dest.enderDest.cMun)
                    frmModalGlobalImput.ShowDialog()

                    If frmModalGlobalImput.Text.Trim <> "" Then
                        .cMun = frmModalGlobalImput.Text.Trim
                    End If

                    frmModalGlobalImput = New Core.MetroImputBox("Informe o CEP ", " CEP.", "", nota.dest.enderDest.CEP)
                    frmModalGlobalImput.ShowDialog()

                    If frmModalGlobalImput.Text.Trim <> "" Then
                        .CEP = frmModalGlobalImput.Text.Trim
                    End If

                    Dim DOCLIMP2 As String = ""

                    ' The state registration follows the recipient. When the recipient has an IE,
                    ' it is copied and the user may replace it by answering "No". When the
                    ' recipient has none, the pickup IE is set to an empty string.
                    If nota.dest.IE IsNot Nothing Then

                        .IE = nota.dest.IE

                        DOCLIMP2 = .IE

                        frmModalGlobal = New Core.MetroMessageBox("Tem Certeza?", "A INSCRIÇÃO ESTADUAL de quem vai retirar é a MESMA do Destinatário da NF-e ?", 5, 0, "Não, é outra", "Sim, é o mesma.", False, False, "")
                        frmModalGlobal.ShowDialog()

                        Dim int2 As DialogResult = frmModalGlobal.DialogResult

                        Select Case int2

                            Case DialogResult.No

                                frmModalGlobalImput = New Core.MetroImputBox("Informe a INSCRIÇÃO ESTADUAL ", " de quem irá fazer a RETIRADA.", "", DOCLIMP2)
                                frmModalGlobalImput.ShowDialog()

                                If frmModalGlobalImput.Text.Trim <> "" Then

                                    ' As with the document above, only the digits of the typed
                                    ' registration are kept.
                                    varLimpo = ExtencaoSolar.PegaNUmerodeumaString(frmModalGlobalImput.Text.Trim)

                                    .IE = varLimpo

                                End If
                        End Select

                    Else
                        .IE = ""

                    End If

                    ' Country is fixed to the pair "BRASIL"/1058 and the street number to "SN",
                    ' because no prompt collects them.
                    .xPais = "BRASIL"
                    .cPais = 1058
                    .nro = "SN"

                End With

                If RETIRADA_ IsNot Nothing Then
                    nota.retirada = RETIRADA_
                End If

            End If

            ' The shared enderretirada object, when some other code has set it, becomes the
            ' delivery (entrega) group as it is.
            If enderretirada IsNot Nothing Then
                nota.entrega = enderretirada
            End If

            nota.autXML = GetautXML()

            ' contadordeitens numbers the items from 1. Together with desciriododo, the last
            ' finished description, it feeds the error message in the catch below.
            Dim contadordeitens As Integer = 0
            Dim desciriododo As String = ""


            Try
                ' One det is created per product row, in row order, and nItem equals the row's
                ' 1-based position.
                For Each dr As DataRow In dtProdutoOperacao.Rows

                    contadordeitens += 1

                    Dim _det = New det With {.nItem = contadordeitens}

                    With _det

                        Dim prod As New prod
                        ' Configuration values are read from dtConfigGeral through a DataView
                        ' filtered by CHAVE. Only the first match's Dados is used, and a missing
                        ' key falls back to the default branch. For key 586, Dados equal to 1
                        ' takes the product code from Ref; otherwise it comes from CProd.
                        Dim _filtroConfig As String = "CHAVE = 586"
                        Dim _dvConfig As New DataView(dtConfigGeral)
                        _dvConfig.RowFilter = _filtroConfig

                        If _dvConfig.Count > 0 Then
                            If CInt(_dvConfig.Item(0).Row.Item("Dados")) = 1 Then
                                prod.cProd = dr("Ref")
                            Else
                                prod.cProd = dr("CProd")
                            End If
                        Else
                            prod.cProd = dr("CProd")
                        End If

                        ' Under key 618 with Dados 1, a GTIN is sent only when cEAN is exactly 13
                        ' characters and passes ValidadeCodeEan. In every other case the field is
                        ' empty for layout "3.10" and "SEM GTIN" for newer layouts. An 8-digit
                        ' code, for example, is replaced even if it is valid.
                        _filtroConfig = "CHAVE = 618"
                        _dvConfig.RowFilter = _filtroConfig

                        If _dvConfig.Count > 0 Then
                            If Val(_dvConfig.Item(0).Row.Item("Dados").ToString) = 1 Then
                                If dr("cEAN").ToString <> "" AndAlso dr("cEAN").ToString.Trim.Length = 13 AndAlso ExtencaoSolar.ValidadeCodeEan(dr("cEAN").ToString) = True Then
                                    prod.cEAN = dr("cEAN")
                                Else
                                    If VersaoProcesso = "3.10" Then
                                        prod.cEAN = ""
                                    Else
                                        prod.cEAN = "SEM GTIN"
                                    End If
                                End If
                            Else
                                If VersaoProcesso = "3.10" Then
                                    prod.cEAN = ""
                                Else
                                    prod.cEAN = "SEM GTIN"
                                End If

                            End If
                        Else
                            If VersaoProcesso = "3.10" Then
                                prod.cEAN = ""
                            Else
                                prod.cEAN = "SEM GTIN"
                            End If
                        End If

                        If contadordeitens = 1 Then

                            If nota.ide.tpAmb = TipoAmbiente.taHomologacao Then
                                prod.xProd = "NOTA FISCAL EMITIDA EM AMBIENTE DE HOMOLOGACAO - SEM VALOR FISCAL"
                            Else

                                ' With ReferenciaNaDescricao, the reference is appended after " -
                                ' ". The 120-character cap here applies to the reference part
                                ' alone; the whole text is cut afterwards.
                                If ReferenciaNaDescricao = True Then
                                    prod.xProd = PreparaStringNFe(CStr(dr("NProd")).ToString, False) & If(dr("Ref").ToString.Trim() <> "", " - " & Left(PreparaStringNFe(CStr(dr("Ref")).ToString, False).Trim, 120), "")
                                Else
                                    prod.xProd = Left(PreparaStringNFe(CStr(dr("NProd")).ToString, False).Trim, 120)
                                End If

                            End If

                        Else

                            If ReferenciaNaDescricao = True Then

                                prod.xProd = PreparaStringNFe(CStr(dr("NProd")).ToString, False) & If(dr("Ref").ToString.Trim() <> "", " - " & Left(PreparaStringNFe(CStr(dr("Ref")).ToString, False).Trim, 120), "")

                            Else
                                prod.xProd = Left(PreparaStringNFe(CStr(dr("NProd")).ToString, False).Trim, 120)

                            End If

                        End If

                        ' The description passes through three steps: trimmed and cleaned to at
                        ' most 120 characters, cut to 119, then cleaned once more. For example, a
                        ' 110-character name plus " - " plus a 20-character reference gives 133
                        ' characters, which are cut to 120 and then to 119.
                        prod.xProd = Left(PreparaStringNFe(LTrim(RTrim(prod.xProd)), False).Trim, 120)

                        prod.xProd = Left(LTrim(RTrim(prod.xProd)), 119).Trim

                        prod.xProd = PreparaStringNFe(prod.xProd.ToString, False)

                        desciriododo = prod.xProd


                        prod.NCM = dr("NCM")

                        ' Key 571 only matters for the CST/CSOSN values listed below. Dados equal
                        ' to 1 always sends CEST through ZeroFill with width 7, even when the
                        ' column is blank. Any other value sends it only when the column has text.
                        _filtroConfig = "CHAVE = 571"
                        _dvConfig = New DataView(dtConfigGeral)
                        _dvConfig.RowFilter = _filtroConfig

                        If _dvConfig.Count > 0 Then

                            Dim cstTratamento As Double = Val(dr("CST"))

                            If (cstTratamento = 10 OrElse cstTratamento = 30 OrElse cstTratamento = 60 OrElse cstTratamento = 70 OrElse cstTratamento = 90 OrElse cstTratamento = 201 OrElse cstTratamento = 202 OrElse cstTratamento = 203 OrElse cstTratamento = 500 OrElse cstTratamento = 900) Then

                                If CInt(_dvConfig.Item(0).Row.Item("Dados")) = 1 Then
                                    prod.CEST = ZeroFill(dr("CEST").ToString, 7)
                                Else
                                    If dr("CEST").ToString <> "" Then prod.CEST = ZeroFill(dr("CEST").ToString, 7)
                                End If

                            End If
                        End If


                        prod.CFOP = dr("CFOP")

                        Dim noraiVzeroIPIeICMS As Boolean = False
                        Dim NoraiVzeroValores As Boolean = False

                        ' Reads the first row of dtCOI, so an operation row must be loaded. A
                        ' "COMPLEMENTO" operation whose name mentions ICMS or IPI zeroes this
                        ' item's quantities and values. One whose name mentions VALOR changes
                        ' indTot and suppresses the IPI group further down.
                        If dtCOI.Rows(0).Item("NCOI").ToString.Trim.ToUpper.Contains("COMPLEMENTO") Then

                            If dtCOI.Rows(0).Item("NCOI").ToString.Contains("ICMS") OrElse dtCOI.Rows(0).Item("NCOI").ToString.Contains("IPI") Then
                                noraiVzeroIPIeICMS = True
                            End If

                            If dtCOI.Rows(0).Item("NCOI").ToString.Contains("VALOR") OrElse dtCOI.Rows(0).Item("NCOI").ToString.Contains("VALORES") Then
                                NoraiVzeroValores = True
                            End If

                        End If

                        prod.uCom = PreparaStringNFe(dr("UN"), True)
                        prod.qCom = dr("qCOM")
                        prod.vUnCom = dr("vUnCom")

                        ' vProd is recomputed as unit price times quantity, rounded to 2 decimals
                        ' by FormatNumber, rather than read from the row. For example, 3.333 × 3 =
                        ' 9.999 becomes 10.00.
                        prod.vProd = FormatNumber(Decimal.Parse(dr("vUnCom")) * Decimal.Parse(dr("qCom")), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                        prod.vDesc = Decimal.Parse(dr("vDesc"))

                        ' Applies the same key-618 GTIN rule to the taxable-unit code.
                        _filtroConfig = "CHAVE = 618"
                        _dvConfig.RowFilter = _filtroConfig

                        If _dvConfig.Count > 0 Then
                            If Val(_dvConfig.Item(0).Row.Item("Dados").ToString) = 1 Then
                                If dr("cEANTrib").ToString <> "" AndAlso dr("cEANTrib").ToString.Trim.Length = 13 AndAlso ExtencaoSolar.ValidadeCodeEan(dr("cEANTrib").ToString) = True Then
                                    prod.cEANTrib = dr("cEANTrib")
                                Else
                                    If VersaoProcesso = "3.10" Then
                                        prod.cEANTrib = ""
                                    Else
                                        prod.cEANTrib = "SEM GTIN"
                                    End If
                                End If
                            Else
                                If VersaoProcesso = "3.10" Then
                                    prod.cEANTrib = ""
                                Else
                                    prod.cEANTrib = "SEM GTIN"
                                End If

                            End If
                        Else
                            If VersaoProcesso = "3.10" Then
                                prod.cEANTrib = ""
                            Else
                                prod.cEANTrib = "SEM GTIN"
                            End If
                        End If

                        prod.uTrib = PreparaStringNFe(dr("uTrib"), True)
                        ' qTrib is rounded to 4 decimals with FormatNumber before assignment.
                        prod.qTrib = FormatNumber(Decimal.Parse(dr("QTrib")), 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        prod.vUnTrib = Decimal.Parse(dr("vUnTrib"))
                        prod.indTot = CInt(dr("indTot"))
                        prod.vFrete = Decimal.Parse(dr("vFrete"))
                        prod.vSeg = Decimal.Parse(dr("vSeg"))
                        prod.vOutro = Decimal.Parse(dr("vOutro"))

                        ' The shared order number xPed is copied onto every item with its colons
                        ' removed.
                        If xPed.Trim <> "" Then
                            prod.xPed = xPed.Replace(":", "")
                        End If

                        ' Fuel detail is only added for rows with a positive ANP code whose
                        ' produto_especifico is 4. The list is created fresh, so it holds just
                        ' this comb group.
                        If dr("ANP").ToString <> "" AndAlso Val(dr("ANP")) > 0 Then

                            Select Case Val(dr("produto_especifico"))

                                Case 4

                                    Dim COMB_ As New comb
                                    COMB_.cProdANP = dr("ANP")

                                    COMB_.descANP = dr("DescANP")

                                    ' For this one ANP code, the GLP and natural gas shares are
                                    ' fixed at 60 and 40, and vPart takes the taxable unit price
                                    ' set above.
                                    If COMB_.cProdANP = "210203001" Then
                                        COMB_.pGLP = 60
                                        COMB_.pGNi = 40
                                        COMB_.vPart = prod.vUnTrib
                                    End If

                                    COMB_.UFCons = DadosEmpresaLogada.UF.Trim

                                    prod.ProdutoEspecifico = New List(Of NFe.Classes.Informacoes.Detalhe.ProdEspecifico.ProdutoEspecifico)
                                    prod.ProdutoEspecifico.Add(COMB_)

                            End Select

                        End If

                        ' For a complement of ICMS/IPI, every quantity and value on the item is
                        ' zeroed and indTot becomes False, so only the tax groups built below
                        ' carry amounts.
                        If noraiVzeroIPIeICMS = True Then

                            prod.qCom = 0
                            prod.vUnCom = 0
                            prod.vProd = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            prod.vDesc = 0
                            prod.qTrib = FormatNumber(0, 4, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                            prod.vUnTrib = 0
                            prod.indTot = False
                            prod.vFrete = 0
                            prod.vSeg = 0
                            prod.vOutro = 0

                        End If

                        ' This runs after the zeroing, so when both flags are set indTot ends up
                        ' as ValorDoItemCompoeTotalNF.
                        If NoraiVzeroValores = True Then
                            prod.indTot = IndicadorTotal.ValorDoItemCompoeTotalNF
                        End If

                        If Not dtPessoa Is Nothing Then
                            ' Import handling applies only when the counterpart's CPais is
                            ' non-empty, positive and not "1058", and the CFOP is one of the
                            ' listed 3xxx codes. It then builds one DI with one addition for this
                            ' item.
                            If Not dtPessoa.Rows(0).Item("CPais").ToString.Trim = "1058" AndAlso dtPessoa.Rows(0).Item("CPais").ToString.Trim <> "" AndAlso Val(dtPessoa.Rows(0).Item("CPais").ToString.Trim) > 0 Then

                                If prod.CFOP = 3201 OrElse prod.CFOP = 3102 OrElse prod.CFOP = 3202 OrElse prod.CFOP = 3211 OrElse prod.CFOP = 3503 OrElse prod.CFOP = 3553 Then

                                    prod.DI = New List(Of DeclaracaoImportacao.DI)

                                    Dim letdi As New DeclaracaoImportacao.DI
                                    Dim vardidi As String = ""

                                    ' The first imported item asks for a DI number, marks the
                                    ' question as answered and asks whether to reuse that number.
                                    ' Only a "Yes" stores it in numeroDIrepetido. Both are shared
                                    ' fields, so later items skip these two prompts.
                                    If Not mesmoDIparaTodososItens Then
                                        frmModalGlobalImput = New Core.MetroImputBox("Informe número do Documento da Declaração de", " Importação", "", "")
                                        frmModalGlobalImput.ShowDialog()
                                        mesmoDIparaTodososItens = True

                                        frmModalGlobal = New Core.MetroMessageBox("A Escolha é SUA ?", "Deseja que o mesmo D.I se repita para todos os produtos desta NOTA ?", 5, 0, "", "", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        Select Case frmModalGlobal.DialogResult
                                            Case DialogResult.Yes
                                                numeroDIrepetido = frmModalGlobalImput.Text.Trim
                                        End Select

                                    End If

' When no number is stored, each item prompts again, including the first item right after the
' question above. The prompt repeats until Val of the text is positive; "0" or "ABC", for example,
' are asked again.
verificarepetido:

                                    If numeroDIrepetido.Trim = "" Then
                                        frmModalGlobalImput = New Core.MetroImputBox("Informe número do Documento da Declaração de", " Importação", "", "")
                                        frmModalGlobalImput.ShowDialog()
                                        vardidi = frmModalGlobalImput.Text.Trim
                                    Else
                                        vardidi = numeroDIrepetido.Trim
                                    End If

                                    If Val(vardidi) > 0 Then
                                    Else
                                        GoTo verificarepetido
                                    End If

                                    letdi.nDI = vardidi
                                    ' The DI date and the clearance date are both today, converted
                                    ' by DataInvertidaNFe. The clearance place and UF come from
                                    ' the logged-in company, and the exporter code comes from the
                                    ' counterpart's CClifor.
                                    letdi.dDI = DataInvertidaNFe(FormatDateTime(Date.Now, DateFormat.ShortDate))
                                    letdi.xLocDesemb = DadosEmpresaLogada.End
                                    letdi.UFDesemb = DadosEmpresaLogada.UF.Trim
                                    letdi.dDesemb = DataInvertidaNFe(FormatDateTime(Date.Now, DateFormat.ShortDate))
                                    letdi.tpViaTransp = TipoTransporteInternacional.Rodoviaria
                                    letdi.cExportador = dtPessoa.Rows(0).Item("CClifor").ToString.Trim
                                    letdi.tpIntermedio = TipoIntermediacao.PorContaPropria

                                    letdi.adi = New List(Of DeclaracaoImportacao.adi)

                                    Dim letAdi As New DeclaracaoImportacao.adi

                                    ' Addition number and sequence both equal the item number, and
                                    ' cFabricante receives the counterpart's country code.
                                    letAdi.nAdicao = contadordeitens
                                    letAdi.nSeqAdic = contadordeitens
                                    letAdi.cFabricante = dtPessoa.Rows(0).Item("CPais").ToString.Trim

                                    letdi.adi.Add(letAdi)

                                    prod.DI.Add(letdi)

                                    ' Writing 999 back into the row makes CInt(cEnq) positive,
                                    ' which enables the IPI block further down for this imported
                                    ' item.
                                    dr("cEnq") = "999"

                                End If
                            End If

                        End If

                        ' A non-blank shared cBenefX is used for every item and skips the rules
                        ' below.
                        If cBenefX <> "" Then
                            prod.cBenef = cBenefX
                        Else
                            Dim cBenefY As String = ""

                            Try

                                'vamos liberar o que é permitido 
                                If dtPessoa.Rows.Count > 0 Then

                                    ' The benefit code is the counterpart's UF followed by a
                                    ' six-digit suffix chosen by CST. For example, UF "SP" with
                                    ' CST 41 gives "SP800001".
                                    cBenefY = dtPessoa.Rows(0)("UF").ToString.Trim

                                    Dim dblvaTab As Double = Val(dr("CST"))

                                    Select Case dblvaTab
                                        Case 30, 40  'ISENTO ou NÃO TRIBUTADA e COBRADO PELO STF

                                            cBenefY = cBenefY & "810002"

                                        Case 41 'NÃO TRIBUTADO

                                            cBenefY = cBenefY & "800001"

                                        Case 50 'SUSPENÇÃO

                                            cBenefY = cBenefY & "840000"

                                        Case 51, 60, 90 'DIFERIMENTO

                                            ' CSTs 51, 60 and 90 receive the same suffix. For CST
                                            ' 51 with the company outside MT, a second suffix is
                                            ' appended, giving the UF plus twelve digits.
                                            If Val(dr("CST")) = 60 AndAlso DadosEmpresaLogada.UF <> "MT" Then
                                                cBenefY = cBenefY & "830000"
                                            Else
                                                cBenefY = cBenefY & "830000"
                                            End If

                                            If Val(dr("CST")) = 51 AndAlso DadosEmpresaLogada.UF <> "MT" Then
                                                cBenefY = cBenefY & "830004"
                                            End If

                                    End Select

                                End If

                                ' The built code is only sent for CSTs 30, 40, 41 and 50, and for
                                ' 60 when the company is outside MT, and never on NFC-e. In
                                ' homologation it is sent whenever it is non-blank; in production,
                                ' only from a fixed cutoff date onward. Any exception here, such
                                ' as dtPessoa being Nothing, is swallowed and leaves cBenef unset.
                                Select Case Val(dr("CST"))
                                    Case 30, 40, 41, 50, 51, 60, 90

                                        'NÃO PERMITIR
                                        If Val(dr("CST")) = 90 OrElse Val(dr("CST")) = 51 Then

                                        ElseIf Val(dr("CST")) = 60 AndAlso DadosEmpresaLogada.UF = "MT" Then

                                        ElseIf nota.ide.mod = DFe.Classes.Flags.ModeloDocumento.NFCe Then

                                        Else

                                            If nota.ide.tpAmb = TipoAmbiente.taHomologacao Then

                                                If Not cBenefY.Trim = "" Then prod.cBenef = cBenefY

                                            Else

                                                ' Today's date is compared with a fixed date string
                                                ' parsed by DateValue under the current culture.
                                                If Date.Compare(DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)), DateValue("02/09/2019")) >= 0 Then
                                                    If Not cBenefY.Trim = "" Then prod.cBenef = cBenefY

                                                End If

                                            End If

                                        End If

                                End Select

                            Catch ex As Exception

                            End Try

                        End If

                        .prod = prod

                        .imposto = New imposto
                        ' vTotTrib starts at 0 for every item and is not filled from the row.
                        .imposto.vTotTrib = 0
                        .imposto.ICMS = New Estadual.ICMS

                        With .imposto.ICMS

                            Dim CRT As CRT

                            ' The regime is derived from PrefixoNFe: 3 is normal, 1 is Simples
                            ' Nacional, and 2 is Simples Nacional over the sublimit. Any other
                            ' value leaves CRT at its default.
                            If Val(DadosEmpresaLogada.PrefixoNFe) = 3 Then
                                CRT = CRT.RegimeNormal
                            ElseIf Val(DadosEmpresaLogada.PrefixoNFe) = 1 Then
                                CRT = CRT.SimplesNacional
                            ElseIf Val(DadosEmpresaLogada.PrefixoNFe) = 2 Then
                                CRT = CRT.SimplesNacionalExcessoSublimite
                            End If

                            ' orig is normalized through isNumero, and any value whose Val exceeds
                            ' 8 is reset to "0" before CInt reads it.
                            dr("orig") = isNumero(dr("orig").ToString)

                            If Val(dr("orig")) > 8 Then
                                dr("orig") = "0"
                            End If

                            Dim icmsBasico As New ICMSGeral
                            With icmsBasico

                                .orig = CInt(dr("orig"))

                                ' Only PrefixoNFe 3 uses the normal CST table. Every other prefix,
                                ' including 2, reads the row's CST column as a Simples Nacional
                                ' CSOSN. A code missing from either table leaves only orig set.
                                If CInt(DadosEmpresaLogada.PrefixoNFe) = 3 Then
                                    Select Case Val(dr("CST"))

                                        Case 0

                                            .CST = Estadual.Tipos.Csticms.Cst00
                                            .modBC = Estadual.Tipos.DeterminacaoBaseIcms.DbiValorOperacao
                                            .vBC = Decimal.Parse(dr("vBC"))
                                            .pICMS = Decimal.Parse(dr("pICMS"))
                                            .vICMS = Decimal.Parse(dr("vICMS"))

                                        ' CST 10, like CST 70, carries both the item's own ICMS
                                        ' and the ST part, with the ST base determined by
                                        ' value-added margin.
                                        Case 10

                                            .CST = Estadual.Tipos.Csticms.Cst10
                                            .modBC = Estadual.Tipos.DeterminacaoBaseIcms.DbiValorOperacao
                                            .vBC = dr("vBC")
                                            .pICMS = dr("pICMS")
                                            .vICMS = dr("vICMS")

                                            .modBCST = Estadual.Tipos.DeterminacaoBaseIcmsSt.DbisMargemValorAgregado

                                            .pRedBCST = dr("pRedBCST")

                                            .pMVAST = dr("pMVAST")

                                            .vBCST = Decimal.Parse(dr("vBCST"))

                                            .pICMSST = dr("pICMSST")

                                            .vICMSST = Decimal.Parse(dr("vICMSST"))

                                        Case 20

                                            .CST = Estadual.Tipos.Csticms.Cst20
                                            .modBC = Estadual.Tipos.DeterminacaoBaseIcms.DbiValorOperacao

                                            .pRedBC = Decimal.Parse(dr("pRedBC"))

                                            .vBC = Decimal.Parse(dr("vBC"))
                                            .pICMS = Decimal.Parse(dr("pICMS"))

                                            .vICMS = Decimal.Parse(dr("vICMS"))

                                        Case 30
                                            .CST = Estadual.Tipos.Csticms.Cst30

                                            .modBCST = Estadual.Tipos.DeterminacaoBaseIcmsSt.DbisMargemValorAgregado

                                            .pMVAST = dr("pMVAST")


                                            .pRedBCST = dr("pRedBCST")

                                            .vBCST = Decimal.Parse(dr("vBCST"))


                                            .pICMSST = Decimal.Parse(dr("pICMSST"))

                                            .vICMSST = Decimal.Parse(dr("vICMSST"))

                                        Case 40
                                            .CST = Estadual.Tipos.Csticms.Cst40

                                        Case 41
                                            .CST = Estadual.Tipos.Csticms.Cst41

                                        Case 50
                                            .CST = Estadual.Tipos.Csticms.Cst50
                                        Case 51
                                            .CST = Estadual.Tipos.Csticms.Cst51
                                            ' For CST 51 deferral, vICMSOp = vBC × pICMS / 100,
                                            ' rounded to 2 decimals. With full reduction (pRedBC
                                            ' 100), the whole amount is deferred and vICMS is 0.
                                            .modBC = Estadual.Tipos.DeterminacaoBaseIcms.DbiValorOperacao
                                            .pRedBC = Decimal.Parse(dr("pRedBC"))
                                            .vBC = Decimal.Parse(dr("vBC"))
                                            .pICMS = Decimal.Parse(dr("pICMS"))

                                            Dim vdbVICMSOp As Double = Convert.ToDouble(.vBC * .pICMS / 100)
                                            .vICMSOp = Decimal.Parse(FormatNumber(vdbVICMSOp, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

                                            If .pRedBC = 100 Then
                                                .pDif = 100
                                                .vICMSDif = .vICMSOp

                                                .vICMS = 0

                                            Else

                                                ' Otherwise pDif = 100 − pRedBC, and the deferred
                                                ' value is taken on vProd rather than vBC: vProd ×
                                                ' pDif / 100 × pICMS / 100, each step rounded to 2
                                                ' decimals. Example: vBC 1000, vProd 1000, pICMS 18
                                                ' and pRedBC 40 give vICMSOp 180, pDif 60, base 600,
                                                ' deferred 108, and vICMS = 180 − 108 = 72.
                                                Dim vdbPDIF As Double = Convert.ToDouble(100 - .pRedBC)
                                                .pDif = Decimal.Parse(FormatNumber(vdbPDIF, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

                                                Dim _vvICMSDif As Double = Convert.ToDouble(.pDif)

                                                Dim _vvICMSDif_1 As Double = FormatNumber(Convert.ToDouble(prod.vProd) * _vvICMSDif / 100, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                                                Dim _vvICMSDif_2 As Double = FormatNumber(Convert.ToDouble(_vvICMSDif_1 * Convert.ToDouble(.pICMS) / 100), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                                                .vICMSDif = Decimal.Parse(FormatNumber(Convert.ToDouble(_vvICMSDif_2), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))

                                                Dim _vvICMSNormal_1 As Double = Convert.ToDouble(.vICMSOp)

                                                Dim _vvICMSNormal_2 As Double = FormatNumber(Convert.ToDouble(_vvICMSNormal_1 - _vvICMSDif_2), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                                                .vICMS = _vvICMSNormal_2

                                            End If

                                        Case 60

                                            .CST = Estadual.Tipos.Csticms.Cst60

                                        Case 70

                                            .CST = Estadual.Tipos.Csticms.Cst70
                                            .modBC = Estadual.Tipos.DeterminacaoBaseIcms.DbiValorOperacao
                                            .pRedBC = Decimal.Parse(dr("pRedBC"))
                                            .vBC = Decimal.Parse(dr("vBC"))
                                            .pICMS = Decimal.Parse(dr("pICMS"))

                                            .vICMS = Decimal.Parse(dr("vICMS"))

                                            .modBCST = Estadual.Tipos.DeterminacaoBaseIcmsSt.DbisMargemValorAgregado
                                            .pMVAST = dr("pMVAST")

                                            .pRedBCST = dr("pRedBCST")
                                            .vBCST = Decimal.Parse(dr("vBCST"))
                                            .pICMSST = Decimal.Parse(dr("pICMSST"))

                                            .vICMSST = Decimal.Parse(dr("vICMSST"))

                                        Case 90

                                            ' CST 90 fills the own-ICMS fields only when vBC is
                                            ' positive, and the ST fields only when vBCST is
                                            ' positive. A zero base leaves that part out.
                                            .CST = Estadual.Tipos.Csticms.Cst90

                                            'BASE DE CALCULO

                                            If Decimal.Parse(dr("vBC")) > 0 Then
                                                .modBC = Estadual.Tipos.DeterminacaoBaseIcms.DbiValorOperacao
                                                .vBC = Decimal.Parse(dr("vBC"))
                                                .pRedBC = dr("pRedBC")
                                                .pICMS = dr("pICMS")
                                                .vICMS = dr("vICMS")
                                            End If

                                            If Decimal.Parse(dr("vBCST")) > 0 Then
                                                .modBCST = Estadual.Tipos.DeterminacaoBaseIcmsSt.DbisMargemValorAgregado
                                                .pICMSST = dr("pICMSST")
                                                .pRedBCST = dr("pRedBCST")
                                                .vBCST = dr("vBCST")
                                                .pMVAST = dr("pMVAST")
                                                .vICMSST = dr("vICMSST")
                                            End If

                                    End Select
                                Else
                                    'CrT Simples Nacional
                                    Select Case Val(dr("CST"))

                                        Case 101

                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn101

                                            ' The CSOSN 101 credit comes from the ICMS columns
                                            ' when pICMS is positive, otherwise from the ST
                                            ' columns when pICMSST is positive. When both are zero
                                            ' or less, no credit values are set.
                                            If CDbl(dr("pICMS")) > 0 Then
                                                .pCredSN = dr("pICMS")
                                                .vCredICMSSN = dr("vICMS")
                                            ElseIf CDbl(dr("pICMS")) <= 0 AndAlso CDbl(dr("pICMSST")) > 0 Then
                                                .pCredSN = dr("pICMSST")
                                                .vCredICMSSN = dr("vICMSST")
                                            End If


                                            .vBC = dr("vBC")
                                            .pICMS = dr("pICMS")
                                            .vICMS = dr("vICMS")

                                        Case 102

                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn102

                                        Case 103

                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn103

                                        Case 300

                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn300
                                        Case 400

                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn400

                                        Case 201

                                            ' CSOSN 201 carries ST values and sets both credit
                                            ' fields to zero explicitly.
                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn201

                                            .modBCST = Estadual.Tipos.DeterminacaoBaseIcmsSt.DbisMargemValorAgregado
                                            .pMVAST = dr("pMVAST")

                                            .pRedBCST = dr("pRedBCST")
                                            .vBCST = dr("vBCST")
                                            .pICMSST = dr("pICMSST")
                                            .vICMSST = dr("vICMSST")

                                            .pCredSN = 0
                                            .vCredICMSSN = 0

                                        Case 202

                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn202

                                            .modBCST = Estadual.Tipos.DeterminacaoBaseIcmsSt.DbisMargemValorAgregado
                                            .pMVAST = dr("pMVAST")

                                            .pRedBCST = dr("pRedBCST")
                                            .vBCST = dr("vBCST")
                                            .pICMSST = dr("pICMSST")
                                            .vICMSST = dr("vICMSST")

                                        Case 203

                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn203

                                        Case 500
                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn500

                                        Case 900

                                            ' CSOSN 900 follows the same rule as CST 90: each part
                                            ' is filled only when its base is positive.
                                            .CSOSN = Estadual.Tipos.Csosnicms.Csosn900

                                            'BASE DE CALCULO
                                            'ICMS NORMAL

                                            If Decimal.Parse(dr("vBC")) > 0 Then
                                                .modBC = Estadual.Tipos.DeterminacaoBaseIcms.DbiValorOperacao
                                                .vBC = Decimal.Parse(dr("vBC"))
                                                .pRedBC = dr("pRedBC")
                                                .pICMS = dr("pICMS")
                                                .vICMS = dr("vICMS")
                                            End If

                                            If Decimal.Parse(dr("vBCST")) > 0 Then
                                                .modBCST = Estadual.Tipos.DeterminacaoBaseIcmsSt.DbisMargemValorAgregado

                                                .pICMSST = dr("pICMSST")

                                                .pRedBCST = dr("pRedBCST")
                                                .vBCST = dr("vBCST")
                                                .pMVAST = dr("pMVAST")
                                                .vICMSST = dr("vICMSST")
                                            End If

                                        ' An unlisted CSOSN leaves the code unset, so the group
                                        ' rests on orig alone.
                                        Case Else

                                    End Select

                                End If

                            End With

                            ' The accumulated ICMSGeral and the regime go to ObterICMSBasico,
                            ' whose result becomes the item's TipoICMS. CST is filled for prefix 3
                            ' and CSOSN for the others.
                            .TipoICMS = icmsBasico.ObterICMSBasico(CRT)

                        End With

                        ' The interstate destination group is only added when vBCUFDest has text
                        ' and vICMSUFDest is positive. All eight values are parsed straight from
                        ' the row.
                        If Not String.IsNullOrEmpty(dr("vBCUFDest")) Then
                            If Decimal.Parse(dr("vICMSUFDest")) > 0 Then
                                .imposto.ICMSUFDest = New Estadual.ICMSUFDest() With {
                                    .pFCPUFDest = Decimal.Parse(dr("pFCPUFDest")),
                                    .pICMSInter = Decimal.Parse(dr("pICMSInter")),
                                    .pICMSInterPart = Decimal.Parse(dr("pICMSInterPart")),
                                    .pICMSUFDest = Decimal.Parse(dr("pICMSUFDest")),
                                    .vBCUFDest = Decimal.Parse(dr("vBCUFDest")),
                                    .vFCPUFDest = Decimal.Parse(dr("vFCPUFDest")),
                                    .vICMSUFDest = Decimal.Parse(dr("vICMSUFDest")),
                                    .vICMSUFRemet = Decimal.Parse(dr("vICMSUFRemet"))
                                }
                            End If
                        End If

                        ' Empty PIS/COFINS CSTs default to "01" for PrefixoNFe 3 and to "08" for
                        ' any other prefix. The defaults are written back into the row.
                        If CInt(DadosEmpresaLogada.PrefixoNFe) = 3 Then
                            If String.IsNullOrEmpty(dr("CSTCOFINS").ToString) Then
                                dr("CSTCOFINS") = "01"
                            End If
                            If String.IsNullOrEmpty(dr("CSTPIS").ToString) Then
                                dr("CSTPIS") = "01"
                            End If
                        Else
                            If String.IsNullOrEmpty(dr("CSTCOFINS").ToString) Then
                                dr("CSTCOFINS") = "08"
                            End If
                            If String.IsNullOrEmpty(dr("CSTPIS").ToString) Then
                                dr("CSTPIS") = "08"
                            End If
                        End If

                        ' IPI is built only when cEnq is positive (the import step sets it), the
                        ' shared _modelo is not NFC-e, and the VALOR-complement flag is off. A
                        ' positive IPI base outside a return gives a taxed group with CST 99.
                        ' Without a base, only foreign counterparts get a non-taxed CST 53 group.
                        If CInt(dr("cEnq")) > 0 Then

                            If _modelo <> GerarXMLNF.ModeloDocumento.NFCe Then

                                If NoraiVzeroValores = False Then

                                    If CDbl(dr("vBCIPI")) > 0 Then

                                        If nota.ide.finNFe <> NFe.Classes.Informacoes.Identificacao.Tipos.FinalidadeNFe.fnDevolucao Then

                                            .imposto.IPI = New Federal.IPI With {
                                                .cEnq = 999,
                                                .TipoIPI = New Federal.IPITrib() With {
                                                    .CST = Federal.Tipos.CSTIPI.ipi99,
                                                    .pIPI = Decimal.Parse(dr("pIPI")),
                                                    .vBC = Decimal.Parse(dr("vBCIPI")),
                                                    .vIPI = Decimal.Parse(dr("vIPI"))
                                                }
                                            }

                                            ' Foreign counterparts also receive an II group with
                                            ' every value zero, both here and in the no-base
                                            ' branch below.
                                            If Not dtPessoa Is Nothing Then
                                                If Not dtPessoa.Rows(0).Item("CPais").ToString.Trim = "1058" AndAlso dtPessoa.Rows(0).Item("CPais").ToString.Trim <> "" AndAlso Val(dtPessoa.Rows(0).Item("CPais").ToString.Trim) > 0 Then

                                                    .imposto.II = New Federal.II With {
                                                        .vBC = 0,
                                                        .vDespAdu = 0,
                                                        .vII = 0,
                                                        .vIOF = 0
                                                    }

                                                End If
                                            End If

                                        End If

                                    Else

                                        If Not dtPessoa Is Nothing Then
                                            If Not dtPessoa.Rows(0).Item("CPais").ToString.Trim = "1058" AndAlso dtPessoa.Rows(0).Item("CPais").ToString.Trim <> "" AndAlso Val(dtPessoa.Rows(0).Item("CPais").ToString.Trim) > 0 Then

                                                .imposto.IPI = New Federal.IPI With {
                                                    .cEnq = 999,
                                                    .TipoIPI = New Federal.IPINT() With {
                                                        .CST = Federal.Tipos.CSTIPI.ipi53
                                                    }
                                                }

                                                .imposto.II = New Federal.II With {
                                                    .vBC = 0,
                                                    .vDespAdu = 0,
                                                    .vII = 0,
                                                    .vIOF = 0
                                                }

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                        ' When Val of PrefixoNFe is at most 1 and the COFINS CST reads as 1 ("01"
                        ' or "1"), both COFINS and PIS are forced to "08". For example, prefix 1
                        ' with row values "01"/"01" ends as "08"/"08", while prefix 2 keeps "01".
                        If Val(DadosEmpresaLogada.PrefixoNFe) <= 1 Then
                            'é simples então joga 08
                            If Val(dr("CSTCOFINS").ToString) = 1 Then
                                dr("CSTCOFINS") = "08"
                                dr("CSTPIS") = "08"
                            End If
                        End If


                        ' With a positive COFINS base, the group follows the CST: "01"/"02" is
                        ' rate-based, "03" is quantity-based with zero quantity fields, "04" and
                        ' "06"–"09" are non-taxed, and anything else is "Outr" with the row's
                        ' values. The CST is compared as text, so "1" falls into Case Else.
                        If Decimal.Parse(dr("vBCCofins")) > 0 Then
                            Select Case dr("CSTCOFINS").ToString

                                Case "01", "02"

                                    .imposto.COFINS = New Federal.COFINS With {.TipoCOFINS = New Federal.COFINSAliq() With {
                                                                                                .CST = dr("CSTCOFINS"),
                                                                                                .pCOFINS = Decimal.Parse(dr("pCOFINS")),
                                                                                                .vBC = Decimal.Parse(dr("vBCCofins")),
                                                                                                .vCOFINS = Decimal.Parse(dr("vCOFINS"))
                                                                                                }
                                    }

                                Case "03"

                                    .imposto.COFINS = New Federal.COFINS With {.TipoCOFINS = New Federal.COFINSQtde With {
                                                                                                      .CST = dr("CSTCOFINS"),
                                                                                                      .qBCProd = 0,
                                                                                                      .vAliqProd = 0,
                                                                                                      .vCOFINS = Decimal.Parse(dr("vCOFINS"))
                                                                                                    }
                                    }

                                Case "04", "07", "08", "09", "06"

                                    .imposto.COFINS = New Federal.COFINS With {.TipoCOFINS = New Federal.COFINSNT With {
                                                                                                    .CST = dr("CSTCOFINS")
                                                                                                    }
                                    }
                                Case Else

                                    .imposto.COFINS = New Federal.COFINS With {.TipoCOFINS = New Federal.COFINSOutr With {
                                                                                                    .CST = dr("CSTCOFINS"),
                                                                                                    .pCOFINS = Decimal.Parse(dr("pCOFINS")),
                                                                                                    .vBC = Decimal.Parse(dr("vBCCofins")),
                                                                                                    .vCOFINS = Decimal.Parse(dr("vCOFINS"))
                                                                                                    }
                                    }

                            End Select

                        Else

                            ' With no COFINS base, non-taxed codes still get the NT group and all
                            ' other codes get an "Outr" group with zeros.
                            Select Case dr("CSTCOFINS").ToString

                                Case "04", "07", "08", "09", "06"

                                    .imposto.COFINS = New Federal.COFINS With {.TipoCOFINS = New Federal.COFINSNT With {
                                                                                                    .CST = dr("CSTCOFINS")
                                                                                                    }
                                    }

                                Case Else

                                    .imposto.COFINS = New Federal.COFINS With {.TipoCOFINS = New Federal.COFINSOutr With {
                                                                                                    .CST = dr("CSTCOFINS"),
                                                                                                    .pCOFINS = 0,
                                                                                                    .vBC = 0,
                                                                                                    .vCOFINS = 0
                                                                                                    }
                                    }

                            End Select

                        End If

                        ' PIS mirrors the COFINS selection and is keyed on the CSTCOFINS column,
                        ' while the CST written into each group comes from CSTPis. The base test
                        ' uses vBCPis.
                        If Decimal.Parse(dr("vBCPis")) > 0 Then
                            Select Case dr("CSTCOFINS").ToString

                                Case "01", "02"

                                    .imposto.PIS = New Federal.PIS With {.TipoPIS = New Federal.PISAliq() With {
                                                                                                .CST = dr("CSTPis"),
                                                                                                .pPIS = Decimal.Parse(dr("pPis")),
                                                                                                .vBC = Decimal.Parse(dr("vBCPis")),
                                                                                                .vPIS = Decimal.Parse(dr("vPIS"))
                                                                                                }
                                    }

                                Case "03"

                                    .imposto.PIS = New Federal.PIS With {.TipoPIS = New Federal.PISQtde() With {
                                                                                                      .CST = dr("CSTPis"),
                                                                                                      .qBCProd = 0,
                                                                                                      .vAliqProd = 0,
                                                                                                      .vPIS = Decimal.Parse(dr("vPIS"))
                                                                                                    }
                                    }

                                Case "04", "07", "08", "09", "06"

                                    .imposto.PIS = New Federal.PIS With {.TipoPIS = New Federal.PISNT() With {
                                                                                                    .CST = dr("CSTPis")
                                                                                                    }
                                    }
                                Case Else

                                    .imposto.PIS = New Federal.PIS With {.TipoPIS = New Federal.PISOutr() With {
                                                                                                    .CST = dr("CSTPis"),
                                                                                                    .pPIS = Decimal.Parse(dr("pPis")),
                                                                                                    .vBC = Decimal.Parse(dr("vBCPis")),
                                                                                                    .vPIS = Decimal.Parse(dr("vPIS"))
                                                                                                    }
                                    }

                            End Select

                        Else

                            ' With no PIS base, the choice between the NT group and a zeroed
                            ' "Outr" group is again keyed on CSTCOFINS.
                            Select Case dr("CSTCOFINS").ToString

                                Case "04", "07", "08", "09", "06"

                                    .imposto.PIS = New Federal.PIS With {.TipoPIS = New Federal.PISNT() With {
                                                                                                    .CST = dr("CSTPis")
                                                                                                    }
                                    }

                                Case Else

                                    .imposto.PIS = New Federal.PIS With {.TipoPIS = New Federal.PISOutr() With {
                                                                                                    .CST = dr("CSTPis"),
                                                                                                    .pPIS = 0,
                                                                                                    .vBC = 0,
                                                                                                    .vPIS = 0
                                                                                                    }
                                    }

                            End Select

                        End If

                        ' Returns carry an impostoDevol group with 100% returned and vIPIDevol
                        ' taken from the row's vIPI.
                        If nota.ide.finNFe = NFe.Classes.Informacoes.Identificacao.Tipos.FinalidadeNFe.fnDevolucao Then

                            .impostoDevol = New impostoDevol With {
                            .pDevol = 100,
                            .IPI = New IPIDevolvido With {
                                .vIPIDevol = Decimal.Parse(dr("vIPI"))
                                }
                                }

                        End If

                    End With


                    nota.det.Add(_det)

                Next
            Catch e As Exception
                ' Any failure in the item loop is rethrown as a new Exception whose message
                ' includes the item number, the last finished description and the original
                ' message.
                Throw New Exception("Problemas em Adicionar Produtos em seu Documento." &
                                    vbCrLf & "Linha : " & contadordeitens & ", Item : " & desciriododo &
                                    vbCrLf & e.Message &
                                    vbCrLf & "Tente encontrar o problema neste produto; arrume o problema e processe novamente sua nota.")
            End Try

            ' Totals are computed from the finished det list, so complement items contribute their
            ' zeroed values.
            .total = GetTotal(.det, VersaoProcesso, CInt(.ide.finNFe))

            ' Layout 3.10 only sets cobr here, and only for NF-e. A 3.10 NFC-e gets pag through
            ' the ElseIf further down, and a 3.10 NF-e gets no pag in this method.
            If VersaoProcesso = "3.10" Then

                If .ide.mod = DFe.Classes.Flags.ModeloDocumento.NFe Then
                    .cobr = GetCobranca(.total.ICMSTot)
                End If

            End If

            If VersaoProcesso <> "3.10" Then
                'Se for NFe, só gera se estiver parcelado senão não gera o cobr.. dupli... nada
                If .ide.mod = DFe.Classes.Flags.ModeloDocumento.NFe Then
                    ' Without installments, pag comes from GetPagamento. Its last flag is set when
                    ' dtCOI marks the operation as a return, miscellaneous or transfer, or when
                    ' the purpose is adjustment.
                    If dtParcelarOperacao.Rows.Count = 0 Then

                        Dim aBPAPV = False

                        If CBool(dtCOI.Rows(0).Item("Devol")) = True OrElse .ide.finNFe = NFe.Classes.Informacoes.Identificacao.Tipos.FinalidadeNFe.fnAjuste OrElse CBool(dtCOI.Rows(0).Item("Diverso")) = True OrElse CBool(dtCOI.Rows(0).Item("Transf")) = True Then
                            aBPAPV = True
                        End If

                        .pag = GetPagamento(.total.ICMSTot, VersaoProcesso, valorTroco, True, aBPAPV)

                    Else
                        ' With installments, cobr is built by GetCobranca400, and pag is a single
                        ' detPag typed as duplicata mercantil, with indPag taken from the shared
                        ' aPrazo flag.
                        .cobr = GetCobranca400(.total.ICMSTot)
                        'Se for o cara de DINHEIRO, não será incluso.
                        Dim _valorDinheiro As Double = 0

                        ' vPag sums every installment whose Tipo is not "Dinheiro". Rows that fail
                        ' to read or parse are skipped silently. For example, Dinheiro 50, Boleto
                        ' 100 and Boleto 100 give vPag 200.
                        For Each _drParc As DataRow In dtParcelarOperacao.Rows
                            Try
                                Select Case CStr(_drParc.Item("Tipo"))
                                    Case Is = "Dinheiro"
                                    Case Else
                                        _valorDinheiro += Decimal.Parse(CStr(_drParc.Item("Valor")))
                                End Select
                            Catch ex As Exception
                            End Try
                        Next

                        Dim varLIC_DETPAG As New List(Of pag)
                        Dim listaDetPag As New List(Of detPag)
                        Dim detPAGMIDPAG As New pag

                        Dim detPAGMID As New detPag

                        detPAGMIDPAG.detPag = New List(Of detPag)


                        If dtParcelarOperacao.Rows.Count = 0 Then
                            detPAGMID.tPag = FormaPagamento.fpSemPagamento
                        Else
                            detPAGMID.tPag = FormaPagamento.fpDuplicataMercantil

                            If aPrazo = True Then
                                detPAGMID.indPag = NFe.Classes.Informacoes.Identificacao.Tipos.IndicadorPagamentoDetalhePagamento.ipDetPgPrazo
                            Else
                                detPAGMID.indPag = NFe.Classes.Informacoes.Identificacao.Tipos.IndicadorPagamentoDetalhePagamento.ipDetPgVista
                            End If

                        End If

                        detPAGMID.vPag = _valorDinheiro

                        detPAGMIDPAG.detPag.Add(detPAGMID)

                        varLIC_DETPAG.Add(detPAGMIDPAG)

                        .pag = varLIC_DETPAG

                    End If

                Else

                    ' For newer layouts with a non-NF-e model, pag comes from GetPagamento with
                    ' both flags off.
                    .pag = GetPagamento(.total.ICMSTot, VersaoProcesso, valorTroco, False, False)

                End If
            ' This branch pairs with the layout test, so it only runs for layout 3.10 with the
            ' NFC-e model.
            ElseIf .ide.mod = DFe.Classes.Flags.ModeloDocumento.NFCe Then
                .pag = GetPagamento(.total.ICMSTot, VersaoProcesso, valorTroco, False, False)

            End If


            ' infAdic is created fresh. Its infCpl starts as Nothing and is built by
            ' concatenation, which VB treats as starting from an empty string.
            .infAdic = New NFe.Classes.Informacoes.Observacoes.infAdic

            'Gerar Troco SE Houver TRoco..

            Dim varTroco As String = ""

            ' The change note gives valorTroco in two decimals under the current culture. It is
            ' appended after every infCpl line written below, not just once.
            If valorTroco > 0 Then
                varTroco = " Troco: " & FormatNumber(valorTroco, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If

            Try

                ' The whole block reads observacoes item 0 first, so at least one observation is
                ' needed, and any error is reported by the catch at the end. A first field
                ' containing "PULAPULA" skips this layout logic in favor of the line-splitting
                ' branch further down.
                If observacoes.Item(0).xCampo.ToString.Trim.Contains("PULAPULA") Then
                Else

                    If observacoes.Count = 2 Then

                        Dim tam0 As Integer = observacoes.Item(0).xTexto.ToString.Trim.Length
                        Dim tam2 As Integer = observacoes.Item(1).xTexto.ToString.Trim.Length

                        ' Two observations whose texts are both at most 60 characters go into
                        ' obsCont as given, without cleaning. Otherwise both are flattened into
                        ' infCpl.
                        If tam0 <= 60 AndAlso tam2 <= 60 Then
                            .infAdic.obsCont = observacoes
                        Else
                            Dim contador As Integer = 0

                            For Each _oc As obsCont In observacoes

                                Dim varLinhapLimpa As String

                                ' Each flattened line is the field, a space, the text and a
                                ' newline. It becomes "-" when it is only whitespace, then it is
                                ' cleaned by PreparaStringNFe, or by TerminadeArrancarosErros when
                                ' FODEROBSERVACAO is set.
                                varLinhapLimpa = observacoes(contador).xCampo & " " & observacoes(contador).xTexto & vbNewLine

                                If varLinhapLimpa.Trim = "" Then
                                    varLinhapLimpa = "-"
                                End If

                                If FODEROBSERVACAO = False Then
                                    varLinhapLimpa = PreparaStringNFe(varLinhapLimpa, False, False)
                                Else
                                    varLinhapLimpa = TerminadeArrancarosErros(varLinhapLimpa)
                                End If

                                .infAdic.infCpl = .infAdic.infCpl & varLinhapLimpa & varTroco

                                contador = contador + 1

                            Next
                        End If

                    ElseIf observacoes.Count = 3 Then

                        ' With three observations, the first and third must each be at most 60
                        ' characters to become obsCont entries, and the second then goes to
                        ' infCpl. The second one's length is not checked.
                        Dim tam0 As Integer = observacoes.Item(0).xTexto.ToString.Trim.Length
                        Dim tam2 As Integer = observacoes.Item(2).xTexto.ToString.Trim.Length

                        If tam0 <= 60 AndAlso tam2 <= 60 Then

                            Dim varObs As New obsCont
                            Dim varLIC As New List(Of obsCont)

                            If FODEROBSERVACAO = False Then

                                varObs.xCampo = PreparaStringNFe(observacoes(0).xCampo, False, False)
                                varObs.xTexto = PreparaStringNFe(observacoes(0).xTexto, False, False)
                                varLIC.Add(varObs)
                                varObs = New obsCont
                                varObs.xCampo = PreparaStringNFe(observacoes(2).xCampo, False, False)
                                varObs.xTexto = PreparaStringNFe(observacoes(2).xTexto, False, False)
                                varLIC.Add(varObs)
                            Else
                                varObs.xCampo = PreparaStringNFe(observacoes(0).xCampo, False, False)
                                varObs.xTexto = TerminadeArrancarosErros(observacoes(0).xTexto)
                                varLIC.Add(varObs)
                                varObs = New obsCont

                                ' A blank field becomes "-" before cleaning. The assignment writes
                                ' into the shared observacoes list itself, not into a copy.
                                If observacoes(2).xCampo.Trim = "" Then observacoes(2).xCampo = "-"

                                varObs.xCampo = PreparaStringNFe(observacoes(2).xCampo, False, False)

                                varObs.xTexto = TerminadeArrancarosErros(observacoes(2).xTexto)
                                varLIC.Add(varObs)

                            End If

                            .infAdic.obsCont = varLIC

                            If observacoes(1).xCampo.Trim = "" Then observacoes(1).xCampo = "-"

                            Dim varLinha1Limpo As String = observacoes(1).xCampo & " " & observacoes(1).xTexto

                            If FODEROBSERVACAO = False Then
                                varLinha1Limpo = PreparaStringNFe(varLinha1Limpo, False, False)
                            Else
                                varLinha1Limpo = TerminadeArrancarosErros(varLinha1Limpo)
                            End If

                            .infAdic.infCpl = .infAdic.infCpl & varLinha1Limpo & varTroco

                        Else
                            ' When the first or third observation is too long, all three are
                            ' flattened into infCpl the same way as in the two-item case.
                            Dim contador As Integer = 0

                            For Each _oc As obsCont In observacoes

                                Dim varLinhapLimpa As String

                                varLinhapLimpa = observacoes(contador).xCampo & " " & observacoes(contador).xTexto & vbNewLine

                                If varLinhapLimpa.Trim = "" Then
                                    varLinhapLimpa = "-"
                                End If

                                If FODEROBSERVACAO = False Then
                                    varLinhapLimpa = PreparaStringNFe(varLinhapLimpa, False, False)
                                Else
                                    varLinhapLimpa = TerminadeArrancarosErros(varLinhapLimpa)
                                End If

                                .infAdic.infCpl = .infAdic.infCpl & varLinhapLimpa & varTroco

                                contador = contador + 1

                            Next
                        End If
                    Else

                        ' Any other count, such as 1 or 4 and more, flattens every observation
                        ' into infCpl.
                        Dim contador As Integer = 0

                        For Each _oc As obsCont In observacoes

                            Dim varLinhapLimpa As String

                            varLinhapLimpa = observacoes(contador).xCampo & " " & observacoes(contador).xTexto & vbNewLine

                            If varLinhapLimpa.Trim = "" Then
                                varLinhapLimpa = "-"
                            End If

                            If FODEROBSERVACAO = False Then
                                varLinhapLimpa = PreparaStringNFe(varLinhapLimpa, False, False)
                            Else
                                varLinhapLimpa = TerminadeArrancarosErros(varLinhapLimpa)
                            End If

                            .infAdic.infCpl = .infAdic.infCpl & varLinhapLimpa & varTroco

                            contador = contador + 1

                        Next

                    End If

                End If

                If observacoes.Item(0).xCampo.ToString.Trim.Contains("PULAPULA") Then

                    .infAdic.obsCont = New List(Of obsCont)

                    ' The PULAPULA branch splits the first observation's text on CR and LF and
                    ' drops empty pieces. Each line becomes an obsCont with field "." and at most
                    ' 60 characters of text; for example, "ABC\r\nDEF" gives two entries, "ABC"
                    ' and "DEF".
                    Dim txnArray() As String = observacoes.Item(0).xTexto.ToString.Trim.Split(New String() {CChar(vbCr), CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries)

                    Dim varLUL As obsCont
                    Dim contador As Integer

                    For Each lintxn As String In txnArray
                        varLUL = New obsCont
                        varLUL.xTexto = Left(lintxn, 60)
                        varLUL.xCampo = "."
                        .infAdic.obsCont.Add(varLUL)
                    Next

                    ' Extra observations from observacoesXX are flattened into infCpl and pass
                    ' through both cleaners in turn. contador starts at 0 because it is an
                    ' uninitialized Integer.
                    If observacoesXX.Count > 0 Then

                        For Each oc As obsCont In observacoesXX

                            Dim varLinhapLimpa As String

                            varLinhapLimpa = observacoesXX(contador).xCampo & " " & observacoesXX(contador).xTexto & vbNewLine

                            If varLinhapLimpa.Trim = "" Then
                                varLinhapLimpa = "-"
                            End If

                            varLinhapLimpa = PreparaStringNFe(varLinhapLimpa, False, False)
                            varLinhapLimpa = TerminadeArrancarosErros(varLinhapLimpa)

                            .infAdic.infCpl = .infAdic.infCpl & varLinhapLimpa & varTroco

                            contador = contador + 1

                        Next

                    End If

                End If

            Catch ex As Exception
                ' Errors in the observation block are rethrown with a message naming that block
                ' and carrying the original message.
                Throw New Exception("Problemas em Adicionar Observações em seu Documento." &
                                        vbCrLf & ex.Message)
            End Try

        End With

        Return nota

    End Function


#End Region


End Class
