' Builds the in-memory tables behind two financial printouts for the form's receivables grid, then
' hands them to report forms. ImprimirCarneSelecionadosPG works in three passes: one row per grid
' document with overdue interest, one row per receipt found in dtRecebidas, then a copy re-sorted
' by due date and document. The rows are merged with a company row from DadosEmpresaLogada and a
' parameters row from the date pickers, and the result opens in frmPrinterPG.
' ImprimirCarneSelecionados copies only the ticked grid rows into a booklet table and passes them
' to frmParametroCarne. Both methods read shared form state: dvDocumentos, dtPessoa, dtRecebidas,
' the date controls and the connection and user fields.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Solar.Core.SolarMascararTexto
Imports RPT.Financeiro.Recibo
Imports System.Drawing.Printing
Imports Solar.Mensagem.MensagemPadrao
Imports Solar.Resumo
Imports Key.Pessoa
Imports Key.Entidades
Imports View.Financeiro.View_Recebimentos
Imports Solar.Core
Imports Financeiro.BLL
Imports Cadastro.BLL
Imports View.Cadastros
Imports Key.BLL
Imports RPT
Imports Loguin.Entidades
Imports Financeiro.BLL.Areceber
Imports Loguin.BLL
Imports Solar.Upload.examinar
Imports System.Runtime.InteropServices
Imports Extencoes_Solar.Solar.Extencao
Imports System.Drawing.Drawing2D
Imports Solar.Core.BackgroundTask4
Imports NFe.NotaFiscal
Imports Solar.NotaFiscal.CFOP.CFOPMSG
Imports Solar.NotaFiscal.ComplementoCFOP.ComplementoCFOP
Imports System.Web
Imports Solar.NFeLote.Upload
Imports Solar.Form.Base
Imports WIA
Imports Transitions
Imports ClosedXML.Excel
Imports RPT.Financeiro.Areceber_1
Imports Wait.BLL
Imports Solar.Core.BackgroundTask1
Imports Solar.Core.BackgroundTask2
Imports System.Text.RegularExpressions.Regex
Imports Loguin.BLL.SolicitacaoDorreFen
Imports DirectX.Capture

Partial Public Class meupinto
    Inherits System.Windows.Forms.Form


#Region " Enumerações "

#End Region

#Region " Declarações "

#End Region

#Region " Funções "



#End Region

#Region " Métodos "
    ''' <summary>
    ''' Any exception in the three passes is caught once, at the end, so a failure in any row aborts
    ''' the whole report and shows only the message box.
    ''' </summary>
    Public Sub ImprimirCarneSelecionadosPG()
        Try

            ' The three typed tables are created again on every call, so rows from an earlier
            ' print never carry over into this one.
            dtEmpresaPG = New TMP_HPC.dtEmpresaDataTable()
            dtParametroPG = New TMP_HPC.dtParametrosDataTable()
            dtDadosPG = New TMP_HPC.TMP_HPCDataTable()
            Dim ds As New DataSet
            Dim nRow As DataRow

            ' EMPRESA
            nRow = dtEmpresaPG.NewRow

            ' Every company field is trimmed text, and the CEP is formatted. These columns feed
            ' the report header only.
            nRow("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            nRow("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            nRow("End") = DadosEmpresaLogada.End.ToString.Trim
            nRow("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            nRow("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            nRow("UF") = DadosEmpresaLogada.UF.ToString.Trim
            nRow("Cep") = ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            nRow("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            nRow("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The CGC value is cleaned with PreparaStringNFe and checked as a CNPJ. If the check
            ' fails, the same raw value is formatted as a CPF instead.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaCNPJ(ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                nRow("CGC") = ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                nRow("CGC") = ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            nRow("IE") = DadosEmpresaLogada.IE.ToString.Trim


            dtEmpresaPG.Rows.Add(nRow)
            dtEmpresaPG.AcceptChanges()

            ' Parametros
            nRow = dtParametroPG.NewRow

            ' The reporting period is stored as short-date text from the two pickers. The same
            ' pickers also label the report title when the form is built.
            nRow("dtIni") = FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
            nRow("dtFim") = FormatDateTime(dtFim.Value, DateFormat.ShortDate)
            ' The product label joins the code, the trimmed name and the reference with dashes.
            nRow("NProd") = _oProduto.ToString + "-" + _oNProd.Trim() + " - " + _oref

            dtParametroPG.Rows.Add(nRow)
            dtParametroPG.AcceptChanges()
            '' DOCUMENTOS
            Dim jur As Double = 0
            ' The interest rate is taken as a percentage from the text box, through isNumero.
            jur = ExtencaoSolar.isNumero(txtJuros.Text.Trim())
            DadosPessoa(0, "", "") ' Traz Toda tabela de Clientes
            ' The DataView over the whole client table is filtered by client code inside the loop
            ' below.
            Dim dv As New DataView(dtPessoa)
            Dim strDVFilter As String = String.Empty

            ' This view over the received items is filtered per document in the first loop and
            ' left unfiltered for the second loop.
            Dim dv_DV As New DataView(dtRecebidas)
            Dim DVDFilter As String = String.Empty

            Dim Recebidas As String

            Dim saldoOriginal As Double = 0
            Dim qtColunas As Integer = dvDocumentos.Columns.Count - 1
            For i = 0 To dvDocumentos.Rows.Count - 1

                Dim desc As String = ""
                ' A discount date that is blank, or equal to the fixed placeholder date, counts as
                ' no date. A real date is kept in desc, and the cell is rewritten as a short date.
                If (Not String.IsNullOrEmpty(dvDocumentos.Rows(i).Cells("DDesc").Value.ToString())) Then
                    If (DateValue(dvDocumentos.Rows(i).Cells("DDesc").Value.ToString()) <> DateValue("01/01/1980")) Then
                        desc = dvDocumentos.Rows(i).Cells("DDesc").Value
                        dvDocumentos.Rows(i).Cells("DDesc").Value = FormatDateTime(dvDocumentos.Rows(i).Cells("DDesc").Value, DateFormat.ShortDate)
                    End If
                End If
                Dim atraso As Integer = 0
                ' Calculando atraso em dias

                If desc.Trim() = "" Then
                    ' The delay is the day count from the due date to the base date. Example: due
                    ' on the 1st with base on the 11th gives 10. A negative count means the
                    ' document is not yet due.
                    atraso = DateDiff("d", DateValue(dvDocumentos.Rows(i).Cells("DVenc").Value), DateValue(FormatDateTime(dtBase.Value, DateFormat.ShortDate)))
                Else
                    ' The discount date replaces the base date as the end of the count only when
                    ' the base date is today.
                    If (DateValue(dtBase.Value) = DateValue(Date.Now())) Then
                        atraso = DateDiff("d", DateValue(dvDocumentos.Rows(i).Cells("DVenc").Value), DateValue(desc))
                    Else
                        atraso = DateDiff("d", DateValue(dvDocumentos.Rows(i).Cells("DVenc").Value), DateValue(FormatDateTime(dtBase.Value, DateFormat.ShortDate)))
                    End If
                End If


                ' Saldo and Valor are read as cell text and converted implicitly to Double.
                Dim saldoDoc As Double = dvDocumentos.Rows(i).Cells("Saldo").Value.ToString()
                Dim valorDoc As Double = dvDocumentos.Rows(i).Cells("Valor").Value.ToString()
                Dim totalJuros As Double = 0
                If (valorDoc > saldoDoc) Then
                    totalJuros = FormatNumber((valorDoc - saldoDoc), 2)
                Else
                    totalJuros = FormatNumber((saldoDoc - valorDoc), 2)
                End If


                Dim juroVal As Double = 0
                Dim montanteVal As Double = 0
                Dim Calculator As Calcular = Nothing

                ' Interest is computed only when the document is overdue and the rate is positive.
                ' Otherwise montanteVal stays 0 and is replaced by the balance further down.
                If atraso > 0 Then
                    If (jur > 0) Then

                        ' In simple mode, juroVal is the daily interest and the amount adds it
                        ' once per day of delay. Example: balance 100, rate 2, delay 10 gives
                        ' juroVal 2 and an amount of 120.00.
                        If SolarComboBox_1.SelectedIndex = 0 Then '' simples
                            juroVal = saldoDoc * jur / 100
                            montanteVal = saldoDoc + (juroVal * atraso)
                            montanteVal = FormatNumber(montanteVal, 2)
                        Else
                            ' In the other mode, the Calcular object gets the balance as capital,
                            ' the grid's own Atraso column as the period and the rate as a
                            ' fraction.
                            Calculator = New Calcular()
                            Calculator.Capital = Convert.ToDouble(saldoDoc)
                            Calculator.Tempo = Convert.ToDouble(dvDocumentos.Rows(i).Cells("Atraso").Value)
                            Calculator.Taxa = Convert.ToDouble(jur) / 100
                            montanteVal = Math.Round(Calcular.CalculaMontante(Calculator), 2)
                            Dim totalJurocomp As Double = montanteVal - Calculator.Capital
                            montanteVal = String.Format("{0:C}", montanteVal)
                            totalJurocomp = String.Format("{0:C}", totalJurocomp)
                            montanteVal = saldoDoc + totalJurocomp
                            montanteVal = FormatNumber(saldoDoc, 2)
                            juroVal = totalJurocomp
                        End If
                    End If
                Else
                    juroVal = FormatNumber(0, 2)
                End If
                ' The Juro cell shows daily interest times days. In the simple example above it
                ' would show 20.00.
                dvDocumentos.Rows(i).Cells("Juro").Value = FormatNumber(juroVal * atraso, 2)
                nRow = dtDadosPG.NewRow
                ' The client view is filtered again only while it holds zero or several rows. Once
                ' it narrows to one client, later documents reuse that row without filtering
                ' again.
                If (dv.Count > 1 OrElse dv.Count = 0) Then
                    ' Val turns the grid's client code into a number for the filter. Non-numeric
                    ' text gives 0.
                    strDVFilter = "CClifor =" & Val(dvDocumentos.Rows(i).Cells("CCLifor").Value.ToString())
                    dv.RowFilter = strDVFilter
                End If

                ' If no client matches, the client columns stay empty, but the document columns
                ' are still filled in.
                If dv.Count > 0 Then
                    nRow("CClifor") = dv(0).Row("CCLifor").ToString.Trim()
                    nRow("NCliFor") = dv(0).Row("NCLifor").ToString.Trim()
                    nRow("ENDE") = dv(0).Row("END").ToString.Trim()
                    nRow("CIDA") = dv(0).Row("CID").ToString.Trim()
                    nRow("BAIRRO") = dv(0).Row("BAIR").ToString.Trim()
                    nRow("UF") = dv(0).Row("UF").ToString.Trim()
                    nRow("CNPJ") = If(dv(0).Row("CGC").ToString.Trim() <> "", dv(0).Row("CGC").ToString.Trim(), dv(0).Row("CPF").ToString.Trim())
                    nRow("IE") = dv(0).Row("IE").ToString.Trim()
                    ' TP "R" marks rows that come from open documents. Receipt rows added later
                    ' get an empty TP.
                    nRow("TP") = "R"
                    nRow("FONE") = dv(0).Row("FONE1").ToString.Trim()
                    nRow("CEP") = dv(0).Row("CEP").ToString.Trim()
                    nRow("RG") = dv(0).Row("RG").ToString.Trim()
                    nRow("EMAIL") = dv(0).Row("EMAIL").ToString.Trim()

                End If
                If dvDocumentos.Rows(i).Cells("DOC").Value.ToString() = "PD0000730-48" Then
                    nRow("DOC") = dvDocumentos.Rows(i).Cells("DOC").Value.ToString()
                    Recebidas = dvDocumentos.Rows(i).Cells("ID").Value.ToString()
                End If
                nRow("DOC") = dvDocumentos.Rows(i).Cells("DOC").Value.ToString()
                nRow("TIPO") = dvDocumentos.Rows(i).Cells("TDoc").Value.ToString()
                nRow("EMISS") = dvDocumentos.Rows(i).Cells("DEMIS").Value.ToString()
                nRow("VENC") = dvDocumentos.Rows(i).Cells("DVENC").Value.ToString()
                nRow("SALDO") = dvDocumentos.Rows(i).Cells("SALDO").Value.ToString()
                nRow("CORRI") = montanteVal

                ' When no corrected amount was computed, as with no delay, no rate or a result of
                ' 0, the corrected column falls back to the plain balance.
                If CDbl(nRow("CORRI")) <= 0 Then
                    nRow("CORRI") = nRow("SALDO")
                End If
                DVDFilter = "DOC ='" + dvDocumentos.Rows(i).Cells("DOC").Value.ToString.Trim & "'"
                dv_DV.RowFilter = DVDFilter

                If dv_DV.Count > 0 Then
                    nRow("RECEB") = DBNull.Value
                    nRow("VRECEB") = 0
                Else
                    nRow("RECEB") = DBNull.Value
                    nRow("VRECEB") = 0
                End If

                Try
                    ' The installment number is taken from DOC around the "-" separator. If the
                    ' extraction throws, 0 is stored.
                    nRow("parcela") = ExtencaoSolar.PegarParteDeUmaString(nRow("DOC").ToString, "-")
                Catch ex As Exception
                    nRow("parcela") = 0

                End Try

                ' The filter is cleared after each document, so the receipt loop below walks every
                ' row of dtRecebidas.
                dv_DV.RowFilter = ""
                dtDadosPG.Rows.Add(nRow)
                dtDadosPG.AcceptChanges()
            Next
            Dim dvd As New DataView(dtDadosPG)
            Dim filtrod As String = ""
            dv_DV.RowFilter = ""
            ' A second pass appends one row per received item. Saldo and the corrected amount are
            ' 0, and RECEB and VRECEB come from the movement date and the received amount.
            For Each dvr As DataRowView In dv_DV
                Dim row As DataRow = dvr.Row
                Dim DocRecebimento As String = row.Item("Doc").ToString.Trim
                nRow = dtDadosPG.NewRow

                ' Client data for these rows comes from dv's current first row, which is the last
                ' client matched in the first pass. If dv is empty, this indexing throws and the
                ' outer catch handles it.
                nRow("CClifor") = dv(0).Row("CCLifor").ToString.Trim()
                nRow("NCliFor") = dv(0).Row("NCLifor").ToString.Trim()
                nRow("ENDE") = dv(0).Row("END").ToString.Trim()
                nRow("CIDA") = dv(0).Row("CID").ToString.Trim()
                nRow("BAIRRO") = dv(0).Row("BAIR").ToString.Trim()
                nRow("UF") = dv(0).Row("UF").ToString.Trim()
                nRow("CNPJ") = dv(0).Row("CGC").ToString.Trim()
                nRow("IE") = dv(0).Row("IE").ToString.Trim()
                nRow("TP") = ""
                nRow("FONE") = dv(0).Row("FONE1").ToString.Trim()
                nRow("CNPJ") = If(dv(0).Row("CGC").ToString.Trim() <> "", dv(0).Row("CGC").ToString.Trim(), dv(0).Row("CPF").ToString.Trim())
                nRow("CEP") = dv(0).Row("CEP").ToString.Trim()
                nRow("RG") = dv(0).Row("RG").ToString.Trim()
                nRow("EMAIL") = dv(0).Row("EMAIL").ToString.Trim()

                nRow("TIPO") = row.Item("TDoc").ToString.Trim()
                nRow("EMISS") = row.Item("DEMIS").ToString.Trim()
                nRow("VENC") = row.Item("DVENC").ToString.Trim()
                nRow("SALDO") = 0
                nRow("CORRI") = 0

                nRow("RECEB") = row.Item("DMOV").ToString.Trim()

                nRow("VRECEB") = row.Item("RECEBIDO").ToString.Trim()

                nRow("DOC") = row.Item("DOC").ToString.Trim

                Dim parcela As String = ""
                If row.Item("DOC").ToString.Trim = "PD0000730-48" Then
                    parcela = row.Item("DOC").ToString.Trim
                    Recebidas = row.Item("ID").ToString
                End If
                Try
                    nRow("parcela") = ExtencaoSolar.PegarParteDeUmaString(nRow("DOC").ToString, "-")
                Catch ex As Exception
                    nRow("parcela") = 0

                End Try

                dtDadosPG.Rows.Add(nRow)
                dtDadosPG.AcceptChanges()

            Next
            ' The combined table is copied so that it can be sorted through a view while the
            ' original is cleared and filled again in Venc, Doc order.
            Dim dtClone As New TMP_HPC.TMP_HPCDataTable
            dtClone = dtDadosPG.Copy
            dvd = New DataView(dtClone)
            Dim ordenacao As String = "Venc,Doc asc"
            dvd.Sort = ordenacao
            ' Clearing dtDadosPG does not affect dvd, because that view reads the copy made just
            ' before.
            dtDadosPG.Clear()
            For Each dvr As DataRowView In dvd
                Dim row As DataRow = dvr.Row
                nRow = dtDadosPG.NewRow

                ' Each re-added row again takes its client columns from dv's first row. Every
                ' other column comes from the sorted copy, including TP, so document rows and
                ' receipt rows stay distinguishable.
                nRow("CClifor") = dv(0).Row("CCLifor").ToString.Trim()
                nRow("NCliFor") = dv(0).Row("NCLifor").ToString.Trim()
                nRow("ENDE") = dv(0).Row("END").ToString.Trim()
                nRow("CIDA") = dv(0).Row("CID").ToString.Trim()
                nRow("BAIRRO") = dv(0).Row("BAIR").ToString.Trim()
                nRow("UF") = dv(0).Row("UF").ToString.Trim()
                nRow("CNPJ") = dv(0).Row("CGC").ToString.Trim()
                nRow("IE") = dv(0).Row("IE").ToString.Trim()
                nRow("FONE") = dv(0).Row("FONE1").ToString.Trim()
                nRow("CNPJ") = If(dv(0).Row("CGC").ToString.Trim() <> "", dv(0).Row("CGC").ToString.Trim(), dv(0).Row("CPF").ToString.Trim())
                nRow("CEP") = dv(0).Row("CEP").ToString.Trim()
                nRow("RG") = dv(0).Row("RG").ToString.Trim()
                nRow("EMAIL") = dv(0).Row("EMAIL").ToString.Trim()

                nRow("TP") = row.Item("TP").ToString.Trim
                nRow("TIPO") = row.Item("TIPO").ToString.Trim()
                nRow("EMISS") = row.Item("EMISS").ToString.Trim()
                nRow("VENC") = row.Item("VENC").ToString.Trim()
                nRow("SALDO") = row.Item("SALDO").ToString.Trim()
                nRow("CORRI") = row.Item("CORRI").ToString.Trim()

                If row.Item("DOC").ToString.Trim() = "PD0000730-48" Then
                    Dim parcela As String = row.Item("DOC").ToString.Trim
                End If

                ' The RECEB value is copied as text. If the column rejects it, the cell is set to
                ' DBNull.
                Try
                    nRow("RECEB") = row.Item("RECEB").ToString.Trim()
                Catch ex As Exception
                    nRow("RECEB") = System.DBNull.Value
                End Try

                nRow("VRECEB") = row.Item("VRECEB").ToString.Trim()

                nRow("DOC") = row.Item("DOC").ToString.Trim

                dtDadosPG.Rows.Add(nRow)
                dtDadosPG.AcceptChanges()


            Next
            ds = Nothing
            ds = New DataSet
            ' The dataset holds the data, company and parameters tables in this order, and the
            ' report form receives it through its constructor.
            ds.Tables.Add(dtDadosPG)
            ds.Tables.Add(dtEmpresaPG)
            ds.Tables.Add(dtParametroPG)
            Dim frmRelatorio As New frmPrinterPG
            frmRelatorio.executavelUninfe = executavelUninfe


            ' The report form is opened modeless with Show, so this method returns while the
            ' report is still open.
            frmRelatorio = New frmPrinterPG(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Relatório de Movimento ", "Financeiro Clientes. ", "Relatório de Movimento Financeiro Clientes", True, "Relatório de Movimento Financeiro : " + dtInicio.Value + "-" + dtFim.Value, Nothing, dtConfigGeral, ds, 0)
            frmRelatorio.Show()
        Catch ex As Exception

            ' Wait is closed in the catch before the error dialog, and again in Finally. That
            ' second call runs on both the success path and the error path.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the booklet data only from grid rows whose Selecionar cell is true. If nothing is
    ''' selected, the parameter form still opens with an empty booklet table.
    ''' </summary>
    Public Sub ImprimirCarneSelecionados()
        Try

            ' The company and booklet tables are recreated on each call, so earlier selections do
            ' not carry over.
            dtEmpresaCarne = New DSCarneeDPL.dtEmpresaDataTable()
            dtCarne = New DSCarneeDPL.dtCarneDataTable()
            Dim ds As New DataSet
            Dim nRow As DataRow

            ' EMPRESA
            nRow = dtEmpresaCarne.NewRow

            nRow("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            nRow("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            nRow("End") = DadosEmpresaLogada.End.ToString.Trim
            nRow("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            nRow("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            nRow("UF") = DadosEmpresaLogada.UF.ToString.Trim
            nRow("Cep") = ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            nRow("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            nRow("Email") = DadosEmpresaLogada.email.ToString.Trim
            ' The CGC value gets the same CNPJ-or-CPF formatting rule as in the report method.
            If Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaCNPJ(ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                nRow("CGC") = ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                nRow("CGC") = ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If
            nRow("IE") = DadosEmpresaLogada.IE.ToString.Trim


            dtEmpresaCarne.Rows.Add(nRow)
            dtEmpresaCarne.AcceptChanges()


            '' DOCUMENTOS

            Dim jt As Double = 0


            Dim qtColunas As Integer = dvDocumentos.Columns.Count - 1
            For i = 0 To dvDocumentos.Rows.Count - 1
                ' The Selecionar cell value is converted implicitly to Boolean. Each selected row
                ' gives one booklet row.
                Dim selecionado As Boolean = dvDocumentos.Rows(i).Cells("Selecionar").Value

                If selecionado Then
                    nRow = dtCarne.NewRow

                    nRow("CClifor") = dvDocumentos.Rows(i).Cells("CClifor").Value.ToString
                    ' DadosPessoa is called with this row's client code, and the name is then read
                    ' from the first row of dtPessoa. If dtPessoa has no rows, Rows(0) throws and
                    ' the outer catch reports it.
                    DadosPessoa(nRow("CClifor"), "", "")

                    nRow("NCliFor") = Trim(dtPessoa.Rows(0).Item("NClifor").ToString)
                    nRow("Doc") = dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim


                    ' The due date is stored as short-date text, and the value comes from the
                    ' remaining balance, not the original amount, rounded to two decimals.
                    nRow("DVenc") = FormatDateTime(dvDocumentos.Rows(i).Cells("DVenc").Value.ToString, DateFormat.ShortDate)
                    nRow("Valor") = FormatNumber(ExtencaoSolar.isNumero(dvDocumentos.Rows(i).Cells("Saldo").Value.ToString.Trim), 2)

                    dtCarne.Rows.Add(nRow)
                    dtCarne.AcceptChanges()
                End If
            Next
            ' Only the booklet and company tables go into the dataset. There is no parameters
            ' table here.
            ds = Nothing
            ds = New DataSet
            ds.Tables.Add(dtCarne)
            ds.Tables.Add(dtEmpresaCarne)
            ' The parameter form receives the dataset and the session fields through properties
            ' and opens modally, so this method waits until it closes.
            Dim Carne As New frmParametroCarne
            Carne._pathApp = _pathApp
            Carne.executavelUninfe = executavelUninfe
            Carne.usuario = usuario
            Carne.DadosEmpresaLogada = DadosEmpresaLogada
            Carne.LinhaConexao = LinhaConexao
            Carne.ds = ds
            Carne.dtConfigGeral = dtConfigGeral
            Carne.ShowInTaskbar = True
            Carne.ShowDialog()
        Catch ex As Exception

            ' Errors close the wait indicator and show the exception message. Finally closes the
            ' indicator again whether or not an error occurred.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region


End Class
