' Partial receipt form that loads receipt rows from the grid into edit fields, checks module
' permissions and drives the new, save, delete, print and search buttons. Load runs
' ChecarPermissaoUsuarioModulo first, and the button handlers later read the permissaoUsuario
' table it fills. btnNovo.Tag switches between "nao" (start a new receipt) and "sim" (save).
' btnPesquisar.Tag "sim", set by a grid click, sends a save to Altera_Dados instead of
' Grava_Dados. campoFiltroRetorno1, also set by a grid click, picks the column that the in-grid
' search box scans.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System.Data.SqlClient
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.Entidades
Imports Financeiro.BLL
Partial Public Class frmRecibo
    Inherits System.Windows.Forms.Form

#Region "Declarações"
#End Region


#Region "Procedimentos e Funções"


    ''' <summary>
    ''' Copies grid row i into the edit controls. The person is looked up by name through
    ''' RelacaoPessoa, and the method then reads dtClifor, so it relies on that call to fill it. If
    ''' dtClifor has no rows, name, CPF and address come from the grid cells instead. Any exception
    ''' shows a message box and can leave the fields partly filled.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal i As Integer)
        Try
            txtDoc.Text = dvDocumentos.Rows(i).Cells("Doc").Value.ToString.Trim
            ' The cell text is assigned to a date value through implicit conversion, so text that
            ' does not parse as a date raises and goes to the Catch.
            dtEmissao.Value = dvDocumentos.Rows(i).Cells("DEmis").Value.ToString.Trim
            ' Only the exact text "Recebimento" selects index 0; every other value, "R" included,
            ' selects index 1.
            If dvDocumentos.Rows(i).Cells("Tipo").Value.ToString.Trim = "Recebimento" Then
                txtTipo.SelectedIndex = 0
            Else
                txtTipo.SelectedIndex = 1
            End If
            Dim smenor As String = dvDocumentos.Rows(i).Cells("NClifor").Value.ToString.Trim
            RelacaoPessoa(0, smenor)
            If dtClifor.Rows.Count > 0 Then
                txtNClifor.Text = dtClifor.Rows(0).Item("NClifor").ToString
                txtEnd.Text = dtClifor.Rows(0).Item("End").ToString
                txtCPFCNPJ.Text = dtClifor.Rows(0).Item("CPF").ToString

                ' An empty CPF falls back to the CGC column, so the field holds whichever document
                ' number the person has.
                If txtCPFCNPJ.Text.Trim = "" Then
                    txtCPFCNPJ.Text = dtClifor.Rows(0).Item("CGC").ToString
                End If
            Else
                txtNClifor.Text = smenor
                txtCPFCNPJ.Text = dvDocumentos.Rows(i).Cells("CPF").Value.ToString.Trim()
                txtEnd.Text = dvDocumentos.Rows(i).Cells("Ende").Value.ToString.Trim
            End If

            ' Setting txtValor fires txtValor_TextChanged, which rewrites txtExtenso from the
            ' value. The stored Extenso is assigned a few steps later, so the saved text overrides
            ' the computed one.
            txtValor.Text = FormatNumber(isNumero(dvDocumentos.Rows(i).Cells("Valor").Value.ToString.Trim()), 2)
            txJuros.Text = FormatNumber(isNumero(dvDocumentos.Rows(i).Cells("Juros").Value.ToString.Trim()), 2)
            tDespesas.Text = FormatNumber(isNumero(dvDocumentos.Rows(i).Cells("Despesas").Value.ToString.Trim()), 2)
            txtDescontos.Text = FormatNumber(isNumero(dvDocumentos.Rows(i).Cells("Descontos").Value.ToString.Trim()), 2)
            txtV1.Text = FormatNumber(isNumero(dvDocumentos.Rows(i).Cells("Valor1").Value.ToString.Trim()), 2)
            txtExtenso.Text = dvDocumentos.Rows(i).Cells("Extenso").Value.ToString.Trim
            txtreferente.Text = dvDocumentos.Rows(i).Cells("Ref").Value.ToString.Trim
            ' A receipt with no stored reference gets "Doc - Valor" as its default, for example
            ' "123 - 50,00" when the culture uses a decimal comma.
            If txtreferente.Text.Trim = "" Then
                txtreferente.Text = txtDoc.Text.Trim & " - " & txtValor.Text.Trim
            End If
            txtCheque.Text = dvDocumentos.Rows(i).Cells("Cheque").Value.ToString.Trim
            txtCBanco.Text = dvDocumentos.Rows(i).Cells("Banco").Value.ToString.Trim
            txtAgencia.Text = dvDocumentos.Rows(i).Cells("Agencia").Value.ToString.Trim
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' The loop runs with opac = 0, 0.5 and 1.0, because the next step, 1.5, passes the 1.1 limit.
    ''' That gives three opacity steps with a repaint and a 2 ms pause each.
    ''' </summary>
    Public Sub fade_in()
        For opac As Double = 0 To 1.0 + 0.1 Step +0.5
            Opacity = opac
            Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub
    ''' <summary>
    ''' Clears permissaoUsuario first, so a failed lookup returns Nothing. The module-specific
    ''' exception shows a query-failure message, and any other exception shows its own text. The
    ''' Finally block drops the business object whether or not the lookup succeeded.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "RECIBO", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Fetches one person by id. Only Pessoa.IdClifor is set, while the Cliente, Fornecedor and
    ''' Funcionario entities are passed in empty. The table is created before the lookup runs, so an
    ''' exception in the lookup leaves an empty table and the caller gets zero rows rather than
    ''' Nothing.
    ''' </summary>
    Public Function ObterPessoa(ByVal CClifor As Integer) As DataTable
        dtPessoa = Nothing
        Try
            dtPessoa = New DataTable
            _ObterRelacaoClientes = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            _Pessoa.IdClifor = CClifor

            _ObterRelacaoClientes._Pessoa = _Pessoa
            _ObterRelacaoClientes._Cliente = _Cliente
            _ObterRelacaoClientes._Fornecedor = _Fornecedor
            _ObterRelacaoClientes._Funcionario = _Funcionario
            dtPessoa = _ObterRelacaoClientes.ObterRelacaoClientes("", Nothing, "")
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return dtPessoa
    End Function
    Private Sub PFormataGridView()
        With dvDocumentos
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)
            End With
            .GridColor = Color.Blue

            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black

            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue

                .Font = New Font("Segoe UI Semibold", 10.0!, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Shows the "no records" label or the record count, based on RowCount at the moment of the
    ''' call.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()

        If Me.dvDocumentos.RowCount = 0 Then
            Me.lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Registros Encontrados : 0"
        Else
            Me.lblMensagem.Visible = False
            lblResult.Visible = True
            Me.lblResult.Text = "Registros Encontrados : " & Me.dvDocumentos.RowCount

        End If
    End Sub

 
#End Region

#Region "Eventos Diversos"

    ''' <summary>
    ''' Loads the clicked row for editing. When e is Nothing, it builds the arguments from
    ''' CurrentCell, so code can call it without a real click. The new-row placeholder and header
    ''' clicks (index -1) are ignored.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvDocumentos.CellClick


        btnImprimir.Enabled = False
        If e Is Nothing Then e = New DataGridViewCellEventArgs(dvDocumentos.CurrentCell.ColumnIndex, dvDocumentos.CurrentCell.RowIndex)

        If (e.RowIndex >= 0 AndAlso Not dvDocumentos.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then

            Try
                ' Stores the clicked column so the search box (SolarTextBox1) scans that column,
                ' and updates its watermark to match.
                campoFiltroRetorno1 = e.ColumnIndex

                SolarTextBox1.WaterMarkText = "Buscar no Resultato por " & dvDocumentos.Columns(campoFiltroRetorno1).HeaderText

                Dim stipo As String = dvDocumentos.Rows(e.RowIndex).Cells("Tipo").Value

                ' Clears the controls before filling them, so fields that the row leaves empty do
                ' not keep the previous receipt's values.
                LimparControles(True, 0)
                ObterDadosLinhaSelecionada(e.RowIndex)

                ' The panel and the print button stay disabled unless the row produced a document
                ' number. A number switches to save mode with btnPesquisar.Tag "sim", so the next
                ' save updates the receipt instead of inserting a new one.
                pnCadastro.Enabled = False
                If txtDoc.Text.Trim <> "" Then
                    btnNovo.Tag = "sim"
                    btnExcluir.Tag = "sim"
                    btnNovo.Text = "&Salvar"
                    btnExcluir.Enabled = True
                    btnNovo.Enabled = True
                    btnPesquisar.Tag = "sim"
                    TabControl1.SelectedIndex = 1
                    btnImprimir.Enabled = True
                    pnCadastro.Enabled = True
                    txtNClifor.Focus()
                End If
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try


        End If


    End Sub


    ''' <summary>
    ''' Draws the 1-based row number in the row header, padded with zeros to the digit count of
    ''' RowCount. For example, with 120 rows, index 4 becomes "005". The header is widened to text
    ''' width + 20 when needed and never narrowed. The text is drawn 15 px from the row's left edge
    ''' and centred vertically.
    ''' </summary>
    Private Sub dvDocumentos_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dvDocumentos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dvDocumentos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dvDocumentos.RowHeadersWidth < CInt((size.Width + 20)) Then
                dvDocumentos.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Colours only the Tipo column: green for "R" or "Recebimento" and red for anything else.
    ''' </summary>
    Private Sub dvDocumentos_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dvDocumentos.CellFormatting
        Try
            If e.ColumnIndex = dvDocumentos.Columns("Tipo").Index Then

                Dim DGVC As DataGridViewCell = dvDocumentos.Rows(e.RowIndex).Cells(e.ColumnIndex)
                Dim val = dvDocumentos.Rows(e.RowIndex).Cells("Tipo").Value.ToString()
                If val = "R" OrElse val = "Recebimento" Then
                    e.CellStyle.ForeColor = Color.Green

                Else
                    e.CellStyle.ForeColor = Color.Red
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
#End Region

#Region "Load do Formulario"
    ''' <summary>
    ''' Permissions load first because the save and delete handlers read permissaoUsuario.Rows(0).
    ''' If reading the logged-in company data throws, the version label falls back to showing the
    ''' assembly version alone.
    ''' </summary>
    Private Sub frmRecibo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ChecarPermissaoUsuarioModulo()
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim vers As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

        Catch ex As Exception

            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        PFormataGridView()
        VerificaDadosDataGrid()

        cboTipo.SelectedIndex = 0
        fade_in()


        ' tm1 fires once later and moves focus to the parameter box after the form is shown.
        tm1.Enabled = True
        ' Reads config key 382. When its Dados is not empty, Val turns it into a person id for
        ' ObterPessoa. If that returns zero rows, the user is warned that the default registration
        ' does not exist.
        filtro = "CHAVE = 382"
        dv = New DataView(dtConfigGeral)
        dv.RowFilter = filtro


        If dv.Item(0).Row("Dados").ToString <> "" Then
            dtPessoa = ObterPessoa(CInt(Val(dv.Item(0).Row("Dados").ToString)))
            If dtPessoa.Rows.Count = 0 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Sem Correspondências", "Não encontramos um cadastro padrão para o código informado na chave de registro 382. " & ControlChars.CrLf &
                                                       "O valor informado : " & dv.Item(0).Row("Dados").ToString & ControlChars.CrLf &
                                                        ", não corresponde a nenhum cadastro ativo. Favor informar um valor certo para esta chave para evitar que seus recibos saiam com dados inconsistentes.",
                                                        6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If


        End If

        dvDocumentos.DataSource = dtRecibos
        ' The start date is built as a two-digit value from PrimeiroDiaAno, then "/01/", then the
        ' four-digit year. CDate parses that string under the current culture. The end date is the
        ' last day of the current month.
        dtInicio.Value = CDate(ZeroFill(PrimeiroDiaAno(Now), 2) & "/" & "01" & "/" & ZeroFill(Year(Now).ToString, 4))
        dtFim.Value = PegaUltimoDiaMes(Date.Now)

        ' Loads the receipt list for oIDRecibo and then shows the list tab.
        Relaciona(oIDRecibo)
        TabControl1.SelectedIndex = 0
    End Sub
#End Region

#Region "Eventos da Pagina"
    ''' <summary>
    ''' Leaving either date picker or the type combo reloads the list.
    ''' </summary>
    Private Sub dtInicio_Leave(sender As System.Object, e As System.EventArgs) Handles dtFim.Leave, dtInicio.Leave, cboTipo.Leave
        Relaciona(0)
    End Sub

    ''' <summary>
    ''' Config key 61 sets the minimum search length, or 0 when the key is missing. The list reloads
    ''' when the trimmed text reaches that length or becomes empty, so clearing the box restores the
    ''' full list. For example, with a minimum of 3, "ab" does nothing and "abc" reloads.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim xQtd As Integer = 0
            Dim filtro As String = "CHAVE = 61"
            Dim dv As DataView = New DataView(dtConfigGeral)
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                xQtd = CInt(dv.Item(0).Row("Dados").ToString)
            End If


            If CStr(txtParametro.Text).Trim.Length >= xQtd OrElse CStr(txtParametro.Text).Trim.Length = 0 Then
                Relaciona(0)
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Recibos", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & ControlChars.CrLf & txtParametro.Text.Trim & ControlChars.CrLf & "Se o problema persistir." & ControlChars.CrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Searches rows already in the grid, without querying again. It uses the same key 61 minimum
    ''' and the column chosen by the last cell click. Rows whose first cell is Nothing are skipped.
    ''' The first row whose text contains the search text, ignoring case, is selected, scrolled into
    ''' view and painted orange, and the scan stops there. With a minimum of 0, empty text matches
    ''' the first row, since every string contains "".
    ''' </summary>
    Private Sub SolarTextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles SolarTextBox1.TextChanged
        Try
            Dim xQtd As Integer = 0
            Dim filtro As String = "CHAVE = 61"
            Dim dv As DataView = New DataView(dtConfigGeral)
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                xQtd = CInt(dv.Item(0).Row("Dados").ToString)
            End If

            If CStr(SolarTextBox1.Text).Trim.Length >= xQtd Then
                dvDocumentos.ClearSelection()
                PFormataGridView()
                For i As Integer = 0 To dvDocumentos.Rows.Count - 1 Step +1


                    If dvDocumentos.Rows(i).Cells(0).Value IsNot Nothing Then

                        If dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Value.ToString.ToUpper.Contains(SolarTextBox1.Text.Trim.ToUpper) Then
                            dvDocumentos.Rows(i).Selected = True
                            dvDocumentos.FirstDisplayedScrollingRowIndex = i
                            dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.BackColor = Color.Orange
                            dvDocumentos.Rows(i).Cells(campoFiltroRetorno1).Style.ForeColor = Color.White
                            Exit For
                        End If
                    End If


                Next
            End If
        Catch ex As ObterOperacoesInternasExceptions
        End Try

    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself before setting focus, so it runs only once for each time
    ''' it is enabled.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()

    End Sub

    ''' <summary>
    ''' One-shot timer that disposes of the form.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Dispose()
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpar.Click
        LimparControles(True, 1)
        pnCadastro.Enabled = False
        btnNovo.Focus()
    End Sub

    ''' <summary>
    ''' Clearing the person name resets dtClifor to an empty table, so later reads of it find zero
    ''' rows instead of the previous person.
    ''' </summary>
    Private Sub txtEmitente_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNClifor.TextChanged
        If txtNClifor.Text.Trim = "" Then
            dtClifor = Nothing
            dtClifor = New DataTable
        End If
    End Sub

    ''' <summary>
    ''' Enter with text: the first five characters go through Val. For example, "00123 - X" gives
    ''' 123, and RelacaoPessoa(123, "") runs. Text without leading digits gives 0 and does nothing.
    ''' Enter on an empty box opens the person search instead.
    ''' </summary>
    Private Sub txtNClifor_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNClifor.KeyDown
        If e.KeyCode = Keys.Return Then

            Dim iClifor As Integer = 0
            If txtNClifor.Text.Trim <> "" Then

                Try
                    If Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNClifor.Text.Trim, 5)) > 0 Then
                        iClifor = CInt(Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtNClifor.Text.Trim, 5)))
                        RelacaoPessoa(iClifor, "")
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
            End If

        End If
    End Sub

    ''' <summary>
    ''' A positive value rewrites the amount in words in upper case. Zero or invalid text leaves the
    ''' previous words unchanged.
    ''' </summary>
    Private Sub txtValor_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtValor.TextChanged
        If txtValor.Text <> "" Then
            If isNumero(txtValor.Text.Trim) > 0 Then
                oExtenso = Extenco(CDec(isNumero(txtValor.Text.Trim)))
                oExtenso = oExtenso.ToString.ToUpper
                txtExtenso.Text = oExtenso
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the total as principal + interest + expenses − discounts when any of those fields
    ''' loses focus. For example, 100 + 5 + 2 − 10 gives 97 with two decimals. Setting txtValor then
    ''' refreshes the amount in words.
    ''' </summary>
    Private Sub txtV1_Leave(sender As System.Object, e As System.EventArgs) Handles tDespesas.Leave, txJuros.Leave, txtV1.Leave, txtDescontos.Leave
        txtValor.Text = FormatNumber(isNumero(txtV1.Text) + isNumero(txJuros.Text.Trim) + isNumero(tDespesas.Text.Trim) - isNumero(txtDescontos.Text.Trim), 2)

    End Sub

    Private Sub txtreferente_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtreferente.TextChanged

    End Sub

    ''' <summary>
    ''' Enter in the reference box jumps to the save button only while the form is in save mode.
    ''' </summary>
    Private Sub txtreferente_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtreferente.KeyDown
        If e.KeyCode = Keys.Return Then
            If btnNovo.Tag Is "sim" Then
                btnNovo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' In "nao" mode, this clears the form, switches to save mode and calls UltimoRecibo. In "sim"
    ''' mode, it checks permission Permis02 and then validates in order: reference, person, and a
    ''' value above zero. The first failure focuses its field and stops.
    ''' </summary>
    Private Sub btnNovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNovo.Click

        If btnNovo.Tag = "nao" Then
            LimparControles(True, 1)
            btnNovo.Tag = "sim"
            pnCadastro.Enabled = True
            btnNovo.Text = "&Salvar"
            txtNClifor.Focus()
            UltimoRecibo()
            Exit Sub
        ElseIf btnNovo.Tag = "sim" Then
            If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If


            If txtreferente.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!", "Você precisa informar o motivo da emissão deste recibo !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtreferente.Focus()
                Exit Sub
            End If
            If txtNClifor.Text.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!", "Não precisa ter uma pessoa para emitir um recibo ??? ", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtNClifor.Focus()
                Exit Sub
            End If

            If isNumero(txtValor.Text.Trim) <= 0 Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!", "Um recibo precisa de um valor !!!", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                txtValor.Focus()
                Exit Sub
            End If
            ' btnPesquisar.Tag "sim" means a receipt was loaded from the grid, so it is updated;
            ' otherwise a new receipt is written. The form is cleared only when retorno is True
            ' after the save.
            If btnPesquisar.Tag Is "sim" Then
                Altera_Dados()
            Else
                Grava_Dados()
            End If
            If retorno = True Then
                LimparControles(True, 0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the form and re-arms tm1 so focus returns to the parameter box.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisar.Click
        LimparControles(True, 0)
        tm1.Enabled = True

    End Sub

    ''' <summary>
    ''' Printing needs a loaded receipt, which means a non-empty document number.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click


        If txtDoc.Text.Trim <> "" Then

            DadosRecibo()
        Else
            frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!", "Você está tentando realmente imprimir um Recibo ?" + vbCrLf + "Se SIM, pesquise um antes de prosseguir.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Delete needs permission Permis04 and then a confirmation. Only a No answer cancels; any
    ''' other dialog result goes on to ExcluirRecibo. The form is cleared and the panel locked only
    ''' when retorno is True.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click

        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()

        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                btnExcluir.Tag = "nao"
                Me.Select()
                Exit Sub
        End Select

        ExcluirRecibo()
        If retorno = True Then
            LimparControles(True, 0)
            pnCadastro.Enabled = False
        End If
    End Sub

#End Region

End Class
