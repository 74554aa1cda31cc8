' Loads a saved expense document from the dataset dsDadosDocumento into the form's header fields
' and item grid. It also runs the document search that fills the results grid and its period
' total, loads rainfall records into a grid and a line chart, reads the current user's permissions
' for the VENDAS module, and fades the form in. Each of the three loaders unbinds its grid and
' resets its total first, then calls a business object and rebinds, so a failure leaves the view
' empty rather than stale. ObterResultadoLinhaSelecionada expects dsDadosDocumento to already hold
' the tables Detalhes, Pessoa and ES_PRODUTOS. The loaders share frmModalGlobal for error dialogs.
Imports Key.BLL
Imports Key.LOG
Imports Key.Entidades
Imports Solar.Core
Imports Cadastro
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.EmpresaBLL
Imports View.Cadastros
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Vendas.BLL
Imports Vendas.Entidades
Imports ChamaBoleto.BLL
Imports EmailUnidanfe.BLL
Imports Wait.BLL
Imports View.Fiscal
Imports RPT.Vendas.Generic
Imports Financeiro.BLL
Imports Cadastro.Entidades
Imports Solar.Form.Base
Imports GENERIC.BLL
Imports Solar.Extensoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

#Region "ObterResultadoLinhaSelecionada"
    ''' <summary>
    ''' Copies the document held in dsDadosDocumento into the form, validates its person, and
    ''' rebuilds the item grid with totals. The Finally block switches the buttons to view mode
    ''' whenever txtDoc ends up non-empty.
    ''' </summary>
    Public Sub ObterResultadoLinhaSelecionada()
        ' The grid is unbound before anything else, so a failed load leaves it empty.
        dgvProdutos.DataSource = Nothing
        TotalizaItem(False)
        VerificaDadosDataGridProdutosVenda()
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        btnImprimir.Enabled = False
        dsDadosDocumento = dsDadosDocumento

        Try
            ' If Detalhes has no rows, this indexing raises and the outer Catch shows the
            ' exception text.
            cboCOi.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString().Trim()
            ' The code from ZeroFill(5) and the person's name are joined with a single space into
            ' one text.
            txtCClifor.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CClifor").ToString().Trim().ZeroFill(5) + " " + dsDadosDocumento.Tables("Detalhes").Rows(0).Item("NClifor").ToString().Trim()

            RelacaoCOI(CInt(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCoi").ToString().Trim()))
            If dsDadosDocumento.Tables("Pessoa").Rows.Count > 0 Then
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor
                _Pessoa.IdClifor = dsDadosDocumento.Tables("Pessoa").Rows(0).Item("CClifor").ToString()
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")


                ' A lookup with no rows is an error only for a positive id, so a document whose
                ' person id is zero or less passes with an empty dtPessoa.
                If dtPessoa.Rows.Count() = 0 Then
                    If _Pessoa.IdClifor > 0 Then
                        Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
                    End If
                End If
            Else
                ' A document with no Pessoa row is rejected outright, before any item is loaded.
                Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados da Pessoa envolvida neste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
            End If
            ' This synthetic Enter key event is passed to the KeyDown handlers, which do the code
            ' lookup as if the user had typed it. The sender is Nothing, so those handlers must
            ' not rely on it.
            Dim eKEY As New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter)
            If dsDadosDocumento.Tables("Detalhes").Rows.Count > 0 Then
                txtCTalhao.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CVend").ToString()
                ' Val keeps only the leading number, so a stored "0012" becomes "12" before the
                ' lookup.
                txtCTalhao.Text = Val(txtCTalhao.Text)
                dtTalhao = RelacaoPessoasoparaDT(CInt(Val(txtCTalhao.Text)))
                txtCVend_KeyDown(Nothing, eKEY)

                txtOperador.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CLocal").ToString()
                txtOperador.Text = Val(txtOperador.Text)
                txtOperador_KeyDown(Nothing, eKEY)

                ' CInt on an empty CCusto raises, which aborts the load into the Catch.
                indexX = CInt(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("CCusto").ToString())
                ' The date is rounded through a short date string, so any time part of DEmis is
                ' dropped.
                dtEmissao.Value = FormatDateTime(CDate(dsDadosDocumento.Tables("Detalhes").Rows(0).Item("DEmis").ToString()), DateFormat.ShortDate)
                txtDoc.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Doc").ToString()
                ' The observation form is only prepared here with Obs and ObsTrib joined by a
                ' space, and temDados marks it as filled. It is not shown.
                If dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString() <> "" OrElse dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString() <> "" Then
                    oFormOBS = New frmObservacao()
                    oFormOBS.temDados = True
                    oFormOBS.txtObsDiversas.Text = dsDadosDocumento.Tables("Detalhes").Rows(0).Item("Obs").ToString() + " " + dsDadosDocumento.Tables("Detalhes").Rows(0).Item("ObsTrib").ToString()
                End If
            Else
                Throw New ObterDadosDocumentoExceptions("Não conseguimos obter os dados dos Detalhes deste documento" & vbNewLine & "Não será possível prosseguir com sua consulta.")
            End If
            Dim vProdT As Decimal = 0
            Dim DescT As Decimal = 0
            Dim vNFepT As Decimal = 0
            Dim VContaT As Decimal = 0

            ' The table is emptied but keeps its columns, so the NewRow calls below get the same
            ' schema.
            dtProdutosDGV.Clear()
            dgvProdutos.DataSource = Nothing
            ' From here on, the dgvProdutos field refers to the control held in dgvProdutosTMP.
            ' The binding below therefore applies to that control.
            dgvProdutos = dgvProdutosTMP
            Try
                ' Rows.Clear raises on a data-bound grid, so any failure here is ignored.
                dgvProdutos.Rows.Clear()
            Catch ex As Exception

            End Try

            dgvProdutos.Refresh()

            ' The bar runs from zero to the number of item rows and is stepped once per row.
            Pb.Maximum = dsDadosDocumento.Tables("ES_PRODUTOS").Rows.Count

            Pb.Value = 0
            Pb.Minimum = 0
            Pb.DisplayFormat = "{0}% Aguarde... Carregando Itens do Documento.. !!!"
            Pb.Visible = True
            For Each linha As DataRow In dsDadosDocumento.Tables("ES_PRODUTOS").Rows
                rowNew = dtProdutosDGV.NewRow
                rowNew.Item("CProd") = linha.Item("CProd").ToString()
                rowNew.Item("ID") = linha.Item("ID").ToString()
                rowNew.Item("Ref") = linha.Item("Ref").ToString()
                rowNew.Item("NCM") = linha.Item("SFiscalP").ToString()
                rowNew.Item("NProd") = linha.Item("NProd").ToString()
                rowNew.Item("UN") = linha.Item("UN").ToString()
                ' FormatNumber turns each value into a culture-formatted string: quantity with 4
                ' decimals, unit price with 10, total with 2.
                rowNew.Item("qCOM") = FormatNumber(linha.Item("Quant").ToString(), 4)
                rowNew.Item("vUnCom") = FormatNumber(linha.Item("VUn1").ToString(), 10)
                rowNew.Item("vProd") = FormatNumber(linha.Item("VTot").ToString(), 2)
                ' qCOM_BK keeps the quantity as loaded, beside the editable qCOM.
                rowNew.Item("qCOM_BK") = FormatNumber(linha.Item("Quant").ToString(), 4)
                rowNew.Item("Tipo") = linha.Item("TPMERC").ToString

                Dim tT As Double = 0

                Try
                    ' The line total goes to TProd when TPMERC is "M" and to TServ otherwise. If
                    ' conversion fails, both stay empty and the row is still added.
                    tT = rowNew.Item("vProd")

                    If rowNew.Item("Tipo").ToString().Trim() = "M" Then
                        rowNew.Item("TProd") = FormatNumber(tT, 2)
                    Else
                        rowNew.Item("TServ") = FormatNumber(tT, 2)
                    End If
                Catch ex As Exception


                End Try

                rowNew.Item("ctec") = linha.Item("CFunc").ToString

                Try
                    ' CUSTO, LUCRO and FEDERAIS are filled from the BCICMSST, AICMSST and VICMSST
                    ' columns. If any of them is missing or not numeric, all three become 0.
                    rowNew.Item("CUSTO") = FormatNumber(linha.Item("BCICMSST").ToString(), 4)
                    rowNew.Item("LUCRO") = FormatNumber(linha.Item("AICMSST").ToString(), 10)
                    rowNew.Item("FEDERAIS") = FormatNumber(linha.Item("VICMSST").ToString(), 2)
                Catch ex As Exception
                    rowNew.Item("CUSTO") = 0
                    rowNew.Item("LUCRO") = 0
                    rowNew.Item("FEDERAIS") = 0
                End Try


                ' VTot is not checked with IsNumeric here, so a non-numeric total raises and ends
                ' the whole load in the outer Catch.
                vProdT += CDec(FormatNumber(linha.Item("VTot").ToString(), 2))
                ' A non-numeric ADesc counts as 0. The discount is shown with one decimal but
                ' summed with two, so 2.37 displays as 2.4 and adds 2.37.
                rowNew.Item("vDesc") = FormatNumber(If(IsNumeric(linha.Item("ADesc").ToString()), CDbl(linha.Item("ADesc").ToString()), 0), 1)
                DescT += CDec(FormatNumber(If(IsNumeric(linha.Item("ADesc").ToString()), CDbl(linha.Item("ADesc").ToString()), 0), 2))
                rowNew.Item("vOutro") = FormatNumber(If(IsNumeric(linha.Item("VOUTRO").ToString()), CDbl(linha.Item("VOUTRO").ToString()), 0), 2)
                vNFepT += CDec(FormatNumber(If(IsNumeric(linha.Item("VOUTRO").ToString()), CDbl(linha.Item("VOUTRO").ToString()), 0), 2))
                rowNew.Item("MI") = FormatNumber(If(IsNumeric(linha.Item("MI").ToString()), CDbl(linha.Item("MI").ToString()), 0), 2)
                rowNew.Item("CMC") = FormatNumber(If(IsNumeric(linha.Item("CUN").ToString()), CDbl(linha.Item("CUN").ToString()), 0), 2)
                ' VContaT is the total that reaches txtSubTotal. It sums VTot with a non-numeric
                ' value counted as 0.
                VContaT += CDec(FormatNumber(If(IsNumeric(linha.Item("VTot").ToString()), CDbl(linha.Item("VTot").ToString()), 0), 2))

                dtProdutosDGV.Rows.Add(rowNew)
                ' Accepting after each add leaves every loaded row Unchanged, so the table starts
                ' with no pending additions.
                dtProdutosDGV.AcceptChanges()


                ' If the bar is already full it wraps to zero before stepping, so PerformStep
                ' never passes Maximum.
                If Pb.Value = Pb.Maximum Then

                    Pb.Value = 0
                End If
                Pb.PerformStep()

            Next

            ' Binding only after the loop avoids a grid refresh for every added row.
            dgvProdutos.DataSource = dtProdutosDGV

            Pb.Value = 0
            Pb.Visible = False

            txtSubTotal.Text = FormatNumber(VContaT, 2)

            VerificaDadosDataGridProdutosVenda()
            TotalizaItem(False)

            ' blPesquisando is set only after the whole document has loaded without error.
            blPesquisando = True
        Catch ex As Exception
            Pb.Value = 0
            Pb.Visible = False

            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally
            ' This runs after success and failure alike. txtDoc is written only once Detalhes is
            ' read, so an earlier failure leaves whatever text it already held.
            Pb.Value = 0
            Pb.Visible = False

            If txtDoc.Text.Trim() <> "" Then
                TabControl1.SelectedIndex = 0
                blPesquisando = True
                btnPesquisar.Tag = "sim"
                btnNovo.Tag = "nao"
                btnEditar.Tag = "nao"
                btnExcluir.Tag = "nao"
                btnNovo.Enabled = False
                btnEditar.Enabled = True
                btnExcluir.Enabled = True
                btnImprimir.Enabled = True
            End If

        End Try

    End Sub
#End Region

#Region "Relaciona"
    ''' <summary>
    ''' Searches expense documents of type Despesa_Safra within dtInicio1 to dtFim1, using the
    ''' filters chosen on screen. It binds the result to dgNFProcessos and shows the sum of VDoc.
    ''' </summary>
    Public Sub Relaciona()
        dsPrimeira = Nothing
        dsPrimeira = New DataView()

        dgvProdutos2.DataSource = Nothing
        dgNFProcessos.DataSource = Nothing

        Try
            txtTotalPeriodo.Text = FormatNumber(0, 2)
            ' The results grid is unbound before the query, so an error leaves it empty.
            dtFaturas = Nothing
            dgNFProcessos.DataSource = dtFaturas
            Me._ObterRelacaoFatura = New ObterRelacaoFaturaBo
            Dim oCancel As Canceladas
            Dim oQueBuscar As oQueBuscar

            If chkCancel.Checked = True Then
                oCancel = Canceladas.Sim
            Else
                oCancel = Canceladas.Nao
            End If

            Dim iDoc As String = "OS"
            Dim iNota As Integer = 0
            Dim Snota As String = ""

            ' The first checked radio button among customer code, value, observation and vehicle
            ' sets the search mode. If none is checked, the mode is Nada.
            If optCCli.Checked = True Then
                oQueBuscar = oQueBuscar.CCLifor
            ElseIf optNCli.Checked = True Then
                oQueBuscar = oQueBuscar.Valor
            ElseIf optObs.Checked = True Then
                oQueBuscar = oQueBuscar.OBS
            ElseIf optVeic.Checked = True Then
                oQueBuscar = oQueBuscar.Veiculo
            Else
                oQueBuscar = oQueBuscar.Nada
            End If
            ' With optCOI, a positive number such as "125" sets iNota to 125 and switches the mode
            ' to CCOi. Text such as "ABC" gives Val 0, so it goes to Snota and the earlier mode is
            ' kept.
            If optCOI.Checked = True Then
                If Val(txtParametro1.Text) > 0 Then
                    iNota = CInt(Val(txtParametro1.Text))
                    oQueBuscar = oQueBuscar.CCOi

                Else
                    Snota = txtParametro1.Text.Trim()
                End If
            End If


            Dim iPessoa As Integer = 0
            ' Only the first five characters are read, so "00042 Name" gives 42. A non-numeric
            ' start leaves iPessoa at 0.
            If Val(ExtencaoSolar.Left(txtNTalhao1.Text.Trim(), 5)) > 0 Then
                iPessoa = CInt(Val(ExtencaoSolar.Left(txtNTalhao1.Text.Trim(), 5)))
            End If


            ' txtParametro1 is also passed as the number read from its first five characters, so
            ' "ABC" is sent as "0" and "12" as "12".
            dtFaturas = Me._ObterRelacaoFatura.ObterRelacaoFatura(CType(TipoDoc.Despesa_Safra, ObterRelacaoFaturaBo.TipoDoc), CType(TipoVenda.Venda_EFD_PIS_COFINS_ICMS, ObterRelacaoFaturaBo.TipoVenda), oCancel, dtInicio1.Value, dtFim1.Value, "", CType(Convertidas.Nao, ObterRelacaoFaturaBo.Convertidas), CType(oQueBuscar, oQueBuscar), CStr(Val(ExtencaoSolar.Left(txtParametro1.Text.Trim(), 5))), "", 0, iPessoa, Nothing, iDoc, iNota, Snota, True, 0, False, "")
            ' A Nothing result is turned into ObterRelacaoFaturaExceptions, which shows the fixed
            ' query-error message below.
            If dtFaturas Is Nothing = True Then
                Throw New ObterRelacaoFaturaExceptions
            End If
            dgNFProcessos.DataSource = dtFaturas

            ' SUM over no rows yields DBNull, whose ToString is empty, so the total then stays at
            ' 0.00.
            Dim VDocT As String = dtFaturas.Compute("SUM(VDoc)", Nothing).ToString()
            If VDocT.Trim() <> "" Then
                txtTotalPeriodo.Text = FormatNumber(VDocT, 2)
            End If

            Dim VDocT_Cance As String = dtFaturas.Compute("SUM(VDoc)", "Status='CANCELADA'").ToString()

        Catch ex1 As ObterRelacaoFaturaExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações da Fatura Selecionada.")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally

            ' This runs whether or not the query failed, so VerificaGrid always sees the grid's
            ' final state.
            Me._ObterRelacaoFatura = Nothing
            GC.Collect()
            VerificaGrid()
        End Try

    End Sub


#End Region

#Region "Relaciona Chuva"
    ''' <summary>
    ''' Loads rainfall records for the filter text and date range into dgvChuva, totals QUANT_CHUVA,
    ''' and plots one line point per record.
    ''' </summary>
    Public Sub RelacionaChuva()

        dgvChuva.DataSource = Nothing

        Try
            txtTotalChuva.Text = FormatNumber(0, 2)
            dtChuvas = Nothing
            dgvChuva.DataSource = dtChuvas
            Me._ObterDadosChuva = New ObterDadosChuvaBo
            dtChuvas = Me._ObterDadosChuva.ObterDadosChuva(txtFiltroChuva.Text.Trim(), dtIniChuva.Value, dtFimChuva.Value)
            ' A missing table reuses the invoice exception type, but the Catch below shows that
            ' exception's own message.
            If dtChuvas Is Nothing = True Then
                Throw New ObterRelacaoFaturaExceptions
            End If
            dgvChuva.DataSource = dtChuvas

            Dim VDocT As String = dtChuvas.Compute("SUM(QUANT_CHUVA)", Nothing).ToString()
            If VDocT.Trim() <> "" Then
                txtTotalChuva.Text = FormatNumber(VDocT, 2)
            End If


            ' The series is rebuilt on every call, so points from an earlier search do not pile
            ' up.
            Chart4.Series.Clear()
            Chart4.Series.Add("Chuva")
            Chart4.Series("Chuva").Font = New System.Drawing.Font(Chart4.Font, System.Drawing.FontStyle.Bold)
            Chart4.Series("Chuva").BorderWidth = 3
            Chart4.Series("Chuva").ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
            Chart4.Series("Chuva").LabelForeColor = System.Drawing.Color.Blue

            Chart4.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Chart4.ChartAreas(0).AxisY.MajorGrid.Enabled = False
            For Each linha As DataRow In dtChuvas.Rows

                ' The X label is the first two characters of the short date. With a day-first
                ' format such as "07/03/...", that is the day "07".
                Dim Data As String = ExtencaoSolar.Left(FormatDateTime(CDate(linha.Item("Data_Chuva")), DateFormat.ShortDate), 2)
                Chart4.Series(0).Points.AddXY(Data, linha.Item("QUANT_CHUVA"))
                ' This flag belongs to the whole series, so setting it once per point has the same
                ' effect as setting it once.
                Chart4.Series(0).IsValueShownAsLabel = True

            Next

            Chart4.Series("Chuva").LegendText = "Volume de Chuva(s)"

        Catch ex1 As ObterRelacaoFaturaExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta", ex1.Message)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally

            Me._ObterRelacaoFatura = Nothing
            GC.Collect()
            ' VerificaGridChuva runs after both success and failure.
            VerificaGridChuva()
        End Try

    End Sub


#End Region
    ''' <summary>
    ''' Returns the current user's permission table for the VENDAS module. The result is reset to
    ''' Nothing first, so any failure shows a dialog and returns Nothing, and callers must handle
    ''' that.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Me._ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = Me._ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VENDAS", 0)
        Catch ex2 As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", MetroMessageBox.TipoMessagen.Aviso)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Me._ObterPermissaoUsuario = Nothing
            GC.Collect()

        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Raises Opacity through 0, 0.5 and 1.0 with a 2 ms pause at each step. The loop then stops
    ''' when incremento reaches 1.5, which is above 1.1. Refresh forces a repaint because Sleep
    ''' blocks the UI thread.
    ''' </summary>
    Public Sub fade_in()
        Dim incremento As Double = 0
        Do
            Me.Opacity = incremento
            Me.Refresh()
            Threading.Thread.Sleep(2)
            incremento = incremento + 0.5
        Loop Until incremento > 1.1
    End Sub


End Class
