' Builds the print data for a purchase order from the form's current state and hands it to a new
' frmPrinter. ImprimirDocumento2 fills six typed dtOS tables (header, issuer, recipient,
' installments, items, footer) from DadosEmpresaLogada, the first row of dtPessoa, the installment
' grid of oFormRecebimento and the dgvProdutos grid, then adds them to a fresh ds. It then reads
' the printer type and model from system keys 612 and 613 through the shared view dv, creating
' either key with a default of 0 when it is missing, and reads key 63 as well. The shared fields
' ds, dv, filtro and retorno are overwritten on each call. A wait indicator stays up while the
' data is built, and any exception is reported in a message box.
#Region "Importaçoes"

Imports View.Fiscal
Imports Key.Entidades
Imports VIew.Cadastros
Imports Solar.Core
Imports System.Linq
Imports System.IO
Imports System.Drawing.Printing
Imports Key.BLL
Imports Loguin.Entidades
Imports System.Security.Cryptography
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.Funcoes
Imports System.Xml.Serialization
Imports Solar.Form.Base
Imports Vendas.NF.BLL
Imports Financeiro.BLL
Imports Loguin.BLL
Imports ChamaBoleto.BLL
Imports RPT.Vendas.Generic
Imports GENERIC.BLL
Imports EmailUnidanfe.BLL
Imports Wait.BLL

#End Region

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region "Controles"
#End Region

#Region "Variaveis Private"
#End Region

#Region "Variaveis Publicas"

#End Region

    ' Para Imprimir PEdidos de Compra
    Public Sub ImprimirDocumento2()
        ' The wait indicator is closed before each message box, in the Catch, just before
        ' frmPrinter is built, and again in Finally, so no exit path leaves it on screen.
        Wait.BLL.Wait.Show("Aguarde... Montando Impressão...")

        Try

            ' Clear fails if ds is Nothing on the first call, and that error is swallowed. A new
            ' DataSet is then created either way, so the tables added at the end never join a set
            ' from an earlier print.
            Try
                ds.Clear()
                ds = New DataSet
            Catch ex As Exception

            End Try

            ' New table instances are created on every call. A DataTable can belong to only one
            ' DataSet, so re-adding last call's tables to the new ds would throw.
            dtCabecalho = New dtOS.dtCabecalhoDataTable
            dtEmitente = New dtOS.dtEmitenteDataTable
            dtDestinatario = New dtOS.dtDestinatarioDataTable
            dtParcela = New dtOS.dtParcelaDataTable
            dtProduto = New dtOS.dtProdutoDataTable
            dtRodape = New dtOS.dtRodapeDataTable

            Dim lin As DataRow

            lin = dtCabecalho.NewRow
            lin("Documento") = txtDoc.Text.Trim

            Dim pathApp As String = _pathApp
            ' The logo is looked up in this order: a bitmap named after the company's CGC, then
            ' minhaLogo.bmp, and otherwise none. When no file exists the path is emptied and
            ' Logomarca is left unset.
            Dim arquivoLocal As String = pathApp & "\Debug\Imagens\" & DadosEmpresaLogada.CGC & ".bmp"

            If Not System.IO.File.Exists(arquivoLocal) Then
                arquivoLocal = pathApp & "\Debug\Imagens\minhaLogo.bmp"
            End If

            If Not System.IO.File.Exists(arquivoLocal) Then
                arquivoLocal = ""
            End If

            If arquivoLocal.Trim <> "" Then
                lin("Logomarca") = carregaImagem(Nothing, arquivoLocal)
            End If

            lin("ParcelaLiteral") = ""
            lin("Vendedor") = oVendedor
            lin("Emissao") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)
            lin("Validade") = FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)

            dtCabecalho.Rows.Add(lin)
            dtCabecalho.AcceptChanges()

            lin = dtEmitente.NewRow
            lin("xNome") = DadosEmpresaLogada.NEmpr.ToString.Trim
            lin("xFant") = DadosEmpresaLogada.Fant.ToString.Trim
            lin("xLgr") = DadosEmpresaLogada.End.ToString.Trim
            lin("xBairro") = DadosEmpresaLogada.Bair.ToString.Trim
            lin("xMun") = DadosEmpresaLogada.Cid.ToString.Trim
            lin("UF") = DadosEmpresaLogada.UF.ToString.Trim
            lin("Cep") = DadosEmpresaLogada.Cep.ToString.Trim.FormataCEP
            lin("fone") = DadosEmpresaLogada.Fone.ToString.Trim
            lin("Email") = DadosEmpresaLogada.email.ToString.Trim

            ' If CGC is a valid CNPJ once it has been passed through PreparaStringNFe, it is
            ' formatted as a CNPJ. Otherwise the same value is formatted as a CPF, and both cases
            ' go into the CNPJ column.
            If DadosEmpresaLogada.CGC.ToString.Trim.PreparaStringNFe(True, True).ValidaCNPJ Then
                lin("CNPJ") = DadosEmpresaLogada.CGC.ToString.Trim.FormataCNPJ
            Else
                lin("CNPJ") = DadosEmpresaLogada.CGC.ToString.Trim.FormataCPF
            End If

            lin("IE") = DadosEmpresaLogada.IE.ToString.Trim
            lin("IM") = DadosEmpresaLogada.IM.ToString.Trim
            lin("cMun") = DadosEmpresaLogada.CCid.ToString.Trim
            lin("CPF") = ""
            lin("nro") = ""
            lin("xCpl") = ""

            dtEmitente.Rows.Add(lin)
            dtEmitente.AcceptChanges()

            lin = dtDestinatario.NewRow
            ' Only row 0 of dtPessoa is read, so the supplier must already be loaded. An empty
            ' table throws here, and the outer Catch reports it. The name is built as the code
            ' after ZeroFill(5), a hyphen, then NCLifor.
            lin("xNome") = dtPessoa.Rows(0).Item("CCLifor").ToString.ZeroFill(5) & "-" & dtPessoa.Rows(0).Item("NCLifor").ToString
            lin("xLgr") = dtPessoa.Rows(0).Item("End").ToString
            lin("xBairro") = dtPessoa.Rows(0).Item("Bair").ToString
            lin("xMun") = dtPessoa.Rows(0).Item("Cid").ToString
            lin("UF") = dtPessoa.Rows(0).Item("UF").ToString
            lin("Cep") = dtPessoa.Rows(0).Item("CEP").ToString.FormataCEP
            lin("fone") = dtPessoa.Rows(0).Item("FONE1").ToString
            lin("Email") = dtPessoa.Rows(0).Item("email").ToString
            lin("CNPJ") = dtPessoa.Rows(0).Item("CGC").ToString.FormataCPFCNPJ
            lin("IE") = dtPessoa.Rows(0).Item("ie").ToString
            lin("IM") = ""
            lin("cMun") = dtPessoa.Rows(0).Item("nCid").ToString
            lin("CPF") = dtPessoa.Rows(0).Item("CPF").ToString.FormataCPFCNPJ
            lin("ISUF") = ""

            dtDestinatario.Rows.Add(lin)
            dtDestinatario.AcceptChanges()

            With oFormRecebimento

                Dim lnthParcela As Integer

                If (.dgParcelas.Rows.Count > 0) Then

                    With .dgParcelas

                        ' Each row of the installment grid on oFormRecebimento becomes one parcel
                        ' row. Vencimento and Valor are parsed with CDate and CDbl, so a blank or
                        ' unparsable cell ends the whole print in the outer Catch.
                        For lnthParcela = 0 To (.RowCount - 1)

                            lin = dtParcela.NewRow
                            lin("dVenc") = FormatDateTime(CDate(.Rows(lnthParcela).Cells("Vencimento").Value.ToString), DateFormat.ShortDate)
                            lin("vDoc") = FormatNumber((CDbl(.Rows(lnthParcela).Cells("Valor").Value.ToString)), 2)
                            ' nDup starts as Documento-Parcela, for example "123-2". The Select
                            ' below replaces it with a short label when the payment type matches
                            ' one of the listed cases. A type not listed keeps the document-parcel
                            ' text.
                            lin("nDup") = .Rows(lnthParcela).Cells("Documento").Value.ToString & "-" & .Rows(lnthParcela).Cells("Parcela").Value.ToString

                            Select Case oFormRecebimento.dgParcelas.Rows(lnthParcela).Cells("tipo").Value.ToString
                                Case "Dinheiro"
                                    lin("nDup") = "Dinheiro"
                                Case "Transf.Bancária"
                                    lin("nDup") = "Transferência"
                                Case "Cheque"
                                    lin("nDup") = "Cheque"
                                Case "Boleto"
                                    lin("nDup") = "Boleto"
                                Case "Cartão de Crédito"
                                    lin("nDup") = "C.Crédito"
                                Case "Cartão de Débito"
                                    lin("nDup") = "C.Débito"
                                Case "Crediário"
                                    lin("nDup") = "Crediário"
                                Case "Duplicata"
                                    lin("nDup") = "Duplicata"
                                Case "Contrato"
                                    lin("nDup") = "Contrato"
                            End Select

                            dtParcela.Rows.Add(lin)
                            dtParcela.AcceptChanges()

                        Next

                    End With

                End If

            End With

            Try
                dtProdutoLista = Nothing
            Catch ex As Exception

            End Try

            ' The grid is copied into dtProdutoLista so that a DataView can filter it by CProd to
            ' find each item's Tipo.
            dtProdutoLista = New DataTable
            dtProdutoLista = dgvProdutos.GetDataTableFromDataGridView
            Dim dvProduto As New DataView

            dvProduto = New DataView(dtProdutoLista)

            Dim lnth As Integer
            Dim TotalProduto As Double = 0.0
            Dim TotalProdS As Double = 0.0
            Dim TotalServS As Double = 0.0
            Dim TotalDesc As Double = 0.0
            Dim TotalAcr As Double = 0.0

            With dgvProdutos

                ' Rows are read in grid order until the first one whose CProd gives Val <= 0. An
                ' empty cell gives 0, so a blank row ends the list and any rows after it are not
                ' printed. A row whose cell value is Nothing throws on ToString instead.
                For lnth = 0 To (.RowCount - 1)
                    If (Val(.Rows(lnth).Cells("CProd").Value.ToString) > 0) Then

                        lin = dtProduto.NewRow
                        ' nItem is the zero-based grid index, so the first printed item is
                        ' numbered 0.
                        lin("nItem") = lnth
                        lin("cProd") = CInt(.Rows(lnth).Cells("CProd").Value.ToString)
                        lin("ref") = .Rows(lnth).Cells("Ref").Value.ToString
                        lin("xProd") = .Rows(lnth).Cells("NProd").Value.ToString
                        lin("qCom") = FormatNumber(.Rows(lnth).Cells("qCom").Value.ToString, 4)
                        lin("uCom") = .Rows(lnth).Cells("UN").Value.ToString
                        lin("vUnCom") = FormatNumber(CDbl(.Rows(lnth).Cells("vUnCom").Value.ToString.Trim), 2)
                        lin("vDesc") = FormatNumber(CDbl(.Rows(lnth).Cells("vDesc").Value.ToString.Trim), 2)
                        lin("vAcres") = FormatNumber(CDbl(.Rows(lnth).Cells("vOutro").Value.ToString.Trim), 2)

                        Dim dvN As New DataTable
                        ' The filter keeps only rows with this product code, and the first match
                        ' supplies Tipo. If the same CProd appears on several rows, they all take
                        ' the first row's type.
                        filtro = "CProd = " & CInt(.Rows(lnth).Cells("CProd").Value.ToString)
                        dvProduto.RowFilter = filtro

                        If dvProduto.Count > 0 Then dvN = dvProduto.ToTable
                        Dim oTipo As String = ""

                        ' When the snapshot has no match, the grid cell is used instead. Any error
                        ' is swallowed and leaves oTipo empty, which then falls back to "M" below.
                        Try
                            If dvN.Rows.Count > 0 Then
                                oTipo = dvN.Rows(0).Item("Tipo").ToString
                            Else
                                oTipo = .Rows(lnth).Cells("Tipo").Value.ToString.Trim
                            End If
                        Catch ex As Exception
                        End Try

                        'Nova Alteração 20/10/2007
                        If (oTipo.Trim = "") Then
                            oTipo = "M"
                        End If

                        ' Only "M" is handled as merchandise, and every other type is printed as
                        ' service "S". The gross amount is vUnCom * qCom, and TProd or TServ
                        ' subtracts vDesc. For example, qCom 2 and vUnCom 10,00 with vDesc 1,00
                        ' give a gross of 20,00 and a net of 19,00. Both values are parsed back
                        ' from strings made by FormatNumber, and the literal "0,00" assumes a
                        ' comma decimal separator.
                        If (oTipo = "M") Then

                            lin("vServ") = "0,00"
                            lin("tipo") = "M"
                            ' TotalProdS and TotalServS add up gross amounts before discount and
                            ' surcharge.
                            TotalProdS += (CDbl(lin("vUnCom")) * CDbl(lin("qCom")))
                            lin("vProd") = FormatNumber(((CDbl(lin("vUnCom")) * CDbl(lin("qCom")))), 2)

                            lin("TProd") = FormatNumber(((CDbl(lin("vUnCom")) * CDbl(lin("qCom"))) - CDbl(lin("vDesc"))), 2)
                            lin("TServ") = "0,00"

                        Else

                            lin("tipo") = "S"
                            ' *** Trecho Novo em 20/10/2007
                            lin("vProd") = "0,00"
                            TotalServS += (CDbl(lin("vUnCom")) * CDbl(lin("qCom")))
                            lin("vServ") = FormatNumber(((CDbl(lin("vUnCom")) * CDbl(lin("qCom")))), 2)

                            lin("TServ") = FormatNumber(((CDbl(lin("vUnCom")) * CDbl(lin("qCom"))) - CDbl(lin("vDesc"))), 2)
                            lin("TProd") = "0,00"

                        End If

                        TotalDesc += CDbl(lin("vDesc"))
                        TotalAcr += CDbl(lin("vAcres"))

                        ' The document total per item is gross + surcharge - discount. In the
                        ' example above, a surcharge of 0,50 adds 19,50, so the footer vDoc
                        ' includes surcharges even though TProd and TServ do not.
                        TotalProduto += ((CDbl(lin("vProd")) + CDbl(lin("vServ")) + CDbl(lin("vAcres"))) - CDbl(lin("vDesc")))

                        dtProduto.Rows.Add(lin)
                        dtProduto.AcceptChanges()

                    Else

                        ' The first row with no product code ends item collection.
                        Exit For

                    End If
                Next

            End With

            lin = dtRodape.NewRow

            'Novo Trecho
            Try
                ' The salesperson is oVendedor when it is not blank, and otherwise the logged
                ' user's name. If oVendedor is Nothing, Trim throws and the Catch also falls back
                ' to the user name.
                lin("vendedor") = If(oVendedor.Trim <> "", oVendedor.Trim, usuario.NUsuario.Trim)
            Catch ex As Exception
                lin("vendedor") = usuario.NUsuario.Trim
            End Try

            ' The observation is filled only when the observations form reports temDados.
            ' Otherwise the column stays unset.
            If oFormOBS.temDados Then
                lin("observacao") = oFormOBS.txtObsDiversas.Text.Trim
            End If

            lin("vDoc") = FormatNumber(TotalProduto, 2)
            lin("vProd") = FormatNumber(TotalProdS, 2)

            'Novo Trecho 20/10/2007
            lin("VServ") = FormatNumber(TotalServS, 2)

            lin("vDesc") = FormatNumber(TotalDesc, 2)
            lin("vAcres") = FormatNumber(TotalAcr, 2)

            dtRodape.Rows.Add(lin)
            dtRodape.AcceptChanges()

            ' The six tables are added to ds, and ds is passed whole to frmPrinter as the report
            ' data.
            ds.Tables.Add(dtCabecalho)
            ds.Tables.Add(dtEmitente)
            ds.Tables.Add(dtDestinatario)
            ds.Tables.Add(dtParcela)
            ds.Tables.Add(dtProduto)
            ds.Tables.Add(dtRodape)

            Dim chave As Integer?
            Dim chaveModelo As Integer?

            ' Key 612 selects the printer type. When dv has no row for it, the key is inserted
            ' with "0" and 0 is used. If that insert fails, the user is told to add it by hand,
            ' and printing still goes on with 0.
            filtro = "CHAVE = 612"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                chave = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If

            If Not chave.HasValue Then

                _IncluirKey_SysBo = New IncluirKey_SysBo

                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(612, "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC", "0", False)

                chave = 0

                If Not retorno Then

                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 612",
                                                         "TIPO DE IMPRESSAO DE PREFERENCIAL - 0 - LAZER   1 - MATRICIAL   2 - GENERIC" & vbNewLine &
                                                         "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End If

            End If

            ' Key 613 holds the print model index. It follows the same rule as 612: if the key is
            ' missing it is inserted with "0", and the value 0 is used either way.
            filtro = "CHAVE = 613"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                chaveModelo = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If

            If Not chaveModelo.HasValue Then

                _IncluirKey_SysBo = New IncluirKey_SysBo

                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)

                chaveModelo = 0

                If Not retorno Then

                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613",
                                                         "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbNewLine &
                                                         "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End If

            End If

            ' Saber qual o tipo de impressão que está configurada pela chave_SysBo 612
            Dim oImprFiscal As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao

            ' Values 0, 1 and 2 map to Lazer, Matricial and Generic. Any other value leaves
            ' oImprFiscal at the enum's default value.
            Select Case chave
                Case 0
                    oImprFiscal = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Lazer
                Case 1
                    oImprFiscal = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Matricial
                Case 2
                    oImprFiscal = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ImpressoraPadrao.Generic
            End Select

            ' Setar as Outras Variaveis
            filtro = "CHAVE = 613"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                chaveModelo = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If

            If Not chaveModelo.HasValue Then

                _IncluirKey_SysBo = New IncluirKey_SysBo

                retorno = _IncluirKey_SysBo.IncluirKey_SysBo(613, "MODELO DE IMPRESSAO DE PREFERENCIAL", "0", False)

                chaveModelo = 0

                If Not retorno Then

                    Wait.BLL.Wait.Close()
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 613",
                                                         "MODELO DE IMPRESSAO DE PREFERENCIAL" & vbNewLine &
                                                         "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()

                End If

            End If

            Dim ReportFiscal As Integer = 0
            ' Key 63 is only read and is never created. Without it, ReportFiscal stays 0.
            filtro = "CHAVE = 63"
            dv.RowFilter = filtro

            If dv.Count > 0 Then
                ReportFiscal = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If

            Dim oImprModeloLazer As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer.Padrao

            ' The model is shifted by one into the laser enum only when the printer type is 0. For
            ' example, chaveModelo 2 gives enum value 3. CType does not check the range, so an
            ' out-of-range value passes through as is. With any other printer type, the laser
            ' model stays Padrao.
            If chave = 0 Then
                oImprModeloLazer = CType(chaveModelo + 1, Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoLazer)
            End If

            Dim oImprModeloDraft As Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft = Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft.Padrao

            ' In the same way, the draft model is set from chaveModelo + 1 only for printer type
            ' 1, and otherwise stays Padrao.
            If chave = 1 Then
                oImprModeloDraft = CType(chaveModelo + 1, Extencoes_Solar.Solar.Extencao.Funcoes.Enums.ModeloImpressaoPedidoDraft)
            End If

            Dim oReport As New frmPrinter

            Wait.BLL.Wait.Close()

            oReport.usuario = usuario
            oReport.executavelUninfe = executavelUninfe

            ' The constructor receives the path, titles, document number, dtConfigGeral, the
            ' chosen printer type and models, executavelUninfe, ReportFiscal, ds, the user and the
            ' company data. This method does nothing further with oReport after it is built.
            oReport = New frmPrinter(_pathApp, "Impressão ", "Não Fiscal. ",
                                     "Impressão Não Fiscal", False,
                                     " DOC : " & txtDoc.Text.Trim, Nothing, dtConfigGeral, oImprFiscal, oImprModeloLazer,
                                   oImprModeloDraft, executavelUninfe, ReportFiscal, ds, usuario, Me.DadosEmpresaLogada, 0)
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            ' The message shows the error text, the stack trace and the inner exception when there
            ' is one.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & ex.StackTrace & vbNewLine & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString, ""), 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
        Exit Sub
    End Sub


End Class
