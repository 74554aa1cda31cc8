' Event handlers for the payroll form: they load, save and delete entries, reset the edit fields,
' and post the salary automatically. Pressing Enter in any of the three HP fields (txtHPSalario,
' txt13Salario, txtHPPagamento) either resolves the typed code through DadosHP or opens the lookup
' through ChamaFormPesquisaHP. While dtHP holds rows, the field's text is then written to a
' numbered configuration key, and dtConfigGeral and dv are reloaded. In the grid, a double-click
' copies an entry back into the edit controls, and a click on column 7 deletes it once checks and
' a confirmation pass. Timer2 posts the normal salary once, guarded by lancousalario, and then
' starts Timer1, which clears the edit fields.
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades.Entidades
Imports Financeiro.BLL
Imports GENERIC.BLL
Imports Key.LOG.LOG
Imports VIew.Pesquisas
Imports Vendas.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.Sql

Partial Public Class frmFolhadePagamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter resolves the code typed in this field with slot 1, then the block after the Enter
    ''' check stores the field text under key 633. The other two KeyDown handlers follow the same
    ''' steps with slot 2 and key 634, and slot 3 and key 635.
    ''' </summary>
    Private Sub txtHPSalario_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHPSalario.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim CodHP As Integer = 0
            If txtHPSalario.Text.Trim <> "" Then
                Try
                    ' Val reads only the leading digits of the first five characters, so
                    ' "00012-NAME" gives 12, while text starting with a letter or dash gives 0 and
                    ' ends in the warning dialog.
                    Dim Ehcod As Double = Val(ExtencaoSolar.Left(txtHPSalario.Text.Trim, 5))
                    If Ehcod > 0 Then
                        CodHP = Val(ExtencaoSolar.Left(txtHPSalario.Text.Trim, 5))
                        ' Each sibling handler passes its own slot number here (1, 2 or 3), while
                        ' the grid and Leave handlers call DadosHP with 0.
                        DadosHP(CodHP, 1, "")
                    Else
                        If Ehcod > 0 Then
                            ChamaFormPesquisaHP(1)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.",
                                                                 "Selecione antes um Histórico Padrão.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' An empty field goes straight to the lookup form for this slot instead of showing
                ' a warning.
                ChamaFormPesquisaHP(1)
            End If
        End If

        ' This block sits outside the Enter check, so it runs on every key press in the field
        ' while dtHP has rows from an earlier lookup.
        If dtHP.Rows.Count > 0 Then
            Try
                Dim x As New AlterarValorKey_SysBo
                Dim resposta As Boolean = x.AlterarValorKey_Sys(txtHPSalario.Text.Trim, 633)
                If resposta = False Then
                    ' A false return becomes an exception so that the Catch below reports it in
                    ' the same error dialog as any other failure.
                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                End If

                Dim o As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                ' The whole configuration table is reloaded so that later reads of dtConfigGeral
                ' see the value just saved.
                dtConfigGeral = o.ObterDadosChave("", "")
                o = Nothing
                x = Nothing

                GC.Collect()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro inesperado", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
            ' dv is rebuilt after the Try even when saving failed, so it wraps whatever
            ' dtConfigGeral holds at that moment.
            dv = New DataView(dtConfigGeral)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the salary field, using slot 2 for DadosHP and ChamaFormPesquisaHP and key 634
    ''' for the stored text.
    ''' </summary>
    Private Sub txt13Salario_KeyDown(sender As Object, e As KeyEventArgs) Handles txt13Salario.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim CodHP As Integer = 0
            If txt13Salario.Text.Trim <> "" Then
                Try
                    Dim Ehcod As Double = Val(ExtencaoSolar.Left(txt13Salario.Text.Trim, 5))
                    If Ehcod > 0 Then
                        CodHP = Val(ExtencaoSolar.Left(txt13Salario.Text.Trim, 5))
                        DadosHP(CodHP, 2, "")
                    Else
                        If Ehcod > 0 Then
                            ChamaFormPesquisaHP(2)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.",
                                                                 "Selecione antes um Histórico Padrão.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaHP(2)
            End If
        End If

        If dtHP.Rows.Count > 0 Then
            Try
                Dim x As New AlterarValorKey_SysBo
                Dim resposta As Boolean = x.AlterarValorKey_Sys(txt13Salario.Text.Trim, 634)
                If resposta = False Then
                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                End If

                Dim o As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = o.ObterDadosChave("", "")
                o = Nothing
                x = Nothing

                GC.Collect()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro inesperado", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

            dv = New DataView(dtConfigGeral)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the salary field, using slot 3 and key 635.
    ''' </summary>
    Private Sub txtHPPagamento_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHPPagamento.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim CodHP As Integer = 0
            If txtHPPagamento.Text.Trim <> "" Then
                Try
                    Dim Ehcod As Double = Val(ExtencaoSolar.Left(txtHPPagamento.Text.Trim, 5))
                    If Ehcod > 0 Then
                        CodHP = Val(ExtencaoSolar.Left(txtHPPagamento.Text.Trim, 5))
                        DadosHP(CodHP, 3, "")
                    Else
                        If Ehcod > 0 Then
                            ChamaFormPesquisaHP(3)
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.",
                                                                 "Selecione antes um Histórico Padrão.", 6, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaHP(3)
            End If
        End If

        If dtHP.Rows.Count > 0 Then
            Try
                Dim x As New AlterarValorKey_SysBo
                Dim resposta As Boolean = x.AlterarValorKey_Sys(txtHPPagamento.Text.Trim, 635)
                If resposta = False Then
                    Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                End If

                Dim o As New ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = o.ObterDadosChave("", "")
                o = Nothing
                x = Nothing

                GC.Collect()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro inesperado", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

            dv = New DataView(dtConfigGeral)
        End If
    End Sub

    Private Sub btnGravar_Click_1(sender As Object, e As EventArgs) Handles btnGravar.Click
        GravaDados()
    End Sub

    ''' <summary>
    ''' Leaving the employee field reloads the grid through relacona and clears lancousalario, which
    ''' lets Timer2 post the salary again for the newly chosen employee.
    ''' </summary>
    Private Sub txtCClifor_Leave(sender As Object, e As EventArgs) Handles txtCClifor.Leave
        relacona()
        lancousalario = False
    End Sub

    ''' <summary>
    ''' Handling DataError at all stops the grid from showing its default error dialog; the empty
    ''' Try leaves the bad value without any message.
    ''' </summary>
    Private Sub dgvFolha_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvFolha.DataError
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A double-click on any column except 7 loads the row into the edit controls; column 7 is
    ''' reserved for deletion in dgvFolha_CellClick.
    ''' </summary>
    Private Sub dgvFolha_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFolha.CellDoubleClick
        If e.RowIndex >= 0 AndAlso dgvFolha.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then

            lblID.Text = ""

            If Not e.ColumnIndex = 7 Then
                If e.RowIndex >= 0 AndAlso dgvFolha.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then
                    ' The DMov text is parsed with CDate and then assigned to the picker as a
                    ' short date string.
                    dtMov.Value = FormatDateTime(CDate(dgvFolha.Rows(e.RowIndex).Cells("DMov").Value.ToString.Trim),
                                                 DateFormat.ShortDate)
                    txtObsDiversas.Text = dgvFolha.Rows(e.RowIndex).Cells("Obs").Value.ToString.Trim
                    ' A nature of "D" takes the amount from Debito, and any other value takes it
                    ' from Credito; isNumero turns the cell text into a number so that
                    ' FormatNumber can show two decimals.
                    If dgvFolha.Rows(e.RowIndex).Cells("Natu").Value.ToString.Trim = "D" Then
                        txtValor.Text =
                            FormatNumber(ExtencaoSolar.isNumero(dgvFolha.Rows(e.RowIndex).Cells("Debito").Value.ToString.Trim), 2)
                    Else
                        txtValor.Text =
                            FormatNumber(ExtencaoSolar.isNumero(dgvFolha.Rows(e.RowIndex).Cells("Credito").Value.ToString.Trim), 2)
                    End If
                    ' ZeroFill pads the code to five digits, so code 12 with name NAME becomes
                    ' "00012-NAME", the same form the KeyDown handlers parse back with Left(…, 5).
                    txtHP.Text = ExtencaoSolar.ZeroFill(dgvFolha.Rows(e.RowIndex).Cells("CHP").Value.ToString.Trim, 5) _
                                 & "-" & dgvFolha.Rows(e.RowIndex).Cells("NHP").Value.ToString.Trim
                    ' dtHP is reloaded for the history code of this row with slot 0, so a later
                    ' save uses this row's history data.
                    DadosHP(Val(dgvFolha.Rows(e.RowIndex).Cells("CHP").Value.ToString.Trim), 0, "")

                    txtCClifor.Text = ExtencaoSolar.ZeroFill(dgvFolha.Rows(e.RowIndex).Cells("CCLifor").Value.ToString.Trim, 5) &
                                    "-" & dgvFolha.Rows(e.RowIndex).Cells("NClifor").Value.ToString.Trim

                    ' DadosPessoa is called with the numeric employee code of the row, after the
                    ' employee field has been filled in code-name form.
                    DadosPessoa(Val(dgvFolha.Rows(e.RowIndex).Cells("CCLifor").Value.ToString.Trim))
                    lblID.Text = "ID : " & dgvFolha.Rows(e.RowIndex).Cells("ID").Value.ToString.Trim

                    ' Only rows with a non-blank origem call RelacionaApagar, with the employee
                    ' code and that origin text.
                    If dgvFolha.Rows(e.RowIndex).Cells("origem").Value.ToString.Trim <> "" Then
                        RelacionaApagar(CInt(dgvFolha.Rows(e.RowIndex).Cells("CClifor").Value.ToString.Trim),
                                        dgvFolha.Rows(e.RowIndex).Cells("origem").Value.ToString.Trim)
                    End If

                    txtObsDiversas.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on column 7 deletes the clicked entry. It stops when any listed row has a closing
    ''' mark, when the ID is not positive, or when the user answers No.
    ''' </summary>
    Private Sub dgvFolha_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFolha.CellClick
        If e.RowIndex >= 0 AndAlso dgvFolha.Rows(e.RowIndex).IsNewRow = False AndAlso e.ColumnIndex >= 0 Then

            If e.ColumnIndex = 7 Then
                If dgvFolha.CurrentRow.IsNewRow = False Then

                    Dim temfecha As Boolean = False
                    Dim sFecha As String = ""
                    Try

                        ' The scan covers rows 1 through RowCount - 1 and keeps the first
                        ' non-blank Fecha value. A cell with no value makes ToString throw, and
                        ' the empty Catch then ends the scan with whatever was found so far.
                        Dim numRows As Integer = dgvFolha.RowCount - 1
                        For ln As Integer = 1 To numRows
                            If sFecha.Trim = "" Then
                                sFecha = dgvFolha.Rows(ln).Cells("Fecha").Value.ToString.Trim
                            End If
                        Next ln
                    Catch ex As Exception

                    End Try
                    If Not sFecha = "" Then
                        temfecha = True
                    End If

                    ' A closing mark on any scanned row blocks the deletion of every row in the
                    ' grid, not only of the closed ones.
                    If temfecha = True Then

                        frmModalGlobal = _
                            New MetroMessageBox("Não iremos prosseguir.",
                                                "O Movimento da Folha deste Funcionário para o período infomado já está fechado, e por isto sua operação não será executada.",
                                                6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Return
                    End If


                    ' Val turns a blank or non-numeric ID into 0, which the check below rejects
                    ' before anything is deleted.
                    Dim identificador As Integer = CInt(Val(dgvFolha.Rows(e.RowIndex).Cells("ID").Value.ToString.Trim))
                    If identificador <= 0 Then
                        frmModalGlobal = _
                            New MetroMessageBox("Não iremos prosseguir.",
                                                "Não foi selecionado nenhum Registro com Identificador válido, e por isto sua operação não será executada.",
                                                6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Return
                    End If

                    frmModalGlobal = New MetroMessageBox("Tem Certeza?",
                                                         "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' Only No leaves the handler; Yes and any other dialog result go on to the
                    ' deletion.
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.Yes
                        Case DialogResult.No
                            MyBase.Select()
                            Exit Sub
                    End Select

                    ' EcluirLancamento receives the entry ID together with the employee code and
                    ' name taken from the same row.
                    EcluirLancamento(identificador,
                                     CInt(dgvFolha.Rows(e.RowIndex).Cells("CClifor").Value.ToString.Trim),
                                     dgvFolha.Rows(e.RowIndex).Cells("NClifor").Value.ToString.Trim)

                    ' After a cell click, CurrentRow is the clicked row, so that row is removed
                    ' locally before relacona reloads the grid from the data source.
                    dgvFolha.Rows.RemoveAt(dgvFolha.CurrentRow.Index)
                    dgvFolha.Refresh()
                    relacona()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Leaving the start date sets the end date from ExtencaoSolar.PegaUltimoDiaMes applied to the
    ''' start date.
    ''' </summary>
    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave
        dtFim.Value = FormatDateTime(ExtencaoSolar.PegaUltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)
    End Sub

    ''' <summary>
    ''' The history is reloaded from the code in txtHP, not from the field being left, so dtHP
    ''' afterwards matches the main history field. The Leave handlers of the other two HP fields do
    ''' the same.
    ''' </summary>
    Private Sub txtHPSalario_Leave(sender As Object, e As EventArgs) Handles txtHPSalario.Leave
        If txtHP.Text.Trim <> "" Then
            DadosHP(Val(txtHP.Text.Trim), 0, "")
        End If
    End Sub

    Private Sub txtHPPagamento_Leave(sender As Object, e As EventArgs) Handles txtHPPagamento.Leave
        If txtHP.Text.Trim <> "" Then
            DadosHP(Val(txtHP.Text.Trim), 0, "")
        End If
    End Sub

    ''' <summary>
    ''' Closing the month requires an employee in txtCClifor and at least one grid row. After that,
    ''' only a No answer stops FechaFolhaFuncionarioMes from running.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If txtCClifor.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Erro ESPERADO",
                                                 "O que mesmo está tentando fazer ?" & vbNewLine & _
                                                 "Se sua intenção é FECHAR o movimento de UMA FOLHA DE UM FUNCIONÁRIO, primeiro você precisa escolher um FUNCIONÁRIO",
                                                 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Else
            If dgvFolha.Rows.Count < 1 Then
                frmModalGlobal = _
                    New MetroMessageBox("Erro ESPERADO",
                                        "O que mesmo está tentando fazer ?" & vbNewLine & _
                                        "Se sua intenção é FECHAR o movimento de UMA FOLHA DE UM FUNCIONÁRIO, primeiro você precisa escolher um FUNCIONÁRIO que tenha MOVIMENTO de Lançamentos dentro do período inicial e Final de sua busca.",
                                        6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                frmModalGlobal = _
                    New MetroMessageBox("Tem Certeza?",
                                        "Deseja REALMENTE Fechar a Folha deste mês para o funcionário / período selecionado ?" & _
                                        vbNewLine & _
                                        "Este processo NÃO É REVERSÍVEL !!!", 5, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case DialogResult.Yes
                    Case DialogResult.No
                        MyBase.Select()
                        Exit Sub
                End Select

                FechaFolhaFuncionarioMes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the edit fields and dtHP without touching the employee or the period, then reloads
    ''' the grid.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        lblID.Text = ""
        aOrigemAp = ""
        aContaGerencial = 0
        txtHP.Text = ""
        dtHP = New DataTable
        txtValor.Text = "0,00"
        txtObsDiversas.Text = ""
        ' The day comes from today's date and the month and year come from dtFim, assuming a
        ' day-first short date. For example, today's day 10 with an end date in month 03 of year Y
        ' gives "10/03/Y".
        Dim Data As String = ExtencaoSolar.Left(FormatDateTime(Date.Now, DateFormat.ShortDate), 2) & "/" &
                             Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" &
                             Year(dtFim.Value)

        ' Unlike dtFim_Leave, this conversion has no Try, so a day that does not exist in the
        ' dtFim month raises an exception here.
        dtMov.Value = FormatDateTime(CDate(Data), DateFormat.ShortDate)

        relacona()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        relacona()
    End Sub

    Private Sub btnImprimirConciliacao_Click(sender As Object, e As EventArgs) Handles btnImprimirConciliacao.Click
        imprimirFLUXO()
    End Sub

    ''' <summary>
    ''' Timer1 runs once per enabling. Timer2 enables it after posting the salary, and it then
    ''' clears the edit fields and puts focus on txtHP for the next entry.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Button3_Click(Nothing, Nothing)
        txtHP.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        CalcularComissao()
    End Sub

    Private Sub txt13Salario_Leave(sender As Object, e As EventArgs) Handles txt13Salario.Leave
        If txtHP.Text.Trim <> "" Then
            DadosHP(Val(txtHP.Text.Trim), 0, "")
        End If
    End Sub

    Private Sub txtCClifor_TextChanged(sender As Object, e As EventArgs) Handles txtCClifor.TextChanged

    End Sub

    Private Sub txtObsDiversas_TextChanged(sender As Object, e As EventArgs) Handles txtObsDiversas.TextChanged

    End Sub

    ''' <summary>
    ''' Timer2 runs once per enabling and posts the normal salary when four conditions hold: the
    ''' salary history code is positive, no salary has been posted for this employee yet, the salary
    ''' is above zero, and employee data is loaded.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        If Val(txtHPSalario.Text) > 0 And lancousalario = False Then
            If ExtencaoSolar.isNumero(txtSalNor.Text.Trim) > 0 And (Not dtPessoa Is Nothing AndAlso _
               dtPessoa.Rows.Count > 0) Then

                ' The salary history is loaded with slot 0, and only a credit nature ("C") in its
                ' first row leads to a posting.
                DadosHP(Val(txtHPSalario.Text), 0, "")

                If dtHP.Rows.Count > 0 Then

                    If dtHP.Rows(0)("Natu").ToString = "C" Then

                        Dim DiaMes As String =
                                FormatDateTime(dtInicio.Value, DateFormat.ShortDate)
                        ' Mid(…, 4, 7) takes "MM/yyyy" out of a "dd/MM/yyyy" start date, so a
                        ' start of 01/03/Y adds "03/Y" to the note.
                        Dim s As String = "LANÇAMENTO DE SALÁRIO NORMAL REFERÊNTE MES/ANO : " & Mid(DiaMes, 4, 7)
                        txtObsDiversas.Text = s
                        txtValor.Text = txtSalNor.Text.Trim

                        Dim Data As String = ExtencaoSolar.Left(FormatDateTime(Date.Now, DateFormat.ShortDate), 2) & "/" &
                                             Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" &
                                             Year(dtFim.Value)

                        dtMov.Value = FormatDateTime(CDate(Data), DateFormat.ShortDate)
                        ' The save reuses the button handler, so GravaDados sees the note, value
                        ' and date just filled in. Setting lancousalario blocks a second posting
                        ' until the employee field is left again.
                        btnGravar_Click_1(Nothing, Nothing)

                        Timer1.Enabled = True
                        lancousalario = True

                    End If
                End If


            End If
        End If
    End Sub

    Private Sub dtInicio_ValueChanged(sender As Object, e As EventArgs) Handles dtInicio.ValueChanged

    End Sub

    ''' <summary>
    ''' Builds the same day-from-today, month-and-year-from-dtFim string as Button3_Click. When that
    ''' day does not exist in the month, for example day 31 with month 04, CDate throws and the
    ''' Catch uses ExtencaoSolar.UltimoDiaMes of the start date instead.
    ''' </summary>
    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Dim Data As String = ExtencaoSolar.Left(FormatDateTime(Date.Now, DateFormat.ShortDate), 2) & "/" &
                             Mid(FormatDateTime(dtFim.Value, DateFormat.ShortDate), 4, 2) & "/" &
                             Year(dtFim.Value)

        Try
            dtMov.Value = FormatDateTime(CDate(Data), DateFormat.ShortDate)
        Catch ex As Exception
            dtMov.Value = FormatDateTime(ExtencaoSolar.UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)
        End Try
    End Sub


End Class
