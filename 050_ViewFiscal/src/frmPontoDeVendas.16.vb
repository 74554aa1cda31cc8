' Handles the point-of-sale search button by opening the NFC-e query dialog modally and handing it
' the configuration and session data it needs. When the dialog returns a note, it shows the note's
' emission type, environment, number, totals and protocol data, and queries the sales document for
' that number on the emission day. It then fills the product grid with one row per item, looking
' up each product's reference in the catalog. Finally it replaces the displayed totals with sums
' recomputed from the items. When no note is returned, it clears the search flag and calls Padrao
' instead.
Imports NFe.Classes
Imports System.Data.DataTableExtensions
Imports Solar.Fiscal
Imports System.Runtime.InteropServices
Imports Key.Entidades


Partial Public Class frmPontoDeVendas
    Inherits Form

    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Dim frm As New frmConsultaNFCe
        frmConsultaNFCe.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        frm.dtConfigGeral = dtConfigGeral
        frm._pathApp = _pathApp
        frm.executavelUninfe = executavelUninfe
        frm.permissaoUsuario = permissaoUsuario
        frm.usuario = usuario
        frm.DadosEmpresaLogada = DadosEmpresaLogada
        frm.LinhaConexao = LinhaConexao
        frm.ShowInTaskbar = True
        ' ShowDialog blocks until the query form closes, so every field read from frm afterwards
        ' holds what the user selected there.
        Call frm.ShowDialog()

        ' The grid is emptied and the grid routines run before the result is checked, so both
        ' branches start from an empty product list.
        dgvProdutos.Rows.Clear()
        dgvProdutos.Refresh()
        VerificaDadosDataGridProdutosVenda()
        recalculaGrid()

        ' A null _nfe on the dialog means nothing was selected, which leads to the Else branch.
        If Not frm._nfe Is Nothing Then

            _procNFe = New Protocolo.infProt
            ' The protocol and the note are taken from the dialog; the freshly created objects are
            ' replaced at once.
            _procNFe = frm._procNFe

            _nfe = New NFe.Classes.NFe
            _nfe = frm._nfe

            ' Marks the screen as showing a retrieved note. The Else branch sets it back to False.
            blPesquisando = True

            ' Maps the emission type to its label text; any value not listed leaves the label
            ' unchanged.
            Select Case _nfe.infNFe.ide.tpEmis
                Case Informacoes.Identificacao.Tipos.TipoEmissao.teNormal
                    lblTipoEmissao.Text = "Emissão: 1-Normal"
                Case Informacoes.Identificacao.Tipos.TipoEmissao.teFSIA
                    lblTipoEmissao.Text = "Emissão: 2-Contingência FS"
                Case Informacoes.Identificacao.Tipos.TipoEmissao.teSCAN
                    lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"
                Case Informacoes.Identificacao.Tipos.TipoEmissao.teEPEC
                    lblTipoEmissao.Text = "Emissão: 4-Contingência DPEC"
                Case Informacoes.Identificacao.Tipos.TipoEmissao.teFSDA
                    lblTipoEmissao.Text = "Emissão: 5-Contingência FS-DA"
            End Select

            ' Any environment other than Producao is shown as homologation.
            If _nfe.infNFe.ide.tpAmb = DFe.Classes.Flags.TipoAmbiente.Producao Then
                lblAmbiente.Text = "Ambiente: 1-Produção"
            Else
                lblAmbiente.Text = "Ambiente: 2-Homologação"
            End If

            ' The document number is "NC" followed by nNF passed through ZeroFill with width 7.
            ' The query below searches by this text, so it must be set first.
            txtDoc.Text = "NC" + Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(_nfe.infNFe.ide.nNF.ToString, 7)

            ' FormatDateTime with format 2 keeps only the short date of dhEmi, and both bounds use
            ' it, so the query covers just the emission day.
            Dim iDataInicio As String = CDate(FormatDateTime(_nfe.infNFe.ide.dhEmi.ToDateTime, 2))
            Dim iDataFim As String = CDate(FormatDateTime(_nfe.infNFe.ide.dhEmi.ToDateTime, 2))


            Try
                _ObterDadosDocumento = New Vendas.BLL.ObterDadosDocumentoBo

                ' Looks up the sale of type VENDA matching txtDoc within that one-day range and
                ' stores the result in dsDadosDocumento.
                dsDadosDocumento = _ObterDadosDocumento.ObterDadosDocumento(iDataInicio, iDataFim, txtDoc.Text, "", "VENDA", "", True, 0, False, False, 0, "DEmis", False, False, 0, "", "", "", "", "", 0, "", "", Nothing, Nothing, Nothing, "", "", "", 3, Nothing, "", "", 4, 0)

            Catch ex As Exception

            End Try

            _ObterDadosDocumento = Nothing

            GC.Collect()

            txtDoc.ForeColor = Drawing.Color.Red
            ' These first show the totals stored in the note itself; vNF, vDesc and vOutro are
            ' overwritten later by the recomputed values.
            txtVTotal.Text = FormatNumber(_nfe.infNFe.total.ICMSTot.vNF.ToString, 2)
            txtVOutro.Text = FormatNumber(_nfe.infNFe.total.ICMSTot.vOutro.ToString, 2)
            txtVDesc.Text = FormatNumber(_nfe.infNFe.total.ICMSTot.vDesc.ToString, 2)

            ' Protocol number, status reason, protocol path and access key are kept in form fields
            ' for later use.
            snProt = _procNFe.nProt.ToString()
            sStatusNFe = _procNFe.xMotivo
            sCaminProt = frm.sCaminProt
            sChaveNFe = _procNFe.chNFe

            Dim itens As List(Of Informacoes.Detalhe.det) = _nfe.infNFe.det
            Dim ICMSTot As New Informacoes.Total.ICMSTot

            With ICMSTot
                ' Totals are rebuilt from the items. vNF is the sum of vProd minus the sum of
                ' vDesc, without freight, insurance or other charges. For example, items with
                ' vProd 10 and 20 and vDesc 1 and 0 give vNF 29.
                .vProd = (From p In itens Select p.prod.vProd).Sum
                .vNF = (From p In itens Select p.prod.vProd).Sum - (From p In itens Select p.prod.vDesc).Sum
                .vDesc = (From p In itens Select p.prod.vDesc).Sum
                .vSeg = (From p In itens Select p.prod.vSeg).Sum
                .vOutro = (From p In itens Select p.prod.vOutro).Sum
                .vFrete = (From p In itens Select p.prod.vFrete).Sum
                .vTotTrib = (From p In itens Select p.imposto.vTotTrib).Sum
            End With

            ' _taxas points to the same object as ICMSTot, not a copy.
            Dim _taxas As Informacoes.Total.ICMSTot = ICMSTot

            For Each it As NFe.Classes.Informacoes.Detalhe.det In itens
                ' These tax values stay at zero and the CST codes stay "01" throughout this loop,
                ' so every row gets zero ICMS, IPI, PIS and COFINS cells and both CST cells set to
                ' 01.
                Dim origem As String = ""
                Dim tributacao As String = ""
                Dim VBC As Decimal = 0
                Dim PICMS As Decimal = 0
                Dim VICMS As Decimal = 0
                Dim PICMSSUBSTITUTO As Decimal = 0
                Dim VICMSSUBSTITUTO As Decimal = 0
                Dim VBCSUBSTITUTO As Decimal = 0
                Dim PREDBC As Decimal = 0
                Dim VBCIPI As Decimal = 0
                Dim PIPI As Decimal = 0
                Dim VIPI As Decimal = 0
                Dim VBCCOFINS As Decimal = 0
                Dim PCOFINS As Decimal = 0
                Dim VCOFINS As Decimal = 0
                Dim VBCPIS As Decimal = 0
                Dim PPIS As Decimal = 0
                Dim VPIS As Decimal = 0
                Dim _cstPis As String = "01"
                Dim _cstCofins As String = "01"

                ' Rows.Add returns the index of the new row, and every cell below is written
                ' through it.
                Dim row As Integer = dgvProdutos.Rows.Add()

                dgvProdutos.Rows(row).Cells("cProd").Value = it.prod.cProd

                Dim _ObterRelacaoProdutos_2Bo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo

                ' Val reads the leading digits of cProd, so "00123" becomes 123 and "12AB" becomes
                ' 12. CInt then makes it the product code for the catalog lookup.
                dtProduto = _ObterRelacaoProdutos_2Bo.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(it.prod.cProd)), "", "", "", "", "M", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

                _ObterRelacaoProdutos_2Bo = Nothing
                GC.Collect()

                ' Expects the lookup to return at least one row and takes Ref from the first.
                dgvProdutos.Rows(row).Cells("Ref").Value = dtProduto.Rows(0).Item("Ref").ToString
                dgvProdutos.Rows(row).Cells("NCM").Value = it.prod.NCM
                dgvProdutos.Rows(row).Cells("NProd").Value = it.prod.xProd
                dgvProdutos.Rows(row).Cells("UN").Value = it.prod.uCom
                ' Quantities are shown with 4 decimals, unit prices with 10 and amounts with 2.
                dgvProdutos.Rows(row).Cells("qCOM").Value = FormatNumber(it.prod.qCom, 4)
                dgvProdutos.Rows(row).Cells("vUnCom").Value = FormatNumber(it.prod.vUnCom, 10)
                dgvProdutos.Rows(row).Cells("vProd").Value = FormatNumber(it.prod.vProd, 2)
                ' origem and tributacao are both empty here, so CST is written as an empty string.
                dgvProdutos.Rows(row).Cells("CST").Value = origem & tributacao
                dgvProdutos.Rows(row).Cells("CFOP").Value = it.prod.CFOP
                dgvProdutos.Rows(row).Cells("Qtrib").Value = FormatNumber(it.prod.qTrib, 4)
                dgvProdutos.Rows(row).Cells("VUnTrib").Value = FormatNumber(it.prod.vUnTrib, 10)
                ' The binary If gives 0 only when ZeroFill returns Nothing; otherwise it gives the
                ' padded CEST.
                dgvProdutos.Rows(row).Cells("CEST").Value = If(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(it.prod.CEST, 7), 0)
                dgvProdutos.Rows(row).Cells("cEANTrib").Value = it.prod.cEANTrib
                dgvProdutos.Rows(row).Cells("cEAN").Value = it.prod.cEAN
                dgvProdutos.Rows(row).Cells("uTrib").Value = it.prod.uTrib


                ' These item amounts are nullable, and a missing value is shown as zero.
                dgvProdutos.Rows(row).Cells("vFrete").Value = FormatNumber(it.prod.vFrete.GetValueOrDefault(0), 2)
                dgvProdutos.Rows(row).Cells("vDesc").Value = FormatNumber(it.prod.vDesc.GetValueOrDefault(0), 2)
                dgvProdutos.Rows(row).Cells("vSeg").Value = FormatNumber(it.prod.vSeg.GetValueOrDefault(0), 2)
                dgvProdutos.Rows(row).Cells("vOutro").Value = FormatNumber(it.prod.vOutro.GetValueOrDefault(0), 2)

                dgvProdutos.Rows(row).Cells("indTot").Value = it.prod.indTot

                ' The per-row vTotTrib is written as "0", while the total vTotTrib is summed from
                ' the items' imposto values.
                dgvProdutos.Rows(row).Cells("vTotTrib").Value = "0"
                dgvProdutos.Rows(row).Cells("orig").Value = origem
                dgvProdutos.Rows(row).Cells("vBC").Value = FormatNumber(VBC, 2)
                dgvProdutos.Rows(row).Cells("pICMS").Value = FormatNumber(PICMS, 2)
                dgvProdutos.Rows(row).Cells("vBCST").Value = FormatNumber(VBCSUBSTITUTO, 2)

                dgvProdutos.Rows(row).Cells("vICMS").Value = FormatNumber(VICMS, 2)
                dgvProdutos.Rows(row).Cells("pICMSST").Value = FormatNumber(PICMSSUBSTITUTO, 2)
                dgvProdutos.Rows(row).Cells("vICMSST").Value = FormatNumber(VICMSSUBSTITUTO, 2)
                dgvProdutos.Rows(row).Cells("pRedBC").Value = FormatNumber(PREDBC, 2)
                dgvProdutos.Rows(row).Cells("pRedBCST").Value = 0

                dgvProdutos.Rows(row).Cells("cEnq").Value = "999"
                dgvProdutos.Rows(row).Cells("vBCIPI").Value = FormatNumber(VBCIPI, 2)
                dgvProdutos.Rows(row).Cells("pIPI").Value = FormatNumber(PIPI, 2)
                dgvProdutos.Rows(row).Cells("vIPI").Value = FormatNumber(VIPI, 2)

                dgvProdutos.Rows(row).Cells("qUnid").Value = "0"
                dgvProdutos.Rows(row).Cells("vUnid").Value = "0"

                dgvProdutos.Rows(row).Cells("CSTCOFINS").Value = _cstCofins
                dgvProdutos.Rows(row).Cells("CSTPIs").Value = _cstPis
                dgvProdutos.Rows(row).Cells("vBCPis").Value = FormatNumber(VBCPIS, 2)
                dgvProdutos.Rows(row).Cells("pPis").Value = FormatNumber(PPIS, 2)
                dgvProdutos.Rows(row).Cells("VPis").Value = FormatNumber(VPIS, 2)
                dgvProdutos.Rows(row).Cells("vBCCOFINS").Value = FormatNumber(VBCCOFINS, 2)
                dgvProdutos.Rows(row).Cells("pCOFINS").Value = FormatNumber(PCOFINS, 2)
                dgvProdutos.Rows(row).Cells("vCOFINS").Value = FormatNumber(VCOFINS, 2)

                ' The interstate destination group is optional. When it is absent, all seven of
                ' its cells are filled with zero so no column is left blank.
                If Not it.imposto.ICMSUFDest Is Nothing Then

                    dgvProdutos.Rows(row).Cells("vBCUFDest").Value = FormatNumber(it.imposto.ICMSUFDest.vBCUFDest, 2)
                    dgvProdutos.Rows(row).Cells("pFCPUFDest").Value = FormatNumber(it.imposto.ICMSUFDest.pFCPUFDest, 2)
                    dgvProdutos.Rows(row).Cells("pICMSUFDest").Value = FormatNumber(it.imposto.ICMSUFDest.pICMSUFDest, 2)
                    dgvProdutos.Rows(row).Cells("pICMSInter").Value = FormatNumber(it.imposto.ICMSUFDest.pICMSInter, 2)
                    dgvProdutos.Rows(row).Cells("pICMSInterPart").Value = FormatNumber(it.imposto.ICMSUFDest.pICMSInterPart, 2)
                    dgvProdutos.Rows(row).Cells("vFCPUFDest").Value = FormatNumber(it.imposto.ICMSUFDest.vFCPUFDest, 2)
                    dgvProdutos.Rows(row).Cells("vICMSUFRemet").Value = FormatNumber(it.imposto.ICMSUFDest.vICMSUFRemet, 2)

                Else

                    dgvProdutos.Rows(row).Cells("vBCUFDest").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(row).Cells("pFCPUFDest").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(row).Cells("pICMSUFDest").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(row).Cells("pICMSInter").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(row).Cells("pICMSInterPart").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(row).Cells("vFCPUFDest").Value = FormatNumber(0, 2)
                    dgvProdutos.Rows(row).Cells("vICMSUFRemet").Value = FormatNumber(0, 2)


                End If

                ' Origem1 is always left blank for retrieved items.
                dgvProdutos.Rows(row).Cells("Origem1").Value = ""

            Next


            ' Cria uma NOTA ficticia para recalcular a NF
            Dim total As New NFe.Classes.Informacoes.Total.total With {.ICMSTot = _taxas}

            If Not _taxas Is Nothing Then

                ' The totals recomputed from the items replace the values shown from the note's
                ' own ICMSTot. txtSubTotal is set only here.
                txtVTotal.Text = FormatNumber(total.ICMSTot.vNF, 2)
                txtVDesc.Text = FormatNumber(total.ICMSTot.vDesc, 2)
                txtSubTotal.Text = FormatNumber(total.ICMSTot.vProd, 2)
                txtVOutro.Text = FormatNumber(total.ICMSTot.vOutro, 2)

            End If

            _ObterRelacaoProdutos_2Bo = Nothing

            GC.Collect()

            ' Close runs after the dialog has already returned, on both branches.
            frm.Close()

        Else
            ' No note was returned, so the search flag is cleared and Padrao is called.
            blPesquisando = False
            frm.Close()

            Padrao()

        End If


        ' Runs on both branches, after the grid has either been filled with the note's items or
        ' left empty.
        VerificaDadosDataGridProdutosVenda()

    End Sub


End Class
