' Imports an NF-e XML into the purchase-entry form. ImportaNfe first loads the document, fills the
' header fields and the access key, and walks the items to add up the IPI bases and ICMS-ST
' amounts. It then makes the user choose an internal operation, finds or registers the issuer,
' and, when the operation and the financial box allow it, builds installments from the invoice's
' duplicates. Additional notes go to a new observation form, and the carrier is found or
' registered before an optional freight entry with its transport document number. Last, the
' protocol is parsed, the product import dialog runs, each accepted product is added to
' dtProdutosDGV, and the total boxes are filled. GoTo labels repeat the person and carrier lookups
' after a registration, and the Finally block resets the progress bar and rechecks the product
' grid on every exit, Exit Sub included.
Imports Cadastro.BLL
Imports Compras.BLL
Imports Key.BLL
Imports View.Compras.oFormFrete
Imports ImportarNFe.BLL
Imports NFe.Classes.Informacoes.Detalhe
Imports NFe.Classes.Informacoes.Detalhe.ProdutoServico
Imports NFe.Classes
Imports NFe.Classes.Informacoes
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports DFe.Utils
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades
Imports System.Net.Mail
Imports EmailUnidanfe.BLL
Imports Solar.Core
Imports Solar.Fiscal
Imports Vendas.BLL
Imports Cadastro
Imports NFe.Classes.Informacoes.Total
Imports NFe.Classes.Informacoes.Detalhe.Tributacao
Imports Key.Entidades
Imports Solar.Form

Partial Public Class frmEntradas

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sCaminProt is the path of the XML file on disk. It is used three times: to load the NFe, to
    ''' cut out the infProt block, and as the download path handed to the import dialog.
    ''' </summary>
    Sub ImportaNfe(sCaminProt As String)
        ' iNFe is a form-level field and is replaced by what CarregarNFDeXML returns. Later steps
        ' and the import dialog all read this one instance.
        iNFe = New NFe.Classes.NFe()
        Try

            iNFe = CarregarNFDeXML(iNFe, sCaminProt)
            ' When the XML has no ide group, everything below is skipped, and only the Finally
            ' cleanup runs.
            If iNFe.infNFe.ide IsNot Nothing Then
                txtSerie.Text = iNFe.infNFe.ide.serie
                txtDoc.Text = iNFe.infNFe.ide.nNF
                ' dhEmi is turned to text and back into a short date, so only the date part of the
                ' emission timestamp reaches the picker. The movement date is always today.
                dtEmis.Value = FormatDateTime(iNFe.infNFe.ide.dhEmi.ToString, DateFormat.ShortDate)
                dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                'Mostrar a chave da NFe
                sChaveNfe = ObterChaveNFe.ChaveNFe(iNFe).ToString.Trim
                txtChaveEditar.Text = sChaveNfe.Trim()
                ' Only the NF-e model sets the type combo to index 0. Any other model leaves the
                ' user's current choice unchanged.
                If iNFe.infNFe.ide.mod = DFe.Classes.Flags.ModeloDocumento.NFe Then
                    'NF-e
                    cboTipo.SelectedIndex = 0
                End If
                'Dados do Total
                Dim totais As New ICMSTot
                With totais
                    ' Each figure here is a plain sum over the items, not the XML's own total
                    ' group. For example, items with vProd 100 and 50 and vDesc 10 and 0 give
                    ' vProd 150, vDesc 10 and vNF 140.
                    .vProd = (From p In iNFe.infNFe.det Select p.prod.vProd).Sum()
                    .vNF = (From p In iNFe.infNFe.det Select p.prod.vProd).Sum() - (From p In iNFe.infNFe.det Select p.prod.vDesc).Sum
                    .vDesc = (From p In iNFe.infNFe.det Select p.prod.vDesc).Sum
                    .vSeg = (From p In iNFe.infNFe.det Select p.prod.vSeg).Sum
                    .vOutro = (From p In iNFe.infNFe.det Select p.prod.vOutro).Sum
                    .vFrete = (From p In iNFe.infNFe.det Select p.prod.vFrete).Sum
                    .vTotTrib = (From p In iNFe.infNFe.det Select p.imposto.vTotTrib).Sum
                End With

                Dim vBCIPI As Double = 0
                ' A scratch IPITrib instance is used as a pair of accumulators while the items are
                ' walked. Its vIPI keeps growing, but its vBC is overwritten with each item's
                ' base.
                With New NFe.Classes.Informacoes.Detalhe.Tributacao.Federal.IPITrib
                    .vBC = 0
                    .vIPI = 0

                    Dim zdzd As Double

                    ' An item with no IPI or no ICMS group throws on the GetType call. Each Try
                    ' catches that, so such items add nothing, and the loop moves on to the next
                    ' item.
                    For Each det As NFe.Classes.Informacoes.Detalhe.det In iNFe.infNFe.det
                        Try
                            If det.imposto.IPI.TipoIPI.GetType = GetType(NFe.Classes.Informacoes.Detalhe.Tributacao.Federal.IPITrib) Then
                                .vBC = CType(det.imposto.IPI.TipoIPI, NFe.Classes.Informacoes.Detalhe.Tributacao.Federal.IPITrib).vBC
                                .vIPI += CType(det.imposto.IPI.TipoIPI, NFe.Classes.Informacoes.Detalhe.Tributacao.Federal.IPITrib).vIPI
                                Try

                                    ' zdzd keeps the running base before the current item's vBC is
                                    ' loaded, and the two are then added together. For example,
                                    ' bases of 100 and 50 leave vBCIPI at 100 and then 150, which
                                    ' is later shown in txtvBC_IPIT.
                                    zdzd = vBCIPI
                                    vBCIPI = Convert.ToDouble(.vBC)
                                    vBCIPI = vBCIPI + zdzd
                                Catch ex As Exception
                                    vBCIPI = vBCIPI + 0

                                End Try
                            End If

                        Catch ex As Exception
                            vBCIPI = vBCIPI + 0
                            'Nada
                        End Try


                        Try

                            ' Each ICMS situation class gets its own Try. A cast that fails for
                            ' one class does not stop the checks for the other classes on the same
                            ' item.
                            If det.imposto.ICMS.TipoICMS.GetType = GetType(NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS10) Then
                                totais.vBCST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS10).vBCST
                                totais.vST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS10).vICMSST
                            End If
                        Catch ex As Exception
                            totais.vBCST += 0
                            totais.vST += 0
                        End Try
                        Try

                            If det.imposto.ICMS.TipoICMS.GetType = GetType(NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS30) Then
                                totais.vBCST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS30).vBCST
                                totais.vST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS30).vICMSST
                            End If
                        Catch ex As Exception
                            totais.vBCST += 0
                            totais.vST += 0
                        End Try
                        Try

                            If det.imposto.ICMS.TipoICMS.GetType = GetType(NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS70) Then
                                totais.vBCST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS70).vBCST
                                totais.vST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS70).vICMSST
                            End If
                        Catch ex As Exception
                            totais.vBCST += 0
                            totais.vST += 0
                        End Try
                        Try

                            If det.imposto.ICMS.TipoICMS.GetType = GetType(NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS90) Then
                                ' For ICMS90 the ST base is optional. It is added, together with
                                ' its ICMS-ST value, only when vBCST is present and
                                ' ExtencaoSolar.isNumero rates it above zero.
                                If CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS90).vBCST IsNot Nothing Then
                                    If ExtencaoSolar.isNumero(CStr(CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS90).vBCST.Value)) > 0.0 Then
                                        totais.vBCST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS90).vBCST.Value
                                        totais.vST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMS90).vICMSST.Value
                                    End If
                                End If
                            End If

                        Catch ex As Exception
                            totais.vBCST += 0
                            totais.vST += 0
                        End Try
                        Try

                            If det.imposto.ICMS.TipoICMS.GetType = GetType(NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN201) Then
                                totais.vBCST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN201).vBCST
                                totais.vST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN201).vICMSST
                            End If
                        Catch ex As Exception
                            totais.vBCST += 0
                            totais.vST += 0
                        End Try
                        Try

                            If det.imposto.ICMS.TipoICMS.GetType = GetType(NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN202) Then
                                totais.vBCST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN202).vBCST
                                totais.vST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN202).vICMSST
                            End If
                        Catch ex As Exception
                            totais.vBCST += 0
                            totais.vST += 0
                        End Try
                        Try

                            If det.imposto.ICMS.TipoICMS.GetType = GetType(NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN900) Then
                                ' ICMSSN900 follows the same rule as ICMS90: the base and value
                                ' are added only when an ST base is present and rated above zero.
                                If CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN900).vBCST IsNot Nothing Then
                                    If ExtencaoSolar.isNumero(CStr(CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN900).vBCST.Value)) > 0.0 Then
                                        totais.vBCST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN900).vBCST.Value
                                        totais.vST += CType(det.imposto.ICMS.TipoICMS, NFe.Classes.Informacoes.Detalhe.Tributacao.Estadual.ICMSSN900).vICMSST.Value
                                    End If
                                End If
                            End If

                        Catch ex As Exception
                            totais.vBCST += 0
                            totais.vST += 0
                        End Try
                    Next

                End With

                Dim zszs As Double = 0
PesquisaCOI:
                'Verificar se quer inserir CFOP de acordo com a sua cidade
                If dtCOI IsNot Nothing Then
                    If dtCOI.Rows.Count > 0 Then
                        dtCOI = Nothing
                    End If
                End If

                Dim intA As Integer = 0

                ' The loop ends only when cboCOi holds a usable operation. A blank box, or one
                ' whose numeric part is negative, counts as a failed try. On the fourth failure
                ' intA reaches 4, the form is cleared through btnLimpar_Click, and the import is
                ' abandoned.
                Do While 0 = 0
                    frmModalGlobal = New MetroMessageBox("Defina a Operação Interna.", "Informe a operação interna para iniciar. !!", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                    ChamaFormPesquisaCOI(False)
                    If cboCOi.Text.Trim() = "" OrElse Val(cboCOi.Text.Trim().PegaNUmerodeumaString()) < 0 Then
                        intA = intA + 1
                        If intA > 3 Then
                            frmModalGlobal = New MetroMessageBox("Está ficando cansativo não ?", "Vamos deixar você tentar novamente mais tarde.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                            btnLimpar_Click(Nothing, Nothing)
                            Exit Sub
                        End If
                    Else
                        Exit Do
                    End If
                Loop

DadosDaPessoa:
                ' The issuer is identified by its CNPJ, or by its CPF when there is no CNPJ, and
                ' its state registration is sent along when it has one.
                Dim vCNPJCPF As String = ""
                If iNFe.infNFe.emit.CNPJ IsNot Nothing Then
                    vCNPJCPF = iNFe.infNFe.emit.CNPJ
                Else
                    vCNPJCPF = iNFe.infNFe.emit.CPF
                End If
                Dim vIE As String = ""
                If iNFe.infNFe.emit.IE IsNot Nothing Then
                    vIE = iNFe.infNFe.emit.IE
                End If
                Dim vNome As String = ""
                If iNFe.infNFe.emit.xNome IsNot Nothing Then
                    vNome = iNFe.infNFe.emit.xNome
                End If
                DadosPessoaRapido(0, "", "", vCNPJCPF, vIE)

                ' When no person is found, CadastrarPessoa runs and control jumps back to
                ' DadosDaPessoa to search again. It keeps doing this until dtPessoa returns a row.
                If dtPessoa.Rows.Count = 0 Then
                    CadastrarPessoa()
                    GoTo DadosDaPessoa
                Else
                    ' The supplier box shows the first match's code, passed through ZeroFill with
                    ' width 5, then a hyphen and the trimmed name.
                    txtCClifor.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString(), 5) & "-" & dtPessoa.Rows(0)("NClifor").ToString.Trim
                End If
                'Verificar inserção de Parcelas
                If chkFinanceiro.Checked Then

                    ' Installments are prepared only when the chosen operation has Apagar set and
                    ' a debit account CContaD1 above zero. Both are read from the first row of
                    ' dtCOI.
                    If CType(dtCOI.Rows(0)("Apagar"), Boolean) = True Then

                        If Val(dtCOI.Rows(0).Item("CContaD1").ToString().Trim()) > 0 Then
                            Dim vParcelas As Integer = 1
                            If iNFe.infNFe.cobr IsNot Nothing Then
                                If iNFe.infNFe.cobr.dup IsNot Nothing Then
                                    'Alimentando os dados do Form de Parcelamento
                                    oFormParcelas = New Solar.Form.Base.frmRecebimento()
                                    oFormParcelas.usuario = usuario
                                    ' The installment form's total is the XML's own ICMSTot vNF,
                                    ' not the sum computed over the items above.
                                    oFormParcelas.txtTotal.Text = CType(iNFe.infNFe.total.ICMSTot.vNF, Double)
                                    oFormParcelas.oDtPessoa = dtPessoa
                                    oFormParcelas.dtConfigGeral = dtConfigGeral
                                    oFormParcelas.txtDoc.Text = txtDoc.Text.Trim
                                    oFormParcelas.mskDEmis.Text = FormatDateTime(dtEmis.Value, DateFormat.ShortDate)
                                    ' dt_uninfeEmpresaSelecionada is assigned on the class itself,
                                    ' not on the oFormParcelas instance, so every frmRecebimento
                                    ' sees this value.
                                    Solar.Form.Base.frmRecebimento.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                                    oFormParcelas.dtConfigGeral = dtConfigGeral
                                    oFormParcelas.usuario = usuario
                                    oFormParcelas._pathApp = _pathApp
                                    oFormParcelas.executavelUninfe = executavelUninfe
                                    oFormParcelas.permissaoUsuario = permissaoUsuario
                                    oFormParcelas.DadosEmpresaLogada = DadosEmpresaLogada
                                    oFormParcelas.LinhaConexao = LinhaConexao
                                    oFormParcelas.toPesquisando = False
                                    oFormParcelas.temDados = False

                                    Dim dtConfigContasaReceber As New DataTable
                                    dtConfigContasaReceber.Columns.Add("Documento", GetType(String))
                                    dtConfigContasaReceber.Columns.Add("Parcela", GetType(String))
                                    dtConfigContasaReceber.Columns.Add("Dias", GetType(String))
                                    dtConfigContasaReceber.Columns.Add("Vencimento", GetType(Date))
                                    dtConfigContasaReceber.Columns.Add("Valor", GetType(Double))
                                    dtConfigContasaReceber.Columns.Add("Tipo", GetType(String))
                                    ' dtParcelarOperacao and the local table are the same object.
                                    ' Rows added through dtParcelarOperacao are what the
                                    ' installment form later binds to.
                                    dtParcelarOperacao = dtConfigContasaReceber
                                    Dim dupli As New List(Of NFe.Classes.Informacoes.Cobranca.dup)
                                    dupli = iNFe.infNFe.cobr.dup

                                    If dupli.Count > 0 Then
                                        Dim dn As NFe.Classes.Informacoes.Cobranca.dup
                                        For Each dn In dupli
                                            ' DateDiff counts days from the due date to today. A
                                            ' duplicate due 10 days from now gives -10, and one
                                            ' that fell due 3 days ago gives 3.
                                            Dim dvenc As String = FormatDateTime(dn.dVenc.Value, DateFormat.ShortDate)
                                            dvenc = FormatDateTime(dvenc, DateFormat.ShortDate)
                                            Dim totDias As Integer = 0
                                            totDias = DateDiff("d", dvenc, Date.Now)
                                            Dim rowCC As DataRow
                                            With dtParcelarOperacao
                                                rowCC = .NewRow()
                                                rowCC("Documento") = txtDoc.Text.Trim()
                                                ' The parcel label is taken from nDup through
                                                ' ExtencaoSolar.Right with length 2. Every row is
                                                ' typed as Crediário and tagged with the current
                                                ' document number.
                                                rowCC("Parcela") = ExtencaoSolar.Right(dn.nDup, 2)
                                                rowCC("Dias") = totDias
                                                rowCC("Vencimento") = FormatDateTime(dvenc, DateFormat.ShortDate)
                                                ' FormatNumber rounds the duplicate value to two
                                                ' decimals before CDbl turns it back into a number.
                                                ' For example, 33.333 is stored as 33.33.
                                                rowCC("Valor") = CDbl(FormatNumber(dn.vDup, 2))
                                                rowCC("Tipo") = "Crediário"
                                                .Rows.Add(rowCC)
                                            End With
                                        Next
                                        ' The rows are handed to the installment form only when
                                        ' the XML has at least one duplicate. Otherwise the form
                                        ' keeps temDados False.
                                        oFormParcelas.manter = True
                                        oFormParcelas.temDados = True
                                        oFormParcelas.dtParcelas = dtParcelarOperacao
                                        oFormParcelas.dgParcelas.DataSource = oFormParcelas.dtParcelas

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                'Adicionando infroamçao adcional na observação
                If iNFe.infNFe.infAdic IsNot Nothing Then
                    If iNFe.infNFe.infAdic.infAdFisco IsNot Nothing OrElse iNFe.infNFe.infAdic.infCpl IsNot Nothing Then

                        ' The previous observation form is disposed, and the error is ignored when
                        ' none exists yet. A new one is then created for this invoice.
                        Try
                            oFormOBS.Dispose()
                        Catch ex As Exception
                        End Try

                        oFormOBS = New frmObservacao()
                        If iNFe.infNFe.infAdic.infAdFisco IsNot Nothing Then
                            ' The fiscal note comes first and the complementary note is appended
                            ' right after it, with no separator. For example, "ABC" and "DEF"
                            ' become "ABCDEF".
                            oFormOBS.txtObsDiversas.Text = iNFe.infNFe.infAdic.infAdFisco.ToString.Trim
                        End If

                        If iNFe.infNFe.infAdic.infCpl IsNot Nothing Then
                            oFormOBS.txtObsDiversas.Text += iNFe.infNFe.infAdic.infCpl.ToString.Trim
                        End If

                        ' temDados stays False even after the text is filled, so the observation
                        ' form is marked as not confirmed.
                        oFormOBS.temDados = False

                    End If

                End If

                'Dados da transportadora 
pesquisaTransportadora:

                Dim vModFrete As System.Nullable(Of Integer) = Nothing

                If iNFe.infNFe.transp IsNot Nothing Then
                    'Conferir o código do transporta da pagina de impostos 9 e conhecimento vinculado a nota fiscal
                    vModFrete = CType(iNFe.infNFe.transp.modFrete, System.Nullable(Of Integer))
                    ' The carrier and freight steps run only when modFrete differs from 9 and the
                    ' XML names a carrier.
                    If Not (vModFrete = 9) Then

                        If iNFe.infNFe.transp.transporta IsNot Nothing Then
                            ' Fresh Pessoa, Cliente, Funcionario and Fornecedor objects are
                            ' assigned before the search, so filters from an earlier pass are not
                            ' reused. Only the CNPJ, or else the CPF, is set as the search key.
                            Dim obj As New ObterRelacaoClientesBo
                            _Pessoa = Nothing
                            _Cliente = Nothing
                            _Funcionario = Nothing
                            _mFornecedor = Nothing
                            _Pessoa = New Pessoa
                            _Cliente = New Cliente
                            _Funcionario = New Funcionario
                            _mFornecedor = New Fornecedor
                            If iNFe.infNFe.transp.transporta.CNPJ IsNot Nothing Then
                                _Cliente.Cgc = iNFe.infNFe.transp.transporta.CNPJ
                            Else
                                _Cliente.Cpf = iNFe.infNFe.transp.transporta.CPF
                            End If
                            obj._Cliente = _Cliente
                            obj._Pessoa = _Pessoa
                            obj._Funcionario = _Funcionario
                            obj._Fornecedor = _mFornecedor
                            Dim ds As DataTable = obj.ObterRelacaoClientes("", Nothing, "")
                            'Vamos entra com aformFrete
                            'Adicionando os dados do Frete caso tenha.
                            Try
                                ' A new freight form is built on every pass through this label. A
                                ' failure in its constructor is ignored.
                                oFormFrete = Nothing
                                oFormFrete = New oFormFrete()
                            Catch ex As Exception

                            End Try

                            If ds.Rows.Count > 0 Then
                                'Adicionando o Frete 
                                'Deve-se fazer se caso a operação interna tenha algum padrão de lançamento de frete, só será adicionado se caso tenha nescessidade
                                'de gerar algo no financeiro.
                                'conta de crédito e débito ( parametrização das contas. )
                                If iNFe.infNFe.total.ICMSTot.vFrete > 0.0 Then
                                    oFormFrete.temDados = True
                                    oFormFrete.usuario = usuario
                                    oFormFrete.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada

                                    oFormFrete.dtConfigGeral = dtConfigGeral
                                    oFormFrete._pathApp = _pathApp
                                    oFormFrete.executavelUninfe = executavelUninfe
                                    oFormFrete.permissaoUsuario = permissaoUsuario
                                    oFormFrete.DadosEmpresaLogada = DadosEmpresaLogada
                                    oFormFrete.LinhaConexao = LinhaConexao

                                    ' The freight form loads the carrier's data using the CCLifor
                                    ' of the first row the search returned.
                                    oFormFrete.DadosPessoa(ds.Rows(0)("CCLifor").ToString.Trim(), "", "")

                                    oFormFrete.txtNota.Text = iNFe.infNFe.ide.nNF.ToString.Trim()

                                    Try
                                        ' When the emission timestamp cannot be formatted as a
                                        ' date, today's date is used for the freight entry
                                        ' instead.
                                        oFormFrete.dtEmis.Text = FormatDateTime(iNFe.infNFe.ide.dhEmi.ToString, DateFormat.ShortDate)
                                    Catch ex As Exception
                                        oFormFrete.dtEmis.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    End Try

                                    oFormFrete.txtConhecimento.Text = ""
                                    oFormFrete.txtValor.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vFrete, 2)


                                    Dim rsp As DialogResult = Nothing
PesquisaConhecimento:
                                    frmModalGlobalImput = New MetroImputBox("Informe o ", " NÚMERO DO CONHECIMENTO de TRANSPORTE.", "", "")
                                    frmModalGlobalImput.ShowDialog()

                                    ' A non-blank answer becomes the transport document number. A
                                    ' blank answer leads to a confirmation dialog first.
                                    If frmModalGlobalImput.Text.Trim() <> "" Then
                                        oFormFrete.oNUmeroConhecimento = frmModalGlobalImput.Text.Trim
                                    Else
                                        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Você não informou um número para o conhecimento de transporte vinculado à nota." & vbCrLf & "Neste caso precisamos deixar sua nota sem um conhecimento vinculado a ela." & vbCrLf & "É isto que realmente quer.?", 5, 0, "Sim é isso !!!", "Negativo.", False, False, "")
                                        frmModalGlobal.ShowDialog()
                                        rsp = frmModalGlobal.DialogResult
                                        ' Answering Yes sends the user back to the number prompt.
                                        ' Any other answer marks the freight data as unused and
                                        ' swaps in a new freight form.
                                        If rsp = DialogResult.Yes Then
                                            GoTo PesquisaConhecimento
                                        End If

                                        oFormFrete.temDados = False
                                        Try
                                            oFormFrete.Dispose()
                                            oFormFrete = New oFormFrete
                                        Catch ex As Exception

                                        End Try
                                    End If

                                    ' AdicionaNoGrid runs only when a number is present. After the
                                    ' discard branch, this check runs on the newly created form.
                                    If oFormFrete.oNUmeroConhecimento.Trim() <> "" Then
                                        oFormFrete.AdicionaNoGrid()
                                    End If
                                End If


                            Else

                                ' This branch registers a carrier that the search did not find,
                                ' using the identification data given in the XML.
                                Dim objAdd As New AdicionarClienteBo

                                _Pessoa = New Pessoa
                                _Cliente = New Cliente
                                _Funcionario = New Funcionario
                                _mFornecedor = New Fornecedor

                                Dim vDoc As String = ""
                                If iNFe.infNFe.transp.transporta.CNPJ IsNot Nothing Then
                                    vDoc = iNFe.infNFe.transp.transporta.CNPJ
                                Else
                                    vDoc = iNFe.infNFe.transp.transporta.CPF
                                End If
                                ' A 14-character document is registered as a company: supplier
                                ' type, Cgc, Pessoa J, and the carrier's IE when present. Any
                                ' other length is registered as an individual client with a CPF.
                                If vDoc.Length = 14 Then
                                    _Pessoa.Tipo = "FOR"
                                    _Cliente.Cgc = vDoc
                                    _mFornecedor.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    _Pessoa.Pessoa = "J"
                                    Try
                                        If iNFe.infNFe.transp.transporta.IE IsNot Nothing Then
                                            _mFornecedor.IE = If(iNFe.infNFe.transp.transporta.IE IsNot Nothing, iNFe.infNFe.transp.transporta.IE, "")
                                        End If
                                    Catch ex As Exception
                                        'Nada
                                    End Try
                                Else
                                    _Pessoa.Tipo = "CLI"
                                    _Cliente.Cpf = vDoc
                                    _Cliente.DCad = FormatDateTime(Date.Now, DateFormat.ShortDate)
                                    _Pessoa.Pessoa = "F"
                                End If
                                _Cliente.tTributo = 9
                                _Cliente.Conc = "B"

                                ' When the carrier has no xNome, Trim throws. The catch then skips
                                ' registration and goes straight to RealizarImportação, which also
                                ' skips the freight step.
                                Try
                                    If iNFe.infNFe.transp.transporta.xNome.Trim() = "" Then
                                    End If
                                Catch ex As Exception
                                    GoTo RealizarImportação
                                End Try
                                _Pessoa.NCliFor = iNFe.infNFe.transp.transporta.xNome.Trim()
                                _Pessoa.Fant = iNFe.infNFe.transp.transporta.xNome.Trim()
                                ' If any address part is missing, all four fields fall back to the
                                ' logged-in company's address. This replaces any part that was
                                ' already copied.
                                Try
                                    _Pessoa.End = iNFe.infNFe.transp.transporta.xEnder.Trim
                                    _Pessoa.Bair = iNFe.infNFe.transp.transporta.xEnder.Trim
                                    _Pessoa.Cid = iNFe.infNFe.transp.transporta.xMun.Trim
                                    _Pessoa.UF = iNFe.infNFe.transp.transporta.UF.Trim()
                                Catch ex As Exception
                                    _Pessoa.End = DadosEmpresaLogada.End
                                    _Pessoa.Bair = DadosEmpresaLogada.Bair
                                    _Pessoa.Cid = DadosEmpresaLogada.Cid
                                    _Pessoa.UF = DadosEmpresaLogada.UF
                                End Try

                                ' The IBGE city code is looked up from the UF and city that were
                                ' just chosen, so it always matches the address that gets stored.
                                _Pessoa.NCID = CarregaDadosIBGE(_Pessoa.UF, _Pessoa.Cid, True)

                                _Pessoa.Lock = False
                                _Pessoa.NHabil = False
                                _Pessoa.Desab = False
                                _Pessoa.CPais = "1058"
                                _Pessoa.NPais = "BRASIL"
                                _Cliente.IE = IIf(iNFe.infNFe.emit.IE IsNot Nothing, iNFe.infNFe.emit.IE.Trim, "")
                                ' The cost center comes from the row of the shared view dv whose
                                ' CHAVE is 215. When there is no such row, CCusto is left unset.
                                filtro = "CHAVE = 215"
                                dv.RowFilter = filtro
                                If dv.Count > 0 Then
                                    _Pessoa.CCusto = dv(0).Row("Dados").ToString()
                                End If


                                objAdd._Pessoa = _Pessoa
                                objAdd._Cliente = _Cliente

                                ' After AdicionarCliente, the jump back repeats the carrier
                                ' search. Once the new record is found, that pass takes the branch
                                ' that leads to the freight entry.
                                retorno = objAdd.AdicionarCliente()
                                objAdd = Nothing
                                _Pessoa = Nothing
                                _Cliente = Nothing
                                _Funcionario = Nothing
                                _Fornecedor = Nothing
                                GoTo pesquisaTransportadora
                            End If
                            obj = Nothing
                        End If
                    End If

                End If
RealizarImportação:
                Dim xx As New NFe.Classes.Protocolo.infProt

                Dim infProtS As String

                'Pegando os dados do Protocolo.
                infProtS = Extencoes_Solar.Solar.Extencao.Funcoes.funcoes.ExtrairParteXML("infProt", sCaminProt, "", True)
                Try


                    xx = FuncoesXml.XmlStringParaClasse(Of NFe.Classes.Protocolo.infProt)(infProtS.Replace("xmlns=""http://www.portalfiscal.inf.br/nfe""", ""))


                Catch ex As Exception
                    xx = Nothing
                End Try

                ' The import dialog is set to handle products only, with no discount and 0.0 as
                ' the percentage. It is shown modally and minimized, and it shares this form's
                ' configuration, connection, user and parsed NFe.
                RetornoImportacao = New ImportarNFe.BLL.frmProdutosImportadosNFe()
                RetornoImportacao.apenasProdutos = True
                RetornoImportacao.descontoOP = Nothing
                RetornoImportacao.percentualAplicar = 0.0
                RetornoImportacao.dtConfigGeral = dtConfigGeral
                frmProdutosImportadosNFe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
                RetornoImportacao._pathApp = _pathApp
                RetornoImportacao.executavelUninfe = executavelUninfe
                RetornoImportacao.permissaoUsuario = permissaoUsuario
                RetornoImportacao.DadosEmpresaLogada = DadosEmpresaLogada
                RetornoImportacao.LinhaConexao = LinhaConexao
                RetornoImportacao.caminhoPadraoDownload = sCaminProt
                RetornoImportacao.usuario = usuario
                RetornoImportacao._NFe = iNFe
                RetornoImportacao.infProt = xx

                RetornoImportacao.ShowInTaskbar = True
                RetornoImportacao.WindowState = FormWindowState.Minimized
                RetornoImportacao.mostrarMensagemdeConclusão = False
                RetornoImportacao.ShowDialog()

                ' These warnings do not stop the method. The loading below still reads whatever
                ' the dialog left in dgvProdutos.
                If RetornoImportacao.dtProdutosDGV.Rows.Count > 0 Then
                    If Not RetornoImportacao.concluiuprocesso AndAlso RetornoImportacao.apenasProdutos Then
                        frmModalGlobal = New MetroMessageBox("Algo não saiu como gostaríamos !!!", "Algum procedimento não foi finalizado de forma correta no momento da finalização da importação." & vbNewLine & "Portando não iremos prosseguir.", EMessageBoxIcon.Exclamation, EMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                Else
                    frmModalGlobal = New MetroMessageBox("Algo não saiu como gostaríamos !!!", "Não encontramos produtos para prosseguir com este processo.", EMessageBoxIcon.Exclamation, EMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

                lblProdutosVenda.Visible = False
                GC.Collect()
                With RetornoImportacao.dgvProdutos
                    If .RowCount > 0 Then
                        ' The progress bar maximum is the number of grid rows. When a step would
                        ' pass the maximum, the value goes back to zero first.
                        Pb.Minimum = 0
                        Pb.Value = 0
                        Pb.Step = 1
                        Pb.Maximum = .RowCount
                        Pb.DisplayFormat = "{0}% Carregando Itens XML !!!"
                        Pb.Visible = True

                        For I As Integer = 0 To .RowCount - 1
                            Try
                                ' Converting the first row's CProd to a number decides whether the
                                ' user finished the dialog properly. If it cannot be converted,
                                ' the exception reaches the outer Catch and the loading stops.
                                If CInt(RetornoImportacao.dgvProdutos.Rows(0).Cells("CProd").Value.ToString()) > 0 Then

                                End If
                            Catch ex As Exception
                                Throw New Exception("Não itemos prosseguir porque você não fez o procedimento corretamente.")
                            End Try
                            ' Rows whose product code is zero or less are skipped.
                            If CInt(RetornoImportacao.dgvProdutos.Rows(I).Cells("CProd").Value.ToString()) > 0 Then
                                If .Rows.Count = 0 Then
                                    Continue For
                                End If

                                rowNew = dtProdutosDGV.NewRow()

                                ' txtCProd holds the code being processed, and the database search
                                ' reads the code from that box through Val.
                                txtCProd.Text = CInt(.Rows(I).Cells("CProd").Value.ToString())
                                Dim d As New ObterRelacaoProdutos_2Bo
                                dtProduto = d.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(txtCProd.Text)), "", "", "", "", "", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
                                d = Nothing
                                GC.Collect()
                                ' A code that is not in the product table raises a warning, and
                                ' that row is left out, while the remaining rows still load.
                                If dtProduto.Rows.Count <= 0 Then
                                    frmModalGlobal = New MetroMessageBox("Verifique !!!", "Verifique com o departamento de compras porque o produto" & vbNewLine &
                                                     .Rows(I).Cells("CProd").Value.ToString() & "-" & .Rows(I).Cells("NProd").Value.ToString() & vbNewLine & "Não foi localizado em sua base de dados." & vbNewLine & "Este produto não será incluído na relação.", EMessageBoxIcon.Warning, EMessageBoxButtons.OK, "", "", False, False, "")
                                    frmModalGlobal.ShowDialog()


                                Else
                                    'Aqui vamos retorna o objeto para que possamos apresentar no GRID SCP
                                    retorno = AdicionaProdutoNoGridImportadoXMLAvulso(I, False, RetornoImportacao.dgvProdutos)
                                    If retorno = False Then Exit For
                                    If coiMaucadastrado = True Then
                                        Exit For
                                    End If
                                    dtProdutosDGV.Rows.Add(rowNew)
                                    ' AcceptChanges after each add leaves the table with no
                                    ' pending changes when it is bound below.
                                    dtProdutosDGV.AcceptChanges()
                                    If Pb.Value = Pb.Maximum Then Pb.Value = 0
                                    Pb.PerformStep()
                                End If

                            End If
                        Next
                    End If
                End With
                dgvProdutos.DataSource = dtProdutosDGV
                dgvProdutos.Refresh()

                ' The total boxes come from the XML's own ICMSTot. The exception is the IPI base,
                ' which shows the vBCIPI sum collected from the items.
                txtTprod.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vProd, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtVTotal.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vNF, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvDescT.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vDesc, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvFreteT.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vFrete, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvSegT.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vSeg, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvOutroT.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vOutro, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvBCT.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vBC, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvICMST.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vICMS, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvBC_IPIT.Text = FormatNumber(vBCIPI, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvIPIT.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vIPI, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvBCSTT.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vBCST, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                txtvICMSSTT.Text = FormatNumber(iNFe.infNFe.total.ICMSTot.vST, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                ' When the company's PrefixoNFe is at most 1, or when no imported product was
                ' flagged as taxed, the ICMS base and value boxes are set to zero whatever the XML
                ' says.
                If Val(DadosEmpresaLogada.PrefixoNFe) <= 1 Then
                    txtvBC.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    txtvBCT.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    txtvICMST.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                End If

                If tenhoProdutoTributado = False Then
                    txtvBC.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    txtvBCT.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    txtvICMST.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                End If

                If Val(DadosEmpresaLogada.PrefixoNFe) = 1 Then
                    txtvBC.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    txtvBCT.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    txtvICMST.Text = FormatNumber(0, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, EMessageBoxIcon.Error, EMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The progress bar is hidden and reset, and the product grid is checked again. This
            ' runs after success, after an error shown by the Catch, and after an early exit.
            Pb.Visible = False
            Pb.Value = 0
            VerificaDadosGridViewProdutos()
        End Try

    End Sub

End Class
