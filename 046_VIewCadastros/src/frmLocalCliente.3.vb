' Runs the client location (farm) registration form: searching, showing, including, editing and
' deleting location records through the business-layer objects, with a log line written after each
' successful change. The mode is kept in the Tag strings of btnNovo and btnEditar ("sim"/"nao").
' LimparControles resets both tags to "nao", the button handlers set one to "sim", and GravarDados
' reads that pair to choose between insert and update. Results pass back through the shared field
' retorno, which the button handlers read after calling GravarDados. The search list writes each
' location code as the first five characters of a row, and the row handlers read the code back
' from those characters.
Imports Key.Entidades
Imports Key.BLL
Imports Cadastro.BLL
Imports Solar.Core
Imports Solar.Fiscal
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmLocalCliente
   Inherits Form

#Region ":: TRATAMENTO DE DADOS [ INCLUI E EDITA ]"

   ''' <summary>
   ''' Returns the shared retorno field, which is also left set for callers that read it afterwards.
   ''' Errors never propagate: each one is shown in a modal dialog and the function returns False.
   ''' </summary>
   Public Function GravarDados()
      retorno = False
      Try
         ' Only direct children of pnCadastros are checked, so a required SolarTextBox_ nested
         ' inside another container there is not validated.
         For Each _ctrl As Control In Me.pnCadastros.Controls
            If TypeOf _ctrl Is SolarTextBox_ Then
               Dim _Ctrl_Ter_MEUObrigatorio As SolarTextBox_ = _ctrl
               If _Ctrl_Ter_MEUObrigatorio.MEUObrigatorio = True Then
                  If _Ctrl_Ter_MEUObrigatorio.Text.Trim = "" Then
                     Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                  End If
               End If
            End If
         Next

         '---------------------------------------------------------
         '' DADOS PARA GERAR OPERAÇÕES DO LOCAL DE FATURAMENTO
         '---------------------------------------------------------
         _Cli_Local = New CLI_LOCAL
         Dim idlocal As Integer = 0
         ' Include mode needs btnNovo.Tag = "sim" and btnEditar.Tag = "nao". Edit mode needs the
         ' reverse. Any other pair creates neither business object, so the later save block does
         ' nothing and retorno stays False.
         If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
            _IncluirLocalCliente = New AdicionarLocalClienteBo()
         ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then
            _AlterarLocalCliente = New AlterarLocalClienteBo()
            ' The code is the last five characters of the label. After LimparControles the label
            ' ends in ":00000", which gives 0 and raises the "select first" error. Non-numeric
            ' trailing text fails the implicit Integer conversion and reaches the general handler.
            idlocal = Strings.Right(lblCLocal.Text.Trim, 5)
            If Val(idlocal) = 0 Then Throw New AlterarLocalClienteExceptions("Você precisa selecionar antes um Local / Fazenda de Cliente CADASTRADO para prosserguir !!!.")

         End If
         '-------------------
         ' FIXAR VARIÁVEIS___________________________________________________________
         '-------------------------
         _Cli_Local.IdClifor = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCliente.Text.Trim, 5))
         ' The client code comes from the first five characters of txtCliente. The form load fills
         ' that box as the zero-filled code, two spaces and the name, so client 7 becomes "00007
         ' Name" and Val gives 7.
         _Cli_Local.AAlgodao = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAAlgodao.Text.Trim)
         _Cli_Local.AArren = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAArren.Text.Trim)
         _Cli_Local.AMilho = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAMilho.Text.Trim)
         _Cli_Local.APasto = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAPasto.Text.Trim)
         _Cli_Local.APlant = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtAPlant.Text.Trim)
         _Cli_Local.ASoja = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtASoja.Text.Trim)
         _Cli_Local.ATotal = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtATotal.Text.Trim)
         _Cli_Local.Bair = txtxBairro.Text.Trim
         _Cli_Local.CEP = txtCEP.Text.Trim
         _Cli_Local.Cid = txtCidade.Text.Trim
         _Cli_Local.Com = txtCOm.Text.Trim
         _Cli_Local.Compl = txtCompl.Text.Trim
         ' CReg is always saved as 0, whatever it held before.
         _Cli_Local.CReg = 0
         _Cli_Local.End = txtxEnder.Text.Trim
         _Cli_Local.Fone1 = txtFone.Text.Trim
         _Cli_Local.IE = txtxIE.Text.Trim
         _Cli_Local.MatrCRI = txtCPF_CNPJ.Text.Trim
         _Cli_Local.NLocal = txtNLocal.Text.Trim
         _Cli_Local.NResp = txtResp.Text.Trim
         _Cli_Local.Obs = txtObs.Text.Trim
         _Cli_Local.UF = txtUF.Text.Trim
         ' verificar valores
         _Cli_Local.Desab = IIf(cboAtivo.Text.Trim = "SIM", True, False)

         If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
            _IncluirLocalCliente._CLI_LOCAL = _Cli_Local
            retorno = _IncluirLocalCliente.AdicionarLocalCliente()
         ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then
            ' Only the update path copies the code parsed from the label into CLocal; a new record
            ' leaves CLocal unset for the business layer to handle.
            _Cli_Local.CLocal = idlocal
            _AlterarLocalCliente._CLI_LOCAL = _Cli_Local
            retorno = _AlterarLocalCliente.AlterarLocalCliente()
         End If

         '-------------------
         ' VERIFICAR RETORNO
         '------------------

         If retorno = False Then
            ' A False result is turned into the mode-specific exception, so the matching Catch
            ' below shows the dialog.
            If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
               Throw New AdicionarLocalClienteExceptions("Não conseguimos completar a operação !!!.")
            ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then
               Throw New AlterarLocalClienteExceptions("Não conseguimos completar a operação !!!.")
            End If

         Else
            '---------------------------------
            'GERA LOG DE : CLASSE/METÓDO/DB
            '---------------------------------
            If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
               _log = New KeyLog()
               ' The log file name joins the user code, the user name and today's short date after
               ' it passes through PreparaStringNFe. Every change a user makes on a given date
               ' goes to the same file name.
               Dim Arquivo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
               ' The log line has four fields separated by "|": action and location name, user
               ' code and name, Windows user name, and date and time.
               msgLog = "Incluiu novo Local / Fazenda de CLiente " & _Cli_Local.NLocal & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
               _log.Log(_pathApp & "\LOG\", msgLog, Arquivo)
               '' DESTRÓI O OBJETO LOG
               _log = Nothing
               '' LIMPAR A MEMÓRIA
               GC.Collect()

            ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then
               _log = New KeyLog()
               Dim Arquivo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
               ' Edit entries also record the location code before the name, because CLocal is set
               ' on this path.
               msgLog = "Alterou Local / Fazenda de CLiente " & _Cli_Local.CLocal & "-" & _Cli_Local.NLocal & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
               _log.Log(_pathApp & "\LOG\", msgLog, Arquivo)
               '' DESTRÓI O OBJETO LOG
               _log = Nothing
               '' LIMPAR A MEMÓRIA
               GC.Collect()

            End If
         End If


      Catch ex As AdicionarLocalClienteExceptions
         ' The first argument is the dialog title. The number 6 is used for validation messages
         ' and 2 for general errors throughout the file.
         frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      Catch ex As AlterarLocalClienteExceptions
         frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, 6, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      Catch ex As Exception
         frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      Finally
         ' Only the business object for the current mode is released, judged again from the tags.
         ' The tags are unchanged at this point, so it is the same object that was created above.
         _Cli_Local = Nothing
         If btnEditar.Tag = "nao" And btnNovo.Tag = "sim" Then
            _IncluirLocalCliente = Nothing
         ElseIf btnEditar.Tag = "sim" And btnNovo.Tag = "nao" Then
            _AlterarLocalCliente = Nothing
         End If
         '' LIMPAR A MEMÓRIA
         GC.Collect()
      End Try
      Return retorno
   End Function

   ''' <summary>
   ''' Deletes the location whose code is shown in lblCLocal. Like GravarDados, it returns retorno,
   ''' and failures are shown in a dialog instead of being thrown.
   ''' </summary>
   Public Function ExcluirLocalCliente()
      retorno = False
      Try

         Dim idlocal As Integer = 0
         ' The code is parsed from the label in the same way as in GravarDados, so "00000" after a
         ' reset stops the delete.
         idlocal = Strings.Right(lblCLocal.Text.Trim, 5)
         If Val(idlocal) = 0 Then Throw New ExcluirLocalClienteExceptions("Você precisa selecionar antes um Local / Fazenda CADASTRADO para prosserguir !!!.")
         _ExcluirLocalCliente = New ExcluirLocalClienteBo
         ' The entity sent to the business layer carries only CLocal, which is all the delete call
         ' receives.
         _Cli_Local = New CLI_LOCAL
         _Cli_Local.CLocal = idlocal
         _ExcluirLocalCliente._CLI_LOCAL = _Cli_Local
         retorno = _ExcluirLocalCliente.ExcluirLocalCliente()

         If Not retorno Then
            Throw New ExcluirLocalClienteExceptions("Não conseguimos completar a operação !!!.")
         End If

         _log = New KeyLog()
         Dim Arquivo As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
         msgLog = "Excluiu Fazenda / Local de Cliente " & idlocal & "-" & _Cli_Local.NLocal & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
         _log.Log(_pathApp & "\LOG\", msgLog, Arquivo)
         '' DESTRÓI O OBJETO LOG
         _log = Nothing
         '' LIMPAR A MEMÓRIA
         GC.Collect()


      Catch ex As ExcluirLocalClienteExceptions
         frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      Catch ex As Exception
         frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      End Try
      Return retorno
   End Function
#End Region

#Region ":: LIMPAR CONTROLES"

   ''' <summary>
   ''' Text is cleared only when Limpar is True. The rest of the reset always runs: header label,
   ''' button captions and enabled states, search option, all four tags set to "nao", and the tab
   ''' chosen by pagina.
   ''' </summary>
   Public Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)
      If Limpar Then
         For Each _ctrl As Control In Me.pnCadastros.Controls
            If TypeOf _ctrl Is SolarTextBox_ Then
               Dim _Ctrl_Ter_MEU_LIMPAR As SolarTextBox_ = _ctrl
               If Limpar Then
                  'limpar texto
                  _Ctrl_Ter_MEU_LIMPAR.Text = ""
               End If
            End If
         Next
      End If
      'Limpar label de cadastros e totalizadores
      lblCLocal.Text = "Fazenda / Local do Cliente Código :00000"
      btnNovo.Text = "&Novo"
      btnEditar.Text = "&Editar"
      btnNovo.Enabled = True
      ' Edit and delete start disabled after every reset.
      btnEditar.Enabled = False
      btnPesquisar.Enabled = True
      btnExcluir.Enabled = False
      optNomeLocal.Checked = True
      ' With both tags at "nao", neither GravarDados branch matches until a button handler sets
      ' one of them to "sim".
      btnNovo.Tag = "nao"
      btnEditar.Tag = "nao"
      btnPesquisar.Tag = "nao"
      btnExcluir.Tag = "nao"


      '__________________________MUDAR de ABA
      tabLocal.SelectedIndex = pagina
   End Sub

#End Region

#Region ":: VERIFICAÇÃO DE ACESSO NO USUÁRIO"

   ''' <summary>
   ''' Fills the permissaoUsuario field for the "LOCAL CLIENTES" module and returns it. On any
   ''' failure it shows a dialog and returns Nothing, and the button handlers later read Rows(0) of
   ''' that field.
   ''' </summary>
   Public Function ChecarPermissaoUsuarioModulo() As DataTable
      permissaoUsuario = Nothing
      Try
         _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()
         permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "LOCAL CLIENTES", 0)
      Catch ex As ObterPermissaoUsuarioAoModuloExceptions
         frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      Catch ex As Exception
         frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "") 'Aqui mostra o erro no meio do sistema
         frmModalGlobal.ShowDialog()
      Finally
         _ObterPermissaoUsuario = Nothing
         GC.Collect()
      End Try
      Return permissaoUsuario
   End Function
#End Region


   ''' <summary>
   ''' Refills lstResultado from the search box according to the selected option.
   ''' </summary>
   Public Sub RelacionaLocais()
      lstResultado.Items.Clear()
      '___________________
      'Disparar Pesquisa , Lista de Clientes
      '___________________
      Try
         Try
            Dim PNOME As String = ""
            ' The client code is updated only when the code option is checked; with any other
            ' option the previous _CClifor, possibly set before the form opened, still filters the
            ' query.
            Dim PCLIFOR As Integer = 0
            Dim PXNOME As String = ""
            Dim pCLOCAL As Integer = 0
            If optNome.Checked Then PNOME = txtParametro.Text.Trim
            If optCodigo.Checked Then
               PCLIFOR = Val(txtParametro.Text.Trim)
               _CClifor = PCLIFOR
            End If
            If optCLocal.Checked Then pCLOCAL = Val(txtParametro.Text.Trim)
            If optNomeLocal.Checked Then PXNOME = txtParametro.Text.Trim

            _LocalCliente = New ObterLocalClienteBo
            Dim dt As New System.Data.DataTable
            ' Only the client code, location code and location-name parameters are passed; the
            ' other slots get empty strings.
            dt = _LocalCliente.ObterLocaisCliente(_CClifor, "", pCLOCAL, PXNOME, "", "")
            If dt Is Nothing Then Throw New ObterLocalClienteExceptions
            For Each dr As DataRow In dt.Rows 'dr = Data Row, Linha de Dados
               ' Each row is the code zero-filled to five digits, " - ", the name padded to 60
               ' columns, and the IE. For example, code 42 becomes "00042 - ", which is what the
               ' double-click handler reads back with Left(…, 5).
               Dim Linha As String = String.Format("{0} - {1} {2} ", ExtencaoSolar.ZeroFill(dr.Item("CLocal").ToString, 5), ExtencaoSolar.AlinT(dr.Item("NLocal").ToString, 60), dr.Item("CLI_LOCAL.IE").ToString)
               lstResultado.Items.Add(Linha) 'Adiciona linha apos linha...
            Next

         Catch ex As ObterLocalClienteExceptions
            VerificaDados()
         Finally
            ' VerificaDados runs in Finally, so the empty-list label is refreshed after success, a
            ' Nothing result or any other error.
            VerificaDados()
         End Try
      Catch ex As Exception
         frmModalGlobal = New MetroMessageBox("Erro na Consulta de Locais de Cliente", ex.Message, 2, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      End Try
   End Sub

   ''' <summary>
   ''' Shows lblMensagem only when the result list is empty.
   ''' </summary>
   Private Sub VerificaDados()
      If lstResultado.Items.Count = 0 Then
         lblMensagem.Visible = True
      Else
         lblMensagem.Visible = False
      End If

   End Sub

   ''' <summary>
   ''' Down arrow moves focus into the list, and Enter opens the currently selected row as if it had
   ''' been double-clicked.
   ''' </summary>
   Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
      If e.KeyCode = Keys.Down Then
         lstResultado.Focus()
      ElseIf e.KeyCode = Keys.Enter Then
         lstResultado_DoubleClick(Nothing, Nothing)
      End If
   End Sub

   Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
      ' lstResultado.Text is the selected row, so an empty selection exits without loading
      ' anything.
      If lstResultado.Items.Count > 0 Then
         ' pega o id que está no grid
         If lstResultado.Text.Trim = "" Then
            Exit Sub
         End If

         ' Pega o codigo que está no grid, traz as informações
         Dim codigo As Integer = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
         ObterDadosLinhaSelecionadaPessoa(codigo)
      End If
   End Sub

   Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
      If e.KeyCode = Keys.Enter Then
         If lstResultado.Items.Count > 0 Then
            lstResultado_DoubleClick(Nothing, Nothing)
         End If
      ElseIf e.KeyCode = Keys.Up Then
         ' Up arrow on the first row returns to the search box with its text selected, so typing
         ' replaces the filter.
         If lstResultado.SelectedIndex = 0 Then
            txtParametro.Focus()
            txtParametro.SelectAll()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Opacity steps 0, 0.5 and 1.0, with a 2 ms pause each. The next value, 1.5, exceeds 1.1 and
   ''' ends the loop, so there are exactly three steps.
   ''' </summary>
   Public Sub fade_in()
      'Aumenta gradativamente o valor da propriedade Opacity
      Dim i As Double = 0
      Do
         Me.Opacity = i
         Me.Refresh()
         System.Threading.Thread.Sleep(2)
         i += 0.5
      Loop While i <= 1.1
   End Sub

   Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
      Try
         'Verifica Quantidade de Letras Digitadas Antes de Iniciar Pesquisa
         Dim mCarac As Integer = 0
         ' The minimum number of characters before searching comes from the Dados column of the
         ' general-configuration row with CHAVE = 61. If that row is missing, mCarac stays 0 and
         ' every keystroke searches.
         Dim Filtro As String = "CHAVE = 61"
         Dim dv As New DataView(dtConfigGeral)
         dv.RowFilter = Filtro
         If dv.Count > 0 Then mCarac = dv(0).Row("Dados").ToString()

         ' An empty box also triggers a search, which runs the query with empty name and zero
         ' code.
         If txtParametro.Text.Trim.Length >= mCarac OrElse txtParametro.Text.Trim.Length = 0 Then

            RelacionaLocais()
         End If
         ' The first result is preselected so that Enter in the search box opens it straight away.
         If lstResultado.Items.Count > 0 Then lstResultado.SetSelected(0, True)

      Catch ex As ObterLocalClienteExceptions
         frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & _
"Informe ao Suporte.", 6, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()

      End Try
   End Sub

   ''' <summary>
   ''' Clicking any search option selects and focuses the search text so a new value can be typed at
   ''' once.
   ''' </summary>
   Private Sub optCLocal_Click(sender As Object, e As EventArgs) Handles optCLocal.Click
      txtParametro.SelectAll()
      txtParametro.Focus()
   End Sub

   Private Sub optNomeLocal_Click(sender As Object, e As EventArgs) Handles optNomeLocal.Click
      txtParametro.SelectAll()
      txtParametro.Focus()
   End Sub

   Private Sub optNome_Click(sender As Object, e As EventArgs) Handles optNome.Click
      txtParametro.SelectAll()
      txtParametro.Focus()
   End Sub

   Private Sub optCodigo_Click(sender As Object, e As EventArgs) Handles optCodigo.Click
      txtParametro.SelectAll()
      txtParametro.Focus()
   End Sub

   ''' <summary>
   ''' The order matters here. The list is loaded before the permissions and the preset code, and
   ''' the final block relies on the list being filled by setting txtParametro.
   ''' </summary>
   Private Sub frmLocalCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      fade_in()
      LimparControles(True, 0)
      txtUF.AutoCompleteMode = AutoCompleteMode.SuggestAppend
      txtUF.AutoCompleteSource = AutoCompleteSource.CustomSource

      txtCidade.AutoCompleteMode = AutoCompleteMode.SuggestAppend
      txtCidade.AutoCompleteSource = AutoCompleteSource.CustomSource

      ' Fills the autocomplete sources for the state and city boxes, which were switched to
      ' CustomSource just above.
      CarregaLIstadeEstados(txtUF)
      CarregaLIstadeCidades(txtCidade)

      RelacionaLocais()
      pnCadastros.Enabled = False
      ChecarPermissaoUsuarioModulo()


      ' Prefills the client box in the "00000  Name" layout that GravarDados parses.
      If _CClifor > 0 Then txtCliente.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(_CClifor.ToString, 5) & "  " & _NClifor
      lblUsuario.Text &= usuario.NUsuario.ToString

      Try
         Dim ass As Version = My.Application.Info.Version

         ' If the company data can't be read, the handler below still shows the assembly version
         ' without the connection details.
         lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
         ass = Nothing
      Catch ex As Exception
         lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
      End Try



      ' When a location code was given to the form, the code option is selected and the code is
      ' put into the search box. That text change runs the search through
      ' txtParametro_TextChanged, and then the first row is opened as if double-clicked.
      If Val(_sCLocal) > 0 Then
         optCLocal.Checked = True
         txtParametro.Text = _sCLocal
         optCLocal_Click(Nothing, Nothing)
         lstResultado.SelectedIndex = 0
         lstResultado.Focus()
         lstResultado_DoubleClick(Nothing, Nothing)
      End If

      ' tm1 acts as a one-shot timer that moves focus to the search box after the load completes.
      tm1.Enabled = True


   End Sub


   ''' <summary>
   ''' Disables itself on the first tick and focuses the search box only when the search tab is
   ''' showing.
   ''' </summary>
   Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
      tm1.Enabled = False
      If tabLocal.SelectedIndex = 0 Then
         txtParametro.Focus()
      End If
   End Sub

   ''' <summary>
   ''' One-shot as well: once the panel is enabled, focus moves to the location-name field.
   ''' </summary>
   Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
      tm2.Enabled = False
      txtNLocal.Focus()

   End Sub

   Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
      ' Permis02 in the first permission row allows inclusion. If ChecarPermissaoUsuarioModulo
      ' returned Nothing, this line throws.
      If Not CBool(permissaoUsuario.Rows(0)("Permis02")) Then
         frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      Else
         ' The first click clears the form, switches to tab 1, sets include mode and turns the
         ' caption into "Salvar". The second click saves.
         If btnNovo.Tag = "nao" Then
            'passa para novo
            Call LimparControles(True, 1)
            btnNovo.Tag = "sim"
            tm2.Enabled = True


            pnCadastros.Enabled = True

            tm2.Enabled = True

            btnNovo.Text = "&Salvar"
         ElseIf btnNovo.Tag = "sim" Then
            GravarDados()
            ' On success the form resets to the search tab. On failure the tag stays "sim", so the
            ' user can correct the data and click again.
            If retorno Then
               Call LimparControles(True, 0)
               pnCadastros.Enabled = False
            End If
         End If

      End If

   End Sub

   Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
      ' Permis03 in the first permission row allows editing.
      If Not CBool(permissaoUsuario.Rows(0)("Permis03")) Then
         frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6, 0, "", "", False, False, "")
         frmModalGlobal.ShowDialog()
      Else
         ' Unlike inclusion, entering edit mode keeps the loaded values in the fields. The update
         ' also needs btnNovo.Tag to still be "nao", which it is after any reset.
         If btnEditar.Tag = "nao" Then
            'PASSA PARA EDITAR


            btnEditar.Tag = "sim"
            tm2.Enabled = True
            pnCadastros.Enabled = True

            btnEditar.Text = "&Salvar"
         ElseIf btnEditar.Tag = "sim" Then
            GravarDados()
            If retorno Then
               btnEditar.Text = "&Editar"
               Call LimparControles(True, 0)
               pnCadastros.Enabled = False
            End If
         End If
      End If
   End Sub

End Class
