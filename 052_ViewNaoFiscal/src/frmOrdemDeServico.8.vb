' Loads the service-order search grids and builds the services-by-technician report.
' relacionaServicosTecnico and relacionaServicosVeiculo read the selected search option and
' criterion text, ask a business object for a DataTable, bind it to their grid and total a value
' column with DataTable.Compute. Relaciona does the same for service-order invoices in
' dgNFProcessos. PreparaRelatorioServicosTecnico copies whatever dgServicos currently shows, so
' relacionaServicosTecnico has to fill that grid first. Each query method first clears its grid
' and totals, and in Finally it releases its business object and calls its grid-check helper.
Imports View.NaoFiscal.frmOrdemDeServico
Imports Vendas.BLL
Imports Key.BLL
Imports RPT.Vendas.Generic
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Wait.BLL

Partial Public Class frmOrdemDeServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds three report tables from the logged company, the date pickers and the rows of
    ''' dgServicos, then opens them in frmPrinterVD and minimizes this form.
    ''' </summary>
    Public Sub PreparaRelatorioServicosTecnico()
        Try
            Dim dr As DataRow
            ' New tables are created on every call because a DataTable can belong to only one
            ' DataSet, and these tables are added to a new ds further down.
            dtEmpresa = New RPT.Vendas.Generic.dsRVendas.dtEmpresaDataTable
            dtParametros = New RPT.Vendas.Generic.dsRVendas.dtParametrosDataTable
            dtServicosTecnico = New RPT.Vendas.Generic.dsRVendas.dtServicosTecnicoDataTable

            ' A single company row is written, with the CEP and CNPJ passed through the
            ' ExtencaoSolar formatters.
            dr = dtEmpresa.NewRow
            dr("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dr("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dr("End") = DadosEmpresaLogada.End.ToString.Trim
            dr("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dr("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dr("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dr("Cep") = ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dr("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dr("Email") = DadosEmpresaLogada.email.ToString.Trim
            dr("CGC") = ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            dr("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(dr)
            dtEmpresa.AcceptChanges()
            ' When optAgroup is checked the value is 29, otherwise 28. The same number goes into
            ' the parameters row as "tipo" and is also the last argument to frmPrinterVD.
            Dim agroup As Integer = 0
            If optAgroup.Checked Then
                agroup = 29
            Else
                agroup = 28
            End If
            dr = dtParametros.NewRow
            dr("dtIni") = FormatDateTime(dtIniS.Value, DateFormat.ShortDate)
            dr("dtFim") = FormatDateTime(dtFinS.Value, DateFormat.ShortDate)
            dr("tipo") = agroup
            dr("nomeDoRelatorio") = ""
            dtParametros.Rows.Add(dr)
            dtParametros.AcceptChanges()
            For i As Integer = 0 To dgServicos.Rows.Count - 1
                ' Grid rows whose DocS cell is Nothing are skipped. If any other cell read below
                ' is Nothing, its ToString throws and the outer Catch shows the error.
                If Not CObj(dgServicos.Rows(i).Cells("DocS").Value) Is Nothing Then
                    dr = dtServicosTecnico.NewRow
                    dr("CTec") = dgServicos.Rows(i).Cells("CTecS").Value.ToString.Trim
                    dr("NTec") = dgServicos.Rows(i).Cells("NTecS").Value.ToString.Trim
                    ' The movement date is read as text and parsed with CDate, so the cell text
                    ' must parse as a date in the current culture.
                    dr("DEmis") = FormatDateTime(CDate(dgServicos.Rows(i).Cells("DMovS").Value.ToString.Trim), DateFormat.ShortDate)
                    dr("DOc") = dgServicos.Rows(i).Cells("DocS").Value.ToString.Trim
                    ' FormatNumber gives two decimals, so a cell value of 150 is stored as the
                    ' text 150.00 in the current culture's format.
                    dr("VTot") = FormatNumber(dgServicos.Rows(i).Cells("VServS").Value.ToString.Trim, 2)
                    dr("Status") = dgServicos.Rows(i).Cells("SituacaoS").Value.ToString.Trim
                    dr("CServ") = dgServicos.Rows(i).Cells("CProdS").Value.ToString.Trim
                    dr("NServ") = dgServicos.Rows(i).Cells("NProdS").Value.ToString.Trim
                    dtServicosTecnico.Rows.Add(dr)
                    dtServicosTecnico.AcceptChanges()
                End If
            Next
            ds = Nothing
            ds = New DataSet
            ' The wait indicator is closed before the report opens. The Catch and Finally blocks
            ' close it too, so it is closed on every path.
            Wait.BLL.Wait.Close()
            ' The tables are added to ds in this order: company, services, parameters.
            ds.Tables.Add(dtEmpresa)
            ds.Tables.Add(dtServicosTecnico)
            ds.Tables.Add(dtParametros)
            ds.AcceptChanges()
            Dim aecgggg As frmPrinterVD
            Try
                aecgggg = New frmPrinterVD
            Catch ex As Exception

            End Try
            aecgggg.executavelUninfe = executavelUninfe
            ' The printer form receives the connection, user, company, general configuration, the
            ' built ds and agroup. Its title shows the same start and end dates in short-date
            ' form.
            aecgggg = New frmPrinterVD(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Serviços por Técnico", "", "Serviços por Técnico", True,
                                "Serviços por Técnico : " & FormatDateTime(dtIniS.Value, DateFormat.ShortDate) & "-" & FormatDateTime(dtFinS.Value, DateFormat.ShortDate), Nothing,
                                dtConfigGeral, FormatDateTime(dtIniS.Value, DateFormat.ShortDate), FormatDateTime(dtFinS.Value, DateFormat.ShortDate),
                                ds, agroup)
            ' After the report form is shown, this form is minimized so the report window is in
            ' front.
            ShowInTaskbar = True
            aecgggg.Show()
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro Inesperado", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Queries services by vehicle for the date range and the selected criterion, binds the result
    ''' to dgServicosVeiculos and shows the sum of VTot.
    ''' </summary>
    Public Sub relacionaServicosVeiculo()
        dgServicosVeiculos.DataSource = Nothing

        Try
            Try
                ' The total and the grid are reset before the query, so a failed query leaves an
                ' empty grid and 0.00.
                txtVTotSv.Text = FormatNumber(0, 2)
                dtServicosVeiculo = Nothing
                dgServicosVeiculos.DataSource = dtServicosVeiculo

                Dim cancelada As Boolean = False
                ' Only index 0 of cboFiltrarV sets cancelada to True. That flag is the first
                ' argument of the query.
                If cboFiltrarV.SelectedIndex = 0 Then
                    cancelada = True
                End If

                _ObterRelacaoProdutosVeiculosCliente = New ObterRelacaoProdutosVeiculosClientesBo
                Dim nVeic As String = ""
                Dim vtot As Double = 0
                Dim doc As String = ""
                Dim nCliFor As String = ""
                Dim nServ As String = ""
                Dim nTec As String = ""
                Dim nServ2 As Integer = 0
                Dim cclifor As Integer = 0
                Dim nTec2 As Integer = 0
                Dim nveic2 As Integer = 0
                Dim placa As String = ""


                ' When the criterion's Val is above zero it is sent as a numeric code, otherwise
                ' as text. For example, "15" sets nveic2 = 15, while "ABC" (Val 0) or "-3" sets
                ' nVeic to the text.
                If optNVeicV.Checked = True Then
                    If Val(txtCriterioV.Text.Trim) > 0 Then
                        nveic2 = Val(txtCriterioV.Text.Trim)
                    Else
                        nVeic = txtCriterioV.Text.Trim
                    End If

                ElseIf optNCliforV.Checked = True Then
                    If Val(txtCriterioV.Text.Trim) > 0 Then
                        cclifor = Val(txtCriterioV.Text.Trim)
                    Else
                        nCliFor = txtCriterioV.Text.Trim
                    End If

                ElseIf optDocV.Checked = True Then
                    doc = txtCriterioV.Text.Trim
                ElseIf optValorV.Checked = True Then
                    ' For the value option, the result of ExtencaoSolar.isNumero on the criterion
                    ' becomes vtot. The other filters keep their zero or empty defaults.
                    vtot = ExtencaoSolar.isNumero(txtCriterioV.Text.Trim)
                ElseIf optNServV.Checked = True Then
                    If Val(txtCriterioV.Text.Trim) > 0 Then
                        nServ2 = Val(txtCriterioV.Text.Trim)
                    Else
                        nServ = txtCriterioV.Text.Trim
                    End If
                ElseIf optPlacaV.Checked = True Then
                    placa = txtCriterioV.Text.Trim
                End If


                Dim situacao As Nullable(Of Boolean) = Nothing
                If cboFiltroSituacaoS.SelectedIndex = 1 Then
                    situacao = True
                ElseIf cboFiltroSituacaoS.SelectedIndex = 1 Then
                    situacao = False
                End If
                ' Each date goes through FormatDateTime and then CDate, which drops the time, so a
                ' picker at 14:30 is sent as midnight of the same day.
                dtServicosVeiculo = _ObterRelacaoProdutosVeiculosCliente.ObterRelacaoProdutosVeiculosClientes(
                                       cancelada,
                                       CDate(FormatDateTime(dtIniV.Value, DateFormat.ShortDate)),
                                       CDate(FormatDateTime(dtFinV.Value, DateFormat.ShortDate)),
                                       doc, nServ,
                                       nTec, nVeic, nveic2, vtot, cclifor, nServ2, placa)
                ' A Nothing result is turned into ObterRelacaoFaturaExceptions, which the inner
                ' Catch shows with a fixed query-error message. Any other exception reaches the
                ' outer Catch and shows its own message.
                If dtServicosVeiculo Is Nothing Then
                    Throw New ObterRelacaoFaturaExceptions("Erro ao ")
                Else
                    dgServicosVeiculos.DataSource = dtServicosVeiculo

                    ' Compute SUM over zero rows returns DBNull, whose ToString is empty, so the
                    ' total box keeps 0.00.
                    Dim somatotal As String = dtServicosVeiculo.Compute("SUM(VTot)", Nothing).ToString
                    If somatotal.Trim <> "" Then
                        txtVTotSv.Text = FormatNumber(somatotal, 2)
                    End If


                End If
            Catch ex As ObterRelacaoFaturaExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs on every path: it drops the business object, forces a collection and
            ' refreshes the grid check.
            _ObterRelacaoProdutosVeiculosCliente = Nothing
            GC.Collect()
            VerificaGridgridServicosVeiculos()
        End Try
    End Sub
    ''' <summary>
    ''' Queries services by technician for the date pickers and the selected criterion, binds the
    ''' result to dgServicos and fills the total, concluded and not-concluded value boxes.
    ''' </summary>
    Public Sub relacionaServicosTecnico(Optional dtini As Nullable(Of Date) = Nothing, Optional dtfim As Nullable(Of Date) = Nothing)
        dgServicos.DataSource = Nothing

        Try
            Try
                _ObterServicos_Tecnico = New ObterServicos_TecnicoBo
                Dim nVeic As String = ""
                Dim vtot As Double = 0
                Dim doc As String = ""
                Dim nCliFor As String = ""
                Dim nServ As String = ""
                Dim nTec As String = ""
                Dim nServ2 As Integer = 0
                Dim cclifor As Integer = 0
                Dim nTec2 As Integer = 0
                Dim nveic2 As Integer = 0
                txtVTotSSNC.Text = FormatNumber(0, 2)
                txtVTotSSC.Text = FormatNumber(0, 2)
                txtVTotSSC.Text = FormatNumber(0, 2)
                dtServicosTec = Nothing
                dgServicos.DataSource = dtServicosTec
                If dtini <> Nothing Then
                    dtIniS.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                    dtFinS.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                Else
                    ' The criterion rule is the same as for vehicles: a Val above zero is sent as
                    ' a code (nTec2, cclifor, nveic2, nServ2), otherwise the text goes into the
                    ' matching name field.
                    If optNTec.Checked = True Then
                        If Val(txtCriterioS.Text.Trim) > 0 Then
                            nTec2 = Val(txtCriterioS.Text.Trim)
                        Else
                            nTec = txtCriterioS.Text.Trim
                        End If
                    ElseIf optNCliforS.Checked = True Then
                        If Val(txtCriterioS.Text.Trim) > 0 Then
                            cclifor = Val(txtCriterioS.Text.Trim)
                        Else
                            nCliFor = txtCriterioS.Text.Trim
                        End If
                    ElseIf optDocS.Checked = True Then
                        doc = txtCriterioS.Text.Trim
                    ElseIf optValorS.Checked = True Then
                        vtot = ExtencaoSolar.isNumero(txtCriterioS.Text.Trim)
                    ElseIf optNVeicS.Checked = True Then
                        If Val(txtCriterioS.Text.Trim) > 0 Then
                            nveic2 = Val(txtCriterioS.Text.Trim)
                        Else
                            nVeic = txtCriterioS.Text.Trim
                        End If
                    ElseIf optNServS.Checked = True Then
                        If Val(txtCriterioS.Text.Trim) > 0 Then
                            nServ2 = Val(txtCriterioS.Text.Trim)
                        Else
                            nServ = txtCriterioS.Text.Trim
                        End If
                    End If
                End If

                ' Only index 1 of cboFiltroSituacaoS gives a non-Nothing situacao (True). Every
                ' other index passes Nothing to the query.
                Dim situacao As Nullable(Of Boolean) = Nothing
                If cboFiltroSituacaoS.SelectedIndex = 1 Then
                    situacao = True
                ElseIf cboFiltroSituacaoS.SelectedIndex = 1 Then
                    situacao = False
                End If
                ' Both dates are stripped of their time in the same way as the vehicle query. The
                ' literal 0, 0 and "" fill the arguments this form does not filter on.
                dtServicosTec = _ObterServicos_Tecnico.ObterServicos_Tecnico(
                                       CDate(FormatDateTime(dtIniS.Value, DateFormat.ShortDate)),
                                       CDate(FormatDateTime(dtFinS.Value, DateFormat.ShortDate)),
                                       nTec2,
                                       nServ, doc, situacao, nServ2, cclifor, nveic2, 0, nCliFor, nVeic,
                                       vtot, 0, "")
                If dtServicosTec Is Nothing Then
                    Throw New ObterRelacaoFaturaExceptions("Erro ao ")
                Else
                    dgServicos.DataSource = dtServicosTec

                    Dim somatotal As String = dtServicosTec.Compute("SUM(VServ)", Nothing).ToString
                    If somatotal.Trim <> "" Then
                        txtVTotSS.Text = FormatNumber(somatotal, 2)
                    End If
                    ' The concluded and not-concluded sums use the filters Situacao=true and
                    ' Situacao=false over the same table. Rows of 100 (true) and 50 (false) give a
                    ' total of 150, a concluded sum of 100 and a not-concluded sum of 50.
                    Dim somaconcluido As String = dtServicosTec.Compute("SUM(VServ)", "Situacao=true").ToString
                    If somaconcluido.Trim <> "" Then
                        txtVTotSSC.Text = FormatNumber(somaconcluido, 2)
                    End If
                    Dim somanaoconcluido As String = dtServicosTec.Compute("SUM(VServ)", "Situacao=false").ToString
                    If somanaoconcluido.Trim <> "" Then
                        txtVTotSSNC.Text = FormatNumber(somanaoconcluido, 2)
                    End If
                End If
            Catch ex As ObterRelacaoFaturaExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterServicos_Tecnico = Nothing
            GC.Collect()
            VerificaGridgridServicos()
        End Try
    End Sub

    ''' <summary>
    ''' Queries service-order invoices for dtInicio1 to dtFim1, binds them to dgNFProcessos and
    ''' shows the period total and the cancelled total.
    ''' </summary>
    Public Sub Relaciona()
        ' dsPrimeira is replaced with a new, empty DataView at the start of each search.
        dsPrimeira = Nothing
        dsPrimeira = New DataView

        ' An empty table is bound to both grids while the query runs. It is disposed in Finally,
        ' after VerificaGrid.
        Dim dt As New DataTable
        dgvProdutos2.DataSource = dt
        dgNFProcessos.DataSource = dt
        Try
            Try
                txtTotalPeriodo.Text = FormatNumber(0, 2)
                txtCanceladas.Text = FormatNumber(0, 2)

                dtFaturas = Nothing
                dgNFProcessos.DataSource = dtFaturas

                _ObterRelacaoFatura = New ObterRelacaoFaturaBo
                Dim filtroCanceladas As Canceladas = If(chkCancel.Checked, Canceladas.Sim, Canceladas.Nao)
                ' The nested If picks the first checked option in the order optCCli, optNCli,
                ' optObs, optVeic. If none is checked, the search falls back to oQueBuscar.Doc.
                Dim filtroBusca As oQueBuscar = If(optCCli.Checked, oQueBuscar.NCLifor, If(optNCli.Checked, oQueBuscar.Valor, If(optObs.Checked, oQueBuscar.OBS, If(optVeic.Checked, oQueBuscar.Veiculo, oQueBuscar.Doc))))

                Dim oQueFiltrar As String = "OS"
                Dim cod As Integer = 0
                Dim obs As String = ""
                ' optCOI and optCOO use txtParametro1 in the same way: a positive Val becomes cod,
                ' anything else is sent as obs text.
                If optCOI.Checked Then
                    If Val(txtParametro1.Text) > 0 Then
                        cod = Val(txtParametro1.Text)
                    Else
                        obs = txtParametro1.Text.Trim
                    End If
                ElseIf optCOO.Checked Then
                    If Val(txtParametro1.Text) > 0 Then
                        cod = Val(txtParametro1.Text)
                    Else
                        obs = txtParametro1.Text.Trim
                    End If
                End If
                Dim cclifor As Integer = 0
                ' When umVendedosopodeversuasvendas is set, the query is limited to the user's own
                ' CCLifor. Admins always pass 0, whatever that flag is.
                Dim _todos As Boolean = usuario.Admin
                If umVendedosopodeversuasvendas = True Then
                    cclifor = usuario.CCLifor
                End If
                If _todos = True Then
                    cclifor = 0
                End If

                ' The query requests the OS document type with all sale types and all conversion
                ' states. txtParametro1 is also passed as the general search text alongside cod
                ' and obs.
                dtFaturas = _ObterRelacaoFatura.ObterRelacaoFatura(ObterRelacaoFaturaBo.TipoDoc._OS, ObterRelacaoFaturaBo.TipoVenda._Todas, filtroCanceladas, dtInicio1.Value, dtFim1.Value, txtNVend_.Text.Trim, ObterRelacaoFaturaBo.Convertidas._Todas,
                                                                        filtroBusca, txtParametro1.Text.Trim, "", 0, cclifor, Nothing, oQueFiltrar, cod, obs)
                If dtFaturas Is Nothing Then
                    Throw New ObterRelacaoFaturaExceptions("Erro ao ")
                Else
                    dgNFProcessos.DataSource = dtFaturas

                    Dim somatotal As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString
                    If somatotal.Trim <> "" Then
                        txtTotalPeriodo.Text = FormatNumber(somatotal, 2)
                    End If

                    ' The cancelled total sums only the rows whose Status is exactly 'CANCELADA'.
                    ' If there are none, the sum is DBNull and the box keeps 0.00.
                    Dim somacanceladas As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString
                    If somacanceladas.Trim <> "" Then
                        txtCanceladas.Text = FormatNumber(somacanceladas, 2)
                    End If
                End If
            Catch ex As ObterRelacaoFaturaExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.", 2)
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFatura = Nothing
            GC.Collect()
            VerificaGrid()
            ' dt is disposed only after the grid check, and by this point both grids are bound to
            ' dtFaturas or to Nothing.
            dt.Dispose()
        End Try
    End Sub
End Class
