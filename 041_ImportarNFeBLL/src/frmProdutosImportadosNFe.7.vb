' Registers products from an imported NF-e item grid (dgvProdutos) into the product catalogue,
' either for the one selected row or for every row marked for registration. For each row it checks
' the CST against the company's PrefixoNFe setting, gets a new code from NovoCodigoProduto, and
' rescales quantity and unit price by the package quantity. It then fills a PRODUTO from the grid
' cells and form-level rates and saves it through AdicionarProdutoBo. After a successful save it
' links the new code to the supplier's item code through VincularProduto, unless dvProdutosVinculo
' already holds that link, and writes a KeyLog entry. Form fields such as qRowSelecionada,
' lastChangedRowIndex, retorno, _produto, dv and dvProdutosVinculo are shared with the rest of the
' form, and the Finally block reloads links and resets that state whenever the Try is left.
Imports System.Math
Imports NFe.Classes
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Solar.Fiscal
Imports Key.LOG
Imports Key.Entidades
Imports Key.BLL
Imports Cadastro.BLL
Imports ImportarNFe.Entidades
Imports Extencoes_Solar.Solar.Extencao.Criptografar
Imports Extencoes_Solar.Solar.Extencao.ExtencaoNFe
Imports Key.Funcoes
Imports VIew.Cadastros
Partial Public Class frmProdutosImportadosNFe
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' With massa False it works on the row at qRowSelecionada, but only when lastChangedRowIndex
    ''' is not -1; with massa True it walks the whole grid. The result of the last save, or False
    ''' from the CST check, is left in retorno, and errors are shown in a dialog instead of being
    ''' thrown to the caller.
    ''' </summary>
    Public Sub CadastrarProduto(Optional massa As Boolean = False)
        Try
            ' A fresh business object is created on each call, and the Finally block sets it back
            ' to Nothing, so it is never carried from one call to the next.
            _AdicionarNovoProduto = New AdicionarProdutoBo
            If Not massa Then
                ' lastChangedRowIndex works only as a gate, and the row actually read is
                ' qRowSelecionada. Because Finally resets the gate to -1, a second single-row call
                ' does nothing until the form sets it again.
                If lastChangedRowIndex <> -1 Then
                    Dim dt As DataTable

                    ' Val of a blank or non-numeric PrefixoNFe is 0, so that setting also falls
                    ' into this check.
                    If Val(DadosEmpresaLogada.PrefixoNFe) <= 1 Then
                        ' Any CST below 100 stops the import with a message asking for CSOSN-style
                        ' codes. For example, 060 gives 60 and a blank cell gives Val 0, so both
                        ' are stopped, while 102 passes.
                        If Val(dgvProdutos.Rows(qRowSelecionada).Cells("CST").Value.ToString().Trim) < 100 Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos continuar com a Importação até que resolva algumas questões.", "Cadastros de Produtos devem ser feitos sob o Enfoque do Declarante, ou seja, se sua empresa é do SIMPLES NACIONAL, não se deve cadastrar produtos utilizando Situação Tributária (ST) e sim (CSOSN) Código de Situação da Operação do Simples Nacional" & vbCrLf &
                                                                             "Os valores esperados para o campo CST devem estar selelhantes aos que seguem 102,103,202,203,400,500,900 etc...", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            retorno = False
                            Exit Sub
                        End If
                    End If

                    ' ultimoProduto is zeroed before NovoCodigoProduto runs and is read right
                    ' after it as the new product code, which is written both to the grid's CProd
                    ' cell and to the entity.
                    _produto = New PRODUTO
                    ultimoProduto = 0
                    NovoCodigoProduto()
                    dgvProdutos.Rows(qRowSelecionada).Cells("CProd").Value = ultimoProduto
                    _produto.CProd = ultimoProduto
                    ' Group, subgroup and section fall back to 1 when the cell's Val is 0 or
                    ' below. For example, a blank or "0" CGru gives 1, while "7" gives 7. The type
                    ' is then fixed to "M".
                    _produto.CGru = If((Val(dgvProdutos.Rows(qRowSelecionada).Cells("CGru").Value.ToString().Trim) > 0), Val(dgvProdutos.Rows(qRowSelecionada).Cells("CGru").Value.ToString().Trim), 1)
                    _produto.CSub = If((Val(dgvProdutos.Rows(qRowSelecionada).Cells("CSub").Value.ToString().Trim) > 0), Val(dgvProdutos.Rows(qRowSelecionada).Cells("CSub").Value.ToString().Trim), 1)
                    _produto.CSec = If((Val(dgvProdutos.Rows(qRowSelecionada).Cells("CSec").Value.ToString().Trim) > 0), Val(dgvProdutos.Rows(qRowSelecionada).Cells("CSec").Value.ToString().Trim), 1)
                    _produto.Tipo = "M"
                    ' The name is trimmed, passed through ExtencaoSolar.Left with 255 and
                    ' upper-cased. The Ref cell fills both Ref and Original.
                    _produto.NProd = ExtencaoSolar.Left(dgvProdutos.Rows(qRowSelecionada).Cells("NProd").Value.ToString().Trim, 255).ToUpper 'nome
                    _produto.Un = dgvProdutos.Rows(qRowSelecionada).Cells("UN").Value.ToString().Trim
                    _produto.Ref = dgvProdutos.Rows(qRowSelecionada).Cells("Ref").Value.ToString().Trim
                    _produto.Original = dgvProdutos.Rows(qRowSelecionada).Cells("Ref").Value.ToString().Trim
                    ' QMinimo is read from qCOM before the package rescaling below, so it keeps
                    ' the quantity as it was in the item row.
                    _produto.QMinimo = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("qCOM").Value.ToString().Trim), 2)

                    ' A non-numeric or empty QEmb is replaced with the text "1,00", one unit per
                    ' package, before FormatNumber and the CDbl test below read it back from the
                    ' cell.
                    Dim strQEmb As String = dgvProdutos.Rows(qRowSelecionada).Cells("QEmb").Value.ToString().Trim
                    If Not IsNumeric(strQEmb) Then strQEmb = "1,00"

                    dgvProdutos.Rows(qRowSelecionada).Cells("QEmb").Value = FormatNumber(strQEmb, 2)

                    ' Only a package size above 1 rescales the row: quantity is multiplied and
                    ' unit price divided by QEmb, so the line total stays the same. Example: qCOM
                    ' 2, QEmb 12 and vUnCom 60 give qCOM 24.0000, Qtrib 24.0000, vUnCom 5 (kept to
                    ' 10 decimals) and VUnTrib 5.0000, and 2 x 60 = 24 x 5 = 120. The grid cells
                    ' are overwritten, so the later steps read the rescaled values.
                    If (CDbl(dgvProdutos.Rows(qRowSelecionada).Cells("QEmb").Value) > 1) Then
                        dgvProdutos.Rows(qRowSelecionada).Cells("qCOM").Value = FormatNumber(CDbl(dgvProdutos.Rows(qRowSelecionada).Cells("qCOM").Value) * CDbl(dgvProdutos.Rows(qRowSelecionada).Cells("QEmb").Value), 4)
                        dgvProdutos.Rows(qRowSelecionada).Cells("Qtrib").Value = FormatNumber(dgvProdutos.Rows(qRowSelecionada).Cells("qCOM").Value, 4)
                        dgvProdutos.Rows(qRowSelecionada).Cells("vUnCom").Value = FormatNumber(CDbl(dgvProdutos.Rows(qRowSelecionada).Cells("vUnCom").Value) / CDbl(dgvProdutos.Rows(qRowSelecionada).Cells("QEmb").Value), 10)
                        dgvProdutos.Rows(qRowSelecionada).Cells("VUnTrib").Value = FormatNumber(CDbl(dgvProdutos.Rows(qRowSelecionada).Cells("vUnCom").Value), 4)
                    End If

                    ' QEmb is read again after formatting. Every price field (Fabrica, CMC, CMV,
                    ' Venda, VVista, VMinimo) starts at the unit price rounded to two places, for
                    ' example 5.00 in the case above.
                    _produto.QEmb = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("QEmb").Value.ToString().Trim), 2)
                    _produto.Fabrica = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnTrib").Value.ToString().Trim), 2)
                    _produto.CMC = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnTrib").Value.ToString().Trim), 2)
                    _produto.CMV = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnTrib").Value.ToString().Trim), 2)
                    _produto.Venda = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnTrib").Value.ToString().Trim), 2)
                    _produto.VVista = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnTrib").Value.ToString().Trim), 2)
                    _produto.VMinimo = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnTrib").Value.ToString().Trim), 2)
                    ' ClFisc and ORIG_MERC both come from the orig cell: ClFisc keeps the text and
                    ' ORIG_MERC its Val. CBarra and Espe take the commercial and taxable EAN
                    ' cells.
                    _produto.ClFisc = dgvProdutos.Rows(qRowSelecionada).Cells("orig").Value.ToString().Trim
                    _produto.CBarra = dgvProdutos.Rows(qRowSelecionada).Cells("cEAN").Value.ToString().Trim
                    _produto.Espe = dgvProdutos.Rows(qRowSelecionada).Cells("cEANTrib").Value.ToString().Trim
                    ' The registration date is today's short date. CCliFor is set to idPessoa, the
                    ' same id used in the link filter after the save.
                    _produto.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _produto.CCliFor = idPessoa

                    ' CSTCad is used only when it equals the item's CST passed through ZeroFill
                    ' with width 3; otherwise the item's CST is used. Both branches store a value
                    ' passed through ZeroFill with width 3.
                    If dgvProdutos.Rows(qRowSelecionada).Cells("CSTCad").Value.ToString().Trim = ZeroFill(dgvProdutos.Rows(qRowSelecionada).Cells("CST").Value.ToString().Trim, 3) Then
                        _produto.CST = ZeroFill(dgvProdutos.Rows(qRowSelecionada).Cells("CSTCad").Value.ToString().Trim, 3)
                    Else
                        _produto.CST = ZeroFill(dgvProdutos.Rows(qRowSelecionada).Cells("CST").Value.ToString().Trim, 3)
                    End If

                    _produto.UNC = dgvProdutos.Rows(qRowSelecionada).Cells("uTrib").Value.ToString().Trim
                    _produto.RETVD = dgvProdutos.Rows(qRowSelecionada).Cells("CEST").Value.ToString().Trim
                    _produto.NCM = dgvProdutos.Rows(qRowSelecionada).Cells("NCM").Value.ToString().Trim
                    ' PIS takes the form's default _CSTPADRAOpIS and COFINS copies that same code.
                    ' The IPI CST is fixed at 999.
                    _produto.CSTPIS = _CSTPADRAOpIS
                    _produto.CSTCOFINS = _produto.CSTPIS
                    _produto.CSTIPI = "999"

                    ' For CST 20, both the internal and external ICMS bases come from the Dados
                    ' column of the first dv row with CHAVE = 125, read through isNumero. When
                    ' there is no such row, or for any other CST, both bases are 100.
                    If Val(_produto.CST) = 20 Then

                        filtro = "CHAVE = 125"
                        dv.RowFilter = filtro

                        If dv.Count > 0 Then
                            _produto.BCICMS_EXT = isNumero(dv.Item(0).Row.Item("Dados").ToString())
                            _produto.BCICMS_INT = isNumero(dv.Item(0).Row.Item("Dados").ToString())

                        Else
                            _produto.BCICMS_INT = 100
                            _produto.BCICMS_EXT = 100
                        End If

                    Else
                        _produto.BCICMS_INT = 100
                        _produto.BCICMS_EXT = 100
                    End If

                    _produto.ORIG_MERC = Val(dgvProdutos.Rows(qRowSelecionada).Cells("orig").Value.ToString().Trim)
                    ' The purchase ICMS and IPI rates come from the item's pICMS and pIPI. AICMSD
                    ' and AICMSDST both take dblICMSUF, a form-level value that is not set in this
                    ' method.
                    _produto.AICMSC = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("pICMS").Value.ToString().Trim), 2)
                    _produto.AIPI = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("pIPI").Value.ToString().Trim), 2)
                    _produto.AICMSD = FormatNumber(dblICMSUF, 2)

                    _produto.AICMSDST = FormatNumber(dblICMSUF, 2)

                    ' The AVenda, AVVista, AVMinimo and AVPromo percentages come from the
                    ' form-level fields dblMAP, dblMAV, dblMin and dblMPromo, so every product
                    ' registered in one run gets the same values.
                    _produto.AVenda = FormatNumber(dblMAP, 2)
                    _produto.AVVista = FormatNumber(dblMAV, 2)
                    _produto.AVMinimo = FormatNumber(dblMin, 2)
                    _produto.AVPromo = FormatNumber(dblMPromo, 2)

                    ' ART and AFx come from the item's pRedBCST and pICMSST, and AIF comes from
                    ' the form-level dblASimples.
                    _produto.ART = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("pRedBCST").Value.ToString().Trim), 2)
                    _produto.AFx = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("pICMSST").Value.ToString().Trim), 2)
                    _produto.AIF = FormatNumber(dblASimples, 2)
                    ' The discount percent is vDesc divided by vUnCom, times 100, using vUnCom as
                    ' rewritten above. Example: vDesc 3 on vUnCom 60 gives 5.00, but with QEmb 12
                    ' the cell holds 5, so the result is 60.00. ADescV keeps the absolute vDesc.
                    Dim dblTemp As Double = 0
                    'Calculo desconto
                    dblTemp = ((isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value.ToString().Trim) / isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vUnCom").Value.ToString().Trim)) * 100)
                    _produto.ADescC = FormatNumber(dblTemp, 2)
                    _produto.ADescV = FormatNumber(isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vDesc").Value.ToString().Trim), 2)

                    ' The freight percent is vFrete divided by vProd, times 100; for example, 10
                    ' on 200 gives 5.00. vProd is not touched by the package rescaling.
                    Dim dblTemp1 As Double = 0

                    'Calculo frete
                    dblTemp1 = ((isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vFrete").Value.ToString().Trim) / isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value.ToString().Trim)) * 100)
                    _produto.AFrete = FormatNumber(dblTemp1, 2)

                    ' The other-charges percent follows the same rule with vOutro over vProd; for
                    ' example, 4 on 200 gives 2.00.
                    Dim dblTemp2 As Double = 0

                    'Calculo outro
                    dblTemp2 = ((isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vOutro").Value.ToString().Trim) / isNumero(dgvProdutos.Rows(qRowSelecionada).Cells("vProd").Value.ToString().Trim)) * 100)
                    _produto.AOutro = FormatNumber(dblTemp2, 2)

                    ' Fields that get no value from the invoice are set to Nothing. The numeric
                    ' flags below are all 0 except peca, which is 1, and TEmb, T, Peso, Comp and
                    ' Larg are set to empty strings.
                    _produto.APromo = Nothing
                    _produto.DUReaj = Nothing
                    _produto.DUCom = Nothing
                    _produto.DUVen = Nothing
                    _produto.UFabrica = Nothing
                    _produto.UADesc = Nothing
                    _produto.UAFrete = Nothing
                    _produto.UAIPI = Nothing
                    _produto.UFabIPI = Nothing
                    _produto.UCMC = Nothing
                    _produto.UCMV = Nothing
                    _produto.UALucro = Nothing
                    _produto.UVVista = Nothing
                    _produto.UVenda = Nothing
                    _produto.UMED = Nothing
                    _produto.AComis = Nothing
                    _produto.AISS = Nothing
                    _produto.ASTrib = Nothing
                    _produto.Fisico = Nothing
                    _produto.Fiscal = Nothing
                    _produto.FisicoP = Nothing
                    _produto.FiscalP = Nothing
                    _produto.Reserva = Nothing
                    _produto.FabIPI = Nothing
                    _produto.ALucro = Nothing
                    _produto.FabFisc = Nothing
                    _produto.Depos = Nothing
                    _produto.Consig = Nothing
                    _produto.Empres = Nothing
                    _produto.AST = Nothing
                    _produto.NMo = Nothing
                    _produto.ALIQ_ICMS_EXT = Nothing
                    _produto.ALIQ_ICMS_IPI = Nothing
                    _produto.Implem = 0
                    _produto.peca = 1
                    _produto.imobil = 0
                    _produto.Insumo = 0
                    _produto.Desab = 0
                    _produto.Lote = 0
                    _produto.NEstoque = 0
                    _produto.NHabil = 0
                    _produto.Lock = 0
                    _produto.Grade = 0
                    _produto.AComisAP = 0
                    _produto.AComisAV = 0
                    _produto.Indea = 0
                    _produto.Serie = 0
                    _produto.Fator = 0
                    _produto.TEmb = ""
                    _produto.T = ""
                    _produto.Peso = ""
                    _produto.Comp = ""
                    _produto.Larg = ""

                    ' The filled entity is handed to the business object, and the Boolean result
                    ' of AdicionarProduto goes into retorno, which decides whether the link and
                    ' log steps run.
                    _AdicionarNovoProduto._PRODUTO = _produto
                    retorno = _AdicionarNovoProduto.AdicionarProduto

                    If retorno Then
                        dt = New DataTable
                        ' When idPessoa is 0 no lookup is done and dt stays empty, so
                        ' VincularProduto runs. Otherwise the existing link is looked up by person
                        ' id, new code and the supplier's item code from CprodForn, quoted as
                        ' text.
                        If idPessoa > 0 Then
                            filtroDVProdutos = "ID= " & idPessoa & " AND  CPRod = " & ultimoProduto & " AND  CPRodForn ='" & dgvProdutos.Rows(qRowSelecionada).Cells("CprodForn").Value.ToString().Trim & "'"
                            ' The filter is applied only when the view has any rows at all. The
                            ' second Count then checks the filtered rows, and any matches are
                            ' copied into dt.
                            If dvProdutosVinculo.Count > 0 Then
                                dvProdutosVinculo.RowFilter = filtroDVProdutos
                                If dvProdutosVinculo.Count > 0 Then
                                    dt = dvProdutosVinculo.ToTable
                                End If
                            End If
                            ' Clearing the filter gives back the full dvProdutosVinculo view for
                            ' the next lookup and for the rest of the form.
                            dvProdutosVinculo.RowFilter = ""
                        End If
                        ' An empty dt means no link exists yet for this new code and supplier
                        ' item, so one is created.
                        If dt.Rows.Count = 0 Then
                            qRowSelecionada = qRowSelecionada
                            VincularProduto(ultimoProduto, dgvProdutos.Rows(qRowSelecionada).Cells("CprodForn").Value.ToString().Trim)
                        End If

                        _ObterRelacaoProdXML = Nothing
                        GC.Collect()


                        ' The log entry records the new code, the name, the application user, the
                        ' Windows user name and the date and time, and is written under the LOG
                        ' folder of _pathApp. usuariolog joins the user with the date passed
                        ' through PreparaStringNFe. If CProd is Nothing, CProd?.ToString gives
                        ' Nothing, which joins as empty text.
                        _log = New KeyLog
                        'Resgata o usario logado no momento para passa ao log qual usuario esta executando o aplicativo
                        Dim usuariolog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                        'Mensagem especializada que sera gravada no arquivo texto
                        msgLog = "Incluiu novo PRODUTO " & _produto.CProd?.ToString & "--" & _produto.NProd.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        'Grava o arquivo de log
                        _log.Log(_pathApp & "\LOG\", msgLog, usuariolog)
                        _log = Nothing
                        'Destroy Objeto
                        GC.Collect()
                        GC.Collect()

                    End If
                End If
            Else
                ' In bulk mode the progress bar is sized to the grid's row count, but only rows
                ' marked for registration advance it.
                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1
                Pb.Maximum = dgvProdutos.RowCount
                Pb.Visible = True
                Pb.DisplayFormat = "{0}% Incluindo Produtos !!!"
                ' Rows are processed top to bottom, and the loop stops at the first row whose
                ' NProd is blank, so no rows below it are read.
                For i As Integer = 0 To dgvProdutos.RowCount - 1 Step 1
                    If dgvProdutos.Rows(i).Cells("NProd").Value.ToString().Trim = "" Then Exit For
                    ' The CST check runs for each row. A failing row ends the whole loop with
                    ' retorno False, while rows before it stay saved and linked.
                    If Val(DadosEmpresaLogada.PrefixoNFe) <= 1 Then
                        If Val(dgvProdutos.Rows(i).Cells("CST").Value.ToString().Trim) < 100 Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos continuar com a Importação até que resolva algumas questões.", "Cadastros de Produtos devem ser feitos sob o Enfoque do Declarante, ou seja, se sua empresa é do SIMPLES NACIONAL, não se deve cadastrar produtos utilizando Situação Tributária (ST) e sim (CSOSN) Código de Situação da Operação do Simples Nacional" & vbCrLf &
                     "Os valores esperados para o campo CST devem estar selelhantes aos que seguem 102,103,202,203,400,500,900 etc...", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            retorno = False
                            Exit For

                        End If
                    End If
                    ' Only rows whose deletarvinculo cell reads "CADASTRAR PRODUTO" are
                    ' registered. Other rows are skipped without moving the progress bar.
                    If dgvProdutos.Rows(i).Cells("deletarvinculo").Value.ToString().Trim = "CADASTRAR PRODUTO" Then
                        _produto = New PRODUTO
                        ultimoProduto = 0
                        ' Each registered row gets its own code from NovoCodigoProduto, written to
                        ' that row's CProd cell so the grid shows the new code.
                        NovoCodigoProduto()
                        dgvProdutos.Rows(i).Cells("CProd").Value = ultimoProduto
                        _produto.CProd = ultimoProduto

                        ' Same defaults as the single-row branch: a Val of 0 or below gives 1.
                        _produto.CGru = If((Val(dgvProdutos.Rows(i).Cells("CGru").Value.ToString().Trim) > 0), Val(dgvProdutos.Rows(i).Cells("CGru").Value.ToString().Trim), 1)
                        _produto.CSub = If((Val(dgvProdutos.Rows(i).Cells("CSub").Value.ToString().Trim) > 0), Val(dgvProdutos.Rows(i).Cells("CSub").Value.ToString().Trim), 1)
                        _produto.CSec = If((Val(dgvProdutos.Rows(i).Cells("CSec").Value.ToString().Trim) > 0), Val(dgvProdutos.Rows(i).Cells("CSec").Value.ToString().Trim), 1)

                        _produto.Tipo = "M"
                        _produto.NProd = ExtencaoSolar.Left(dgvProdutos.Rows(i).Cells("NProd").Value.ToString().Trim, 255).ToUpper 'nome
                        _produto.Un = dgvProdutos.Rows(i).Cells("UN").Value.ToString().Trim
                        _produto.Ref = dgvProdutos.Rows(i).Cells("Ref").Value.ToString().Trim
                        _produto.Original = dgvProdutos.Rows(i).Cells("Ref").Value.ToString().Trim
                        _produto.QMinimo = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("qCOM").Value.ToString().Trim), 2)

                        ' Package handling is the same as in the single-row branch and rewrites
                        ' this row's qCOM, Qtrib, vUnCom and VUnTrib cells in place.
                        Dim strQEmb As String = dgvProdutos.Rows(i).Cells("QEmb").Value.ToString().Trim
                        If Not IsNumeric(strQEmb) Then strQEmb = "1,00"

                        dgvProdutos.Rows(i).Cells("QEmb").Value = FormatNumber(strQEmb, 2)

                        If (CDbl(dgvProdutos.Rows(i).Cells("QEmb").Value) > 1) Then
                            dgvProdutos.Rows(i).Cells("qCOM").Value = FormatNumber(CDbl(dgvProdutos.Rows(i).Cells("qCOM").Value) * CDbl(dgvProdutos.Rows(i).Cells("QEmb").Value), 4)
                            dgvProdutos.Rows(i).Cells("Qtrib").Value = FormatNumber(dgvProdutos.Rows(i).Cells("qCOM").Value, 4)
                            dgvProdutos.Rows(i).Cells("vUnCom").Value = FormatNumber(CDbl(dgvProdutos.Rows(i).Cells("vUnCom").Value) / CDbl(dgvProdutos.Rows(i).Cells("QEmb").Value), 10)
                            dgvProdutos.Rows(i).Cells("VUnTrib").Value = FormatNumber(CDbl(dgvProdutos.Rows(i).Cells("vUnCom").Value), 4)

                        End If

                        _produto.QEmb = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("qEmb").Value.ToString().Trim), 2)


                        _produto.Fabrica = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vUnTrib").Value.ToString().Trim), 2)
                        _produto.CMC = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vUnTrib").Value.ToString().Trim), 2)
                        _produto.CMV = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vUnTrib").Value.ToString().Trim), 2)
                        _produto.Venda = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vUnTrib").Value.ToString().Trim), 2)
                        _produto.VVista = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vUnTrib").Value.ToString().Trim), 2)
                        _produto.VMinimo = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vUnTrib").Value.ToString().Trim), 2)
                        _produto.ClFisc = dgvProdutos.Rows(i).Cells("orig").Value.ToString().Trim
                        _produto.CBarra = dgvProdutos.Rows(i).Cells("cEAN").Value.ToString().Trim
                        _produto.Espe = dgvProdutos.Rows(i).Cells("cEANTrib").Value.ToString().Trim
                        _produto.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        _produto.CCliFor = idPessoa

                        ' Here the comparison uses the CST text as it is, not its ZeroFill form,
                        ' so CSTCad "060" against CST "60" takes the Else branch. Both branches
                        ' still store a value passed through ZeroFill with width 3.
                        If dgvProdutos.Rows(i).Cells("CSTCad").Value.ToString().Trim = dgvProdutos.Rows(i).Cells("CST").Value.ToString().Trim Then
                            _produto.CST = ZeroFill(dgvProdutos.Rows(i).Cells("CSTCad").Value.ToString().Trim, 3)
                        Else
                            _produto.CST = ZeroFill(dgvProdutos.Rows(i).Cells("CST").Value.ToString().Trim, 3)
                        End If

                        _produto.UNC = dgvProdutos.Rows(i).Cells("uTrib").Value.ToString().Trim
                        _produto.RETVD = dgvProdutos.Rows(i).Cells("CEST").Value.ToString().Trim
                        _produto.NCM = dgvProdutos.Rows(i).Cells("NCM").Value.ToString().Trim
                        ' In this branch COFINS takes its own default, _cstpADRAOcOFINS, instead
                        ' of copying the PIS code.
                        _produto.CSTPIS = _CSTPADRAOpIS
                        _produto.CSTCOFINS = _cstpADRAOcOFINS
                        _produto.CSTIPI = "999"
                        ' Same CST 20 rule as the single-row branch: the CHAVE = 125 row of dv
                        ' gives both ICMS bases, and otherwise both are 100.
                        If Val(_produto.CST) = 20 Then
                            filtro = "CHAVE = 125"
                            dv.RowFilter = filtro
                            If dv.Count > 0 Then
                                _produto.BCICMS_EXT = isNumero(dv.Item(0).Row.Item("Dados").ToString())
                                _produto.BCICMS_INT = isNumero(dv.Item(0).Row.Item("Dados").ToString())
                            Else
                                _produto.BCICMS_INT = 100
                                _produto.BCICMS_EXT = 100
                            End If
                        Else
                            _produto.BCICMS_INT = 100
                            _produto.BCICMS_EXT = 100
                        End If
                        _produto.ORIG_MERC = Val(dgvProdutos.Rows(i).Cells("orig").Value.ToString().Trim)
                        _produto.AICMSC = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("pICMS").Value.ToString().Trim), 2)
                        _produto.AIPI = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("pIPI").Value.ToString().Trim), 2)

                        _produto.AICMSD = FormatNumber(dblICMSUF, 2)
                        _produto.AICMSDST = FormatNumber(dblICMSUF, 2)

                        _produto.AVenda = FormatNumber(dblMAP, 2)
                        _produto.AVVista = FormatNumber(dblMAV, 2)
                        _produto.AVMinimo = FormatNumber(dblMin, 2)
                        _produto.AVPromo = FormatNumber(dblMPromo, 2)
                        _produto.ART = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("pRedBCST").Value.ToString().Trim), 2)
                        _produto.AFx = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("pICMSST").Value.ToString().Trim), 2)
                        _produto.AIF = FormatNumber(dblASimples, 2)
                        ' The discount, freight and other-charges percentages are computed as in
                        ' the single-row branch, from this row's already rescaled cells.
                        Dim dblTemp As Double = 0
                        'Calculo desconto
                        dblTemp = ((isNumero(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString().Trim) / isNumero(dgvProdutos.Rows(i).Cells("vUnCom").Value.ToString().Trim)) * 100)
                        _produto.ADescC = FormatNumber(dblTemp, 2)
                        _produto.ADescV = FormatNumber(isNumero(dgvProdutos.Rows(i).Cells("vDesc").Value.ToString().Trim), 2)

                        Dim dblTemp1 As Double = 0

                        'Calculo frete
                        dblTemp1 = ((isNumero(dgvProdutos.Rows(i).Cells("vFrete").Value.ToString().Trim) / isNumero(dgvProdutos.Rows(i).Cells("vProd").Value.ToString().Trim)) * 100)
                        _produto.AFrete = FormatNumber(dblTemp1, 2)

                        Dim dblTemp2 As Double = 0

                        'Calculo outro
                        dblTemp2 = ((isNumero(dgvProdutos.Rows(i).Cells("vOutro").Value.ToString().Trim) / isNumero(dgvProdutos.Rows(i).Cells("vProd").Value.ToString().Trim)) * 100)
                        _produto.AOutro = FormatNumber(dblTemp2, 2)

                        _produto.APromo = Nothing
                        _produto.DUReaj = Nothing
                        _produto.DUCom = Nothing
                        _produto.DUVen = Nothing
                        _produto.UFabrica = Nothing
                        _produto.UADesc = Nothing
                        _produto.UAFrete = Nothing
                        _produto.UAIPI = Nothing
                        _produto.UFabIPI = Nothing
                        _produto.UCMC = Nothing
                        _produto.UCMV = Nothing
                        _produto.UALucro = Nothing
                        _produto.UVVista = Nothing
                        _produto.UVenda = Nothing
                        _produto.UMED = Nothing
                        _produto.AComis = Nothing
                        _produto.AISS = Nothing
                        _produto.ASTrib = Nothing
                        _produto.Fisico = Nothing
                        _produto.Fiscal = Nothing
                        _produto.FisicoP = Nothing
                        _produto.FiscalP = Nothing
                        _produto.Reserva = Nothing
                        _produto.FabIPI = Nothing
                        _produto.ALucro = Nothing
                        _produto.FabFisc = Nothing
                        _produto.Depos = Nothing
                        _produto.Consig = Nothing
                        _produto.Empres = Nothing
                        _produto.AST = Nothing
                        _produto.NMo = Nothing
                        _produto.ALIQ_ICMS_EXT = Nothing
                        _produto.ALIQ_ICMS_IPI = Nothing
                        _produto.Implem = 0
                        _produto.peca = 1
                        _produto.imobil = 0
                        _produto.Insumo = 0
                        _produto.Desab = 0
                        _produto.Lote = 0
                        _produto.NEstoque = 0
                        _produto.NHabil = 0
                        _produto.Lock = 0
                        _produto.Grade = 0
                        _produto.AComisAP = 0
                        _produto.AComisAV = 0
                        _produto.Indea = 0
                        _produto.Serie = 0
                        _produto.Fator = 0
                        _produto.TEmb = ""
                        _produto.T = ""
                        _produto.Peso = ""
                        _produto.Comp = ""
                        _produto.Larg = ""

                        ' The save comes before the progress step, so the bar advances for every
                        ' row that is tried, whether or not AdicionarProduto succeeds.
                        _AdicionarNovoProduto._PRODUTO = _produto
                        retorno = _AdicionarNovoProduto.AdicionarProduto

                        ' When the bar is already full it goes back to 0 before PerformStep adds
                        ' the Step of 1.
                        If Pb.Value = Pb.Maximum Then Pb.Value = 0
                        Pb.PerformStep()

                        If retorno Then
                            ' dt is declared inside the loop, so each row starts with an empty
                            ' table and a match found for an earlier row does not stop this row's
                            ' link.
                            Dim dt As New DataTable
                            If idPessoa > 0 Then
                                filtroDVProdutos = "ID= " & idPessoa & " AND CPRod = " & ultimoProduto & " AND CPRodForn ='" & dgvProdutos.Rows(i).Cells("CprodForn").Value.ToString().Trim & "'"

                                If dvProdutosVinculo.Count > 0 Then
                                    dvProdutosVinculo.RowFilter = filtroDVProdutos
                                    If dvProdutosVinculo.Count > 0 Then
                                        dt = dvProdutosVinculo.ToTable
                                    End If

                                End If
                                dvProdutosVinculo.RowFilter = ""

                            End If
                            If dt.Rows.Count = 0 Then
                                ' qRowSelecionada is set to the current row before VincularProduto
                                ' runs, so the shared row index points at the row being linked, as
                                ' it does in the single-row branch.
                                qRowSelecionada = i
                                VincularProduto(ultimoProduto, dgvProdutos.Rows(i).Cells("CprodForn").Value.ToString().Trim)
                            End If
                            _ObterRelacaoProdXML = Nothing

                            GC.Collect()

                            ' Each registered row writes its own log entry in the same format as
                            ' the single-row branch.
                            _log = New KeyLog
                            'Resgata o usario logado no momento para passa ao log qual usuario esta executando o aplicativo
                            Dim usuariolog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)
                            'Mensagem especializada que sera gravada no arquivo texto
                            msgLog = "Incluiu novo PRODUTO " & _produto.CProd?.ToString & "--" & _produto.NProd.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                            'Grava o arquivo de log
                            _log.Log(_pathApp & "\LOG\", msgLog, usuariolog)
                            _log = Nothing
                            'Destroy Objeto
                            GC.Collect()
                            GC.Collect()

                        End If
                    End If



                Next



            End If
        Catch ex As Exception
            ' On any exception the progress bar is reset and hidden and the message is shown.
            ' Return still passes through the Finally block.
            Pb.Value = 0
            Pb.Visible = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Return


        Finally
            ' Runs whenever the Try is left, including after the CST stop and after errors. It
            ' reloads links through CarregaVinculosDV, resets and hides the progress bar, sets the
            ' single-row gate lastChangedRowIndex back to -1, and releases the entity and the
            ' business object.
            CarregaVinculosDV()
            Pb.Value = 0
            Pb.Visible = False
            lastChangedRowIndex = -1
            _produto = Nothing
            _AdicionarNovoProduto = Nothing
            GC.Collect()
        End Try
    End Sub

End Class
