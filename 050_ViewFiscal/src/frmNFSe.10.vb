' Loads a saved sales document, picked by row in the dgNFProcessos grid, back into the NFS-e form
' so it can be viewed. The document number and emission date from the chosen row drive one query.
' That query returns a dataset with the tables Pessoa, Detalhes, ES_PRODUTOS and PARCELAS, and
' each table is read in turn. The code fills the customer status icons, the header fields, the
' service grid and a freshly rebuilt installment form. When the protocol file named in Detalhes
' exists, the ISS options come from that stored NFS-e; otherwise fixed default selections are
' used. Errors are reported in a modal message box, and the wait dialog is closed in Finally
' blocks.
#Region "Imports"

Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex
Imports System.IO
Imports System.Threading
Imports Wait.BLL
Imports Solar.Fiscal.BLL
Imports CompactNFSe
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports Solar.Core
Imports Solar.Sollemex.Dominio
Imports System.StringComparison
Imports Solar.Fiscal
Imports CFe = Solar.Fiscal.Dominio.SAT.CFe.Schema.Types
Imports Solar.Fiscal.XML.SAT
Imports Extencoes_Solar.Solar
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro


#End Region

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

#Region "Key"
    ''' <summary>
    ''' Fills the form from row linha of dgNFProcessos. The row's Doc, StatusNFe and DEmis cells
    ''' must be present. The loaded state is spread across form-level fields such as
    ''' dsDadosDocumento, dtPessoa, sCaminProt, sChaveNFe, snProt, sStatusNFe, oFormOBS and
    ''' oFormParcelas, which other methods of the form read afterwards.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)
        Try
            Dim oEnvio As New Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex.EnviarLoteRpsSincronoResposta
            Dim doc As String
            Dim statusnfe As String
            Dim dEmis As Date

            ' Stays Nothing unless the protocol file exists. Its Nothing state is what skips the
            ' ISS combo block inside the product loop further down.
            Dim Msg As Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex.ListaNfse

            ' The wait dialog is shown before any check. Every exit path, including the early Exit
            ' Sub, passes through the outer Finally, which closes it.
            Wait.BLL.Wait.Show("Aguarde..." & vbCrLf & _
                               "Carregando Documento.")

            ' When btnNovo is tagged "sim" and btnPesquisar "nao", the form is in new-entry mode,
            ' so LIBERANUMERO runs and all controls are reset. Otherwise only the service grid is
            ' emptied, so rows from a previous document never mix with the new ones.
            If btnNovo.Tag = "sim" And btnPesquisar.Tag = "nao" Then
                LIBERANUMERO()
                LimparControles(True, 0)
            Else
                dgvProdutos.Rows.Clear()
                dgvProdutos.Refresh()
            End If

            ' The registration panel is disabled here and is not re-enabled anywhere in this
            ' method.
            pnCadastros.Enabled = False

            If dgNFProcessos.RowCount > 0 Then

                ' A negative index, such as -1 when nothing is selected, leaves without loading
                ' anything. The grid has already been cleared by this point.
                If Val(linha) < 0 Then
                    Exit Sub
                End If

                doc = dgNFProcessos.Rows(linha).Cells.Item("Doc").Value.ToString
                statusnfe = dgNFProcessos.Rows(linha).Cells.Item("StatusNFe").Value.ToString
                ' CDate on the cell text throws for a blank or unparsable date. That error is
                ' caught by the outer handler, not the inner one.
                dEmis = CDate(dgNFProcessos.Rows(linha).Cells.Item("DEmis").Value.ToString)

                ' A blank document number skips the whole load. The form is left with its controls
                ' cleared and nothing filled in.
                If doc.Trim <> "" Then

                    Try
                        _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo

                        ' The emission date is passed as both the start and end of the range,
                        ' together with the document number and the type "VENDA". Everything below
                        ' indexes tables of the returned dataset by name, so each of Pessoa,
                        ' Detalhes, ES_PRODUTOS and PARCELAS must be present in it.
                        dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(dEmis, dEmis, doc, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0.0, "", "", Nothing, Nothing, Nothing, "", "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.Todos, Nothing, "", "", Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)

                        If dsDadosDocumento.Tables("Pessoa").Rows.Count > 0 Then

                            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
                            _Pessoa = New Key.Entidades.Pessoa
                            _Cliente = New Key.Entidades.Cliente
                            _Funcionario = New Key.Entidades.Funcionario
                            _Fornecedor = New Key.Entidades.Fornecedor

                            ' Only IdClifor is set, taken from the document's Pessoa row. The four
                            ' entity objects are handed to the lookup before ObterRelacaoClientes
                            ' runs, so they must be assigned first.
                            _Pessoa.IdClifor = dsDadosDocumento.Tables("Pessoa").Rows(0).Item("CClifor").ToString

                            _ObterRelacaoPessoas._Pessoa = _Pessoa
                            _ObterRelacaoPessoas._Cliente = _Cliente
                            _ObterRelacaoPessoas._Funcionario = _Funcionario
                            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                            If dtPessoa.Rows.Count = 0 Then
                                Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbCrLf & _
                                "Não será possível prosseguir com sua consulta.")
                            End If

                            If dtPessoa.Rows.Count > 0 Then
                                ' The customer box shows the code padded by ZeroFill to 5, then
                                ' two spaces, then the name.
                                txtCClifor.Text = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString

                                ' Each status icon starts from its black image with Tag "p" and is
                                ' raised only when a condition holds. The tags use "v" for green,
                                ' "a" for blue and "vv" for red, which gives other code a way to
                                ' read the state without comparing images.
                                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                                picEnderecoCobranca.Tag = "p"

                                ' The billing address icon turns green only when both EndCob and
                                ' BairCob have text. A street without a district stays black.
                                If dtPessoa.Rows(0).Item("EndCob").ToString <> "" AndAlso dtPessoa.Rows(0).Item("BairCob").ToString <> "" Then
                                    picEnderecoCobranca.Image = My.Resources.cobranca128Verde
                                    picEnderecoCobranca.Tag = "v"
                                End If

                                If dtPessoa.Rows(0).Item("Obs").ToString <> "" Then
                                    picObsdoCliente.Image = My.Resources.detalhes128Verde
                                    picObsdoCliente.Tag = "v"
                                Else
                                    picObsdoCliente.Image = My.Resources.detalhes128Preto
                                    picObsdoCliente.Tag = "p"
                                End If

                                ' isNumero turns the text into a number, so a value of "0" or a
                                ' blank leaves the icon black. Any positive amount turns it red.
                                If ExtencaoSolar.isNumero(dtPessoa.Rows(0).Item("FatuAcimaDE").ToString) > 0.0 Then
                                    picFaturarAcima.Image = My.Resources.faturarAcimade128Vermelho
                                    picFaturarAcima.Tag = "vv"
                                Else
                                    picFaturarAcima.Image = My.Resources.faturarAcimade128preto
                                    picFaturarAcima.Tag = "p"
                                End If

                                If dtPessoa.Rows(0).Item("Conc").ToString <> "" Then

                                    ' A Conc value of A, B or C gives blue, green or red. Any
                                    ' other non-empty value matches no case, so picVIp keeps
                                    ' whatever image and tag it already had.
                                    Select Case dtPessoa.Rows(0).Item("Conc").ToString

                                        Case "A"
                                            picVIp.Image = My.Resources.vip128Azul
                                            picVIp.Tag = "a"

                                        Case "B"
                                            picVIp.Image = My.Resources.vip128Verde
                                            picVIp.Tag = "v"

                                        Case "C"
                                            picVIp.Image = My.Resources.vip128Vermelho
                                            picVIp.Tag = "vv"

                                    End Select
                                Else
                                    picVIp.Image = My.Resources.vip128Preto
                                    picVIp.Tag = "p"
                                End If

                                ' Lock is used directly as the condition, so the column value must
                                ' convert to Boolean.
                                If dtPessoa.Rows(0).Item("Lock") Then
                                    picStatus.Image = My.Resources.StatusBloqueado128
                                    picStatus.Tag = "vv"
                                Else
                                    picStatus.Image = My.Resources.StatusOK128
                                    picStatus.Tag = "v"
                                End If

                                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                                picFazendaCliente.Tag = "p"

                                _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo
                                ' Looks up the place given by the CLocal of the Pessoa table for
                                ' this customer. A match turns the farm icon green ("v"). CInt
                                ' throws if CLocal is blank.
                                dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0).Item("CClifor").ToString), "", CInt(dsDadosDocumento.Tables("Pessoa").Rows(0).Item("CLocal").ToString), "", "", "")
                                If dtLocalCliente.Rows.Count > 0 Then
                                    picFazendaCliente.Image = My.Resources.FazendaCliente128Vende
                                    picFazendaCliente.Tag = "v"
                                End If

                            Else

                                picEnderecoCobranca.Image = My.Resources.cobranca128Preto
                                picEnderecoCobranca.Tag = "p"

                                picFazendaCliente.Image = My.Resources.FazendaCliente128Preto
                                picFazendaCliente.Tag = "p"

                                txtCClifor.Text = ""

                            End If

                        Else

                            Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbCrLf & _
                            "Não será possível prosseguir com sua consulta.")

                        End If

                        If dsDadosDocumento.Tables("Detalhes").Rows.Count > 0 Then
                            ' sCaminProt holds the file path of the document's stored protocol. It
                            ' decides below whether the ISS options are read from the file or
                            ' given defaults.
                            sCaminProt = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CaminProt").ToString

                            ' A positive clOCAL in Detalhes repeats the place lookup with that
                            ' code. A match overrides the icon to blue ("a"), so the final state
                            ' moves p, then v, then a as each lookup succeeds. This line reuses
                            ' dtPessoa from the block above.
                            If Val(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("clOCAL")) > 0.0 Then
                                _LocalCliente = New Cadastro.BLL.ObterLocalClienteBo
                                dtLocalCliente = _LocalCliente.ObterLocaisCliente(CInt(dtPessoa.Rows(0).Item("CClifor").ToString), "", CInt(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("clOCAL")), "", "", "")
                                If dtLocalCliente.Rows.Count > 0 Then
                                    picFazendaCliente.Image = My.Resources.FazendaCliente128Azul
                                    picFazendaCliente.Tag = "a"
                                End If
                            End If


                            If File.Exists(sCaminProt) Then
                                'TRAZENDO OS DADOS DO ENVIO
                                Msg = New Solar.Fiscal.Dominio.NFSe.MT.XML.Sollemex.ListaNfse
                                ' DadosparaImpressao reads the protocol file into a ListaNfse.
                                ' Only the first CompNfse entry is used later.
                                Msg = oEnvio.DadosparaImpressao(sCaminProt)
                            Else
                                ' Defaults used when no protocol file exists: first ISS
                                ' requirement option, ISS not withheld (index 1), special regime
                                ' index 5 and no fiscal incentive (index 1).
                                cboExigibilidadeISS.SelectedIndex = 0
                                cboISSRetido.SelectedIndex = 1
                                cboRegimeEspecialTributacao.SelectedIndex = 5
                                cboBeneficioProcesso.SelectedIndex = 1


                            End If

                            RelacaoCOI(CInt(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString))

                            txtDOC.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Doc").ToString

                            txtNF.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Origem").ToString
                            If dsDadosDocumento.Tables("Detalhes").Rows(0).Item("StatusRemNFe").ToString <> "" Then
                                ' The RPS box is filled only when StatusRemNFe has text, padded by
                                ' ZeroFill to 6 after the "RPS" prefix.
                                Me.txtRPS.Text = "RPS" & ExtencaoSolar.ZeroFill(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("StatusRemNFe").ToString, 6)
                            End If
                            ' When the document has no RPS of its own, ObterUltimoRPS supplies
                            ' one.
                            If Me.txtRPS.Text.Trim = "" Then
                                ObterUltimoRPS()

                            End If

                            ' The series comes from the general settings row with CHAVE 581. CInt
                            ' drops any leading zeros before ZeroFill pads to 3, and it throws if
                            ' Dados is not numeric. With no matching row, txtSerie is left
                            ' untouched.
                            Me.filtro = "CHAVE = 581"
                            Me.dv = New DataView(Me.dtConfigGeral)
                            Me.dv.RowFilter = Me.filtro
                            If Me.dv.Count > 0 Then
                                Me.txtSerie.Text = CInt(Me.dv(0).Row.Item("Dados").ToString).ToString.ZeroFill(3)
                            End If
                            ' These three values are kept in form fields for other methods. Val
                            ' turns a blank or non-numeric NProt into 0.
                            sChaveNFe = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("DocNFe").ToString
                            snProt = Val(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("NProt").ToString)
                            sStatusNFe = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("StatusNFe").ToString

                            ' FindString returns -1 when no item starts with the padded
                            ' cost-centre code. That index clears the selection, the empty Catch
                            ' swallows any error from the assignment, and the blank-text check
                            ' below falls back to the first item.
                            Dim i As Integer = Me.cboCCusto.FindString(ExtencaoSolar.ZeroFill(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCusto").ToString, 5))
                            Try
                                Me.cboCCusto.SelectedIndex = (i)

                            Catch ex As Exception

                            End Try

                            If Me.cboCCusto.Text.Trim = "" Then
                                Me.cboCCusto.SelectedIndex = 0
                            End If
                            ' The date is formatted to its short form before it is assigned, so
                            ' the picker receives the date with no time part.
                            Me.dtEmissao.Value = FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("DEmis").ToString), DateFormat.ShortDate)
                            Me.txtDOC.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Doc").ToString

                            RelacaoVendedor(CInt(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CVend").ToString))
                            ' Only Nothing is checked here, so RelacaoVendedor must leave at least
                            ' one row in dtVendedor whenever it fills it.
                            If dtVendedor IsNot Nothing Then
                                txtCVend.Text = ExtencaoSolar.ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                            End If

                            ' The observation form is disposed and rebuilt only when Obs or
                            ' ObsTrib has text. Otherwise the existing oFormOBS, possibly from an
                            ' earlier document, is kept. temDados = False is set after the texts
                            ' are filled.
                            If dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString <> "" OrElse dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString <> "" Then
                                oFormOBS.Dispose()
                                oFormOBS = New frmObservacao
                                oFormOBS.txtObsDiversas.Text = ""
                                oFormOBS.txtObsCoi.Text = ""
                                oFormOBS.txtDeolhoNoImposto.Text = ""

                                oFormOBS.txtObsDiversas.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString
                                oFormOBS.txtObsCoi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString
                                oFormOBS.temDados = False
                            End If

                        Else

                            Throw New Vendas.BLL.ObterDadosDocumentoExceptions("Não conseguimos obter os dados dos Detalhes deste documento" & vbCrLf & _
                            "Não será possível prosseguir com sua consulta.")

                        End If

                        Dim TotalNota As Decimal = 0.0
                        Dim valorTrib As Decimal = 0.0
                        Dim dtFinal As New DataTable

                        ' Takes a DataTable snapshot of the service grid, which was emptied above.
                        dtFinal = ExtencaoSolar.GetDataTableFromDataGridView(dgvProdutos)
                        Dim Rownumber As Integer = 0
                        Dim contadorLinha As Integer = 0
                        ' Adds one grid row per ES_PRODUTOS row. TotalNota adds up each row's
                        ' formatted subtotal as it goes.
                        For Each dr As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                            With dgvProdutos
                                If Msg IsNot Nothing Then
                                    ' This block rereads the same first CompNfse entry on every
                                    ' product row, so the combos end with the same values whatever
                                    ' the number of products. IssRetido "1" selects index 0; any
                                    ' other value selects index 1.
                                    Dim retido As String = Msg.CompNfse.Item(0).Nfse.InfNfse.DeclaracaoPrestacaoServico.InfDeclaracaoPrestacaoServico.Servico.IssRetido
                                    If retido = "1" Then
                                        cboISSRetido.SelectedIndex = 0
                                    Else
                                        cboISSRetido.SelectedIndex = 1
                                    End If

                                    Dim dado As String = Msg.CompNfse.Item(0).Nfse.InfNfse.DeclaracaoPrestacaoServico.InfDeclaracaoPrestacaoServico.RegimeEspecialTributacao
                                    ' Regime codes 1 and 2 map to indexes 0 and 1, and codes 3 to
                                    ' 5 map to their own number, so index 2 is never chosen here.
                                    ' Any other code leaves the current selection, either the
                                    ' default or the previous document's.
                                    Select Case dado
                                        Case "1"
                                            cboRegimeEspecialTributacao.SelectedIndex = 0
                                        Case "2"
                                            cboRegimeEspecialTributacao.SelectedIndex = 1
                                        Case "3"
                                            cboRegimeEspecialTributacao.SelectedIndex = 3
                                        Case "4"
                                            cboRegimeEspecialTributacao.SelectedIndex = 4
                                        Case "5"
                                            cboRegimeEspecialTributacao.SelectedIndex = 5
                                    End Select

                                    dado = Msg.CompNfse.Item(0).Nfse.InfNfse.DeclaracaoPrestacaoServico.InfDeclaracaoPrestacaoServico.IncentivoFiscal
                                    If dado = "1" Then
                                        cboBeneficioProcesso.SelectedIndex = 0
                                    Else
                                        cboBeneficioProcesso.SelectedIndex = 1
                                    End If


                                    ' The ISS requirement maps the same way: code 1 to index 0,
                                    ' code 2 to index 1, and codes 3 to 7 to the same index. Index
                                    ' 2 is not reached and unknown codes change nothing.
                                    dado = Msg.CompNfse.Item(0).Nfse.InfNfse.DeclaracaoPrestacaoServico.InfDeclaracaoPrestacaoServico.Servico.ExigibilidadeISS
                                    Select Case dado
                                        Case "1"
                                            cboExigibilidadeISS.SelectedIndex = 0
                                        Case "2"
                                            cboExigibilidadeISS.SelectedIndex = 1
                                        Case "3"
                                            cboExigibilidadeISS.SelectedIndex = 3
                                        Case "4"
                                            cboExigibilidadeISS.SelectedIndex = 4
                                        Case "5"
                                            cboExigibilidadeISS.SelectedIndex = 5
                                        Case "6"
                                            cboExigibilidadeISS.SelectedIndex = 6
                                        Case "7"
                                            cboExigibilidadeISS.SelectedIndex = 7
                                    End Select


                                End If
                                ' Rows.Add returns the new row's index. DadosDoServico must run
                                ' before Column1 is set, because Column1 takes the first five
                                ' characters of txtItemLei, which that call fills for this
                                ' product.
                                Rownumber = .Rows.Add()
                                Me.DadosDoServico(CInt(dr("CProd").ToString), "", False)

                                .Rows(Rownumber).Cells("Column1").Value = ExtencaoSolar.Left(txtItemLei.Text.Trim, 5)
                                .Rows(Rownumber).Cells("ID").Value = dr("ID").ToString
                                .Rows(Rownumber).Cells("cProd").Value = dr("CProd").ToString
                                .Rows(Rownumber).Cells("NProd").Value = dr("NProd").ToString
                                .Rows(Rownumber).Cells("qCOM").Value = FormatNumber(ExtencaoSolar.isNumero(dr("Quant").ToString), 2)
                                .Rows(Rownumber).Cells("subTotal").Value = FormatNumber(ExtencaoSolar.isNumero(dr("VTot").ToString), 2)
                                .Rows(Rownumber).Cells("vUnCom").Value = FormatNumber(ExtencaoSolar.isNumero(dr("VUn1").ToString), 2)
                                .Rows(Rownumber).Cells("DescontoIncondicionado").Value = FormatNumber(ExtencaoSolar.isNumero(dr("ADesc").ToString), 2)
                                ' The tax cells are filled from ES_PRODUTOS columns: VUNTRIB for
                                ' deductions, QTRIB for PIS, MI for COFINS, VSEGURO for CSLL,
                                ' VFRETE for INSS and VOUTRO for IR. Other retentions are fixed at
                                ' "0.00" and the rate at 0.
                                .Rows(Rownumber).Cells("OutrasRetencoes").Value = "0.00"
                                .Rows(Rownumber).Cells("ValorDeducoes").Value = FormatNumber(ExtencaoSolar.isNumero(dr("VUNTRIB").ToString), 2)
                                .Rows(Rownumber).Cells("ValorPis").Value = FormatNumber(ExtencaoSolar.isNumero(dr("QTRIB").ToString), 2)
                                .Rows(Rownumber).Cells("ValorCofins").Value = FormatNumber(ExtencaoSolar.isNumero(dr("MI").ToString), 2)
                                .Rows(Rownumber).Cells("ValorCsll").Value = FormatNumber(ExtencaoSolar.isNumero(dr("VSEGURO").ToString), 2)
                                .Rows(Rownumber).Cells("ValorInss").Value = FormatNumber(ExtencaoSolar.isNumero(dr("VFRETE").ToString), 2)
                                .Rows(Rownumber).Cells("ValorIr").Value = FormatNumber(ExtencaoSolar.isNumero(dr("VOUTRO").ToString), 2)
                                .Rows(Rownumber).Cells("Aliquota").Value = FormatNumber(0, 2)

                                TotalNota += CDec(FormatNumber(ExtencaoSolar.isNumero(.Rows(Rownumber).Cells("subTotal").Value.ToString), 2))
                                contadorLinha += 1

                            End With
                        Next

                        ' TotalizaItem recomputes the totals from the grid. That includes
                        ' txtVTotal, which the installment form reads on the next lines, so this
                        ' call must come first.
                        TotalizaItem()

                        ' The installment form is disposed and replaced on every load, and its
                        ' total is copied from txtVTotal. temDados stays False unless the PARCELAS
                        ' table has rows.
                        Me.oFormParcelas.Dispose()
                        Me.oFormParcelas = New frmRecebimento
                        Me.oFormParcelas.temDados = False
                        Me.oFormParcelas.txtTotal.Text = FormatNumber(Me.txtVTotal.Text, 2)

                        With Me.oFormParcelas.dgParcelas
                            Rownumber = 0
                            If Me.dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                                ' The payment form, alias and alias days come from the document
                                ' header, not from the installment rows.
                                Me.oFormParcelas.txtCParc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Forma").ToString
                                Me.oFormParcelas.valorAlias = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Alias").ToString
                                Me.oFormParcelas.valorDias = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ValorAlias").ToString
                                For Each dr As DataRow In Me.dsDadosDocumento.Tables("PARCELAS").Rows

                                    If Me.dsDadosDocumento.Tables("PARCELAS").Rows.Count > 0 Then
                                        Rownumber = .Rows.Add()
                                        .Rows(Rownumber).Cells("Documento").Value = Me.txtDOC.Text.Trim
                                        Dim z As String = Me.dtEmissao.Value
                                        ' Days from emission to the due date. A due date 30 days
                                        ' after emission gives 30, so the row is typed
                                        ' "Crediário"; a due date on the emission day or earlier
                                        ' gives 0 or less and "Dinheiro".
                                        Dim x As Integer = DateDiff("d", z, FormatDateTime(CDate(dr("DVenc").ToString), DateFormat.ShortDate))
                                        .Rows(Rownumber).Cells("Vencimento").Value = FormatDateTime(CDate(dr("DVenc").ToString), DateFormat.ShortDate)
                                        .Rows(Rownumber).Cells("Dias").Value = x
                                        .Rows(Rownumber).Cells("Valor").Value = FormatNumber(dr("Valor").ToString, 2)
                                        ' The installment number is what remains of Doc after
                                        ' removing its part before the first "-". For Doc
                                        ' "1234-2", the piece "1234" is removed, "-2" goes to
                                        ' PegaNUmerodeumaString, and ZeroFill pads the result to
                                        ' 2. Replace removes every occurrence of the first piece,
                                        ' not only the leading one.
                                        Dim QuebrarPor() As String = Split(dr("Doc").ToString, "-")
                                        Dim _parc As String = QuebrarPor(LBound(QuebrarPor))
                                        _parc = dr("Doc").ToString.Replace(_parc, "")
                                        _parc = ExtencaoSolar.PegaNUmerodeumaString(_parc)
                                        .Rows(Rownumber).Cells("Parcela").Value = ExtencaoSolar.ZeroFill(_parc.ToString, 2)

                                        If x > 0 Then
                                            .Rows(Rownumber).Cells("Tipo").Value = "Crediário"
                                        Else
                                            .Rows(Rownumber).Cells("Tipo").Value = "Dinheiro"
                                        End If
                                    Else
                                        Exit For
                                    End If
                                Next
                                ' The installment count is the PARCELAS row count. TotalizaParcela
                                ' then sums the grid, and temDados = True is set only after that.
                                Me.oFormParcelas.txtNParc.Text = Me.dsDadosDocumento.Tables("PARCELAS").Rows.Count
                                Me.oFormParcelas.TotalizaParcela()
                                Me.oFormParcelas.temDados = True
                            End If

                        End With
                    Catch ex As Exception
                        ' Errors inside the load are shown here. The wait dialog is closed in this
                        ' Catch, in this Finally and in the outer Finally, so Close runs more than
                        ' once on a failing load.
                        Wait.BLL.Wait.Close()
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message, Solar.Core.eTipoModal.TodosBotoesOK, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Finally
                        Wait.BLL.Wait.Close()
                        ' The Finally drops the two business objects and forces a garbage
                        ' collection whether or not the load succeeded.
                        _ObterDadosDocumento = Nothing
                        _ObterRelacaoPessoas = Nothing
                        GC.Collect()
                    End Try

                End If

            End If

        Catch ex As Exception
            ' Catches errors raised before the inner Try, such as a missing grid cell or an
            ' unparsable DEmis in the selected row.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.eTipoModal.TodosBotoesOK, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region

End Class
