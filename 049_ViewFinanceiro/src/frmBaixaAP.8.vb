' Implements the accounts-payable settlement form's helpers: window placement and fade-in,
' permission, account and person lookups through business objects, and the handlers that keep the
' documents grid (dvDocumentos) consistent while the user edits it. Lookups write their results
' into form-level fields (dtContas, dtPessoa, permissaoUsuario), which the grid handlers then
' read, so a lookup must run before its table is used. The grid handlers edit payment cells such
' as Pagar, Como and DeForma, and every cell edit ends in RecalculaGrid. Lookup failures are shown
' in a MetroMessageBox instead of being rethrown.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports VIew.Cadastros
Partial Public Class frmBaixaAP
    Inherits Form

    ''' <summary>
    ''' Centres the form on the primary screen's full bounds, taskbar included; the "/" division
    ''' gives a Double that is converted to Integer on assignment, e.g. a screen 1080 high and a
    ''' form 600 high give Top = 240.
    ''' </summary>
    Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Sizes the form to the working area of the monitor that contains its current location, so the
    ''' taskbar stays visible, then moves it to screen coordinate 0,0.
    ''' </summary>
    Private Sub Maximizar()
        Dim monitorAtual As Screen
        monitorAtual = Screen.FromPoint(Location)
        Size = monitorAtual.WorkingArea.Size 'redimenciona o formulrio para o tamanho do monitor
        Location = Point.Empty 'reposiciona em 0,0
    End Sub
    ''' <summary>
    ''' The loop sets opacity to 0, 0.5 and 1.0 and then stops once op reaches 1.5, so the fade
    ''' takes three steps of about 2 ms each, and Refresh forces each step to be painted.
    ''' </summary>
    Public Sub fade_in()
        Dim op As Double = 0 'O valor de opacity é double então deve ser declarada como Double.
        Do
            Me.Opacity = op 'Muda em cada vez do loop, contribuindo para a animação.
            Me.Refresh()
            System.Threading.Thread.Sleep(2) 'O formulário terá um aumento gradual, dando o efeito.
            op += 0.5 'Incremento de whilestep, que no caso é 0.5.
        Loop While (op <= 1.1)
        Return
    End Sub
    ''' <summary>
    ''' Returns the user's permission table for the "APAGAR" module, or Nothing when the query
    ''' fails, because the field is cleared before the call and only a successful call sets it
    ''' again.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            '------ Observações ------
            'Deve entrar aqui todos os códigos de interação com o usuário
            'Como caixas de confirmação
            'Caixas de mensagens de erros e afins
            '----------------------------
            Try
                ' Known permission-query exceptions are caught by the inner block with their own
                ' message; any other exception reaches the outer handler, which shows ex.Message.
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "APAGAR", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                'Verifica todas as exceptions conhecidas
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.",
                                    MetroMessageBox.InformationButtons.Info, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            End Try
        Catch ex As Exception
            'Pega os erros não identificados
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                    MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' The business object is released and a collection forced on every path, success or
            ' failure, so no instance outlives the call.
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario

    End Function
    ''' <summary>
    ''' Loads the managerial account with code CConta into the shared dtContas field; a code of zero
    ''' or less does nothing and leaves dtContas as it was.
    ''' </summary>
    Sub RelacaoContas(ByVal CConta As Integer)
        Try
            If Val(CConta) > 0 Then
                _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
                dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "D", "A", "", Nothing, "")
                ' A Nothing result is turned into the known exception so the user sees the
                ' account-specific message; an empty table instead fails on Rows(0) below and gets
                ' the generic error message.
                If dtContas Is Nothing Then Throw New ObterRelacaoContaGerencialExceptions
                aBucetadaConta = Val(dtContas.Rows(0)("CConta").ToString)
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            'Verifica todas as exceptions conhecidas 
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.",
                                    "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.",
                                    MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            'Pega os erros não identificados
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                    MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the managerial-account search, filtered to debit, analytic, non-bank accounts;
    ''' emVariavel chooses whether the chosen account fills txtCCOnta or only the
    ''' contaPadraoCX_VENDA field.
    ''' </summary>
    Sub ChamaFormPesquisaContas(Optional ByVal emVariavel As Boolean = False)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada

            oFormContas.cboClass.Text = "DÉBITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            ' The wait window is closed before the modal search opens so it does not stay over the
            ' dialog; the Finally block closes it again in case an exception came first.
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()

            ' A code of 0 or less means nothing was chosen, and the current values are then left
            ' untouched.
            If Val(oFormContas.CCOnta) > 0 Then
                If emVariavel = False Then
                    ' The code is passed through ZeroFill with width 5 and followed by a space and
                    ' the account name; focus then moves to Button4, which unlocks or confirms the
                    ' field.
                    txtCCOnta.Text = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString.Trim
                    Button4.Focus()
                Else
                    contaPadraoCX_VENDA = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5)
                End If
            End If
        Catch ex As Exception
            'Pega os erros não identificados
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                    MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the person search and keeps the chosen person code in sngCliforCX; if nothing is
    ''' chosen the previous value stays.
    ''' </summary>
    Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            If Val(oFormPessoa.CClifor) > 0 Then
                sngCliforCX = Val(oFormPessoa.CClifor)
            End If
        Catch ex As Exception
            'Pega os erros não identificados
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                    MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills dtPessoa with the person whose IdClifor is CClifor: the other entity objects are
    ''' passed in empty, so only the id fills the query.
    ''' </summary>
    Sub DadosPessoa(ByVal CClifor As Integer)
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            ' If this call throws, dtPessoa keeps whatever it held before, and callers that read
            ' it afterwards see that older table.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
        Catch ex As AlterarClienteExceptions
            'Verifica todas as exceptions conhecidas
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message,
                                    MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            'Verifica todas as exceptions conhecidas
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.",
                            "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.",
                                    MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            'Pega os erros não identificados
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message,
                                    MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' All entity and business-object references are cleared and a collection forced
            ' whether the lookup succeeded or not.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' While the date picker overlay for column 6 is visible its text is copied into the current
    ''' grid cell, so the cell follows the picker.
    ''' </summary>
    Private Sub dtCompe_ValueChanged(sender As Object, e As EventArgs)
        dvDocumentos.CurrentCell.Value = dtCompe.Text
    End Sub

    Private Sub dtEmis_ValueChanged(sender As Object, e As EventArgs)
        dvDocumentos.CurrentCell.Value = dtEmis.Text
    End Sub

    ''' <summary>
    ''' Finishes a cell edit: writes back the overlay dates, sets juroManual, caps credit payments,
    ''' checks "A Maior" payments against a single client, offers to copy the payment method to all
    ''' rows, and always recalculates the grid at the end.
    ''' </summary>
    Private Sub dvDocumentos_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            ' juroManual is reset on every edit and set again only when column 13 was the edited
            ' column, before RecalculaGrid runs.
            juroManual = False
            If dvDocumentos.Focused = True Then
                If dvDocumentos.CurrentCell.ColumnIndex = 6 Then
                    dvDocumentos.CurrentCell.Value = dtCompe.Value
                    dtCompe.Visible = False
                End If
                If dvDocumentos.CurrentCell.ColumnIndex = 4 Then
                    dvDocumentos.CurrentCell.Value = dtEmis.Value
                    dtEmis.Visible = False
                End If
            End If
            If dvDocumentos.CurrentCell.ColumnIndex = 13 Then
                juroManual = True
            End If
            ' For a "Crédito" payment with a positive credit balance, Pagar is capped at
            ' SaldoCredor, e.g. Pagar 150 and SaldoCredor 100 leave Pagar at 100.
            If dvDocumentos.Rows(e.RowIndex).Cells("Como").Value.ToString = "Crédito" Then
                If isNumero(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString) > 0 Then
                    If isNumero(dvDocumentos.Rows(e.RowIndex).Cells("Pagar").Value.ToString) > isNumero(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString) Then
                        dvDocumentos.Rows(e.RowIndex).Cells("Pagar").Value = isNumero(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString)
                    End If
                End If
            End If
            maisDeumCLiente = False
            ' "A Maior" is only allowed when every loaded row has the same client as row 0; the
            ' scan stops at the first row whose ID is 0, so trailing empty rows are ignored.
            If dvDocumentos.Rows(e.RowIndex).Cells("DeForma").Value.ToString = "A Maior" Then
                oCLifor = Val(dvDocumentos.Rows(0).Cells("CClifor").Value)
                For x As Integer = 0 To dvDocumentos.RowCount - 1
                    If Val(dvDocumentos.Rows(x).Cells("ID").Value) = 0 Then Exit For
                    ' For example, client codes 10, 10, 12 stop at the third row; the edited row
                    ' then falls back to "Integral" with Pagar equal to its Saldo, and oCLifor is
                    ' cleared to 0.
                    If Val(dvDocumentos.Rows(x).Cells("CClifor").Value) <> oCLifor Then
                        maisDeumCLiente = True
                        Exit For
                    End If
                Next
                If maisDeumCLiente Then
                    oCLifor = 0
                    dvDocumentos.Rows(e.RowIndex).Cells("DeForma").Value = "Integral"
                    dvDocumentos.Rows(e.RowIndex).Cells("Pagar").Value = dvDocumentos.Rows(e.RowIndex).Cells("Saldo").Value
                End If
            End If
            If dvDocumentos.Focused = True Then
                ' After an edit in column 14, with more than one row, the user is asked whether to
                ' copy this row's "Como" value to all rows; only a Yes result applies it, stopping
                ' at the first row with ID 0.
                If dvDocumentos.CurrentCell.ColumnIndex = 14 Then
                    If dvDocumentos.Rows.Count > 1 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja que este valor seja atribuido para as demais linhas ?",
                                                                            MetroMessageBox.InformationButtons.Question, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Select Case frmModalGlobal.DialogResult
                            Case Windows.Forms.DialogResult.Yes
                                Dim valorCelulaADigitado As String = dvDocumentos.Rows(e.RowIndex).Cells("Como").Value.ToString.Trim
                                For Z As Integer = 0 To dvDocumentos.RowCount - 1
                                    If Val(dvDocumentos.Rows(Z).Cells("ID").Value) = 0 Then Exit For
                                    dvDocumentos.Rows(Z).Cells("Como").Value = valorCelulaADigitado
                                Next
                        End Select
                    End If
                End If
            End If
        Catch
            ' Any exception in the steps above, such as a null cell value, resets this row's
            ' payment method to "Caixa" instead of showing an error.
            dvDocumentos.Rows(e.RowIndex).Cells("Como").Value = "Caixa"
        End Try
        RecalculaGrid()
    End Sub

    ''' <summary>
    ''' Places the date picker over the cell being edited in column 6 (dtCompe) or column 4
    ''' (dtEmis), with a height of 35 that matches the row template, and hides the picker not in
    ''' use.
    ''' </summary>
    Private Sub dvDocumentos_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        Try
            If dvDocumentos.Focused = True AndAlso dvDocumentos.CurrentCell.ColumnIndex = 6 Then
                dtCompe.Location = dvDocumentos.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Location
                dtCompe.Visible = True
                dtCompe.Height = 35
                dtCompe.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
                ' A DBNull or Nothing cell starts the picker from the row's DVenc date, so the
                ' picker never opens empty.
                If dvDocumentos.CurrentCell.Value IsNot DBNull.Value Then
                    If dvDocumentos.CurrentCell.Value IsNot Nothing Then
                        dtCompe.Value = CDate(dvDocumentos.CurrentCell.Value)
                    Else
                        dtCompe.Value = CDate(dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value)
                    End If
                Else
                    dtCompe.Value = CDate(dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value)
                End If
            Else
                dtCompe.Visible = False
            End If
            If dvDocumentos.Focused = True AndAlso dvDocumentos.CurrentCell.ColumnIndex = 4 Then
                dtEmis.Location = dvDocumentos.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Location
                dtEmis.Visible = True
                dtEmis.Height = 35
                dtEmis.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
                If dvDocumentos.CurrentCell.Value IsNot DBNull.Value Then
                    If dvDocumentos.CurrentCell.Value IsNot Nothing Then
                        dtEmis.Value = CDate(dvDocumentos.CurrentCell.Value)
                    Else
                        dtEmis.Value = CDate(dvDocumentos.Rows(e.RowIndex).Cells("DEmis").Value)
                    End If
                Else
                    dtEmis.Value = CDate(dvDocumentos.Rows(e.RowIndex).Cells("DEmis").Value)
                End If
            Else
                dtEmis.Visible = False
            End If
        Catch erro As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", erro.Message & vbCrLf & "Informe ao Suporte.",
                                               MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' On a click in a data row, shows the row's managerial account in txtCCOnta and, when the row
    ''' has no positive credit balance, loads the person's TolJuro as that balance.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                Try
                    If dtContas.Rows(0).Item("CContaTrocada").ToString.Trim = "" Then

                    End If
                    ' The account is looked up only when dtContas has no positive CContaTrocada;
                    ' if dtContas is Nothing or has no rows, the Catch below runs the same lookup.
                    If Val(dtContas.Rows(0).Item("CContaTrocada").ToString) <= 0 OrElse dtContas.Rows(0).Item("CContaTrocada").ToString.Trim = "" Then
                        If Val(dvDocumentos.Rows(e.RowIndex).Cells("CConta").Value.ToString) > 0 Then
                            RelacaoContas(Val(dvDocumentos.Rows(e.RowIndex).Cells("CConta").Value.ToString))
                            If dtContas.Rows.Count > 0 Then
                                txtCCOnta.Text = ZeroFill(dtContas.Rows(0).Item("CConta").ToString, 5) & "-" & dtContas.Rows(0).Item("NConta").ToString
                            End If
                        End If
                    End If

                Catch
                    If Val(dvDocumentos.Rows(e.RowIndex).Cells("CConta").Value.ToString) > 0 Then
                        RelacaoContas(Val(dvDocumentos.Rows(e.RowIndex).Cells("CConta").Value.ToString))
                        If dtContas.Rows.Count > 0 Then
                            txtCCOnta.Text = ZeroFill(dtContas.Rows(0).Item("CConta").ToString, 5) & "-" & dtContas.Rows(0).Item("NConta").ToString
                        End If
                    End If
                End Try
                ' An empty or unreadable SaldoCredor, or a value of zero or less, triggers the
                ' person lookup; a positive balance already in the cell is kept.
                Dim consultaPessoa As Boolean = False
                Try
                    If String.IsNullOrEmpty(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString) Then
                        consultaPessoa = True
                    End If
                Catch
                    consultaPessoa = True
                End Try
                If consultaPessoa = False Then
                    If isNumero(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString) <= 0 Then
                        consultaPessoa = True
                    End If
                End If
                If consultaPessoa Then
                    DadosPessoa(Val(dvDocumentos.Rows(e.RowIndex).Cells("CClifor").Value.ToString))
                    If dtPessoa.Rows.Count > 0 Then
                        If isNumero(dtPessoa.Rows(0).Item("TolJuro").ToString) > 0 Then
                            ' A positive TolJuro is written to SaldoCredor with two decimals and
                            ' picSaldo is shown; if no person is found the balance is cleared and
                            ' picSaldo hidden.
                            dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value = FormatNumber(isNumero(dtPessoa.Rows(0).Item("TolJuro").ToString), 2)
                            picSaldo.Visible = True
                        End If
                    Else
                        picSaldo.Visible = False
                        dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value = ""
                    End If
                    ' dtPessoa is replaced by a new empty table so the next click cannot reuse
                    ' this person's data.
                    dtPessoa.Dispose()
                    GC.Collect()
                    dtPessoa = New DataTable
                End If

            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Commits the edit at once for every column except 13, so changes such as a new DeForma choice
    ''' take effect without leaving the cell.
    ''' </summary>
    Private Sub dvDocumentos_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
        Try
            If dvDocumentos.CurrentRow.Index >= 0 AndAlso Not dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).IsNewRow Then
                If dvDocumentos.CurrentCell.ColumnIndex <> 13 Then
                    If dvDocumentos.IsCurrentCellDirty Then
                        dvDocumentos.CommitEdit(DataGridViewDataErrorContexts.Commit)
                        ' Pagar is read-only while DeForma is "Integral", leaving the full amount
                        ' fixed, and editable for any other form.
                        If dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("DeForma").Value.ToString = "Integral" Then
                            dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("Pagar").ReadOnly = True
                        Else
                            dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("Pagar").ReadOnly = False
                        End If

                    End If
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Sets the grid's look: columns are not generated from the data source, and the row template
    ''' height of 35 is the height the date pickers are given in CellBeginEdit.
    ''' </summary>
    Private Sub PFormataGridView()
        With dvDocumentos
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            With .RowTemplate
                .Height = 35
                .MinimumHeight = 33
            End With

            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 11, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White                          'Alterar a Cor da primeira coluna
                .ForeColor = Color.MediumBlue                         'Alterar a Cor da primeira coluna
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub
    ''' <summary>
    ''' Shows the empty-grid message or the row count, then resets every total box to "0,00", which
    ''' uses a comma as the decimal separator.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dvDocumentos.RowCount = 0 Then
            lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Registros para Baixa : " & 0
        Else
            lblMensagem.Visible = False
            lblResult.Visible = True
            lblResult.Text = "Registros para Baixa : " & dvDocumentos.RowCount
        End If
        txtCX.Text = "0,00"
        txtCF.Text = "0,00"
        txtCT.Text = "0,00"
        txtBOL.Text = "0,00"
        txtTR.Text = "0,00"
        txtCH.Text = "0,00"
        txtJR.Text = "0,00"
        txtDF.Text = "0,00"
        txtTT.Text = "0,00"
        txtCR.Text = "0,00"
        txtDE.Text = "0,00"

    End Sub
    ''' <summary>
    ''' Draws a 1-based row number in the row header, padded with zeros to the digit count of
    ''' RowCount, e.g. row index 4 of 120 rows is drawn as "005".
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
        Try
            Dim rowNumber As String = (e.RowIndex + 1).ToString()

            While rowNumber.Length < Me.dvDocumentos.RowCount.ToString().Length
                rowNumber = "0" & rowNumber
            End While

            Dim rowNumberSize As SizeF = e.Graphics.MeasureString(rowNumber, Font)

            ' The header column only grows, to the measured text width plus 20, so longer numbers
            ' are never clipped; the text is drawn 15 pixels from the row's left edge and centred
            ' vertically.
            If dvDocumentos.RowHeadersWidth < Val((rowNumberSize.Width + 20)) Then
                dvDocumentos.RowHeadersWidth = CInt(Val(rowNumberSize.Width + 20))
            End If

            Dim brush As Brush = SystemBrushes.ControlText

            e.Graphics.DrawString(rowNumber, Font, brush, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - rowNumberSize.Height) / 2))

        Catch erro As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", erro.Message,
                                               MetroMessageBox.InformationButtons.Warning, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub


    ''' <summary>
    ''' One-shot timer: it disables itself before moving focus to btnGravar, so it fires only once
    ''' each time it is enabled.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnGravar.Focus()
    End Sub

    ''' <summary>
    ''' One-shot timer that disposes the form the first time it fires.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Dispose()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Toggles whether txtCCOnta can be typed in; this does nothing while the box is empty.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If txtCCOnta.Text.Trim <> "" Then
            If txtCCOnta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIm Then
                Me.Button4.Image = My.Resources.lapisVermelho16
                txtCCOnta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.NAoo
                txtCCOnta.SelectAll()
                txtCCOnta.Focus()
            Else
                ' When the field is locked again, the user is told that it changed and
                ' txtCCOnta_KeyDown is run with a simulated Enter key, so the new value goes
                ' through the same handling as a typed Enter.
                Me.Button4.Image = My.Resources.lapisPreto16
                txtCCOnta.MEUBloqueiaDigitacao = Solar.Core.SolarTextBox_.BloqueiaDigitacao.SIm
                frmModalGlobal = New Solar.Core.MetroMessageBox("Alteração de Padrão.", "Campo Modificado",
                                            MetroMessageBox.InformationButtons.Check, MetroMessageBox.ButtonsEnum.OKCancel, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.txtCCOnta_KeyDown(e, New KeyEventArgs(Keys.Enter))
            End If
        End If
    End Sub

End Class
