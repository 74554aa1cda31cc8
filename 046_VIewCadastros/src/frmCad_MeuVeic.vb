' Runs a Windows Forms screen for searching, creating, editing and deleting vehicle records that
' are linked to a client. A search tab lists the matches, and a second tab holds the edit panel.
' Row-level work goes to the business-object classes, each created for one call and then dropped.
' The Tag values "sim"/"nao" on the New, Edit, Search and Delete buttons act as the mode flags.
' LimparControles resets them, the button handlers and lstResultado_DoubleClick set them, and
' GravarDados reads them to choose between insert and update. Permissions are loaded once at form
' load and checked before each create, edit or delete.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports GENERIC.BLL
Imports Extencoes_Solar
Imports Extencoes_Solar.Solar
Imports Key.Entidades
Imports Key.BLL
Imports Key.LOG
Imports System.Reflection
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Solar.Core
Imports System.Linq
Public Class frmCad_MeuVeic

    ''' <summary>
    ''' Ends the drag that began on MouseDown. Later mouse moves no longer move the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' While dragging, keeps the cursor at the same offset from the form's top-left corner. For
    ''' example, an offset of (100,50) with the cursor at (520,310) puts the form at (420,260).
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag and records the cursor's offset from the form's top-left corner. With the
    ''' cursor at (500,300) and the form at (400,250), the offsets are mousex=100 and mousey=50.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling as the picture box, applied to the label, so the form can be moved from
    ''' there too.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the same offset as PictureBox1_MouseDown. All three drag sources share the drag,
    ''' mousex and mousey fields.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The menu bar is the third drag handle. Its handlers are identical to the other two.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Every message box in the form is assigned to this one field. Handlers read its DialogResult
    ''' after ShowDialog, as the delete confirmation does.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    Dim msgLog As String = String.Empty
    Private _looOut As Boolean
    ''' <summary>
    ''' A shared client code and name. When the code is positive, Load and btnLimpar_Click use them
    ''' to prefill the client field.
    ''' </summary>
    Public Shared _CClifor As Integer
    Public Shared _NClifor As String
    Dim _log As KeyLog
    ''' <summary>
    ''' Result of the last GravarDados or ExcluirVeiculoCliente call. The click handlers read this
    ''' field, not the return value, to decide whether to reset the screen.
    ''' </summary>
    Dim retorno As Boolean
    Dim oFormGeneric As frmConsultaPessoas
#Region "ENTIDADES"
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _CLiente As Cliente
    Private _Pessoa As Pessoa
    Private _Cli_Veic As CLI_VEIC
    Private _Cli_Local As CLI_LOCAL
#End Region
#Region "BO"
    Private _obterRelacaoMeuVeic As ObterRelacaoMeu_VeicBo
    Private ObterRelacaoClientes As ObterRelacaoClientesBo
    Private _ExcluirMeuVeic As DeletarMeu_VeicBo
    Private _IncluirMeuVeic As IncluirMeu_VeicBo
    Private _AlterarMeuVeic As AlterarMeu_VeicBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
#End Region
#Region "DataTables"
    ''' <summary>
    ''' Holds the table from the last list search. tabVeiculos_SelectedIndexChanged checks its row
    ''' count.
    ''' </summary>
    Dim dtVeiculo As DataTable
    Dim dtCadastros As DataTable
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
#End Region
    ''' <summary>
    ''' General configuration table. txtParametro_TextChanged filters it to find the minimum search
    ''' length.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' Permission row for this module, filled by ChecarPermissaoUsuarioModulo. The New, Edit and
    ''' Delete handlers read columns Permis02, Permis03 and Permis04 of its first row.
    ''' </summary>
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    ''' <summary>
    ''' Opens the person search form modally, with its code preset to 0. If the user picks someone
    ''' (code above 0), txtCliente is set to the code zero-filled to five digits, two spaces, then
    ''' the name. For example, code 42 becomes "00042  NAME". Other code reads back the leading five
    ''' characters of this text as the client id.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoas()

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormGeneric = New frmConsultaPessoas()
            oFormGeneric.dtConfigGeral = dtConfigGeral
            oFormGeneric.usuario = usuario
            oFormGeneric.DadosEmpresaLogada = DadosEmpresaLogada
            oFormGeneric.CClifor = 0
            oFormGeneric.NClifor = ""
            ' The wait window is closed before ShowDialog so it does not stay up while the search
            ' form is open. The Finally block closes it again in case an exception skipped this
            ' line.
            Wait.BLL.Wait.Close()
            oFormGeneric.ShowDialog()
            If Val(oFormGeneric.CClifor) > 0 Then
                txtCliente.Text = Extencao.ExtencaoSolar.ZeroFill(oFormGeneric.CClifor.ToString(), 5) & "  " & oFormGeneric.NClifor.ToString()
            End If
            txtCliente.SelectAll()
            txtCliente.Focus()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Looks up a single client by id and writes "code  name" into txtCliente. The business object
    ''' reads the id through the Pessoa entity, not through the SQL text. A null result table raises
    ''' the specific exception and gets the support message. An empty table gets a generic message
    ''' that includes the id.
    ''' </summary>
    Public Sub DadosDoCliente(ByVal idCliente As Integer)
        Dim sql As String = ""
        Try
            sql = "SELECT CLIFOR.CCliFor, CLIFOR.NClifor  FROM CLIFOR "
            ObterRelacaoClientes = New ObterRelacaoClientesBo()
            _Pessoa = New Pessoa()
            _CLiente = New Cliente()
            _Funcionario = New Funcionario()
            _Fornecedor = New Fornecedor()

            ' The id is passed on the Pessoa instance, and the business object receives all four
            ' entity instances before the query runs.
            _Pessoa.usarLockeBlok = True
            _Pessoa.IdClifor = idCliente
            ObterRelacaoClientes._Pessoa = _Pessoa
            ObterRelacaoClientes._Cliente = _CLiente
            ObterRelacaoClientes._Funcionario = _Funcionario
            ObterRelacaoClientes._Fornecedor = _Fornecedor

            dtCadastros = ObterRelacaoClientes.ObterRelacaoClientes(sql, Nothing, "")
            If dtCadastros Is Nothing Then
                Throw New ObterRelacaoClientesExceptions()
            End If
            If dtCadastros.Rows.Count = 0 Then
                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & idCliente)
            End If
            ' Only the first returned row is used, formatted the same way as in
            ' ChamaFormPesquisaPessoas so the leading five characters stay the client id.
            txtCliente.Text = Extencao.ExtencaoSolar.ZeroFill(dtCadastros.Rows(0)("CClifor").ToString(), 5) & "  " & dtCadastros.Rows(0)("NClifor").ToString()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Drops every entity and business-object reference whether or not the lookup
            ' succeeded.
            ObterRelacaoClientes = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _CLiente = Nothing
            _Pessoa = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Resets the edit panel and the button state machine. Text boxes in pnCadastros are emptied
    ''' only when Limpar is True. The code label, the Active combo, the button captions, the enabled
    ''' states, the "nao" tags, the Plate search option and the selected tab (pagina) are always
    ''' reset. Edit and Delete stay disabled until a record is loaded.
    ''' </summary>
    Public Sub LimparControles(Optional Limpar As Boolean = False, Optional pagina As Integer = 0)

        If Limpar Then
            For Each myControl As Control In pnCadastros.Controls
                If TypeOf myControl Is SolarTextBox_ Then
                    Dim txt As SolarTextBox_ = DirectCast(myControl, SolarTextBox_)
                    If (Limpar) Then
                        txt.Text = ""
                    End If
                End If
            Next
        End If
        lblCVeic.Text = "Código :" & "00000"
        cboAtivo.Text = "SIM"

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False

        optPlaca.Checked = True

        ' Setting every Tag to "nao" leaves GravarDados in neither insert nor update mode until
        ' New or a record load sets a "sim".
        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"
        btnExcluir.Tag = "nao"

        tabVeiculos.SelectedIndex = pagina
    End Sub
    ''' <summary>
    ''' Deletes the loaded vehicle. It takes the code from the last five characters of lblCVeic, so
    ''' "Código :00012" gives 12. A code of 0 means nothing is loaded and gets a "select first"
    ''' message. On success, it appends an entry to the log under _pathApp\LOG\. Returns, and also
    ''' leaves in retorno, whether the delete succeeded.
    ''' </summary>
    Public Function ExcluirVeiculoCliente()
        retorno = False
        Try
            Dim CVeic As Integer = 0
            CVeic = Microsoft.VisualBasic.Right(lblCVeic.Text.Trim(), 5)

            If Val(CVeic) = 0 Then
                Throw New ExcluirVeiculoClienteExceptions("Você precisa selecionar antes um Veículo CADASTRADO para prosserguir !!!.")
            End If
            _ExcluirMeuVeic = New DeletarMeu_VeicBo()
            retorno = _ExcluirMeuVeic.DeletarMeu_Veic(CVeic)
            If retorno = False Then
                Throw New ExcluirVeiculoClienteExceptions("Não conseguimos completar a operação !!!.")
            Else
                'Else da LOG - inserção

                _log = New KeyLog
                Dim pData As String
                ' The log key is the user code and name plus the short date passed through
                ' PreparaStringNFe. The message fields are pipe-separated: action, application
                ' user, Windows user name and timestamp.
                pData = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)

                msgLog = "Excluiu Veículo da Empresa " & CVeic & "-" & lblCVeic.Text & "-" & txtNVeic.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, pData)
                _log = Nothing
                GC.Collect()
            End If
        Catch ex As ExcluirVeiculoClienteExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Saves the edit panel. First it checks that every SolarTextBox_ marked MEUObrigatorio has
    ''' text. That exception type has no matching Catch here, so it reaches the general "Erro." box.
    ''' Insert runs when New is "sim" and Edit is "nao". Update runs in the opposite case and
    ''' requires a non-zero code in lblCVeic. With any other combination of tags, nothing is saved
    ''' and retorno stays False.
    ''' </summary>
    Public Function GravarDados()
        retorno = False
        Try
            For Each myControl As Control In pnCadastros.Controls
                If TypeOf myControl Is SolarTextBox_ Then
                    Dim ctrl As SolarTextBox_ = DirectCast(myControl, SolarTextBox_)
                    If ctrl.MEUObrigatorio = True Then
                        If ctrl.Text.Trim = "" Then
                            Throw New AdicionarCentroDeCustoExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                        End If
                    End If
                End If
            Next

            _Cli_Veic = New CLI_VEIC()
            _Pessoa = New Pessoa()
            Dim CVeic As Integer = 0

            'valida se vai gravar como novo cadastro
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirMeuVeic = New IncluirMeu_VeicBo

                'valida a edição do cadastro
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarMeuVeic = New AlterarMeu_VeicBo
                ' The code comes from the last five characters of the label, just as in
                ' ExcluirVeiculoCliente.
                CVeic = Microsoft.VisualBasic.Right(lblCVeic.Text.Trim(), 5)

                'se o código for 0 é por que já cadastro uma DESCRIÇÃO, valida esta possibiliade
                If Val(CVeic) = 0 Then
                    Throw New AlterarVeiculoClienteExceptions("Você precisa selecionar antes um Veículo/Bem de Cliente CADASTRADO para prosserguir !!!.")
                End If

            End If


            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                'grava novo
                retorno = _IncluirMeuVeic.IncluirMeu_Veic(0, txtNVeic.Text.Trim(), txtPlaca.Text.Trim(), txtChassi.Text.Trim(), _
                                                            txxtRenavam.Text.Trim(), txtAno.Text.Trim(), txtObs.Text.Trim, _
                                                            If(cboAtivo.SelectedIndex = 0, True, False), Val(Extencao.ExtencaoSolar.Left(txtCliente.Text.Trim(), 5)))

            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                'altera
                retorno = _AlterarMeuVeic.AlterarMeu_Veic(CVeic, txtNVeic.Text.Trim(), txtPlaca.Text.Trim(), txtChassi.Text.Trim(), _
                                                           txxtRenavam.Text.Trim(), txtAno.Text.Trim(), txtObs.Text.Trim, _
                                                           If(cboAtivo.SelectedIndex = 0, True, False), Val(Extencao.ExtencaoSolar.Left(txtCliente.Text.Trim(), 5)))

            End If

            ' A failed save raises the exception that matches the current mode, so the message box
            ' title tells insert and update apart.
            If retorno = False Then
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    Throw New AdicionarVeiculoClienteExceptions("Não conseguimos completar a operação !!!.")
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    Throw New AlterarVeiculoClienteExceptions("Não conseguimos completar a operação !!!.")
                End If
            Else
                ' A successful save writes one log entry, with "Incluiu" for an insert or
                ' "Alterou" plus the code for an update. The key has the same format as for
                ' deletes.
                If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                    'Else da LOG - inserção
                    _log = New KeyLog
                    Dim pData As String
                    pData = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)

                    msgLog = "Incluiu novo Veículo da Empresa " & txtNVeic.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, pData)
                    _log = Nothing
                    GC.Collect()
                ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                    'Else da LOG - inserção
                    _log = New KeyLog
                    Dim pData As String
                    pData = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString(), True, True)

                    msgLog = "Alterou Veículo da Empresa " & CVeic & "-" & txtNVeic.Text.Trim() & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                    _log.Log(_pathApp & "\LOG\", msgLog, pData)
                    _log = Nothing
                    GC.Collect()
                End If
            End If
        Catch ex As AdicionarVeiculoClienteExceptions
            frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Catch ex As AlterarVeiculoClienteExceptions
            frmModalGlobal = New MetroMessageBox("Tem que ter iniciado antes uma pesquisa.", ex.Message, 6)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            _Cli_Veic = Nothing
            _Pessoa = Nothing

            'valida se vai gravar como novo cadastro
            If btnEditar.Tag = "nao" AndAlso btnNovo.Tag = "sim" Then
                _IncluirMeuVeic = Nothing

                'valida a edição do cadastro
            ElseIf btnEditar.Tag = "sim" AndAlso btnNovo.Tag = "nao" Then
                _AlterarMeuVeic = Nothing

            End If
            GC.Collect()
        End Try
        Return retorno
    End Function
    ''' <summary>
    ''' Loads the user's permission row for the "VEICULOS" module and stores it in permissaoUsuario.
    ''' If the query fails, a message is shown and the method returns Nothing, which leaves
    ''' permissaoUsuario empty for the button handlers.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VEICULOS", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6)
                frmModalGlobal.ShowDialog()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
                frmModalGlobal.ShowDialog()
            End Try
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' Shows the "no results" label whenever the result list is empty.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the result list from the search box. Only the parameter for the checked option is
    ''' filled, and the others stay 0 or "". For example, Plate checked with "ABC" calls
    ''' ObterRelacaoMeu_Veic(0, "", "ABC"). Each row becomes "00012 - " followed by the name, the
    ''' client name and the plate, so lstResultado_DoubleClick can read the code from the first five
    ''' characters.
    ''' </summary>
    Public Sub RelacaoVeiculosCliente()
        lstResultado.Items.Clear()
        Try
            _obterRelacaoMeuVeic = New ObterRelacaoMeu_VeicBo()
            Dim Ceic As Integer = 0

            If optCeic.Checked Then
                Ceic = Val(txtParametro.Text.Trim())
            End If

            Dim NVeic As String = ""

            If optNVeic.Checked Then
                NVeic = txtParametro.Text.Trim()
            End If

            Dim Placa As String = ""
            If optPlaca.Checked Then
                Placa = txtParametro.Text.Trim()
            End If

            dtVeiculo = _obterRelacaoMeuVeic.ObterRelacaoMeu_Veic(Ceic, NVeic, Placa)
            If dtVeiculo Is Nothing Then
                ' A null table is treated as "nothing found". Its handler only updates the
                ' empty-list label, with no message box.
                Throw New ObterRelacaoVeiculosClienteExceptions()
            Else
                Dim formatacao As String
                For Each linha As DataRow In dtVeiculo.Rows
                    ' The name and client name go through AlinT with widths 25 and 60, and the
                    ' code is zero-filled to five digits.
                    formatacao = String.Format("{0} - {1} {2} {3} ",
                                               Extencao.ExtencaoSolar.ZeroFill(linha("CVeic").ToString(), 5),
                                               Extencao.ExtencaoSolar.AlinT(linha("NVeic").ToString(), 25),
                                               Extencao.ExtencaoSolar.AlinT(linha("NClifor").ToString(), 60),
                                               linha("Placa").ToString())
                    lstResultado.Items.Add(formatacao)
                Next
            End If
        Catch ex As ObterRelacaoVeiculosClienteExceptions
            VerificaDados()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every path, so the "no results" label always matches the final list.
            VerificaDados()
            _obterRelacaoMeuVeic = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Raises the form's opacity in steps of 0.5, setting 0, 0.5 and 1.0. It then stops, because
    ''' the next value, 1.5, passes 1.1. Each step repaints and sleeps 2 ms.
    ''' </summary>
    Sub fade_in()
        Dim op As Double = 0
        Do
            Me.Opacity = op
            Me.Refresh()
            Threading.Thread.Sleep(2)
            op = op + 0.5
        Loop Until op > 1.1
    End Sub

#Region "Códigos de Formulário"

    ''' <summary>
    ''' Searches as the user types, once the trimmed text reaches the minimum length in the
    ''' configuration row where CHAVE = 61. If that row is missing, the minimum stays 0 and every
    ''' change searches. With a minimum of 3, "A" does not search, "ABC" does, and clearing the box
    ''' also searches. The first result is then selected so Enter or Down can act on it.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim nCaractere As Integer = 0
            Dim rowFilterLimitCaracter As String = "CHAVE = 61"
            Dim v1 As DataView = New DataView(dtConfigGeral)
            v1.RowFilter = rowFilterLimitCaracter
            If v1.Count > 0 Then

                ' The Dados column is read as text and converted implicitly to an integer.
                nCaractere = v1(0).Row("Dados").ToString()
            End If
            If txtParametro.Text.Trim.Length >= nCaractere OrElse txtParametro.Text.Trim.Length = 0 Then RelacaoVeiculosCliente()
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterLocalClienteExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Returning to the search tab after a search with zero rows re-runs the search through the
    ''' option click handler. Opening the edit tab moves focus to the plate field only when the
    ''' panel is enabled.
    ''' </summary>
    Private Sub tabVeiculos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabVeiculos.SelectedIndexChanged
        Select Case tabVeiculos.SelectedIndex
            Case 0
                txtParametro.Focus()
                If dtVeiculo IsNot Nothing Then
                    If dtVeiculo.Rows.Count = 0 Then
                        optPlaca_Click(Nothing, Nothing)
                    End If
                End If
            Case 1
                If pnCadastros.Enabled Then
                    txtPlaca.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Shared by all three search options. Choosing an option re-runs the search with the current
    ''' text, but only while the search tab is shown.
    ''' </summary>
    Private Sub optPlaca_Click(sender As Object, e As EventArgs) Handles optPlaca.Click, optNVeic.Click, optCeic.Click
        If tabVeiculos.SelectedIndex = 0 Then
            txtParametro.SelectAll()
            txtParametro.Focus()
            RelacaoVeiculosCliente()
        End If
    End Sub

    ''' <summary>
    ''' Clears the screen and locks the panel. If a positive shared client code is set, it refills
    ''' the client field, since the clear just emptied it.
    ''' </summary>
    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        LimparControles(True, 0)
        pnCadastros.Enabled = False
        If _CClifor > 0 Then
            txtCliente.Text = Extencao.ExtencaoSolar.ZeroFill(_CClifor.ToString(), 5) & "  " & _NClifor
        End If
        btnNovo.Focus()
    End Sub
    ''' <summary>
    ''' Resets the screen, re-runs the search and returns to the search tab. tm1 moves focus to the
    ''' search box on its next tick, after this handler has returned.
    ''' </summary>
    Private Sub btnPesquisar_Click(sender As Object, e As EventArgs) Handles btnPesquisar.Click
        Try
            Wait.BLL.Wait.Show("Aguarde preparando pesquisa...!")
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            RelacaoVeiculosCliente()
            btnPesquisar.Tag = "sim"
            tabVeiculos.SelectedIndex = 0
            tm1.Enabled = True
            txtParametro.SelectAll()
            optPlaca.Checked = True

        Catch ex As Exception
            Wait.BLL.Wait.Close()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Requires Permis04. After the user confirms, it deletes the loaded record. When retorno shows
    ''' success, it clears the panel and refreshes the list so the deleted row disappears.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
        Else
            ' The "sim" tag marks a pending delete. Answering No resets it and exits without
            ' deleting.
            btnExcluir.Tag = "sim"
            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Registro ?", 5)
            frmModalGlobal.ShowDialog()
            Dim escolha As DialogResult = frmModalGlobal.DialogResult
            If escolha = DialogResult.No Then
                Me.Select()
                btnExcluir.Tag = "nao"
                Exit Sub
            End If
            If btnExcluir.Tag = "sim" Then
                ExcluirVeiculoCliente()
                If retorno Then
                    LimparControles(True, 0)
                    RelacaoVeiculosCliente()
                    pnCadastros.Enabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires Permis03. The first click (tag "nao") unlocks the panel and changes the caption to
    ''' Save. A click with tag "sim" saves through GravarDados and resets only on success, so a
    ''' failed save keeps the user's input.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis03")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
        Else
            If btnEditar.Tag = "nao" Then
                btnEditar.Tag = "sim"
                txtPlaca.Focus()
                pnCadastros.Enabled = True
                btnEditar.Text = "&Salvar"
            ElseIf btnEditar.Tag = "sim" Then
                GravarDados()
                If retorno Then
                    btnEditar.Text = "&Editar"
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires Permis02. The first click clears the panel, opens the edit tab and sets insert
    ''' mode. The second click saves and resets only if retorno is True. tm2 gives focus to the
    ''' plate box once this handler has finished.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        If Not CBool(permissaoUsuario.Rows(0).Item("Permis02")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
            frmModalGlobal.ShowDialog()
        Else
            If btnNovo.Tag = "nao" Then
                LimparControles(True, 1)
                btnNovo.Tag = "sim"
                txtPlaca.Focus()
                pnCadastros.Enabled = True
                btnNovo.Text = "&Salvar"
                tm2.Enabled = True
            ElseIf btnNovo.Tag = "sim" Then
                GravarDados()
                If retorno Then
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Startup order: fade in, reset the controls, fill the list, lock the panel, then load
    ''' permissions before any button can check them. After that it prefills the client, shows the
    ''' user name and writes the version label.
    ''' </summary>
    Private Sub frmCad_MeuVenc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        fade_in()
        LimparControles(True, 0)
        RelacaoVeiculosCliente()
        pnCadastros.Enabled = False

        ChecarPermissaoUsuarioModulo()
        If _CClifor > 0 Then
            txtCliente.Text = Extencao.ExtencaoSolar.ZeroFill(_CClifor.ToString(), 5) & "  " & _NClifor
        End If
        lblUsuario.Text += usuario.NUsuario.ToString()
        Try
            Dim appRevision As Version = My.Application.Info.Version
            ' If building the connected-company text throws, the catch below falls back to showing
            ' the version only.
            lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly().GetName().Version.ToString() + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            appRevision = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Down moves into the result list. Enter opens the selected result, the same as
    ''' double-clicking it.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Enter opens the selected result. Up on the first item returns to the search box.
    ''' </summary>
    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the selected list row into the edit panel in edit mode. The code is the first five
    ''' characters of the row text, as formatted by RelacaoVeiculosCliente. The tags are set to edit
    ''' mode before the query. If the query returns nothing or fails, LimparControles sets them back
    ''' to "nao", the panel is locked and an error box appears.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim() = "" Then
                Exit Sub
            End If

            btnPesquisar.Tag = "sim"
            btnNovo.Enabled = False
            btnEditar.Enabled = True

            btnEditar.Tag = "sim"
            btnNovo.Tag = "nao"
            btnExcluir.Enabled = True
            pnCadastros.Enabled = True
            btnEditar.Text = "&Salvar"
            ' The five-character prefix is converted implicitly to an integer. A row starting with
            ' "00012" gives 12.
            Dim vIDCentro As Integer = Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString(), 5)
            pnCadastros.Enabled = False
            If Val(vIDCentro) < 0 Then
                Exit Sub
            End If
            Dim vCod As Integer = vIDCentro
            If Val(vCod) > 0 Then

                Try
                    LimparControles(True, 1)

                    _obterRelacaoMeuVeic = New ObterRelacaoMeu_VeicBo()
                    ' This table is local, so the form-level dtVeiculo from the last list search
                    ' keeps its value.
                    Dim dtVeiculo As DataTable = New DataTable()

                    dtVeiculo = _obterRelacaoMeuVeic.ObterRelacaoMeu_Veic(vIDCentro, "", "")

                    If dtVeiculo.Rows.Count > 0 Then
                        btnPesquisar.Tag = "sim"
                        btnNovo.Enabled = False
                        btnEditar.Enabled = True

                        btnEditar.Tag = "sim"
                        btnNovo.Tag = "nao"
                        btnExcluir.Enabled = True
                        pnCadastros.Enabled = True
                        btnEditar.Text = "&Salvar"

                        ' The code label is padded to five digits so ExcluirVeiculoCliente and
                        ' GravarDados can read it back from the last five characters.
                        lblCVeic.Text = "Código :" & dtVeiculo.Rows(0)("CVeic").ToString().Trim().PadLeft(5, "0")
                        txtPlaca.Text = dtVeiculo.Rows(0)("Placa").ToString().Trim()
                        txtNVeic.Text = dtVeiculo.Rows(0)("NVeic").ToString().Trim()

                        txxtRenavam.Text = dtVeiculo.Rows(0)("Renavan").ToString().Trim()
                        txtAno.Text = dtVeiculo.Rows(0)("AnoModelo").ToString().Trim()
                        txtChassi.Text = dtVeiculo.Rows(0)("Chassi").ToString().Trim()
                        ' Here the code and name are separated by "-" instead of two spaces. The
                        ' client id is still read from the first five characters.
                        txtCliente.Text = Extencao.ExtencaoSolar.ZeroFill(dtVeiculo.Rows(0)("CClifor").ToString().Trim(), 5) & "-" & dtVeiculo.Rows(0)("NClifor").ToString().Trim()
                        txtObs.Text = dtVeiculo.Rows(0)("Obs").ToString().Trim()
                        ' The Active column is used directly as the condition. A true value shows
                        ' "SIM" and anything else shows "NÃO".
                        If dtVeiculo.Rows(0)("Ativo") Then
                            cboAtivo.Text = "SIM"
                        Else
                            cboAtivo.Text = "NÃO"
                        End If
                        If pnCadastros.Enabled Then
                            txtPlaca.Focus()
                        End If
                        tabVeiculos.SelectedIndex = 1
                    Else
                        LimparControles(True, 0)
                        pnCadastros.Enabled = False
                        ' This exception is caught just below by the general handler, which shows
                        ' the "Erro na Consulta" message.
                        Throw New ObterRelacaoVeiculosClienteExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As Exception
                    LimparControles(True, 0)
                    pnCadastros.Enabled = False
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta", "Erro na tentativa de buscar informações do cadastro selecionado.")
                    frmModalGlobal.ShowDialog()
                End Try
            End If
        Else
            LimparControles(True, 0)
            pnCadastros.Enabled = False
            frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", 6)
            frmModalGlobal.ShowDialog()
        End If
    End Sub

    Private Sub cboAtivo_KeyDown(sender As Object, e As KeyEventArgs) Handles cboAtivo.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCliente.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter on the notes field moves focus to whichever button is in Save mode, so a second Enter
    ''' saves.
    ''' </summary>
    Private Sub txtObs_KeyDown(sender As Object, e As KeyEventArgs) Handles txtObs.KeyDown
        If e.KeyCode = Keys.Enter Then
            If btnNovo.Tag = "sim" Then
                btnNovo.Focus()
            ElseIf btnEditar.Tag = "sim" Then
                btnEditar.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a positive number in the first five characters looks that client up directly.
    ''' Empty text or text with no numeric prefix opens the person search instead. Either way, focus
    ''' then moves to the notes field.
    ''' </summary>
    Private Sub txtCliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCliente.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim vIDCentro As Integer = 0
            If txtCliente.Text.Trim() <> "" Then
                Try
                    If Val(Extencao.ExtencaoSolar.Left(txtCliente.Text.Trim(), 5)) > 0 Then
                        vIDCentro = Val(Extencao.ExtencaoSolar.Left(txtCliente.Text.Trim(), 5))
                        DadosDoCliente(vIDCentro)
                    Else
                        ChamaFormPesquisaPessoas()
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message)
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoas()
            End If
            txtObs.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A one-shot timer: it disables itself, then focuses and selects the plate box.
    ''' </summary>
    Private Sub tm2_Tick(sender As Object, e As EventArgs) Handles tm2.Tick
        tm2.Enabled = False
        txtPlaca.Focus()
        txtPlaca.SelectAll()

    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Minimizes the form.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

    Private Sub lstResultado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstResultado.SelectedIndexChanged

    End Sub

    Private Sub txtCliente_TextChanged(sender As Object, e As EventArgs) Handles txtCliente.TextChanged

    End Sub

    ''' <summary>
    ''' A one-shot timer: it disables itself and, if the search tab is shown, focuses and selects
    ''' the search box.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False

        Select Case tabVeiculos.SelectedIndex
            Case 0
                txtParametro.Focus()
                txtParametro.SelectAll()
        End Select
    End Sub
End Class
