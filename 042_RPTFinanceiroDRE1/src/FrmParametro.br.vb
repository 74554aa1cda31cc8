' Fills the form's grid dgDre with a computed income statement (D.R.E) from a table of model
' lines, and supplies the empty table schemas that the model and the statement use. FormarDre
' first copies each model line into a TabelaDre table. It sets credit ("C") and debit ("D") lines
' from the summed received or paid entries for the dtInicio–dtFim period, and adds a reversal line
' when some of those entries match bank movements with no compensation date or a future one. It
' then totals each ID_Matriz group into the group's first line and walks the grid to run the
' operator totals and the percentage-of-matrix lines, leaving the result in dtDReDOgRID.
' ObterDadosPadrao stores the chosen model id before loading that model.
Imports Solar.Core
Imports Key.BLL.Controller
Imports Cadastro.BLL.Controller
Imports Wait.BLL

Imports System.Drawing.Text
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports Financeiro.BLL

Partial Public Class frmParametro
    Inherits Form

    ''' <summary>
    ''' Each row of dt is one model line; its columns are read by name (Descricao, Operador, natur,
    ''' xPorCento, daContaMatriz, CConta, ID, ID_Matriz, NConta), so a caller must supply all of
    ''' them. The wait dialog shown here is closed both in the Catch and in the Finally.
    ''' </summary>
    Public Sub FormarDre(ByVal dt As DataTable)
        Try
            Wait.BLL.Wait.Show("Aguarde enquanto preparamos seu D.R.E")


            ' Ids handed to the generated reversal lines start at 200 and go up by one per
            ' reversal, so model line ids are expected to stay apart from that range.
            Dim codAux As Integer = 200
            Dim dtGerador As DataTable = TabelaDre()
            dgDre.DataSource = dtGerador
            Dim dr As DataRow
            Dim totalB As Double = 0.0
            ' Left as Nothing unless chkExcluirJuros is checked, so the bank-provision filter is
            ' passed to both queries only when that box is set.
            Dim ProvisaoBancos As Nullable(Of Boolean)
            ProvisaoBancos = Nothing
            If chkExcluirJuros.Checked Then
                ProvisaoBancos = True
            End If

            Dim TipoData As String = "DMov"

            For Each dr2 As DataRow In dt.Rows
                dr = dtGerador.NewRow
                dr("DescricaoCDre") = dr2("Descricao").ToString
                dr("OpeadorCDre") = dr2("Operador").ToString
                dr("NatuCDre") = dr2("natur").ToString
                dr("xPorCentoCDre") = FormatNumber(dr2("xPorCento").ToString.isNumero, 2)
                dr("daContaMatrizCDre") = dr2("daContaMatriz").ToString
                dr("CContaCDre") = dr2("CConta").ToString
                dr("idCDre") = dr2("ID").ToString
                dr("ID_MatrizCDre") = dr2("ID_Matriz").ToString
                '20201211 Ajuste para receita e custo do servico
                dr("NContaCDre") = dr2("NConta").ToString
                ' codOrigem is only a local of this iteration and is not used further in the shown
                ' code.
                Dim codOrigem As Integer = 0
                If dr("NatuCDre").ToString = "=" Then
                    codOrigem = CInt(dr("idCDre").ToString)


                End If

                dr("Provisao") = False
                dr("OP_Provisao") = ""
                ' existeProvisao and TotalProvisao are reset per model line, so each line gets at
                ' most one reversal row with only its own provisioned amount.
                Dim existeProvisao As Boolean = False
                Dim TotalProvisao As Double = 0.0
                _ObterRelacaoCX_Banco = New ObterRelacaoCX_BancoBo
                ' Credit lines take their value from received entries in the period, summed over
                ' the Recebido column.
                If dr("NatuCDre").ToString = "C" Then
                    _ObterRelacaoRecebidasBo = New ObterrelacaoContasRecebidasBo
                    Dim codCOnta As String = dr("CContaCDre").ToString.Trim

                    Dim EntraConsulta As Boolean = False
                    ' An NConta ending in "AG" marks an aggregating account: the query then
                    ' receives the account code as text with the extra True flag instead of a
                    ' single CInt account id, so a non-numeric CConta only works on the "AG" path.
                    Dim contaAgregadora As String = dr("NContaCDre").ToString.Trim.Right(2)
                    If contaAgregadora = "AG" Then
                        EntraConsulta = True
                    End If

                    Dim dtr As New DataTable
                    If EntraConsulta Then
                        dtr = _ObterRelacaoRecebidasBo.ObterrelacaoContasRecebidas(0, "", "", dtInicio.Value, dtFim.Value, Nothing, "", "", Nothing, Nothing, Nothing, 0, "0", "0", "", "", "", 0.0, TipoData, Nothing, Nothing, Nothing, "", Nothing, ProvisaoBancos, True, codCOnta, Nothing)

                        dr("ValorCDre") = FormatNumber(dtr.Compute("SUM(Recebido)", Nothing).ToString.isNumero, 2)

                    Else
                        dtr = _ObterRelacaoRecebidasBo.ObterrelacaoContasRecebidas(0, "", "", dtInicio.Value, dtFim.Value, CInt(dr("CContaCDre").ToString), "", "", Nothing, Nothing, Nothing, 0, "0", "0", "", "", "", 0.0, TipoData, Nothing, Nothing, Nothing, "", Nothing, ProvisaoBancos)
                        dr("ValorCDre") = FormatNumber(dtr.Compute("SUM(Recebido)", Nothing).ToString.isNumero, 2)
                    End If


                    ' Each received entry is matched to a bank movement by origin, movement date,
                    ' value and client; only the first matching movement's DComp is examined.
                    If dtr.Rows.Count > 0 Then
                        Dim contador As Integer = 0
                        For Each dr33 As DataRow In dtr.Rows
                            Dim dt9 As New DataTable
                            dt9 = _ObterRelacaoCX_Banco.ObterRelacaoCX_Banco(dtr.Rows(contador).Item("Origem2").ToString, 0, "", CDate(dtr.Rows(contador).Item("DMov").ToString), CDate(dtr.Rows(contador).Item("DMov").ToString), "DMov", 0, "", "C", dtr.Rows(contador).Item("Recebido").ToString.isNumero, CInt(dtr.Rows(contador).Item("CClifor").ToString), "", 0, "", "", 0, False)
                            If dt9.Rows.Count > 0 Then
                                Try
                                    Dim dataComp As Nullable(Of Date) = Nothing
                                    ' A movement with no compensation date, or one later than
                                    ' today, counts as provisioned; e.g. Pago values of 100 and 50
                                    ' on two such entries give TotalProvisao = 150.
                                    If dt9.Rows(0).Item("DComp").ToString.Equals(DBNull.Value) OrElse dt9.Rows(0).Item("DComp").ToString = "" Then
                                        existeProvisao = True
                                        TotalProvisao += CDbl(dtr.Rows(contador).Item("Pago").ToString)
                                    Else
                                        dataComp = DateValue(dt9.Rows(0).Item("DComp").ToString)
                                        If DateValue(dataComp.Value) > DateValue(Date.Now) OrElse Not dataComp.HasValue Then
                                            existeProvisao = True
                                            TotalProvisao += CDbl(dtr.Rows(contador).Item("Pago").ToString)

                                        End If

                                    End If

                                Catch ex As Exception
                                End Try


                            End If
                            contador += 1
                        Next
                    End If
                    _ObterRelacaoRecebidasBo = Nothing
                    GC.Collect()

                End If

                ' Debit lines take their value from paid entries in the period, summed over the
                ' Pago column.
                If dr("NatuCDre").ToString = "D" Then
                    _ObterRelacaoPagasBo = New ObterrelacaoContasPagasBo
                    Dim codCOnta As String = dr("CContaCDre").ToString.Trim
                    Dim dtr As New DataTable


                    Dim EntraConsulta As Boolean = False
                    Dim contaAgregadora As String = dr("NContaCDre").ToString.Trim.Right(2)
                    If contaAgregadora = "AG" Then
                        EntraConsulta = True
                    End If

                    Dim TraMatriz As Boolean = False
                    If Not dr("daContaMatrizCDre").ToString.Trim = "" Then
                        TraMatriz = True
                    End If
                    ' A line that names a matrix account (daContaMatriz) gets no query here; its
                    ' value is computed later in the grid pass as a percentage of that matrix
                    ' group.
                    If Not TraMatriz Then

                        If EntraConsulta Then


                            dtr = _ObterRelacaoPagasBo.ObterrelacaoContasPagas(0, "", "", dtInicio.Value, dtFim.Value, Nothing, "", "", Nothing, Nothing, Nothing, 0, "0", "0", "", "", "", 0.0, TipoData, Nothing, Nothing, Nothing, "", Nothing, ProvisaoBancos, True, codCOnta, Nothing, "Dmov")

                            dr("ValorCDre") = FormatNumber(dtr.Compute("SUM(Pago)", Nothing).ToString.isNumero, 2)


                        Else

                            ' The empty positional arguments keep the optional parameters at their
                            ' defaults so that "Dmov" lands in the last position, as in the
                            ' aggregating call.
                            dtr = _ObterRelacaoPagasBo.ObterrelacaoContasPagas(0, "", "", dtInicio.Value, dtFim.Value, CInt(dr("CContaCDre").ToString), "", "", Nothing, Nothing, Nothing, 0, "0", "0", "", "", "", 0.0, TipoData, Nothing, Nothing, Nothing, "", Nothing, ProvisaoBancos, , , , "Dmov")


                            dr("ValorCDre") = FormatNumber(dtr.Compute("SUM(Pago)", Nothing).ToString.isNumero, 2)

                        End If

                        If dtr.Rows.Count > 0 Then
                            Dim contador As Integer = 0
                            For Each dr33 As DataRow In dtr.Rows
                                Dim dt9 As New DataTable


                                dt9 = _ObterRelacaoCX_Banco.ObterRelacaoCX_Banco(dtr.Rows(contador).Item("Origem2").ToString, 0, "", CDate(dtr.Rows(contador).Item("DMov").ToString), CDate(dtr.Rows(contador).Item("DMov").ToString), "DMov", 0, "", "D", 0.0, 0, "", CInt(dtr.Rows(contador).Item("CCLifor").ToString), "", "", 0, False)
                                If dt9.Rows.Count > 0 Then
                                    Try
                                        Dim dataComp As Nullable(Of Date) = Nothing
                                        If dt9.Rows(0).Item("DComp").ToString.Equals(DBNull.Value) OrElse dt9.Rows(0).Item("DComp").ToString = "" Then
                                            existeProvisao = True
                                            TotalProvisao += CDbl(dtr.Rows(contador).Item("Pago").ToString)
                                        Else
                                            dataComp = DateValue(dt9.Rows(0).Item("DComp").ToString)
                                            If DateValue(dataComp.Value) > DateValue(Date.Now) OrElse Not dataComp.HasValue Then
                                                existeProvisao = True
                                                TotalProvisao += CDbl(dtr.Rows(contador).Item("Pago").ToString)

                                            End If

                                        End If
                                    Catch ex As Exception
                                    End Try


                                End If
                                contador += 1
                            Next
                        End If


                    End If

                    _ObterRelacaoPagasBo = Nothing
                    GC.Collect()
                End If

                ' The line is added before its reversal row, so the reversal always follows
                ' directly below the line it adjusts.
                dtGerador.Rows.Add(dr)

                ' The reversal flips nature and operator: a provisioned debit is added back with
                ' "+", a provisioned credit is taken off with "-". Its 100 percent and empty
                ' matrix name keep it out of the percentage pass, and it keeps the line's
                ' ID_Matriz so the group totals below include it.
                If existeProvisao Then
                    dr = dtGerador.NewRow
                    If dr2("natur").ToString = "D" Then

                        dr("OpeadorCDre") = "+"
                        dr("NatuCDre") = "C"
                        dr("NContaCDre") = "   (+) Estorno por Pagamento Provisionado em Bancos"

                    Else

                        dr("OpeadorCDre") = "-"
                        dr("NatuCDre") = "D"
                        dr("NContaCDre") = "   (-) Estorno por Recebimento Provisionado em Bancos"
                    End If

                    dr("DescricaoCDre") = dr("NContaCDre")
                    dr("xPorCentoCDre") = 100
                    dr("daContaMatrizCDre") = ""
                    dr("CContaCDre") = dr2("CConta").ToString
                    dr("idCDre") = codAux
                    dr("ID_MatrizCDre") = dr2("ID_Matriz").ToString
                    dr("ValorCDre") = FormatNumber(TotalProvisao, 2)
                    dtGerador.Rows.Add(dr)

                    codAux += 1
                End If

            Next

            dgDre.DataSource = dtGerador

            _ObterRelacaoPagasBo = Nothing
            _ObterRelacaoRecebidasBo = Nothing
            GC.Collect()

            'refinar por id_matriz
            Dim dtNovoDGV As DataTable = GetDataTableFromDataGridView(dgDre)
            ' Collects the distinct ID_Matriz values with a linear search per row, in first-seen
            ' order.
            Dim dtNovoDGV2 As New DataTable
            dtNovoDGV2.Columns.Add("id_matriz", GetType(Integer))
            For Each dr2 As DataRow In dtNovoDGV.Rows
                If dtNovoDGV2.Rows.Count = 0 Then
                    dr = dtNovoDGV2.NewRow
                    dr("id_matriz") = dr2("ID_MatrizCDre").ToString
                    dtNovoDGV2.Rows.Add(dr)
                Else
                    Dim transformado As Boolean = False
                    For Each dr3 As DataRow In dtNovoDGV2.Rows
                        If dr3("id_matriz").ToString = dr2("ID_MatrizCDre").ToString Then
                            transformado = True
                        End If
                    Next
                    If Not transformado Then
                        dr = dtNovoDGV2.NewRow
                        dr("id_matriz") = dr2("ID_MatrizCDre").ToString
                        dtNovoDGV2.Rows.Add(dr)
                    End If
                End If
            Next


            For Each dr2 As DataRow In dtNovoDGV2.Rows
                ' Groups with ID_Matriz 0 or less are not totalled.
                If CInt(dr2("id_matriz").ToString) > 0 Then


                    Dim ValorMatriz As Double = 0.0

                    Dim id_matrizNumero As Integer = CInt(dr2("id_matriz").ToString)
                    Dim totalDaMatriz As Integer = 0
                    For Each dr3 As DataRow In dtNovoDGV.Rows

                        If CInt(dr3("ID_MatrizCDre").ToString) > 0 Then
                            If CInt(dr3("ID_MatrizCDre").ToString) = id_matrizNumero Then
                                ' The first row met in the group (grid order) becomes the group's
                                ' total row, and its own current value is part of the sum.
                                If totalDaMatriz = 0 Then
                                    totalDaMatriz = CInt(dr3("idCDre").ToString)

                                End If
                                Dim Descricao As String = dr3("DescricaoCDre").ToString

                                Dim Operador As String = ""
                                ' Only rows whose description contains "Estorno" have their
                                ' operator applied: a "+" reversal is subtracted and every other
                                ' row is added. E.g. rows 0, 300 and a "+" reversal of 50 give 0 +
                                ' 300 − 50 = 250, written into the first row.
                                If Descricao.ToString.Trim.Contains("Estorno") Then
                                    Operador = dr3("OpeadorCDre").ToString
                                End If
                                If Operador.Trim = "" Then
                                    ValorMatriz += dr3("ValorCDre").ToString.isNumero
                                Else
                                    If Operador.Trim = "+" Then
                                        ValorMatriz -= dr3("ValorCDre").ToString.isNumero
                                    Else
                                        ValorMatriz += dr3("ValorCDre").ToString.isNumero
                                    End If
                                End If
                            End If
                        End If
                    Next

                    For Each dr4 As DataRow In dtNovoDGV.Rows
                        ' The total row is found again by its idCDre, so duplicate ids in the grid
                        ' would all receive the group value.
                        If CDbl(dr4("idCDre").ToString) = totalDaMatriz Then
                            dr4.SetField(Of String)("ValorCDre", FormatNumber(ValorMatriz, 2))
                        End If

                    Next
                End If


            Next
            dgDre.DataSource = dtNovoDGV

            Dim ValorPagar As Double = 0.0
            Dim ValorMenora As Integer = 0
            Dim codigo As String = ""
            ' The loop stops at the first row with no idCDre, such as the grid's empty new-row
            ' placeholder.
            For i = 0 To dgDre.RowCount - 1

                If dgDre.Rows(i).Cells("idCDre").Value Is Nothing Then
                    Exit For
                End If

                dgDre.Rows(i).Cells("ValorCDre").Value = FormatNumber(dgDre.Rows(i).Cells("ValorCDre").Value.ToString.isNumero, 2)

                ' The running total ValorPagar is seeded from the first row's value only;
                ' ValorMenora just counts iterations.
                If ValorMenora = 0 Then
                    ValorPagar = dgDre.Rows(i).Cells("ValorCDre").Value.ToString.isNumero
                End If

                Dim operador As String = dgDre.Rows(i).Cells("OpeadorCDre").Value.ToString

                ' Only rows with no account and no matrix name, i.e. summary lines, drive the
                ' running total: "+" adds, "-" subtracts, and "=" writes the running total only
                ' when its own value is zero or negative. A positive value already on an "=" row
                ' is kept.
                If dgDre.Rows(i).Cells("CContaCDre").Value.ToString = "" AndAlso dgDre.Rows(i).Cells("daContaMatrizCDre").Value.ToString = "" Then

                    If operador = "+" Then
                        ValorPagar += dgDre.Rows(i).Cells("ValorCDre").Value.ToString.isNumero
                    End If
                    If operador = "-" Then
                        ValorPagar -= dgDre.Rows(i).Cells("ValorCDre").Value.ToString.isNumero
                    End If
                    If operador = "=" Then
                        Dim pegoto As Double = dgDre.Rows(i).Cells("ValorCDre").Value.ToString.isNumero
                        If pegoto <= 0 Then
                            dgDre.Rows(i).Cells("ValorCDre").Value = FormatNumber(ValorPagar, 2)
                        End If
                    End If
                End If

                ' With chkCustoSVS unchecked, lines that name a matrix account get a share of that
                ' matrix group and reduce the running total.
                If chkCustoSVS.Checked = False Then 'não lançar custo sobre valor de SVS
                    Dim EncontrouMatriz As Boolean = False
                    Dim dmatriz As String = ""
                    Dim xPorcento As Double = 0.0
                    If Not dgDre.Rows(i).Cells("daContaMatrizCDre").Value.ToString.Trim = "" Then
                        xPorcento = dgDre.Rows(i).Cells("xPorCentoCDre").Value.ToString.Trim.isNumero
                        dmatriz = dgDre.Rows(i).Cells("daContaMatrizCDre").Value.ToString.Trim
                        EncontrouMatriz = True
                    End If
                    If EncontrouMatriz Then
                        Dim total As Double = 0.0
                        ' The matrix is found by matching daContaMatriz against a row's
                        ' description; every row sharing that row's ID_Matriz is then summed. Rows
                        ' below the current one still hold their values from the group pass, not
                        ' values from this loop.
                        For contLinha = 0 To dgDre.RowCount - 1
                            If dgDre.Rows(contLinha).Cells("idCDre").Value Is Nothing Then
                                Exit For
                            End If

                            Dim Descricao As String = dgDre.Rows(contLinha).Cells("DescricaoCDre").Value.ToString
                            If Descricao = dmatriz Then

                                Dim codMatriz As Integer = CInt(dgDre.Rows(contLinha).Cells("ID_MatrizCDre").Value)
                                For contadorMatriz = 0 To dgDre.RowCount - 1
                                    Dim cod As Integer = CInt(dgDre.Rows(contadorMatriz).Cells("ID_MatrizCDre").Value)
                                    If cod = codMatriz Then
                                        total += dgDre.Rows(contadorMatriz).Cells("ValorCDre").Value.ToString.isNumero
                                    End If
                                Next

                            End If

                        Next

                        ' E.g. matrix rows summing to 2000 with xPorCento 5 give 2000 × 5 / 100 =
                        ' 100.00, which replaces the line's value and is taken off ValorPagar.
                        Dim totalMatriz As Double = FormatNumber((total * xPorcento / 100), 2)

                        dgDre.Rows(i).Cells("ValorCDre").Value = FormatNumber(totalMatriz, 2)

                        ValorPagar -= dgDre.Rows(i).Cells("ValorCDre").Value.ToString.isNumero

                    End If

                End If

                ValorMenora += 1
            Next


            ' The final grid contents are kept in dtDReDOgRID for later use outside this method.
            dtDReDOgRID = GetDataTableFromDataGridView(dgDre)

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Botao.OK)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
            ' Runs after both success and failure, so VerificaDadosDataGridDre must cope with a
            ' partly filled grid.
            Call VerificaDadosDataGridDre()
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' ObterModeloPorIdPadrao takes no argument, so the id has to be stored in
    ''' idPadraoDReSelecionado before the call.
    ''' </summary>
    Public Sub ObterDadosPadrao(ByVal idx As Integer)
        Try
            idPadraoDReSelecionado = idx

            Call ObterModeloPorIdPadrao()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.Botao.OK)
            frmModalGlobal.ShowDialog()
        End Try


    End Sub

    ''' <summary>
    ''' Builds an empty model-line table whose remover column holds an image per row. Its column
    ''' names match those FormarDre reads from its input; DataTable column lookups ignore case when
    ''' there is no clash.
    ''' </summary>
    Public Function TabelaModelo() As DataTable
        Dim dtTabela As New DataTable
        Try
            dtTabela.Columns.Add("id_matriz", GetType(Integer))
            dtTabela.Columns.Add("id", GetType(Integer))
            dtTabela.Columns.Add("ID_Padrao", GetType(Integer))
            dtTabela.Columns.Add("CConta", GetType(String))
            dtTabela.Columns.Add("NConta", GetType(String))
            dtTabela.Columns.Add("Natur", GetType(String))
            dtTabela.Columns.Add("Descricao", GetType(String))
            dtTabela.Columns.Add("Operador", GetType(String))
            dtTabela.Columns.Add("remover", GetType(Image))
            dtTabela.Columns.Add("daContaMatriz", GetType(String))
            dtTabela.Columns.Add("xPorCento", GetType(Double))

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, MetroMessageBox.Botao.OK)
            frmModalGlobal.ShowDialog()
        End Try
        Return dtTabela
    End Function

    ''' <summary>
    ''' Builds the empty statement table that FormarDre fills. ValorCDre and xPorCentoCDre are typed
    ''' Double, so the formatted strings assigned to them are converted back into numbers when
    ''' stored.
    ''' </summary>
    Public Function TabelaDre() As DataTable
        Dim dtTabela As New DataTable
        Try
            dtTabela.Columns.Add("idCDre", GetType(Integer))
            dtTabela.Columns.Add("DescricaoCDre", GetType(String))
            dtTabela.Columns.Add("OpeadorCDre", GetType(String))
            dtTabela.Columns.Add("daContaMatrizCDre", GetType(String))
            dtTabela.Columns.Add("NatuCDre", GetType(String))
            dtTabela.Columns.Add("xPorCentoCDre", GetType(Double))
            dtTabela.Columns.Add("CContaCDre", GetType(String))
            dtTabela.Columns.Add("NContaCDre", GetType(String))
            dtTabela.Columns.Add("ValorCDre", GetType(Double))
            dtTabela.Columns.Add("ID_MatrizCDre", GetType(Integer))
            dtTabela.Columns.Add("Provisao", GetType(Boolean))
            dtTabela.Columns.Add("OP_Provisao", GetType(String))


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, MetroMessageBox.Botao.OK)
            frmModalGlobal.ShowDialog()
        End Try
        Return dtTabela
    End Function




End Class
