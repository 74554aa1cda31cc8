' Shows a searchable list of vehicles and lets the user pick one, leaving its code in idCVeic.
' Relaciona queries ObterRelacaoMeu_Veic by code, name or plate, depending on which option is
' checked. It writes each row as a line whose first five characters hold the code. Typing in
' txtParametro reruns the query once the text reaches a minimum length taken from configuration.
' Double-click or Enter reads those five characters back, looks the code up again and closes the
' form when a code was stored; the title areas drag the window.
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL

Public Class frmconsultaMeu_VEIC
    ''' <summary>
    ''' Reused for every message dialog: each error path replaces it with a new MetroMessageBox and
    ''' shows it modally.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Public Shared _looOut As Boolean
    Private msgLog As String = String.Empty
    Private retorno As Boolean
    Private _log As KeyLog

    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Private _ObterRelacaoCest As Cadastro.BLL.ObterRelacaoCestBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _IncluirCest As Cadastro.BLL.AdicionarCestBo
    Private _AlterarCest As Cadastro.BLL.AlterarCestBo
    Private _ExcluirCest As Cadastro.BLL.ExcluirCestBo
    Private _ObterRelacaoVeiculos As New Cadastro.BLL.ObterRelacaoMeu_VeicBo
    Private _ObterRelacaoVeiculoCliente As Cadastro.BLL.ObterRelacaoMeu_VeicBo
    ''' <summary>
    ''' Result of the selection: written from the CVeic column by ObterDadosLinhaSelecionada and
    ''' tested by the double-click handler to decide whether to close the form.
    ''' </summary>
    Public idCVeic As Integer
    Dim _NClifor As String
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _CLiente As Cliente
    Private _Pessoa As Pessoa
    Private _Cli_Local As CLI_LOCAL
    Private dtRelacaoVeiculos As New DataTable
    Private dtVeiculo As New DataTable
    Public _oCest As String
    ''' <summary>
    ''' Filtered in txtParametro_TextChanged for the row CHAVE = 61, whose Dados column gives the
    ''' minimum search length.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public _idCCLifor As Integer

    ''' <summary>
    ''' Shared by all drag handlers: MouseDown stores the cursor's offset from the form's top-left
    ''' corner in mousex and mousey, MouseMove keeps that offset while drag is True, and MouseUp
    ''' stops it.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs)

        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs)
        If drag Then

            Me.Left = Control.MousePosition.X - mousex
            Me.Top = Control.MousePosition.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs)
        drag = True
        mousex = Control.MousePosition.X - Me.Left
        mousey = Control.MousePosition.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then

            ' With Left = 100 and the press at X = 150, mousex is 50; moving the cursor to X = 230
            ' sets Left to 180, so the grabbed point stays under the cursor.
            Me.Left = Control.MousePosition.X - mousex
            Me.Top = Control.MousePosition.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Control.MousePosition.X - Me.Left
        mousey = Control.MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then

            Me.Left = Control.MousePosition.X - mousex
            Me.Top = Control.MousePosition.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Control.MousePosition.X - Me.Left
        mousey = Control.MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Shows the no-results label exactly when the list is empty; Relaciona calls it after every
    ''' query, whether the query succeeded or failed.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Only the selected item's text decides the lookup: linha just gates the work (a negative
    ''' value exits, zero shows a selection warning), and the code is re-read from
    ''' lstResultado.Text. With saltar False, as Click and KeyUp pass it, the method returns at
    ''' once, so only the double-click and Enter paths query.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional ByVal saltar As Boolean = True)
        If saltar = False Then Exit Sub
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            Else
                Select Case Val(linha)
                    Case Is > 0
                        If lstResultado.Items.Count > 0 Then
                            If lstResultado.Text.Trim = "" Then
                                Exit Sub
                            End If
                            ' For an item such as "00012 - ..." the first five characters "00012"
                            ' convert to 12.
                            Dim idNVeic As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
                            If Val(idNVeic) < 0 Then
                                Exit Sub
                            Else
                                Select Case Val(idNVeic)
                                    Case Is > 0
                                        Try
                                            Me._ObterRelacaoVeiculos = New Cadastro.BLL.ObterRelacaoMeu_VeicBo()
                                            Dim dt As New DataTable

                                            ' Queries by code only, with name and plate empty, and
                                            ' takes CVeic from the first returned row.
                                            dt = _ObterRelacaoVeiculos.ObterRelacaoMeu_Veic(idNVeic, "", "")

                                            If dt.Rows.Count > 0 Then
                                                idCVeic = Val((dt.Rows(0)("CVeic").ToString.Trim))
                                            Else
                                                ' An empty result is thrown so it lands in the Catch
                                                ' below, which shows the generic lookup error and
                                                ' leaves idCVeic unchanged.
                                                Throw New Cadastro.BLL.ObterRelacaoVeiculosClienteExceptions("Não encontramos dados para sua solicitação !!!")
                                            End If

                                        Catch ex As Exception
                                            Me.frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", 2)
                                            Me.frmModalGlobal.ShowDialog()
                                            Exit Sub
                                        End Try
                                End Select
                            End If


                        Else
                            Me.frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", 6)
                            Me.frmModalGlobal.ShowDialog()

                        End If
                    Case Else
                        Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6)
                        Me.frmModalGlobal.ShowDialog()
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the list from scratch: the parameter matching the checked option takes the trimmed
    ''' search text, and the others stay 0 or empty.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            _ObterRelacaoVeiculoCliente = New Cadastro.BLL.ObterRelacaoMeu_VeicBo()

            Dim _CVeic As Integer = 0
            If optCeic.Checked Then
                ' The text is converted implicitly to Integer; if it cannot be converted, the
                ' general Catch shows the exception message.
                _CVeic = txtParametro.Text.Trim()
            End If

            Dim _NVeic As String = ""
            If optNVeic.Checked Then
                _NVeic = txtParametro.Text.Trim()
            End If

            Dim _Placa As String = ""
            If optPlaca.Checked Then
                _Placa = txtParametro.Text.Trim()
            End If

            dtVeiculo = _ObterRelacaoVeiculoCliente.ObterRelacaoMeu_Veic(_CVeic, _NVeic, _Placa)

            If dtVeiculo Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoVeiculosClienteExceptions()
            Else

                For Each dr As DataRow In dtVeiculo.Rows
                    ' Each row lists code, name, NClifor and plate. The selection handlers read
                    ' the code back from the first five characters, so ZeroFill's width of 5 and
                    ' that prefix must stay in step.
                    Dim _linha As String = String.Format("{0} - {1} {2} {3} ", ZeroFill(dr("CVeic").ToString, 5), AlinT(dr("NVeic").ToString, 25), AlinT(dr("NClifor").ToString, 60), dr("Placa").ToString)
                    lstResultado.Items.Add(_linha)
                Next
            End If

        Catch ex As Cadastro.BLL.ObterRelacaoVeiculosClienteExceptions
            ' A Nothing table only refreshes the empty-list label; no message is shown.
            VerificaDados()
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.", ex.Message.ToString, 2)
            Me.frmModalGlobal.ShowDialog()
            Exit Sub
        Finally
            VerificaDados()
            Me._ObterRelacaoVeiculoCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter in the search box acts like a double-click on the current list selection,
            ' which may close the form.
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub


    Private Sub lstResultado_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            Dim idNVeic As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(idNVeic, False)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            ' The String converts to the Integer parameter; the callee uses only its sign and
            ' whether it is zero.
            Dim varCodNCM As String = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(varCodNCM)
            ' Closes only once a positive code is stored, leaving it in idCVeic after the form
            ' closes.
            If idCVeic > 0 Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            Dim idNVeic As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(idNVeic, False)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
            Exit Sub
        End If

        If e.KeyCode = Keys.Up Then
            ' Up on the first item returns to the search box and selects its text, so typing
            ' replaces the previous search.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub frmNCM_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Turns off the WinForms cross-thread access check for all controls in the process.
        Control.CheckForIllegalCrossThreadCalls = False

        ' usuario must be set before Load, since it is read outside the Try.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim _Version As Version = My.Application.Info.Version

            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString _
            & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            _Version = Nothing
        Catch ex As Exception
            ' Falls back to the version alone when the company data cannot be read, for example
            ' when DadosEmpresaLogada is Nothing.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try


        Relaciona()
        fade_in()
        ' One-shot timer: its first tick disables it and focuses the search box after Load has
        ' finished.
        tm1.Enabled = True
    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        txtParametro.Focus()

    End Sub

    ''' <summary>
    ''' Steps Opacity through 0, 0.5 and 1.0, with a repaint and a 2 ms pause at each step; the next
    ''' value, 1.5, exceeds 1.1 and ends the loop.
    ''' </summary>
    Public Sub fade_in()
        Dim op As Double = 0.0
        While op <= 1.1
            Me.Opacity = op
            Me.Refresh()
            Threading.Thread.Sleep(2)
            op += 0.5
        End While
    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged

        Try
            Dim TamanhoDafiltro As Integer = 0
            Dim FrmFiltro As String = "CHAVE = 61"
            Dim dv As New DataView(dtConfigGeral)
            dv.RowFilter = FrmFiltro
            ' Without a CHAVE = 61 row the minimum stays 0 and every edit queries. With Dados = 3,
            ' typing "ab" does not query, "abc" does, and clearing the box queries again.
            If dv.Count > 0 Then TamanhoDafiltro = dv(0).Row("Dados").ToString

            If txtParametro.Text.Trim.Length >= TamanhoDafiltro Or txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

            If lstResultado.Items.Count > 0 Then
                ' Preselects the first result so Enter or Down can act on it right away.
                lstResultado.SetSelected(0, True)
            End If

        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            ' Only this exception type is caught here; Relaciona handles its own errors
            ' internally.
            Me.frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine _
                 & txtParametro.Text.Trim & vbNewLine _
                 & "Se o problema persistir." & vbNewLine _
                 & "Informe ao Suporte.", 6)
            Me.frmModalGlobal.ShowDialog()
            Exit Sub

        End Try
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    ''' <summary>
    ''' Switching the search field keeps the current text, selects it for overwriting and reruns the
    ''' query against the new field.
    ''' </summary>
    Private Sub optPlaca_Click(sender As Object, e As EventArgs) Handles optPlaca.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub


    Private Sub optCeic_Click(sender As Object, e As EventArgs) Handles optCeic.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub

    Private Sub optNVeic_Click(sender As Object, e As EventArgs) Handles optNVeic.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub

    ''' <summary>
    ''' Same steps as the other option handlers: select the text, focus the box and requery.
    ''' </summary>
    Private Sub optModelo_Click(sender As Object, e As EventArgs)
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub

    Private Sub optMarca_Click(sender As Object, e As EventArgs)
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub


    Private Sub optAno_Click(sender As Object, e As EventArgs)
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub

    Private Sub optLocal_Click(sender As Object, e As EventArgs)
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub

    Private Sub lstResultado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstResultado.SelectedIndexChanged

    End Sub

    Private Sub optNClifor_Click(sender As Object, e As EventArgs)
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub
End Class
