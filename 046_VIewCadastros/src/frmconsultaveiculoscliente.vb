' Lets a user search a customer's vehicles and pick one, handing the choice back through public
' fields. Relaciona builds filter entities from the checked option button and the text box, asks
' ObterVeiculosClienteBo for matching rows, and lists each row as a fixed-width line whose first
' five characters are the zero-filled vehicle code. The selection handlers read those five
' characters back as a code, and ObterDadosLinhaSelecionada reloads that vehicle and fills
' _Cli_Veic. A double-click or Enter closes the form once a positive code is loaded. Callers set
' usuario, dtConfigGeral and optionally _idCCLifor before the form loads, because Load and typing
' read them.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Imports Key.Entidades
Imports System.Windows.Forms


Public Class frmconsultaveiculoscliente

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable

    Public Shared _looOut As Boolean

    Dim frmModalGlobal As Form = New Form()

    Dim msgLog As String = String.Empty

    Dim retorno As Boolean
    Dim _log As Key.LOG.KeyLog

    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo

    Dim _ObterRelacaoCest As ObterRelacaoCestBo

    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _IncluirCest As AdicionarCestBo
    Dim _AlterarCest As AlterarCestBo
    Dim _ExcluirCest As ExcluirCestBo
    Private _ObterRelacaoVeiculos As New ObterVeiculosClienteBo

    Dim _ObterRelacaoVeiculoCliente As ObterVeiculosClienteBo
    Dim idCVeic As Int32
    Dim _NClifor As String

    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    Private _CLiente As Key.Entidades.Cliente
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Cli_Local As Key.Entidades.CLI_LOCAL

    Private dtRelacaoVeiculos As New DataTable


    Private dtVeiculo As New DataTable


    ''' <summary>
    ''' The public fields below are filled by the code that opens the form; usuario is read without
    ''' a guard in Load, and dtConfigGeral is filtered on every keystroke.
    ''' </summary>
    Public _oCest As String
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Holds the selected vehicle once ObterDadosLinhaSelecionada succeeds. The double-click
    ''' handler closes the form only when its CVeic is positive, so the opener can read it
    ''' afterwards.
    ''' </summary>
    Public _Cli_Veic As Key.Entidades.CLI_VEIC

    ''' <summary>
    ''' When positive, Relaciona copies it into the Pessoa filter, so the list is limited to that
    ''' customer; zero or negative leaves the customer filter unset.
    ''' </summary>
    Public _idCCLifor As Int32

#Region "Movimento do Form"

    ''' <summary>
    ''' Shared by all the drag handlers: mousex and mousey keep the cursor's offset from the form's
    ''' top-left corner while the button is held.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

#Region "Procedimento de Pesquisa"

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs)
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs)
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs)
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

#End Region

#Region "Procedimento de Pesquisa"

    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the grab offset constant. For example, with Left 100 and cursor X 130, mousex is 30;
    ''' moving the cursor to X 200 sets Left to 170.
    ''' </summary>
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records where inside the form the label was grabbed, so the window doesn't jump to the
    ''' cursor position on the first move.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

#End Region

#Region "Procedimento de Pesquisa"

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Does the same dragging from the menu bar, using the same drag flag and offsets as the label.
    ''' </summary>
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

#End Region

    ''' <summary>
    ''' Shows the "no data" label only when the list is empty. Relaciona calls it after every
    ''' search, including failed ones.
    ''' </summary>
    Private Sub VerificaDados()
        'Verifica se foram retornado alguns dados, para visibilidade do Mensagem de dados.
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' With saltar False it returns at once, so only the double-click path loads the vehicle. A
    ''' linha of 0 reaches Case Else and shows the "select a record" alert; negatives exit silently.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(linha As Integer, Optional saltar As Boolean = True)
        'Envia os paramentros para o Objeto De Busca.
        If saltar = False Then Exit Sub
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then Exit Sub

            Select Case Val(linha)
                Case Is > 0
                    If lstResultado.Items.Count > 0 Then
                        If lstResultado.Text.Trim = "" Then Exit Sub
                        ' Reads the code from the line layout built in Relaciona. For example,
                        ' "00042 - ..." gives 42, so this depends on that five-digit prefix.
                        Dim idCVeic As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
                        If Val(idCVeic) < 0 Then Exit Sub

                        Select Case Val(idCVeic)
                            Case Is > 0
                                Try
                                    ' Builds a fresh query with only CVeic set. Pessoa and
                                    ' CLI_LOCAL are passed empty, so the single code decides the
                                    ' result.
                                    Dim _ObterRelacaoVeiculoCliente = New ObterVeiculosClienteBo

                                    Dim dtVeiculos As New DataTable
                                    _Cli_Veic = New CLI_VEIC
                                    _Pessoa = New Pessoa
                                    _Cli_Local = New CLI_LOCAL


                                    _Cli_Veic.CVeic = idCVeic

                                    _ObterRelacaoVeiculoCliente._Cli_Veic = _Cli_Veic
                                    _ObterRelacaoVeiculoCliente._Pessoa = _Pessoa
                                    _ObterRelacaoVeiculoCliente._Cli_Local = _Cli_Local

                                    dtVeiculos = _ObterRelacaoVeiculoCliente.ObterVeiculosCliente

                                    ' Only the first returned row is used; each column is trimmed
                                    ' before it is stored in _Cli_Veic.
                                    If dtVeiculos.Rows.Count > 0 Then
                                        ' Pads the code to five digits. For example, "42" becomes
                                        ' "00042", matching the list line format.
                                        _Cli_Veic.CVeic = dtVeiculos.Rows(0)("CVeic").ToString.Trim.PadLeft( _
                                                                  5, "0"c)
                                        _Cli_Veic.Placa = dtVeiculos.Rows(0) _
                                                                 ("Placa").ToString.Trim
                                        _Cli_Veic.NVeic = dtVeiculos.Rows(0) _
                                                               ("NVeic").ToString.Trim
                                        _Cli_Veic.Ano = dtVeiculos.Rows(0) _
                                                             ("Ano").ToString.Trim
                                        _Cli_Veic.Chassis = dtVeiculos.Rows(0) _
                                                                 ("Chassis").ToString.Trim
                                        _Cli_Veic.UF = dtVeiculos.Rows(0) _
                                                          ("UF").ToString.Trim
                                        _Cli_Veic.Cid = dtVeiculos.Rows(0) _
                                                            ("Cid").ToString.Trim
                                        _Cli_Veic.Bair = dtVeiculos.Rows(0) _
                                                              ("Bair").ToString.Trim
                                        _Cli_Veic.End = dtVeiculos.Rows(0) _
                                                           ("End").ToString.Trim
                                        _Cli_Veic.Serie = dtVeiculos.Rows(0) _
                                                              ("Serie").ToString.Trim
                                        _Cli_Veic.Obs = PegarParteDeUmaString(dtVeiculos.Rows(0) _
                                                                                  ("Obs").ToString.Trim, "Situação:")

                                        _Cli_Veic.Marca = dtVeiculos.Rows(0) _
                                                              ("Marca").ToString.Trim
                                        _Cli_Veic.Modelo = dtVeiculos.Rows(0) _
                                                                ("Modelo").ToString.Trim
                                        _Cli_Veic.Numero = dtVeiculos.Rows(0) _
                                                              ("Numero").ToString.Trim
                                        _Cli_Veic.HM = dtVeiculos.Rows(0) _
                                                           ("HM").ToString.Trim
                                        _Cli_Veic.KM = dtVeiculos.Rows(0) _
                                                           ("KM").ToString.Trim
                                        _Cli_Veic.Energia = dtVeiculos.Rows(0) _
                                                                 ("Energia").ToString.Trim
                                        _Cli_Veic.Tipo = dtVeiculos.Rows(0) _
                                                            ("Tipo").ToString.Trim
                                        _Cli_Veic.IdClifor = dtVeiculos.Rows(0) _
                                                                ("CClifor").ToString
                                        ' CLocal is zero-filled to five characters and then
                                        ' checked numerically: "00000" or an empty value becomes 0
                                        ' and skips the location lookup.
                                        _Cli_Veic.CLocal = ZeroFill(dtVeiculos.Rows(0) _
                                                                        ("CLocal").ToString.Trim, 5)
                                        If Val(_Cli_Veic.CLocal) = 0 Then
                                            _Cli_Veic.CLocal = 0
                                        Else
                                            Dim owblLocal As New ObterLocalClienteBo

                                            Dim oDt As New DataTable


                                            ' Looks up the location by the row's customer code and
                                            ' the local code, passing empty strings for the other
                                            ' filters. If a row comes back, its CLocal replaces
                                            ' the zero-filled one; otherwise the zero-filled value
                                            ' stays.
                                            oDt = owblLocal.ObterLocaisCliente(CInt(Val(dtVeiculos.Rows(0)("CClifor").ToString)), "", CInt(Val(_Cli_Veic.CLocal)), "", "", "")

                                            If oDt.Rows.Count > 0 Then
                                                _Cli_Veic.CLocal = oDt.Rows(0)("CLocal").ToString()
                                            End If

                                            oDt = Nothing
                                            owblLocal = Nothing

                                            GC.Collect()
                                        End If

                                        _Cli_Veic.Obs = dtVeiculos.Rows(0) _
                                                           ("Obs").ToString.Trim

                                        ' The Ativo column is a flag: exactly "S" means active,
                                        ' and any other value, including empty, means inactive.
                                        If dtVeiculos.Rows(0)("Ativo").ToString = "S" Then
                                            _Cli_Veic.Ativo = True
                                        Else
                                            _Cli_Veic.Ativo = False
                                        End If
                                    Else
                                        ' Thrown when no row matches. It is caught by the general
                                        ' Catch just below, so the user sees the generic "Erro na
                                        ' Consulta" dialog and _Cli_Veic keeps the code set
                                        ' earlier.
                                        Throw New ObterRelacaoVeiculosClienteExceptions("Não encontramos dados para sua solicitação !!!")
                                    End If

                                Catch ex As Exception
                                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.", Solar.Core.MetroMessageBox.Icone.Erro, 0, "", "", False, False, "")

                                    frmModalGlobal.ShowDialog() : Exit Sub
                                End Try
                        End Select
                    Else
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", Solar.Core.MetroMessageBox.Icone.Alerta, 0, "", "", False, False, "")

                        frmModalGlobal.ShowDialog() : Exit Sub
                    End If
                Case Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", Solar.Core.MetroMessageBox.Icone.Alerta, 0, "", "", False, False, "")

                    frmModalGlobal.ShowDialog() : Exit Sub
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch on each call. It is run on load, on every option click and by
    ''' typing that passes the length check.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            _ObterRelacaoVeiculoCliente = New ObterVeiculosClienteBo
            _Pessoa = New Pessoa
            _Cli_Veic = New CLI_VEIC
            _Cli_Local = New CLI_LOCAL


            ' Each option below fills one filter field from the same text box, so the checked
            ' option decides which column the typed text searches.
            If _idCCLifor > 0 Then
                _Pessoa.IdClifor = _idCCLifor
            End If

            _ObterRelacaoVeiculoCliente._Pessoa = _Pessoa
            _ObterRelacaoVeiculoCliente._Cli_Veic = _Cli_Veic
            _ObterRelacaoVeiculoCliente._Cli_Local = _Cli_Local
            ' A positive class-level idCVeic takes precedence over the typed text for the vehicle
            ' code, even when optCeic is not checked.
            If optCeic.Checked = True OrElse idCVeic > 0 Then
                If idCVeic > 0 Then
                    _Cli_Veic.CVeic = idCVeic
                Else
                    _Cli_Veic.CVeic = txtParametro.Text.Trim
                End If
            End If
            If optNVeic.Checked = True Then
                _Cli_Veic.NVeic = txtParametro.Text.Trim
            End If
            If optPlaca.Checked = True Then
                _Cli_Veic.Placa = txtParametro.Text.Trim
            End If
            If optModelo.Checked = True Then
                _Cli_Veic.Modelo = txtParametro.Text.Trim
            End If
            If optMarca.Checked = True Then
                _Cli_Veic.Marca = txtParametro.Text.Trim
            End If
            ' Normalised to an empty string so the Trim calls below can't fail. A non-empty
            ' _NClifor overrides the typed text as the customer-name filter.
            If _NClifor Is Nothing Then
                _NClifor = ""
            End If
            If optNClifor.Checked = True OrElse _NClifor.Trim <> "" Then
                If _NClifor.Trim <> "" Then
                    _Pessoa.NCliFor = _NClifor.Trim
                Else
                    _Pessoa.NCliFor = txtParametro.Text.Trim
                End If
            End If
            If optAno.Checked = True Then
                _Cli_Veic.Ano = txtParametro.Text.Trim
            End If
            If optLocal.Checked = True Then
                _Cli_Local.NLocal = txtParametro.Text.Trim
            End If


            dtVeiculo = _ObterRelacaoVeiculoCliente.ObterVeiculosCliente


            ' A Nothing result is turned into the custom exception, whose Catch only refreshes the
            ' empty-list label without a dialog.
            If dtVeiculo Is Nothing Then
                Throw New ObterRelacaoVeiculosClienteExceptions
            End If

            For Each oRow As DataRow In dtVeiculo.Rows
                With lstResultado
                    ' The fixed widths keep columns aligned: code zero-filled to 5, vehicle name
                    ' to 25, customer name to 60, then the plate. The handlers later parse the
                    ' first five characters back into the code.
                    Dim linha As String = $"{ZeroFill(oRow("CVeic").ToString, 5)} - {AlinT(oRow("NVeic").ToString, 25)} {AlinT(oRow("NClifor").ToString, 60)} {oRow("Placa").ToString} "
                    .Items.Add(linha)
                End With
            Next

        Catch ex As ObterRelacaoVeiculosClienteExceptions
            VerificaDados()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBox.Icone.Erro, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog() : Exit Sub
        Finally
            VerificaDados()
            _ObterRelacaoVeiculoCliente = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Down moves to the result list and Enter acts like a double-click on the current selection,
    ''' so a search can be picked from the keyboard.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode <> Keys.Down Then
        Else
            lstResultado.Focus()
            Exit Sub
        End If
        If e.KeyCode <> Keys.Enter Then
        Else
            lstResultado_DoubleClick(Nothing, Nothing)
            Exit Sub
        End If
    End Sub

    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim idCVeic As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)

            ' Passes saltar False, which makes ObterDadosLinhaSelecionada return immediately;
            ' moving through the list with the keys loads nothing.
            ObterDadosLinhaSelecionada(idCVeic, False)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim idCVeic = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)

            ObterDadosLinhaSelecionada(idCVeic, True)
            ' Closes only after a positive vehicle code has been loaded into _Cli_Veic. A failed
            ' load leaves the form open with the error dialog.
            If _Cli_Veic.CVeic > 0 Then Me.Close()
        End If
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim idCVeic As Integer = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)

            ObterDadosLinhaSelecionada(idCVeic, False)
        End If
    End Sub

    ''' <summary>
    ''' Enter picks the selection like a double-click. Up on the first item returns to the text box
    ''' with its text selected, mirroring Down from the text box.
    ''' </summary>
    Private Sub lstResultado_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode <> Keys.Enter Then
        Else
            If lstResultado.Items.Count > 0 Then lstResultado_DoubleClick(Nothing, Nothing)
            Exit Sub
        End If
        If e.KeyCode <> Keys.Up Then
        Else
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
                Exit Sub
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Disables the cross-thread check on controls for this form. The user label is set before the
    ''' Try, so usuario must already be assigned.
    ''' </summary>
    Private Sub frmNCM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CheckForIllegalCrossThreadCalls = False

        lblUsuario.Text = lblUsuario.Text & usuario.NUsuario.ToString()
        Try

            Dim oversao = My.Application.Info.Version

            ' If DadosEmpresaLogada is Nothing, the Catch falls back to showing only the assembly
            ' version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            oversao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        ' Fills the list before fading in, then starts the timer so focus moves to the text box
        ' after the form is shown.
        Relaciona()

        fade_in()
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot: the timer disables itself on the first tick and only moves focus to the search
    ''' box.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Steps opacity through 0, 0.5 and 1.0 with a 2 ms pause each; the next value, 1.5, exceeds
    ''' 1.1 and ends the loop.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop While i <= 1.1
    End Sub

    Private Sub txtParametro_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtParametro.TextChanged

        Try
            Dim tamanho As Int32 = 0
            ' The configuration row whose CHAVE is 61 supplies, in Dados, the minimum text length
            ' that triggers a search; without that row the minimum is 0 and every change searches.
            Dim sWhere As String = "CHAVE = 61"
            Dim dvConfigGeral = New DataView(dtConfigGeral)
            dvConfigGeral.RowFilter = sWhere

            If dvConfigGeral.Count > 0 Then
                tamanho = dvConfigGeral.Item(0).Row("Dados").ToString()
            End If

            ' For example, with Dados "3", typing "ab" keeps the old list and "abc" searches.
            ' Clearing the box always searches again, which restores the unfiltered list.
            If txtParametro.Text.Trim().Length >= tamanho OrElse txtParametro.Text.Trim().Length = 0 Then
                Relaciona()
            End If

            ' Preselects the first result so Enter or Down can act on it straight away.
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " + vbCrLf + txtParametro.Text.Trim + vbCrLf + "Se o problema persistir." + vbCrLf + "Informe ao Suporte.", Solar.Core.MetroMessageBox.Icone.Alerta, 0, "", "", False, False, "")

            frmModalGlobal.ShowDialog() : Exit Sub
        End Try

    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    ''' <summary>
    ''' Each option click selects the text and searches again at once, so switching the criterion
    ''' updates the list without retyping.
    ''' </summary>
    Private Sub optPlaca_Click(sender As System.Object, e As System.EventArgs) Handles optPlaca.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()

    End Sub

    Private Sub optCeic_Click(sender As System.Object, e As System.EventArgs) Handles optCeic.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()

    End Sub

    Private Sub optNVeic_Click(sender As System.Object, e As System.EventArgs) Handles optNVeic.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()

    End Sub

    Private Sub optModelo_Click(sender As System.Object, e As System.EventArgs) Handles optModelo.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()

    End Sub

    Private Sub optMarca_Click(sender As System.Object, e As System.EventArgs) Handles optMarca.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()

    End Sub

    Private Sub optAno_Click(sender As System.Object, e As System.EventArgs) Handles optAno.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()
    End Sub

    Private Sub optLocal_Click(sender As System.Object, e As System.EventArgs) Handles optLocal.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()

    End Sub

    Private Sub optNClifor_Click(sender As System.Object, e As System.EventArgs) Handles optNClifor.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
        Relaciona()

    End Sub
End Class
