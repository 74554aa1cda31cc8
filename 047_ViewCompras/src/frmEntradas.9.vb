' Builds one entry row for the purchase-entry grid from an item of an imported SEFAZ NF-e XML, and
' looks up a city's IBGE code. The import function reads the XML item from
' `RetornoImportacao.dgvProdutos` at the given index. It checks that item against the registered
' product in `dtProduto` row 0 and the supplier in `dtPessoa`, then resolves the CST through
' `dtConfigGeral`, `dvTodasCST` and the `dtCOI`/`dtCOICFOP` mapping, and picks a CFOP from that
' mapping or from fixed fallbacks. It fills the form-level `rowNew` and sets `dtCST`, `filtro`,
' `strUFNF` and `tenhoProdutoTributado`, so the caller must load those tables and create `rowNew`
' before each call. The IBGE lookup wraps `ObterCodigoIBGEBo` and reports errors only when asked.
Imports Key.Entidades
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Key.LOG
Imports Key.BLL.Seguranca
Imports System.Data.SqlClient
Imports ExportarTabelaExcel.GenericReportWriter
Imports View.Compras.frmModalGlobal
Imports Compras.BLL
Imports Key.BLL.Configuracao
Imports Cadastro.BLL
Imports View.Compras.VIEW.EntradasOperacoes
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Key.BLL
Imports Financeiro.BLL
Imports Key.EmpresaBLL
Imports Cadastro.BLL.ControleImportadorXml
Imports ImportarNFe.BLL
Imports NFe.Classes
Imports NFe.Classes.Informacoes.Detalhe.Tributacao
Imports EmailUnidanfe.BLL
Imports System.Math
Imports Vendas.BLL

Partial Public Class frmEntradas
    Inherits System.Windows.Forms.Form


#Region "Funções"


    ''' <summary>
    ''' Adiciona item ao Grid(Basicamente ja tem os campos primarios preechidos)
    ''' </summary>
    ''' <remarks>Função Utilizada para o processo de Importação de Notas Fiscais XML SEFAZ</remarks> 
    Public Function AdicionaProdutoNoGridImportadoXMLAvulso(indexw As Integer, Optional FIEL As Boolean = False, Optional DGV As DataGridView = Nothing) As Boolean
        ' `retorno` is a form-level field, reset so a failed run never reports the previous call's
        ' success. The early `Exit Function` paths return the function's default False, because
        ' only the final `Return` reads `retorno`.
        retorno = False

        Try
            'Alimentação para Validar se Existe
            If dtProduto.Rows.Count = 0 Then
                ' An empty `dtProduto` means the XML item has no registered product, so the user
                ' is told which row (`indexw`) was skipped and nothing is added.
                frmModalGlobal = New MetroMessageBox("Não iremos incluir o produto da linha " & indexw & " na relação PORQUE...", "O produto em questão não foi encontrado em sua relação de cadastro na base de dados do sistema.", MessageBoxType.Information, MessageBoxButtons.OK)
                frmModalGlobal.ShowDialog()

                Exit Function
            End If

            'Validação se tem NCM
            If dtProduto.Rows(0)("NCM").ToString().Trim() = "" Then
                ' A blank NCM is replaced by a fixed code and written back into `dtProduto`, so
                ' that row keeps the default for any later use.
                dtProduto.Rows(0)("NCM") = "84329000"
            End If

            Dim CFOPSistema As String = ""
            ' The `dtConfigGeral` row whose `CHAVE` is 504 supplies a CST substitute, run through
            ' `ZeroFill(3)`. If that row is missing, `CFOPSistema` stays empty and no substitution
            ' happens.
            Dim CSTDevolucaoVenda As String = "CHAVE = 504"
            Dim dv As New DataView(dtConfigGeral)
            dv.RowFilter = CSTDevolucaoVenda

            If dv.Count > 0 Then
                CFOPSistema = dv(0).Row("Dados").ToString().ZeroFill(3)
            End If

            ' The product CST is left-padded to three characters, e.g. "60" becomes "060" and "0"
            ' becomes "000". With `PrefixoNFe` "1", a configured value above 100 (e.g. "500")
            ' replaces any CST below 100.
            Dim CST_Prod = Right("000" & dtProduto.Rows(0)("CST").ToString(), 3)
            If CFOPSistema.Trim() <> "" Then
                If Val(CFOPSistema.Trim()) > 100 Then
                    If DadosEmpresaLogada.PrefixoNFe.ToString().Trim() = "1" Then
                        If Val(CST_Prod) < 100 Then
                            CST_Prod = CFOPSistema
                        End If
                    End If
                End If
            End If

            ' These checks read the registered CST, not `CST_Prod`, so they can override the
            ' substitution above. Example: prefix 1 and CST "40" gives "090"; CST "60" keeps
            ' "060"; CST "0" keeps "000" or the configured value. With any other prefix, only CSTs
            ' above 90 become "090".
            If Val(DadosEmpresaLogada.PrefixoNFe) = 1 Then
                If Val(dtProduto.Rows(0)("CST").ToString()) > 90 Then
                    CST_Prod = "090"
                ElseIf Val(dtProduto.Rows(0)("CST").ToString()) > 0 AndAlso Val(dtProduto.Rows(0)("CST").ToString()) <> 60 Then
                    CST_Prod = "090"
                End If
            Else
                If Val(dtProduto.Rows(0)("CST").ToString()) > 90 Then
                    CST_Prod = "090"
                End If
            End If

            ' `dtCST` is replaced only when the CST exists in `dvTodasCST`. Otherwise it keeps
            ' whatever table an earlier call left there.
            filtro = "CST = " & CST_Prod
            dvTodasCST.RowFilter = filtro

            If dvTodasCST.Count > 0 Then
                dtCST = dvTodasCST.ToTable
            End If


            'Validacao para o BCICMS_EXT ou BCICMS_INT
            If Not IsNumeric(dtProduto.Rows(0)("BCICMS_EXT")) Then
                dtProduto.Rows(0)("BCICMS_EXT") = 0
            End If

            If Not IsNumeric(dtProduto.Rows(0)("BCICMS_INT")) Then
                dtProduto.Rows(0)("BCICMS_INT") = 0
            End If

            rowNew("CST") = CST_Prod

            Dim contadorCST As Integer = 0
            Dim temCST As Boolean = False

            Dim testaMudaCST As String = rowNew("CST").ToString()

            ' The CFOP mapping is looked up by the operation code in `dtCOI` row 0 plus the
            ' resolved CST. Its CCFOPFE/CCFOPDE columns feed the CFOP choice below.
            filtro = "CCOi = " & CInt(Val(dtCOI.Rows(0)("CCOi"))) & " and CSt like " & "'" & rowNew("CST").ToString() & "'"

            Dim dvCFOP As New DataView(dtCOICFOP)
            dvCFOP.RowFilter = filtro

            ' `contadorCST` starts at zero here, so a missing mapping takes the first branch: CST
            ' becomes "090" and the CFOP text box gets "1949". The filter is not rerun with the
            ' new CST, so `dvCFOP` stays empty.
            If dvCFOP.Count = 0 Then

                If contadorCST = 2 Then
                    coiMaucadastrado = True
                End If

                contadorCST = contadorCST + 1

                If contadorCST = 1 Then
                    temCST = True
                    CST_Prod = "090"
                    rowNew("CST") = CST_Prod
                ElseIf contadorCST = 2 Then
                    CST_Prod = "060"
                    temCST = True
                    rowNew("CST") = CST_Prod
                End If

                Me.txtCFOP.Text = "1949"

            End If

            Dim percBcSTAux As Double = 0.0
            Dim percAliqSTAux As Double = 0.0
            Dim percBcICMSAux As Double = 0.0
            Dim percAliqICMSAux As Double = 0.0

            'Tratamento de CFOP !!!!!!!

            Dim CFOPAux As String = String.Empty

            ' The supplier's UF decides between the out-of-state (CCFOPFE) and in-state (CCFOPDE)
            ' column. A blank UF counts as the company's own state.
            If dtPessoa.Rows.Count > 0 Then
                strUFNF = dtPessoa.Rows(0)("UF").ToString()
                If strUFNF.Trim() = "" Then
                    strUFNF = DadosEmpresaLogada.UF.Trim()
                End If

                If strUFNF <> DadosEmpresaLogada.UF.Trim() Then 'Fora do Estado
                    Try
                        ' When the mapping view is empty, `dvCFOP(0)` throws and the empty `Catch`
                        ' leaves `CFOPAux` blank, so the fallback below applies.
                        If dvCFOP(0).Row("CCFOPFE").ToString().Trim() <> "" Then
                            CFOPAux = dvCFOP(0).Row("CCFOPFE").ToString().Trim()
                        End If
                    Catch ex As Exception

                    End Try
                Else
                    Try
                        If dvCFOP(0).Row("CCFOPDE").ToString().Trim() <> "" Then 'Dentro do Estado
                            CFOPAux = dvCFOP(0).Row("CCFOPDE").ToString().Trim()
                        End If
                    Catch ex As Exception

                    End Try

                End If

                If CFOPAux.Trim() = "" Then
                    ' The fallback uses the registered CST, not the resolved one. Example: CST 60
                    ' from another state gives "2403"; CST 0 from the same state gives "1102".
                    ' Out-of-state codes start with 2, in-state ones with 1.
                    Select Case Val(dtProduto.Rows(0)("CST").ToString())
                        Case Is = 10, 30, 60, 90, 70, 201, 202, 203, 500, 900
                            If strUFNF <> DadosEmpresaLogada.UF.Trim() Then
                                CFOPAux = "2403"
                            Else
                                CFOPAux = "1403"
                            End If
                        Case Else
                            If strUFNF <> DadosEmpresaLogada.UF.Trim() Then
                                CFOPAux = "2102"
                            Else
                                CFOPAux = "1102"
                            End If
                    End Select
                End If

            Else
                ' With no supplier row there is no fallback table, so only the in-state mapping
                ' can supply a CFOP; the state is then taken as the company's.
                Try
                    If dvCFOP(0).Row("CCFOPDE").ToString().Trim() <> "" Then
                        CFOPAux = dvCFOP(0).Row("CCFOPDE").ToString().Trim()
                    End If
                Catch ex As Exception

                End Try
                strUFNF = DadosEmpresaLogada.UF.Trim()
            End If

            ' Reaching here with no CFOP aborts the item with a warning and returns False.
            If CFOPAux.Trim() = "" Then
                frmModalGlobal = New MetroMessageBox("Campo Obrigatório.", "Este campo precisa de um valor válido.!!!", MessageBoxType.Warning, MessageBoxButtons.OK)
                frmModalGlobal.ShowDialog()
                Exit Function
            End If

            If dtProduto.Rows(0)("CST").ToString().Trim() = "" Then
                frmModalGlobal = New MetroMessageBox("Campo Obrigatório.", "Este campo precisa de um valor válido.!!!", MessageBoxType.Warning, MessageBoxButtons.OK)
                frmModalGlobal.ShowDialog()
                Exit Function
            Else
                ' A supplier other than "CONSUMIDOR" with no trade name gets its full name copied
                ' into `Fant` in memory. The warning is informational and the import continues.
                If dtPessoa.Rows(0)("NClifor").ToString() <> "CONSUMIDOR" Then
                    If dtPessoa.Rows(0)("Fant").ToString() = "" Then
                        dtPessoa.Rows(0)("Fant") = dtPessoa.Rows(0)("NClifor").ToString()
                        frmModalGlobal = New MetroMessageBox(Descricao:="Isto é só um aviso !!!", Acao:="Você pode melhorar o cadastro desta pessoa incluindo nele um apelido ou nome fantasia.!!!", botoes:=MessageBoxButtons.OK, tipo:=MessageBoxType.Information)
                        frmModalGlobal.ShowDialog()
                    End If
                End If
            End If

            dvCFOP = Nothing
            GC.Collect()

            'Tratamento Especial para o CST 
            Dim presumidoCreditoOnOff As Boolean = False
            Dim naoCredita As Boolean = True
            Dim CST_NãoLiberaModificacao As Boolean = False

            ' CST 500 is in both lists, but the `ElseIf` means it only sets
            ' `presumidoCreditoOnOff`. `naoCredita` turns False only for 40, 41, 101 and 102.
            If Val(dtProduto.Rows(0)("CST").ToString()) = 10 Or Val(dtProduto.Rows(0)("CST").ToString()) = 30 Or Val(dtProduto.Rows(0)("CST").ToString()) = 60 Or Val(dtProduto.Rows(0)("CST").ToString()) = 70 Or Val(dtProduto.Rows(0)("CST").ToString()) = 90 Or Val(dtProduto.Rows(0)("CST").ToString()) = 201 Or Val(dtProduto.Rows(0)("CST").ToString()) = 202 Or Val(dtProduto.Rows(0)("CST").ToString()) = 203 Or Val(dtProduto.Rows(0)("CST").ToString()) = 500 Or Val(dtProduto.Rows(0)("CST").ToString()) = 900 Then
                presumidoCreditoOnOff = True
            ElseIf Val(dtProduto.Rows(0)("CST").ToString()) = 40 Or Val(dtProduto.Rows(0)("CST").ToString()) = 41 Or Val(dtProduto.Rows(0)("CST").ToString()) = 101 Or Val(dtProduto.Rows(0)("CST").ToString()) = 102 Or Val(dtProduto.Rows(0)("CST").ToString()) = 500 Then
                naoCredita = False
            End If

            Dim redBcIcms As Boolean = False

            ' Only CSTs 20, 120 and 220 mark a reduced ICMS base.
            If Val(dtProduto.Rows(0)("CST").ToString()) = 20 Or Val(dtProduto.Rows(0)("CST").ToString()) = 120 Or Val(dtProduto.Rows(0)("CST").ToString()) = 220 Then
                redBcIcms = True
            End If

            rowNew("CFOP") = CFOPAux
            ' The unit price keeps 10 decimals and falls back to 0 when the cell is not numeric;
            ' most other money fields below are rounded to 2 decimals.
            rowNew("vUnCom") = FormatNumber(If(IsNumeric(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vUnCom").Value.ToString()), CDbl(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vUnCom").Value.ToString()), 0.0), 10)
            rowNew("qCOM") = FormatNumber(If(IsNumeric(CDbl(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("qCOM").Value.ToString())), CDbl(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("qCOM").Value.ToString()), 0.0), 4)
            rowNew("MI") = 0
            rowNew("CMC") = FormatNumber(isNumero(dtProduto.Rows(0)("CMC").ToString()), 2)
            rowNew("ID") = 0
            rowNew("vProd") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vProd").Value.ToString(), 10)
            rowNew("pICMSST") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("pICMSST").Value.ToString(), 2)
            ' The product code is zero-padded to five characters and longer codes keep only their
            ' last five, e.g. "42" becomes "00042" and "123456" becomes "23456".
            rowNew("CProd") = Right("00000" & RetornoImportacao.dgvProdutos.Rows(indexw).Cells("CProd").Value.ToString().Trim(), 5)
            rowNew("Ref") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("Ref").Value.ToString().Trim()
            rowNew("NProd") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("NProd").Value.ToString().Trim()
            rowNew("UN") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("UN").Value.ToString().Trim()

            ' If the XML unit price differs from the registered factory price, the XML price
            ' rounded to 2 decimals wins. Example: 12.3456789 against 12.35 differ, so "12,35" is
            ' stored from the XML value.
            If isNumero(rowNew("vUnCom").ToString()) <> isNumero(dtProduto.Rows(0)("Fabrica").ToString.Trim()) Then
                rowNew("Fabrica") = FormatNumber(CDbl(rowNew("vUnCom")), 2)
            Else
                rowNew("Fabrica") = FormatNumber(isNumero(dtProduto.Rows(0)("Fabrica").ToString.Trim()), 2)
            End If

            rowNew("vDesc") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vDesc").Value.ToString(), 2)
            rowNew("QEmb") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("QEmb").Value.ToString(), 2)
            rowNew("CUSTO") = 0
            rowNew("LUCRO") = 0


            'Calculo do lucro Real
            If Val(DadosEmpresaLogada.PrefixoNFe) <= 1 Then
                ' With `PrefixoNFe` 0 or 1 no ICMS base or value is taken from the XML, whatever
                ' the CST.
                rowNew("vBC") = "0,00"
                rowNew("vICMS") = "0,00"
            Else
                ' Otherwise only the final CSTs 000, 010, 020 and 070 carry the XML ICMS base and
                ' value and flag `tenhoProdutoTributado`. For example, "060" under prefix 3 stores
                ' zeros.
                If Val(rowNew("CST")) <> 0 AndAlso Val(rowNew("CST")) <> 20 AndAlso Val(rowNew("CST")) <> 10 AndAlso Val(rowNew("CST")) <> 70 Then
                    rowNew("vBC") = "0,00"
                    rowNew("vICMS") = "0,00"
                Else
                    tenhoProdutoTributado = True
                    rowNew("vBC") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vBC").Value.ToString(), 2)
                    rowNew("vICMS") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vICMS").Value.ToString(), 2)
                End If
            End If

            rowNew("pRedBCST") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("pRedBCST").Value.ToString(), 2)
            rowNew("vICMSST") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vICMSST").Value.ToString(), 2)
            rowNew("pICMS") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("pICMS").Value.ToString(), 2)
            rowNew("vBCST") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vBCST").Value.ToString(), 2)
            rowNew("pRedBC") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("pRedBC").Value.ToString(), 2)
            rowNew("vBCIPI") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vBCIPI").Value.ToString(), 2)
            rowNew("vIPI") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vIPI").Value.ToString(), 2)
            rowNew("pIPI") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("pIPI").Value.ToString(), 2)
            rowNew("vFrete") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vFrete").Value.ToString(), 2)
            rowNew("vSeg") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vSeg").Value.ToString(), 2)
            rowNew("vOutro") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vOutro").Value.ToString(), 2)
            rowNew("VUnTrib") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("VUnTrib").Value.ToString(), 2)
            rowNew("qTrib") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("qTrib").Value.ToString(), 2)
            rowNew("vTotTrib") = 0
            rowNew("NCM") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("NCM").Value.ToString()
            rowNew("CEST") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("CEST").Value.ToString()
            rowNew("ANP") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("ANP").Value.ToString()
            rowNew("qUnid") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("qUnid").Value.ToString()
            rowNew("vUnid") = FormatNumber(RetornoImportacao.dgvProdutos.Rows(indexw).Cells("vUnid").Value.ToString(), 2)
            rowNew("cEnq") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("cEnq").Value.ToString()
            ' PIS/COFINS situation codes are copied as text, while their bases, rates and values
            ' are always stored as zero.
            rowNew("cstCOFINS") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("cstCOFINS").Value.ToString()
            rowNew("cstPIs") = RetornoImportacao.dgvProdutos.Rows(indexw).Cells("cstPIs").Value.ToString()
            rowNew("vBCPis") = FormatNumber(0.0, 2)
            rowNew("pPis") = FormatNumber(0.0, 2)
            rowNew("VPis") = FormatNumber(0.0, 2)
            rowNew("vBCCOFINS") = FormatNumber(0.0, 2)
            rowNew("pCOFINS") = FormatNumber(0.0, 2)
            rowNew("vCOFINS") = FormatNumber(0.0, 2)


            'Novos campos
            rowNew("vBCUFDest") = FormatNumber(0, 2)
            ' The interstate destination/FCP fields are always zeroed for imported items.
            rowNew("pFCPUFDest") = FormatNumber(0, 2)
            rowNew("pICMSUFDest") = FormatNumber(0, 2)
            rowNew("pICMSInter") = FormatNumber(0, 2)
            rowNew("pICMSInterPart") = FormatNumber(0, 2)
            rowNew("vFCPUFDest") = FormatNumber(0, 2)
            rowNew("vICMSUFRemet") = FormatNumber(0, 2)

            retorno = True

        Catch ex As Exception
            ' The log line joins the origin, message and stack trace, then the user code and name,
            ' the OS user and a timestamp with pipes. It goes under `_pathApp\LOG\`. `retorno`
            ' stays False, so the caller sees a failure.
            _log = New KeyLog
            Dim modulo As String = "Erros View.Compras"
            msgLog = "Erro Origem AdicionarProdutosNoGridImportarXML" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Now(), DateFormat.GeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, modulo)
            _log = Nothing
            GC.Collect()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MessageBoxType.Warning, MessageBoxButtons.OK)
            frmModalGlobal.ShowDialog()
        Finally
            ' `Finally` also runs on every `Exit Function`, so the New button is re-enabled
            ' whether the item was added, rejected or failed.
            If btnNovo.Enabled = False Then
                btnNovo.Enabled = True
            End If
        End Try

        Return retorno
    End Function


#End Region

#Region "Dados do IBGE"

    ''' <remarks>Retorna o Código IBGE da Cidade</remarks> 
    Private Function CarregaDadosIBGE(strUF As String, strCidade As String, Optional ocultarMensagem As Boolean = True) As String
        ' Returns the trimmed `CCid` of the IBGE entity for the given UF and city. It returns
        ' `Nothing` when either argument is blank, and an empty string when nothing is found or
        ' the lookup fails.
        Dim entidadeIBGE As CLI_IBGE
        Dim strCodigoIBGE As String = ""


        Try
            ' A `Nothing` argument makes `Trim` throw, which the outer `Catch` turns into an
            ' empty-string result instead of `Nothing`.
            If strUF.Trim() = "" Then Return Nothing
            If strCidade.Trim() = "" Then Return Nothing


            Try
                ' A fresh business object is created on each call and kept in the form-level
                ' `ObterDadosCidadesIBGE` field. Both arguments are trimmed, and an empty third
                ' argument is passed.
                ObterDadosCidadesIBGE = New ObterCodigoIBGEBo

                entidadeIBGE = ObterDadosCidadesIBGE.ObterCodigoIBGE(strUF.Trim(), strCidade.Trim(), "")


                If entidadeIBGE IsNot Nothing Then

                    strCodigoIBGE = entidadeIBGE.CCid.Trim()

                End If

            Catch exIBGE As ObterCodigoIBGEExceprions

                ' The lookup's own exception type is handled here so that other errors still reach
                ' the outer handler. With the default `ocultarMensagem` = True, both failures are
                ' silent.
                If ocultarMensagem = False Then
                    frmModalGlobal = New MetroMessageBox("Erro Dados IBGE", "Problemas em Carregar Dados do IBGE", MessageBoxType.Warning, MessageBoxButtons.OK)
                    frmModalGlobal.ShowDialog()
                End If

            End Try

        Catch ex As Exception
            If ocultarMensagem = False Then
                frmModalGlobal = New MetroMessageBox("Erro Dados IBGE", ex.Message, MessageBoxType.Warning, MessageBoxButtons.OK)
                frmModalGlobal.ShowDialog()
            End If
        End Try

        ' On any handled failure this is still the initial empty string, because `strCodigoIBGE`
        ' is only set after a non-`Nothing` entity is returned.
        Return strCodigoIBGE
    End Function

#End Region

End Class
