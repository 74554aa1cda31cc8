' Runs the receivables settlement screen's grid of documents and the lookups it needs for a chosen
' account and customer. Grid events work as a cycle: CellBeginEdit lays date pickers over the date
' cells, CellEndEdit writes the picked value back, applies the credit, "A Maior" and copy-down
' rules, then calls RecalculaGrid. CellClick loads the clicked row's account through RelacaoContas
' and the customer's credit balance through DadosPessoa, which share results through the dtContas
' and dtPessoa fields. The search helpers open modal lookup forms, pass them this form's
' configuration, user and company, and read back the chosen code.
Imports Key.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmBaixaAR
    Inherits Form

    ''' <summary>
    ''' Centers the form on the primary screen. For example, a 1080-pixel-high screen and a
    ''' 600-pixel form give Top = 240; the Double result is rounded when it is assigned to the
    ''' Integer property.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Resizes the form to the working area of the screen that contains its current location,
    ''' excluding the taskbar, then moves it to the screen coordinate origin.
    ''' </summary>
    Private Sub Maximizar()
        Dim scr As Screen = Screen.FromPoint(Location)
        Size = scr.WorkingArea.Size
        Location = Point.Empty
    End Sub
    ''' <summary>
    ''' Raises the opacity in steps of 0.5, so the form shows at 0, 0.5 and 1.0 with a 2 ms pause
    ''' after each step; x then reaches 1.5, which ends the loop.
    ''' </summary>
    Public Sub fade_in()
        Dim x As Double = 0
        Do
            Me.Opacity = x
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            x += 0.5
        Loop Until x > 1.1
    End Sub

#Region "Objetos carregados de configurações"
    ''' <summary>
    ''' Returns the current user's permissions for the "ARECEBER" module, or Nothing when either
    ''' lookup error occurs, because the field is cleared before the query runs.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "ARECEBER", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path, so the business object is dropped even when the query fails.
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario
    End Function
#End Region

    ''' <summary>
    ''' Loads one management account into dtContas and keeps its code in a form field. Codes of zero
    ''' or less return at once, leaving dtContas as it was.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)
        Try
            If Not Val(CConta) > 0 Then
                Exit Sub
            End If
            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo()
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "C", "A", "", Nothing, "")
            If dtContas Is Nothing Then
                ' A null table is turned into the typed exception so that the user sees the
                ' support message below. An empty table fails at Rows(0) instead and reaches the
                ' generic handler.
                Throw New ObterRelacaoContaGerencialExceptions()
            Else
                aBucetadaConta = Val(dtContas.Rows(0)("CConta").ToString())
            End If

        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & _
                                                            "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the account search with its filters preset to credit and analytic accounts. When
    ''' emVariavel is False, the chosen account goes into txtCCOnta as the ZeroFill(5) code plus the
    ''' name. When it is True, only the ZeroFill(5) code is stored in contaPadraoCX_VENDA.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas(Optional ByVal emVariavel As Boolean = False)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial
            With oFormContas
                .dtConfigGeral = Me.dtConfigGeral
                .usuario = Me.usuario
                .DadosEmpresaLogada = Me.DadosEmpresaLogada
                .cboClass.Text = "CRÉDITO"
                .cboTipo.Text = "ANALÍTICA"
                ._bancos = False
            End With
            ' The wait indicator is closed before the modal search opens. The Finally block closes
            ' it again in case setup threw before this line.
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
            ' A cancelled search leaves CCOnta at zero or less, so neither target is changed.
            If Val(oFormContas.CCOnta) > 0 Then
                If Not emVariavel Then
                    txtCCOnta.Text = oFormContas.CCOnta.ToString.Trim.ZeroFill(5) + " " + oFormContas.NCOnta.ToString.Trim
                    Button4.Focus()
                Else
                    contaPadraoCX_VENDA = CStr(oFormContas.CCOnta.ToString.Trim.ZeroFill(5))
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the person search and keeps the chosen code in sngCliforCX. A cancelled search leaves
    ''' the previous value unchanged.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            With oFormPessoa
                .dtConfigGeral = Me.dtConfigGeral
                .usuario = Me.usuario
                .DadosEmpresaLogada = Me.DadosEmpresaLogada
            End With
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                sngCliforCX = Val(oFormPessoa.CClifor)
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Queries a single person into dtPessoa, using empty entity objects whose only filled value is
    ''' IdClifor as the filter. On any exception dtPessoa keeps whatever it held before. CellClick
    ''' replaces it with an empty table after each use, so a failed lookup there reads as zero rows.
    ''' </summary>
    Public Sub DadosPessoa(ByVal CClifor As Integer)
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo()
            _Pessoa = New Pessoa()
            _Cliente = New Cliente()
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()
            _Pessoa.IdClifor = CClifor
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & _
                                                            "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Copies the overlay picker's text into the current cell while the user changes the date.
    ''' CellEndEdit later replaces it with the picker's DateTime value.
    ''' </summary>
    Private Sub dtCompe_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtCompe.ValueChanged
        dvDocumentos.CurrentCell.Value = dtCompe.Text
    End Sub
    Private Sub dtEmis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtEmis.ValueChanged
        dvDocumentos.CurrentCell.Value = dtEmis.Text
    End Sub
    ''' <summary>
    ''' Applies row rules after each edit and always ends with RecalculaGrid, even after an
    ''' exception.
    ''' </summary>
    Private Sub dvDocumentos_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellEndEdit
        Try
            ' Reset on every edit, so juroManual is True only when the edit that just ended was in
            ' column 13.
            juroManual = False
            ' Columns 6 and 4 are the date cells covered by dtCompe and dtEmis. The picker's value
            ' is committed back to the cell and the overlay is hidden.
            If dvDocumentos.Focused AndAlso dvDocumentos.CurrentCell.ColumnIndex = 6 Then
                dvDocumentos.CurrentCell.Value = dtCompe.Value
                dtCompe.Visible = False
            End If
            If dvDocumentos.Focused AndAlso dvDocumentos.CurrentCell.ColumnIndex = 4 Then
                dvDocumentos.CurrentCell.Value = dtEmis.Value
                dtEmis.Visible = False
            End If
            If dvDocumentos.CurrentCell.ColumnIndex = 13 Then
                juroManual = True
            End If
            ' For rows paid by credit, the amount to receive is capped at the customer's credit
            ' balance. For example, a SaldoCredor of 150,00 and a Receber of 200,00 leave Receber
            ' at 150,00. Nothing is capped when the balance is zero or less.
            If dvDocumentos.Rows(e.RowIndex).Cells("Como").Value.ToString = "Crédito" Then
                If isNumero(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString) > 0 Then
                    If isNumero(dvDocumentos.Rows(e.RowIndex).Cells("Receber").Value.ToString) > isNumero(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString) Then
                        dvDocumentos.Rows(e.RowIndex).Cells("Receber").Value = isNumero(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString)
                    End If
                End If
            End If
            maisDeumCLiente = False
            ' "A Maior" is kept only if every data row belongs to the same customer as row 0. Rows
            ' are scanned until the first row whose ID is 0. For example, customers 10, 10 and 22
            ' set maisDeumCLiente, and the edited row falls back to "Integral" with Receber reset
            ' to Saldo.
            If dvDocumentos.Rows(e.RowIndex).Cells("DeForma").Value.ToString = "A Maior" Then
                oCLifor = Val(dvDocumentos.Rows(0).Cells("CClifor").Value)
                For i = 0 To dvDocumentos.RowCount - 1
                    If Val(dvDocumentos.Rows(i).Cells("ID").Value) = 0 Then
                        Exit For
                    End If
                    If Not Val(dvDocumentos.Rows(i).Cells("CClifor").Value) = oCLifor Then
                        maisDeumCLiente = True
                        Exit For
                    End If
                Next
                If maisDeumCLiente Then
                    oCLifor = 0
                    dvDocumentos.Rows(e.RowIndex).Cells("DeForma").Value = "Integral"
                    dvDocumentos.Rows(e.RowIndex).Cells("Receber").Value = dvDocumentos.Rows(e.RowIndex).Cells("Saldo").Value
                End If
            End If

            ' After an edit in column 15, the user may copy this row's "Como" value down to every
            ' data row, stopping at the first row with ID 0. The prompt appears only when the grid
            ' has more than one row.
            If dvDocumentos.Focused AndAlso dvDocumentos.CurrentCell.ColumnIndex = 15 Then
                If dvDocumentos.Rows.Count > 1 Then
                    Dim result As DialogResult
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja que este valor seja atribuido para as demais linhas ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    result = frmModalGlobal.DialogResult
                    If result = Windows.Forms.DialogResult.Yes Then
                        Dim vlrCelula As String = dvDocumentos.Rows(e.RowIndex).Cells("Como").Value.ToString.Trim
                        For i = 0 To dvDocumentos.RowCount - 1
                            If Val(dvDocumentos.Rows(i).Cells("ID").Value) = 0 Then
                                Exit For
                            End If
                            dvDocumentos.Rows(i).Cells("Como").Value = vlrCelula
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure in the rules above sets the row's payment method to "Caixa".
            dvDocumentos.Rows(e.RowIndex).Cells("Como").Value = "Caixa"
        End Try
        RecalculaGrid()
    End Sub
    ''' <summary>
    ''' Places the matching date picker over the cell being edited at column 6 (dtCompe) or column 4
    ''' (dtEmis), and hides it for other columns. An empty or DBNull cell starts the picker at the
    ''' row's DVenc or DEmis value.
    ''' </summary>
    Private Sub dvDocumentos_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dvDocumentos.CellBeginEdit
        Try
            If dvDocumentos.Focused AndAlso dvDocumentos.CurrentCell.ColumnIndex = 6 Then
                dtCompe.Location = dvDocumentos.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Location
                dtCompe.Visible = True
                dtCompe.Height = 48
                dtCompe.Font = New Font("Segoe UI Semibold", 13, FontStyle.Bold)
                If Not dvDocumentos.CurrentCell.Value Is DBNull.Value Then
                    If Not dvDocumentos.CurrentCell.Value Is Nothing Then
                        dtCompe.Value = dvDocumentos.CurrentCell.Value
                    Else
                        dtCompe.Value = dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value
                    End If
                Else
                    dtCompe.Value = dvDocumentos.Rows(e.RowIndex).Cells("DVenc").Value
                End If
            Else
                dtCompe.Visible = False
            End If
            If dvDocumentos.Focused AndAlso dvDocumentos.CurrentCell.ColumnIndex = 4 Then
                dtEmis.Location = dvDocumentos.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Location
                dtEmis.Visible = True
                dtEmis.Height = 35
                dtEmis.Font = New Font("Segoe UI Semibold", 12, FontStyle.Bold)
                If Not dvDocumentos.CurrentCell.Value Is DBNull.Value Then
                    If Not dvDocumentos.CurrentCell.Value Is Nothing Then
                        dtEmis.Value = dvDocumentos.CurrentCell.Value
                    Else
                        dtEmis.Value = dvDocumentos.Rows(e.RowIndex).Cells("DEmis").Value
                    End If
                Else
                    dtEmis.Value = dvDocumentos.Rows(e.RowIndex).Cells("DEmis").Value
                End If
            Else
                dtEmis.Visible = False
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Ignores clicks on the header row, the new-row placeholder and the row-header column.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellClick
        Try
            If Not (e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow) OrElse e.ColumnIndex < 0 Then
                Return
            End If

            Try
                If dtContas.Rows(0)("CContaTrocada").ToString().Trim() = "" Then

                End If
                ' The clicked row's account is loaded and shown as code-name only when the loaded
                ' account has no CContaTrocada value above zero. If dtContas is null or has no
                ' rows, the exception leads to the same load in the Catch block below.
                If Val(dtContas.Rows(0)("CContaTrocada").ToString()) <= 0 OrElse dtContas.Rows(0)("CContaTrocada").ToString().Trim() = "" Then
                    If Val(dvDocumentos.Rows(e.RowIndex).Cells("CConta").Value.ToString()) > 0 Then
                        RelacaoContas(Val(dvDocumentos.Rows(e.RowIndex).Cells("CConta").Value.ToString()))
                        If dtContas.Rows.Count > 0 Then
                            txtCCOnta.Text = dtContas.Rows(0)("CConta").ToString().ZeroFill(5) + "-" + dtContas.Rows(0)("NConta").ToString()
                        End If
                    End If
                End If
            Catch ex As Exception
                If Val(dvDocumentos.Rows(e.RowIndex).Cells("CConta").Value.ToString()) > 0 Then
                    RelacaoContas(Val(dvDocumentos.Rows(e.RowIndex).Cells("CConta").Value.ToString()))
                    If dtContas.Rows.Count > 0 Then
                        txtCCOnta.Text = dtContas.Rows(0)("CConta").ToString().ZeroFill(5) + "-" + dtContas.Rows(0)("NConta").ToString()
                    End If
                End If
            End Try
            ' A missing or empty SaldoCredor, or one that fails to read, jumps straight to the
            ' customer lookup. A value of zero or less also triggers it.
            Try
                If String.IsNullOrEmpty(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString()) Then
                    GoTo ChamaBusca
                End If
            Catch ex As Exception
                GoTo ChamaBusca
            End Try
            If isNumero(dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value.ToString()) <= 0 Then
ChamaBusca:
                DadosPessoa(Val(dvDocumentos.Rows(e.RowIndex).Cells("CClifor").Value.ToString()))
                If dtPessoa.Rows.Count > 0 Then
                    ' Only a TolJuro above zero is written, formatted to 2 decimals, and shows
                    ' picSaldo. A zero TolJuro leaves the cell and the icon as they are, while no
                    ' matching person clears both.
                    If isNumero(dtPessoa.Rows(0)("TolJuro").ToString()) > 0 Then
                        dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value = FormatNumber(isNumero(dtPessoa.Rows(0)("TolJuro").ToString()), 2)
                        picSaldo.Visible = True
                    End If
                Else
                    picSaldo.Visible = False
                    dvDocumentos.Rows(e.RowIndex).Cells("SaldoCredor").Value = ""
                End If
                ' The result table is disposed and replaced with an empty one, so the next click
                ' never reads a stale customer row.
                dtPessoa.Dispose()
                GC.Collect()
                dtPessoa = New System.Data.DataTable
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Commits each change as soon as the cell becomes dirty, so choices take effect without
    ''' leaving the cell. Column 13 is skipped so that typed interest is committed only at end of
    ''' edit.
    ''' </summary>
    Private Sub dvDocumentos_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dvDocumentos.CurrentCellDirtyStateChanged
        Try
            If (dvDocumentos.CurrentRow.Index < 0) OrElse dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).IsNewRow Then
                Return
            End If
            If dvDocumentos.CurrentCell.ColumnIndex = 13 Then
                Return
            End If
            If dvDocumentos.IsCurrentCellDirty Then
                dvDocumentos.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' An "Integral" row locks Receber. Any other DeForma value unlocks it.
                If dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("DeForma").Value.ToString = "Integral" Then
                    dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("Receber").ReadOnly = True
                Else
                    dvDocumentos.Rows(dvDocumentos.CurrentRow.Index).Cells("Receber").ReadOnly = False
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Turning off AutoGenerateColumns keeps data binding from adding columns beyond those already
    ''' defined. GridColor is set twice, so the later Silver value is the one that applies.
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
            ' Configurando o estilo do Header da linha
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub
    ''' <summary>
    ''' Shows either the empty-grid message or the record count, then resets all eleven total boxes
    ''' to "0,00", written with a comma as the decimal separator.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dvDocumentos.RowCount = 0 Then
            lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Registros para Baixa : 0"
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
    ''' Draws a row number in each row header, left-padded with zeros to the digit count of
    ''' RowCount. For example, with 120 rows, row 7 shows "007".
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dvDocumentos.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While

            Dim tamanho As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The header only ever widens, to the text width plus 20, so numbers never overlap the
            ' cells.
            If dvDocumentos.RowHeadersWidth < Val(tamanho.Width + 20) Then
                dvDocumentos.RowHeadersWidth = Val(tamanho.Width + 20)
            End If

            Dim pincel As Brush = SystemBrushes.ControlText

            ' Draws the text 15 pixels from the row's left edge and centers it vertically in the
            ' row.
            e.Graphics.DrawString(strRowNumber, Me.Font, pincel, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - tamanho.Height) / 2))
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
#Region "Evento Timer tela Antiga"
    ''' <summary>
    ''' A one-shot timer: it disables itself, then moves focus to the save button.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        btnGravar.Focus()
    End Sub
#End Region
#Region "Evento Timer tela Principal"
    ''' <summary>
    ''' A one-shot timer that disposes the form when it fires.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        MyBase.Dispose()
    End Sub
#End Region
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Toggles txtCCOnta's MEUBloqueiaDigitacao between 0 and 1, swapping the pencil icon, and does
    ''' nothing while the box is empty. Switching to 1 selects the text for retyping. Switching back
    ''' to 0 confirms the change and replays an Enter key through txtCCOnta_KeyDown, passing this
    ''' click's EventArgs as the sender.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Not txtCCOnta.Text.Trim = "" Then
            If txtCCOnta.MEUBloqueiaDigitacao = 0 Then
                Button4.Image = My.Resources.lapisVermelho16
                txtCCOnta.MEUBloqueiaDigitacao = 1
                txtCCOnta.SelectAll()
                txtCCOnta.Focus()
            Else
                Button4.Image = My.Resources.lapisPreto16
                txtCCOnta.MEUBloqueiaDigitacao = 0
                frmModalGlobal = New Solar.Core.MetroMessageBox("Alteração de Padrão.", "Campo Modificado", 3, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtCCOnta_KeyDown(e, New KeyEventArgs(Keys.Enter))
            End If
        End If
    End Sub
End Class
