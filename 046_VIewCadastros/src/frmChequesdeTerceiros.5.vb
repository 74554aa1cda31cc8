' Lists third-party cheques in a grid and loads a chosen cheque into the edit panel, with helpers
' that look up people by code. Relaciona does the querying for both paths: with id 0 it refills
' the grid and the due-date totals from the filter controls, and with a positive id it leaves the
' single matching cheque in dtNCM for the double-click handler to read from row 0. Relaciona does
' nothing until Load sets totalmenteCarregado, so control events raised during setup do not query.
' A person chosen through ChamaFormPesquisaPessoa is fetched by DadosPessoa, which writes it into
' one of three code-name textboxes.
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmChequesdeTerceiros
    Inherits System.Windows.Forms.Form

    Public Sub ChamaFormPesquisaPessoa(Optional ByVal bytOp As Byte = 0)
        Try
            ' The wait screen is closed before ShowDialog so it does not sit over the modal search
            ' form; the Finally closes it again in case building the form throws.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            ' Val gives 0 for empty or non-numeric text, so nothing is looked up unless the search
            ' form returned a positive code.
            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoa(CInt(oFormPessoa.CClifor), True, bytOp)
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up one person by code and writes "code-name" into the portador (bytCampo 1), emitente
    ''' (2) or destino (3) textbox; any other bytCampo runs the query but fills nothing. If no row
    ''' comes back, a message is shown unless mostrarmensagemErro is False, in which case the miss
    ''' is silent.
    ''' </summary>
    Public Sub DadosPessoa(ByVal CClifor As String, Optional ByVal mostrarmensagemErro As Boolean = True, Optional bytCampo As Byte = 1)
        Try
            ' Non-numeric text also gives 0 here, so it returns without querying or showing any
            ' message.
            If Val(CClifor) <= 0 Then
                Return
            End If
            ' Fresh entity objects are built on every call and only IdClifor is set; the Finally
            ' sets them back to Nothing, so nothing carries over between calls.
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor
            _Pessoa.IdClifor = Val(CClifor)


            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes

            If dtPessoa.Rows.Count > 0 Then
                If bytCampo = 2 Then
                    ' The code is zero-filled to five characters before the dash, the same form
                    ' the cheque loader tests against "00000" for an empty destination.
                    txtCEmit.Text = dtPessoa.Rows(0)("CCLifor").ToString.ZeroFill(5) & "-" & dtPessoa.Rows(0)("NClifor").ToString
                ElseIf bytCampo = 1 Then
                    txtCPort.Text = dtPessoa.Rows(0)("CCLifor").ToString.ZeroFill(5) & "-" & dtPessoa.Rows(0)("NClifor").ToString
                ElseIf bytCampo = 3 Then
                    txtCDest.Text = dtPessoa.Rows(0)("CCLifor").ToString.ZeroFill(5) & "-" & dtPessoa.Rows(0)("NClifor").ToString
                End If

            Else
                If mostrarmensagemErro Then
                    ' Thrown inside the Try so the general Catch below shows it in the standard
                    ' error box.
                    Throw New Exception("Problemas ao Coletar informações de Pessoas.")
                End If
            End If
        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf &
                                                        "Informe o problema ao Suporte.", 2, 0)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0)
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
    ''' Builds one filter value per checked option from the shared txtParametro text; options left
    ''' unchecked pass an empty string (or 0.0 for the value).
    ''' </summary>
    Public Sub Relaciona(Optional ByVal id As Integer = 0)
        ' Este procedimento tem como objetivo Relacionar no datagrid a Relação 
        If Not totalmenteCarregado Then Exit Sub
        Try


            Dim strDoc As String = ""
            Dim strNbanco As String = ""
            Dim strNConta As String = ""
            Dim strPort As String = ""
            Dim strAgencia As String = ""
            Dim dblVaLor As Double = 0.0
            Dim strDEst As String = ""
            Dim strDEmiss As String = ""
            Dim strDVenc As String = ""
            Dim strObs As String = ""

            'Verifica se o Checkbox do Filtro Possui o Detalhe
            If optNBanco.Checked Then
                strNbanco = txtParametro.Text.Trim
            End If
            If optConta.Checked Then
                strNConta = txtParametro.Text.Trim
            End If
            If optPortador.Checked Then
                strPort = txtParametro.Text.Trim
            End If
            If optDest.Checked Then
                strDEst = txtParametro.Text.Trim
            End If
            If optAgencia.Checked Then
                strAgencia = txtParametro.Text.Trim
            End If
            If optValor.Checked Then
                dblVaLor = txtParametro.Text.Trim.isNumero
                If Not IsNumeric(dblVaLor) Then
                    dblVaLor = 0.0
                    txtParametro.Text = ""
                End If
            End If
            If optDoc.Checked Then
                strDoc = txtParametro.Text.Trim
            End If
            If optEmitente.Checked Then
                strDEmiss = txtParametro.Text.Trim
            End If
            If optObs.Checked Then
                strObs = txtParametro.Text.Trim
            End If

            ' The grid is bound to an empty table first, so it shows no rows while the query runs
            ' or if it fails.
            _ObterRelacaoChequesBo = New Cadastro.BLL.ObterRelacaoChequesBo
            dtNCM = New DataTable
            dgvFolhas.DataSource = dtNCM

            VerificaDados()
            VerificaDados()

            ' The combo picks which date column the dtInicio to dtFim range applies to; index 0 to
            ' 2 map to DMov, DEmis and DVenc, and any other index, including -1, falls to DEnv.
            Dim strTipoData As String = "Dmov"
            Select Case cboFiltro.SelectedIndex
                Case 0
                    strTipoData = "Dmov"
                Case 1
                    strTipoData = "DEmis"
                Case 2
                    strTipoData = "DVenc"
                Case Else
                    strTipoData = "DEnv"
            End Select
            ' Totals are zeroed first so stale figures never remain if the query below throws.
            txtAVista.Text = "0,00"
            txtPraHoje.Text = "0,00"
            txtAVencer.Text = "0,00"
            txtPerdidos.Text = "0,00"
            txtTotal.Text = "0,00"
            ' This local is Nothing, meaning no restriction, unless "only not sent" is checked; it
            ' is separate from the form-level retorno that btnNovo_Click reads after saving.
            Dim retorno As Nullable(Of Boolean)
            retorno = Nothing
            If optApenasNaoEnviados.Checked Then retorno = True
            dtNCM = _ObterRelacaoChequesBo.ObterRelacaoCheques(strNbanco, strDoc, strAgencia,
                                                               strPort, strNConta, dblVaLor, strDEst, optBloqu.Checked,
                                                               strTipoData, FormatDateTime(dtInicio.Value, DateFormat.ShortDate),
                                                               FormatDateTime(dtFim.Value, DateFormat.ShortDate),
                                                               strObs, strDEmiss, id,, retorno)

            If dtNCM Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoANPExceptions
            Else
                ' With a positive id the result stays only in dtNCM for dgvFolhas_CellDoubleClick,
                ' and the grid keeps the empty table bound above.
                If id > 0 Then Exit Sub
                dgvFolhas.DataSource = dtNCM
            End If
        Catch ex As Cadastro.BLL.ObterRelacaoNCMExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Cheques de TErceiros", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        Finally
            ' Totals are recalculated only for list queries, not single-cheque fetches. All four
            ' partial sums consider only rows with DEnv empty, that is, not yet sent.
            If id = 0 Then
                Dim vlrSomaANVista As String = "0,00", vlrSomaPTHoje As String = "0,00", vlrSomaANVencer As String = "0,00", vlrSomaPerdido As String = "0,00"
                Dim vlrSomaTotal As String = "0,00"


                vlrSomaTotal = dtNCM.Compute("SUM(Valor)", Nothing).ToString
                ' DVenc is compared with today's short-date text. A cheque due today counts in
                ' both PraHoje and AVista, so AVista always equals PraHoje plus Perdidos. Example:
                ' 100 due today and 50 overdue give AVista 150.
                vlrSomaPTHoje = dtNCM.Compute("SUM(Valor)", "DVenc='" & FormatDateTime(Date.Now, DateFormat.ShortDate) & "' and DEnv IS NULL").ToString
                vlrSomaANVencer = dtNCM.Compute("SUM(Valor)", "DVenc>'" & FormatDateTime(Date.Now, DateFormat.ShortDate) & "' and DEnv IS NULL").ToString
                vlrSomaPerdido = dtNCM.Compute("SUM(Valor)", "DVenc<'" & FormatDateTime(Date.Now, DateFormat.ShortDate) & "' and DEnv IS NULL").ToString
                vlrSomaANVista = dtNCM.Compute("SUM(Valor)", "DVenc<='" & FormatDateTime(Date.Now, DateFormat.ShortDate) & "' and DEnv IS NULL").ToString

                txtAVista.Text = FormatNumber(vlrSomaANVista.isNumero, 2)
                txtPraHoje.Text = FormatNumber(vlrSomaPTHoje.isNumero, 2)
                txtAVencer.Text = FormatNumber(vlrSomaANVencer.isNumero, 2)
                txtPerdidos.Text = FormatNumber(vlrSomaPerdido.isNumero, 2)
                txtTotal.Text = FormatNumber(vlrSomaTotal.isNumero, 2)
                VerificaDados()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Down arrow moves from the search box into the grid; Enter opens the current row exactly as a
    ''' double-click would.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            dgvFolhas.Focus()
        ElseIf e.KeyCode = Keys.Enter AndAlso dgvFolhas.CurrentCell IsNot Nothing Then
            dgvFolhas_CellDoubleClick(dgvFolhas, New System.Windows.Forms.DataGridViewCellEventArgs(dgvFolhas.CurrentCell.ColumnIndex, dgvFolhas.CurrentRow.Index))
        End If
    End Sub

    Private Sub dgvFolhas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvFolhas.KeyDown
        If e.KeyCode = Keys.Enter Then
            If dgvFolhas.Rows.Count > 0 Then
                dgvFolhas_CellDoubleClick(dgvFolhas, New System.Windows.Forms.DataGridViewCellEventArgs(dgvFolhas.CurrentCell.ColumnIndex, dgvFolhas.CurrentRow.Index))
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up arrow on the first row returns focus to the search box and selects its text so
            ' the next keystrokes replace the filter.
            If dgvFolhas.SelectedRows(0).Index = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the clicked cheque into the edit panel. Header clicks (row or column -1) and the
    ''' new-row placeholder are ignored. The row's id is passed to Relaciona, which leaves that
    ''' cheque as row 0 of dtNCM.
    ''' </summary>
    Private Sub dgvFolhas_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFolhas.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dgvFolhas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            Dim strId As String = dgvFolhas.Rows(e.RowIndex).Cells("id").Value.ToString
            Relaciona(CInt(strId))
            Try
                If dtNCM.Rows.Count > 0 Then

                    dtCheque = dtNCM


                    lblID.Text = "Cadastro Código : " & dtCheque.Rows(0)("ID").ToString.ZeroFill(5)
                    txtDoc.Text = dtCheque.Rows(0)("Doc").ToString
                    mskDMov.Value = FormatDateTime(dtCheque.Rows(0)("DMov").ToString, DateFormat.ShortDate)
                    mskDEmis.Value = FormatDateTime(dtCheque.Rows(0)("DEmis").ToString, DateFormat.ShortDate)
                    mskDVenc.Value = FormatDateTime(dtCheque.Rows(0)("DVenc").ToString, DateFormat.ShortDate)
                    ' An empty DEnv means the cheque has not been sent; the single-space custom
                    ' format shows the picker blank, the same marker btnNovo_Click sets.
                    If Not String.IsNullOrEmpty(dtCheque.Rows(0)("DEnv").ToString) Then
                        mskDEnv.CustomFormat = "dd/MM/yyyy"
                        mskDEnv.Value = FormatDateTime(dtCheque.Rows(0)("DEnv").ToString, DateFormat.ShortDate)
                    Else
                        mskDEnv.CustomFormat = " "
                    End If

                    txtBanco.Text = dtCheque.Rows(0)("Banco").ToString
                    txtValor.Text = FormatNumber(dtCheque.Rows(0)("Valor").ToString.isNumero, 2)
                    txtAgencia.Text = dtCheque.Rows(0)("Agencia").ToString
                    txtCCor.Text = dtCheque.Rows(0)("CCor").ToString
                    txtCPort.Text = dtCheque.Rows(0)("CPort").ToString.ZeroFill(5) & "-" & dtCheque.Rows(0)("NPort").ToString.Trim
                    txtCDest.Text = dtCheque.Rows(0)("CDest").ToString.ZeroFill(5) & "-" & dtCheque.Rows(0)("NDest").ToString.Trim
                    ' A destination code of 0 zero-fills to "00000", so the box is cleared instead
                    ' of showing "00000-".
                    If txtCDest.Text.Trim.Left(5) = "00000" Then txtCDest.Text = ""
                    txtCEmit.Text = dtCheque.Rows(0)("CEmit").ToString.ZeroFill(5) & "-" & dtCheque.Rows(0)("NEmit").ToString.Trim
                    txtObs.Text = dtCheque.Rows(0)("Obs").ToString
                    ' Desab True selects index 0 of cboDesab and False selects index 1.
                    If CBool(dtCheque.Rows(0)("Desab")) Then
                        cboDesab.SelectedIndex = 0
                    Else
                        cboDesab.SelectedIndex = 1
                    End If
                    ' The placeholder image is shown unless the stored FOTO path points to an
                    ' existing file, whose path is kept in caminhoImagem.
                    caminhoImagem = ""
                    picImagem.Image = My.Resources.sem
                    If IO.File.Exists(dtCheque.Rows(0)("FOTO").ToString) Then
                        caminhoImagem = dtCheque.Rows(0)("FOTO").ToString
                        picImagem.Image = Image.FromFile(caminhoImagem)
                    End If

                    ' Puts the panel into edit mode: the "sim" tag and "&Salvar" caption make
                    ' btnEditar save, and tab 1 shows the edit page.
                    btnEditar.Tag = "sim"
                    tm2.Enabled = True
                    pnCadastros.Enabled = True
                    btnEditar.Text = "&Salvar"
                    btnEditar.Enabled = True
                    btnExcluir.Enabled = True
                    TabCheques.SelectedIndex = 1
                    lstDocs.Items.Clear()
                    ' DOCS_VINC holds comma-separated document numbers, e.g. "12,15" becomes two
                    ' list items "12" and "15"; pieces are not trimmed, so "12, 15" adds " 15".
                    If dtCheque.Rows(0)("DOCS_VINC").ToString.Trim <> "" Then
                        Dim DocVinc As String = dtCheque.Rows(0)("DOCS_VINC").ToString.Trim
                        Dim DocNovo() As String
                        Dim Ln As String
                        DocNovo = DocVinc.Split(","c)
                        For Each Ln In DocNovo
                            lstDocs.Items.Add(Ln)
                        Next
                    End If
                    ' Only cheques with a Venda value load the cash/bank data; Val on CDest turns
                    ' an empty destination into 0, while CPort goes through CInt.
                    If Not String.IsNullOrEmpty(dtCheque.Rows(0)("Venda").ToString) Then
                        ObtemDadosCX_BANCO(txtDoc.Text.Trim, CDbl(txtValor.Text.Trim), CInt(dtCheque.Rows(0)("CPort").ToString), CInt(Val(dtCheque.Rows(0)("CDest").ToString)))
                    End If
                    tm2.Enabled = True
                End If
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Cheques de Terceiros", ex.Message, 2, 0)
                frmModalGlobal.ShowDialog()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Draws row numbers in the row header, zero-padded to the digit count of the row total.
    ''' Example: with 120 rows, row 5 shows "005".
    ''' </summary>
    Private Sub dgvFolhas_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvFolhas.RowPostPaint
        Try
            'This code place numbers on rowheaders
            Dim strRowNumber As String = (e.RowIndex + 1).ToString   'Number for Rows(1,2,3.....)  
            While strRowNumber.Length < (dgvFolhas.RowCount.ToString()).Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim strSize As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The header width only grows, to the text width plus 20, and is never shrunk for
            ' shorter numbers.
            If dgvFolhas.RowHeadersWidth < CType((strSize.Width + 20), Integer) Then
                dgvFolhas.RowHeadersWidth = CType((strSize.Width + 20), Integer)
            End If

            Dim b As Brush = SystemBrushes.ControlText 'Color of Header
            ' The text starts 15 pixels from the row's left edge and is centred vertically within
            ' the row height.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, CType((e.RowBounds.Location.Y + ((e.RowBounds.Height - strSize.Height) / 2)), Single))
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Re-queries as the user types once the text reaches the minimum length held in the CHAVE 61
    ''' config row (Dados). Without that row the minimum is 0, so every change queries. Clearing the
    ''' box also re-queries, restoring the full list.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim intNAME As Integer = 0
            Dim strFiltro As String = "CHAVE = 61"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = strFiltro
            If dv.Count > 0 Then
                intNAME = CInt(dv(0).Row("Dados").ToString)
            End If
            If txtParametro.Text.Trim.Length >= intNAME OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

            Dim intLinha As Integer = 0
            Try
                intLinha = dgvFolhas.CurrentRow.Index
                ' After a re-query the current cell is moved to the first cell, so Enter and arrow
                ' keys act from the top row.
                If dgvFolhas.Rows.Count > 0 Then
                    dgvFolhas.CurrentCell = dgvFolhas(0, 0)
                End If
            Catch ex As Exception
            End Try

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
        End Try
    End Sub

    ''' <summary>
    ''' Runs once: it turns itself off, shows the list tab and focuses the search box. Load enables
    ''' it as its last step.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        TabCheques.SelectedIndex = 0
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Shared by all filter options; selecting the parameter text means typing after choosing a new
    ''' filter replaces the old value.
    ''' </summary>
    Private Sub optNBanco_Click(sender As Object, e As EventArgs) Handles _
        optNBanco.Click, optObs.Click, optEmitente.Click, optValor.Click, optDest.Click,
         optPortador.Click, optConta.Click, optAgencia.Click, optDoc.Click, optBloqu.Click, optTodos.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Setup order matters: permissions, labels, grid format, cleared controls, banks and the
    ''' vendor check all run before totalmenteCarregado is set. Relaciona called by events during
    ''' these steps therefore exits without querying.
    ''' </summary>
    Private Sub frmChequesdeTerceiros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False

        Call ChecarPermissaoUsuarioModulo()

        lblUsuario.Text &= usuario.NUsuario.ToString

        Try
            Dim ver As Version = My.Application.Info.Version
            ' The version comes from the executing assembly. If building the company part throws,
            ' the Catch writes the label with the version only.
            lblVersao.Text = "Versão:  " &
                System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString &
              " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " &
                          System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try


        dv = New DataView(dtConfigGeral)
        PFormataGridView()
        VerificaDados()
        LimparControles(True)
        RelacionaBancos()
        fade_in()

        'Verificação se existe um vendedor com o código do usuário logado
        'Caso existir o forçar automaticamente o usuario para não alterar vendedor
        RelacaoVendedor(usuario.CCLifor)

        ' Set immediately before the first Relaciona, the first query that will actually run.
        totalmenteCarregado = True
        Relaciona()
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Enter walks the date range: start date to end date, then the end date runs the search.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If

    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro.Focus()
            Relaciona()
        End If

    End Sub

    ''' <summary>
    ''' Two-click flow on one button, driven by its Tag. "nao" clears the panel, unlocks it for a
    ''' new cheque and changes the caption to Salvar. "sim" saves.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        ' Either Permis04 or Permis11 being True is enough to proceed.
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) AndAlso Not CBool(permissaoUsuario.Rows(0).Item("Permis11")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.",
                                                     "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        'Condição que irá fazer o TIPO de Ação para Gravação do Cadastro Principal
        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            pnCadastros.Enabled = True
            tm2.Enabled = True
            btnNovo.Text = "&Salvar"
            Exit Sub
        ElseIf btnNovo.Tag = "sim" Then
            ' A new cheque cannot be entered with a destination. The destination, bank observation
            ' and bank document are cleared and the send date is blanked before saving, and the
            ' user is told to set these later on the saved cheque.
            If txtCDest.Text.Trim <> "" Then

                txtCDest.Text = ""
                txtObsBanco.Text = ""
                txtDocBanco.Text = ""
                mskDEnv.CustomFormat = " "
                frmModalGlobal = New Solar.Core.MetroMessageBox("Apenas para Avisar.",
                    "Para que um Cheque seja ENVIADO a uma conta Bancária a Título de DEPPÓSITO." & vbCrLf &
                    "Primeiro você precisa CADASTRAR ele no sistema." & vbCrLf &
                    "Depois Pesquisar o cheque para ENTÃO Escolher um DESTINO e uma DATA para Dpósito.", 6, 0)
                frmModalGlobal.ShowDialog()

            End If

            GravarDados()
            ' retorno is the form-level flag read after GravarDados; when True the panel is reset,
            ' the list is refreshed and the panel is locked again.
            If retorno Then
                LimparControles(True)
                Relaciona()
                pnCadastros.Enabled = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' One-shot: turns itself off and moves focus to the document field after the edit panel is
    ''' enabled.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtDoc.Focus()
    End Sub

    ''' <summary>
    ''' Changing the date column reruns the list query with the new column.
    ''' </summary>
    Private Sub cboFiltro_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboFiltro.SelectedValueChanged
        Relaciona()
    End Sub

End Class
