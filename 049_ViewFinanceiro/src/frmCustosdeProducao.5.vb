' Loads account plans, lists cost entries for a chosen account and period, saves and deletes them,
' and keeps per-category totals. RelacionaBases creates the shared account-plan business object,
' and RelacionaContas reuses it to fill dtConta. The first row of dtConta supplies the account
' code that Relaciona, Grava_Dados and the delete path all read. Relaciona binds the query result
' only to the grid of whichever panel (OM, other expenses, ST) is visible, and Grava_Dados and a
' successful delete call it again so that grid is rebuilt. The grid click handler copies the
' chosen row into the edit boxes and records its ID in oID, which a later update uses, while
' Somabases refreshes one total box and the overall sum.
Imports Solar.Extencao.ExtencaoSolar
Imports Key.Entidades
Imports Key.LOG.Solar.BLL.LOG
Imports View.Cadastros.frmModalGlobal
Imports View.Cadastros.frmMDIGlobal
Imports View.Cadastros.frmModalOnBase
Imports Solar.Form.Base.Global
Imports Solar.Core
Imports Financeiro.BLL
Imports Cadastro.BLL




Partial Public Class frmCustosdeProducao
    Inherits Form

    ''' <summary>
    ''' Header clicks (row -1), row-header clicks (column -1) and the new-row placeholder are
    ''' skipped, so every cell read below belongs to a real data row.
    ''' </summary>
    Private Sub dvLancamentosOm_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvLancamentosOM.CellClick
        If e.RowIndex >= 0 AndAlso Not dvLancamentosOM.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            Try
                ' qRowSelecionada keeps the clicked row index at form level; the column index only
                ' decides whether the delete path below runs.
                qRowSelecionada = e.RowIndex
                Dim qColunaSelecionada As Integer = e.ColumnIndex
                ' oID is zeroed first, so if reading the IDOm cell fails, the catch leaves it at
                ' zero rather than at the previously selected entry's ID.
                oID = 0
                oID = dvLancamentosOM.Rows(e.RowIndex).Cells("IDOm").Value.ToString()
                txtDescricaoOM.Text = dvLancamentosOM.Rows(e.RowIndex).Cells("DESCRICAOOm").Value.ToString()
                ' Numeric cells pass through isNumero before FormatNumber, so the edit boxes
                ' always show two decimals.
                txtTotalOM.Text = FormatNumber(isNumero(dvLancamentosOM.Rows(e.RowIndex).Cells("TotalOM").Value.ToString()), 2)
                txtHaOM.Text = FormatNumber(isNumero(dvLancamentosOM.Rows(e.RowIndex).Cells("HaOM").Value.ToString()), 2)
                dtDataOM.Value = FormatDateTime(dvLancamentosOM.Rows(e.RowIndex).Cells("DataOM").Value.ToString(), DateFormat.ShortDate)

                '' PEGANDO OS DADOS DA CONTA SELECIONADA
                If txtCConta_OM.Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS PLANTIO") Then
                    '' PEGANDO OS DADOS DA CONTA SELECIONADA
                    txtValorOQ.Text = FormatNumber(isNumero(dvLancamentosOM.Rows(e.RowIndex).Cells("VALOR_SACAOM").Value.ToString()), 2)
                    txtUNID_SCOM.Text = FormatNumber(isNumero(dvLancamentosOM.Rows(e.RowIndex).Cells("UNID_SCOM").Value.ToString()), 2)
                End If

                ' The account description in txtCConta_OM picks which grid columns feed txtValorOQ
                ' and txtUNID_SCOM: planting reads VALOR_SACAOM and UNID_SCOM above, and
                ' harvesting reads CONTRATADOOM and zeroes the unit box.
                If txtCConta_OM.Text.Trim.Contains("SERVIÇO DE TERCEIROS COM MÁQUINAS COLHEITA") Then
                    '' PEGANDO OS DADOS DA CONTA SELECIONADA
                    txtValorOQ.Text = FormatNumber(isNumero(dvLancamentosOM.Rows(e.RowIndex).Cells("CONTRATADOOM").Value.ToString()), 2)
                    txtUNID_SCOM.Text = FormatNumber(0, 2)
                End If

                ' For fuel the price comes from PrecoOM, and txtHaOM, already filled from HaOM, is
                ' overwritten with LitrosOM, so the hectare box shows liters for this account.
                ' These are separate Ifs, so a description matching several phrases ends with the
                ' last match's values.
                If txtCConta_OM.Text.Trim.Contains("COMBUSTÍVEL") Then
                    '' PEGANDO OS DADOS DA CONTA SELECIONADA
                    txtValorOQ.Text = FormatNumber(isNumero(dvLancamentosOM.Rows(e.RowIndex).Cells("PrecoOM").Value.ToString()), 2)
                    txtUNID_SCOM.Text = FormatNumber(0, 2)
                    txtHaOM.Text = FormatNumber(isNumero(dvLancamentosOM.Rows(e.RowIndex).Cells("LitrosOM").Value.ToString()), 2)
                End If


                ' Clicking column 10, 13 or 15 of a data row starts a delete; any other column
                ' only loads the row into the edit boxes.
                Select Case qColunaSelecionada
                    Case 10, 13, 15
                        If Not dvLancamentosOM.CurrentRow.IsNewRow Then
                            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0)
                            frmModalGlobal.ShowDialog()
                            ' No returns focus to the form and leaves the handler; Yes falls
                            ' through to the delete.
                            Select Case frmModalGlobal.DialogResult
                                Case DialogResult.Yes
                                Case DialogResult.No
                                    Me.Select()
                                    Exit Sub
                            End Select

                            ' The row leaves the grid before the business delete runs; the grid is
                            ' rebuilt from the database by Relaciona only when the delete reports
                            ' success.
                            dvLancamentosOM.Rows.RemoveAt(dvLancamentosOM.CurrentRow.Index)
                            dvLancamentosOM.Refresh()

                            Try
                                _Excluir_Custo_Producao = New Global.Financeiro.BLL.Excluir_Custo_ProducaoBo
                                ' The delete uses oID as read from the IDOm cell at the top of
                                ' this handler.
                                retorno = _Excluir_Custo_Producao.Excluir_Custo_Producao(oID)

                                If retorno = True Then
                                    oID = 0

                                    ' Clears the edit boxes of whichever panel is visible,
                                    ' checking OM first, and resets that panel's date to today.
                                    If pnOM.Visible Then
                                        txtDescricaoOM.Text = ""
                                        txtTotalOM.Text = FormatNumber(0, 2)
                                        txtHaOM.Text = FormatNumber(0, 2)
                                        txtValorOQ.Text = FormatNumber(0, 2)
                                        txtUNID_SCOM.Text = FormatNumber(0, 2)
                                        dtDataOM.Value = FormatDateTime(Now, DateFormat.ShortDate)
                                    ElseIf pnOutrasD.Visible Then
                                        txtDescricaoOD.Text = ""
                                        txtValorOD.Text = FormatNumber(0, 2)
                                        txtAreaTotalOD.Text = FormatNumber(0, 2)
                                        txtTotalOD.Text = FormatNumber(0, 2)
                                        dtDataOD.Value = FormatDateTime(Now, DateFormat.ShortDate)
                                    End If

                                    If pnOM.Visible Then
                                        ' Relaciona needs dtConta to hold at least one row; its
                                        ' first row's CConta is the account that is re-listed,
                                        ' within the visible panel's start and end pickers.
                                        Call Relaciona(CInt(dtConta.Rows(0)("CConta").ToString), CDate(FormatDateTime(dtInicioOm.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFimOm.Value, DateFormat.ShortDate)))
                                    ElseIf pnOutrasD.Visible Then
                                        Call Relaciona(CInt(dtConta.Rows(0)("CConta").ToString), CDate(FormatDateTime(dtInicioOD.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFimOD.Value, DateFormat.ShortDate)))
                                    End If

                                    frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Registro DELETADO com Sucesso !!!", 0, 0)
                                    frmModalGlobal.ShowDialog()
                                End If
                            Catch ex As Exception
                                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
                                frmModalGlobal.ShowDialog()
                            End Try

                        End If
                End Select
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
                frmModalGlobal.ShowDialog()
            Finally
                ' Runs on every click, whether or not a delete happened, dropping the search
                ' object reference and forcing a collection.
                _Buscar_Custos_de_producao = Nothing
                GC.Collect()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' qual selects the operation: 0 inserts a new cost, and 1 updates the entry whose ID sits in
    ''' oID, set by the grid click. Any other value returns False without a business call. The
    ''' remaining arguments pass straight through.
    ''' </summary>
    Public Function Grava_Dados(
    Optional ByVal qual As Byte = 0,
    Optional ByVal CContaBase As String = "",
    Optional ByVal NCOntaBase As String = "",
    Optional ByVal CConta As String = "",
    Optional ByVal NConta As String = "",
    Optional ByVal Data As Date? = Nothing,
    Optional ByVal DESCRICAO As String = "",
    Optional ByVal Preco As Double = 0,
    Optional ByVal Total As Double = 0,
    Optional ByVal UNID_SC As Double = 0,
    Optional ByVal HA As Double = 0,
    Optional ByVal LITROS As Double = 0,
    Optional ByVal QTD_HA As Double = 0,
    Optional ByVal AREA_TOTAL As Double = 0,
    Optional ByVal VALOR_HA As Double = 0,
    Optional ByVal VALOR_SACA As Double = 0,
    Optional ByVal VALOR_CONTRATADO As Double = 0) As Boolean
        retorno = False
        Try

            ' Both business objects are created on every call even though only one is used;
            ' Finally releases them.
            _Adicionar_Custo_Producao = New Global.Financeiro.BLL.Adicionar_Custos_de_ProducaoBo
            _Alterar_Custo_Producao = New Global.Financeiro.BLL.Alterar_Custo_de_ProducaoBo

            Select Case qual
                Case 0 ''INSERT
                    retorno = _Adicionar_Custo_Producao.Adicionar_Custos_de_Producao(CContaBase, NCOntaBase, CConta, NConta, Data, DESCRICAO, Preco, Total, UNID_SC, HA, LITROS, QTD_HA, AREA_TOTAL, VALOR_HA, VALOR_SACA, VALOR_CONTRATADO)
                Case 1 ''UPDATE
                    retorno = _Alterar_Custo_Producao.Alterar_Custo_de_Producao(oID, CContaBase, NCOntaBase, CConta, NConta, Data, DESCRICAO, Preco, Total, UNID_SC, HA, LITROS, QTD_HA, AREA_TOTAL, VALOR_HA, VALOR_SACA, VALOR_CONTRATADO)
            End Select
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the caller only sees False.
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            ' The grid is re-listed even when the save failed. Panels are checked other-expenses,
            ' OM, then ST, and each reads CConta from dtConta's first row.
            If pnOutrasD.Visible Then
                Call Relaciona(CInt(dtConta.Rows(0)("CConta").ToString), CDate(FormatDateTime(dtInicioOD.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFimOD.Value, DateFormat.ShortDate)))
            ElseIf pnOM.Visible Then
                Call Relaciona(CInt(dtConta.Rows(0)("CConta").ToString), CDate(FormatDateTime(dtInicioOm.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFimOm.Value, DateFormat.ShortDate)))
            ElseIf pnST.Visible Then
                Call Relaciona(CInt(dtConta.Rows(0)("CConta").ToString), CDate(FormatDateTime(dtInicioST.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtFimST.Value, DateFormat.ShortDate)))
            End If
            _Adicionar_Custo_Producao = Nothing
            _Alterar_Custo_Producao = Nothing
            GC.Collect()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Must run before RelacionaContas: it creates the account-plan object in
    ''' _ObterPlanoContas_Custo_Producao, which RelacionaContas uses without creating its own.
    ''' </summary>
    Public Sub RelacionaBases()
        Try
            _ObterPlanoContas_Custo_Producao = New ObterPlanoContas_Custo_ProducaoBo
            dtbases = Nothing

            ' The empty table is replaced at once by the query result; if the query throws,
            ' dtbases stays as that empty table.
            dtbases = New DataTable
            dtbases = _ObterPlanoContas_Custo_Producao.ObterPlanoContas_Custo_Producao_Bases()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the form-level dtConta, passing sparametro as the sixth lookup argument. On error the
    ''' user sees a message and an empty table is returned, leaving dtConta with no row for
    ''' Relaciona to read.
    ''' </summary>
    Public Function RelacionaContas(sparametro As String) As DataTable
        dtConta = New DataTable
        Try
            dtConta = _ObterPlanoContas_Custo_Producao.ObterPlanoContas_Custo_Producao(, , , , , sparametro)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        End Try

        Return dtConta
    End Function

    ''' <summary>
    ''' Same lookup, but sparametro goes in the first argument position and results land in
    ''' dtContaX. It builds its own business object, so it does not depend on RelacionaBases.
    ''' </summary>
    Public Function RelacionaContasx(sparametro As String) As DataTable
        dtContaX = New DataTable
        Try

            _ObterPlanoContas_Custo_Producao = New ObterPlanoContas_Custo_ProducaoBo
            dtContaX = _ObterPlanoContas_Custo_Producao.ObterPlanoContas_Custo_Producao(sparametro, , , , , )
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        End Try

        Return dtContaX
    End Function

    ''' <summary>
    ''' Conta is not read here; the account filter is always the first row of dtConta. dIni and dFim
    ''' are formatted to short dates and converted back, dropping any time of day so the range
    ''' covers whole days.
    ''' </summary>
    Public Sub Relaciona(Optional ByVal Conta As String = "", Optional ByVal dIni As Date? = Nothing, Optional ByVal dFim As Date? = Nothing)
        Dim qcampos As String = String.Empty
        ' All three grids are unbound first, so afterwards only the visible panel's grid holds
        ' data, and an empty result leaves every grid empty.
        dvLancamentosOM.DataSource = Nothing
        dvLancamentosOD.DataSource = Nothing
        dvLancamentosST.DataSource = Nothing

        Try
            dtTMP = New DataTable
            dtResultado = Nothing
            _Buscar_Custos_de_producao = New Global.Financeiro.BLL.Buscar_Custos_de_producaoBo
            dtResultado = _Buscar_Custos_de_producao.Buscar_Custos_de_producao(, , dtConta.Rows(0)("CConta").ToString, , CDate(FormatDateTime(dIni, DateFormat.ShortDate)), CDate(FormatDateTime(dFim, DateFormat.ShortDate)))
            If dtResultado.Rows.Count > 0 Then

                ' The other-expenses total is reset to zero whenever rows come back, then
                ' recomputed only if that panel is visible.
                txtTotalGeralOD.Text = "0,00"

                If pnOM.Visible Then
                    ' SUM(Total) is a DataTable expression over the result's Total column; dtTMP
                    ' then snapshots what the grid shows through GetDataTableFromDataGridView.
                    txtTotalGeralOM.Text = FormatNumber(dtResultado.Compute("SUM(Total)", Nothing).ToString, 2)
                    dvLancamentosOM.DataSource = dtResultado
                    dtTMP = ExtencaoSolar.GetDataTableFromDataGridView(dvLancamentosOM)
                ElseIf pnOutrasD.Visible Then
                    dvLancamentosOD.DataSource = dtResultado
                    dtTMP = ExtencaoSolar.GetDataTableFromDataGridView(dvLancamentosOD)
                    txtTotalGeralOD.Text = FormatNumber(dtResultado.Compute("SUM(Total)", Nothing).ToString, 2)
                ElseIf pnST.Visible Then
                    dvLancamentosST.DataSource = dtResultado
                    dtTMP = ExtencaoSolar.GetDataTableFromDataGridView(dvLancamentosST)
                    txtTotalGeralST.Text = FormatNumber(dtResultado.Compute("SUM(Total)", Nothing).ToString, 2)
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            ' VerificaDadosdvLancamentosOD runs after every listing, whether it succeeded, came
            ' back empty or failed.
            VerificaDadosdvLancamentosOD()
            _Buscar_Custos_de_producao = Nothing

            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' caso picks the total box to refresh: 0 fills txtODT, 1 txtDCT, 3 txtOMT and 4 txtSTT. Cases
    ''' 0, 3 and 4 query totals for the given Conta in mode 0, while case 1 ignores Conta and uses
    ''' mode 1. Every case uses the dtEntreI to dtEntreF range.
    ''' </summary>
    Public Sub Somabases(Optional ByVal Conta As String = "", Optional ByVal caso As Byte = 0)

        Try
            dtResultado = Nothing
            _Buscar_Custos_de_producao = New Global.Financeiro.BLL.Buscar_Custos_de_producaoBo
            Select Case caso
                Case 0, 3, 4
                    dtResultado = _Buscar_Custos_de_producao.Buscar_Totalizados(Conta, 0, CDate(FormatDateTime(dtEntreI.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtEntreF.Value, DateFormat.ShortDate)))
                Case 1
                    dtResultado = _Buscar_Custos_de_producao.Buscar_Totalizados(, 1, CDate(FormatDateTime(dtEntreI.Value, DateFormat.ShortDate)), CDate(FormatDateTime(dtEntreF.Value, DateFormat.ShortDate)))
            End Select
            If dtResultado.Rows.Count > 0 Then

                Select Case caso
                    Case 0
                        txtODT.Text = FormatNumber(isNumero(dtResultado.Rows(0).Item(0).ToString), 2)
                    Case 1
                        ' Case 1 adds the first two result rows, so it needs at least two; with
                        ' only one row, Rows(1) raises and the catch shows the message.
                        txtDCT.Text = FormatNumber(isNumero(dtResultado.Rows(0).Item(0).ToString) + isNumero(dtResultado.Rows(1).Item(0).ToString), 2)
                    Case 3
                        txtOMT.Text = FormatNumber(isNumero(dtResultado.Rows(0).Item(0).ToString), 2)
                    Case 4
                        txtSTT.Text = FormatNumber(isNumero(dtResultado.Rows(0).Item(0).ToString), 2)
                End Select

                ' The grand total is rebuilt from all four boxes each time, so one call refreshes
                ' one box plus the sum. For example, 100,00 + 50,00 + 0,00 + 25,00 gives 175,00.
                txtSomaCP.Text = FormatNumber(isNumero(txtODT.Text.Trim) + isNumero(txtDCT.Text.Trim) + isNumero(txtOMT.Text.Trim) + isNumero(txtSTT.Text.Trim), 2)

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            VerificaDadosdvLancamentosOD()
            _Buscar_Custos_de_producao = Nothing
            GC.Collect()
        End Try

    End Sub


End Class
