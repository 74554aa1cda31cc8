' Holds part of the client vehicle/asset form. It opens lookup dialogs for people and client
' locations, fills the client and location boxes from a code, loads state and city lists, resets
' the editing controls and deletes the selected vehicle. The client and location boxes share one
' text format: a five-digit zero-filled code, two spaces, then a name. The location lookup reads
' the client code back from the first five characters of txtCliente, so a client should be chosen
' first. The vehicle code sits in the last five characters of lblCVeic; LimparControles resets it
' to 00000 and the delete parses it. Except for LimparControles, each method shows failures in a
' MetroMessageBox instead of letting exceptions escape.
Imports Key.BLL
Imports Key.Entidades
Imports Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports System.Threading
Imports Key.LOG
Imports Cadastro.BLL
Imports Solar.Fiscal
Partial Public Class frmVeiculoCliente
    Inherits System.Windows.Forms.Form

    Public WithEvents txtAno As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel8 As Solar.Core.SolarLabel
    Public WithEvents txtMarca As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel6 As Solar.Core.SolarLabel
    Public WithEvents txtCor As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel5 As Solar.Core.SolarLabel
    Public WithEvents txtSit As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel4 As Solar.Core.SolarLabel
    Public WithEvents txtCidade As Solar.Core.SolarTextBox_
    Private WithEvents txtUF As Solar.Core.SolarTextBox_
    Private WithEvents lblUF As Solar.Core.SolarLabel
    Private WithEvents MetroLabel2 As Solar.Core.SolarLabel
    Public WithEvents txtPlaca As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel29 As Solar.Core.SolarLabel
    Public WithEvents txtNVeic As Solar.Core.SolarTextBox_
    Private WithEvents MetroLabel7 As Solar.Core.SolarLabel
    ''' <summary>
    ''' Its text ends in the five-digit vehicle code; ExcluirVeiculoCliente takes the last five
    ''' characters as the code, and 00000 means no saved vehicle is loaded.
    ''' </summary>
    Private WithEvents lblCVeic As Solar.Core.SolarLabel

    ''' <summary>
    ''' Opens the person lookup modally and, when a person is picked, writes it into txtCliente as
    ''' the code zero-filled to five digits, two spaces, then the name, e.g. 42 becomes '00042
    ''' name'. CClifor is reset to 0 first so closing the dialog without a pick leaves txtCliente
    ''' unchanged.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormGeneric = New frmConsultaPessoas
            oFormGeneric.dtConfigGeral = Me.dtConfigGeral
            oFormGeneric.usuario = Me.usuario
            oFormGeneric.DadosEmpresaLogada = DadosEmpresaLogada
            oFormGeneric.CClifor = 0
            oFormGeneric.NClifor = ""
            ' The wait screen is closed before ShowDialog so it does not sit over the modal
            ' lookup; the Finally closes it again for the case where an exception happens before
            ' this line.
            Wait.BLL.Wait.Close()
            oFormGeneric.ShowDialog()
            If Val(oFormGeneric.CClifor) > 0 Then
                txtCliente.Text = oFormGeneric.CClifor.ToString.ZeroFill(5) & "  " & oFormGeneric.NClifor.ToString
            End If
            txtCliente.SelectAll()
            txtCliente.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the location lookup for the client currently in txtCliente. The selected code and name
    ''' come back through members of frmConsultaLocais, and a positive code is written to txtLocal
    ''' in the same '00000  name' form.
    ''' </summary>
    Public Sub ChamaFormPesquisaLocais()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormGenericLocal = New frmConsultaLocais
            oFormGenericLocal.dtConfigGeral = Me.dtConfigGeral
            oFormGeneric.usuario = Me.usuario
            oFormGeneric.DadosEmpresaLogada = DadosEmpresaLogada
            ' Reads the client code from the first five characters of txtCliente, e.g. '00042
            ' name' gives 42; an empty box gives 0 through Val.
            frmConsultaLocais.CClifor = CInt(Val(Solar.Extencao.ExtencaoSolar.Left(txtCliente.Text.Trim(), 5)))
            ' Clearing the result first means a cancelled lookup leaves _sCLocal at 0, so txtLocal
            ' keeps its text.
            frmConsultaLocais._sCLocal = 0
            frmConsultaLocais._sNLocal = ""
            Wait.BLL.Wait.Close()
            oFormGenericLocal.ShowDialog()
            If Val(frmConsultaLocais._sCLocal) > 0 Then
                txtLocal.Text = frmConsultaLocais._sCLocal.ToString.ZeroFill(5) & "  " & frmConsultaLocais._sNLocal.ToString
            End If
            txtLocal.SelectAll()
            txtLocal.Focus()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up one person by id through ObterRelacaoClientesBo and shows it in txtCliente in the
    ''' '00000  name' form; only the first returned row is used.
    ''' </summary>
    Public Sub DadosDoCliente(ByVal idCliente As Integer)
        Try
            Dim sqlCmd As String
            sqlCmd = "SELECT CLIFOR.CCliFor, CLIFOR.NClifor  FROM CLIFOR "
            ObterRelacaoClientes = New ObterRelacaoClientesBo
            _Pessoa = New Key.Entidades.Pessoa
            _CLiente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor
            _Pessoa.usarLockeBlok = True
            _Pessoa.IdClifor = idCliente
            ObterRelacaoClientes._Pessoa = _Pessoa
            ObterRelacaoClientes._Cliente = _CLiente
            ObterRelacaoClientes._Funcionario = _Funcionario
            ObterRelacaoClientes._Fornecedor = _Fornecedor
            dtCadastros = ObterRelacaoClientes.ObterRelacaoClientes(sqlCmd, Nothing, "")
            ' A Nothing result gets the support message through the specific exception, while an
            ' empty table gets a message naming the id searched.
            If dtCadastros Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If
            If dtCadastros.Rows.Count = 0 Then
                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & idCliente)
            End If
            txtCliente.Text = dtCadastros.Rows(0).Item("CClifor").ToString.ZeroFill(5) & "  " & dtCadastros.Rows(0).Item("NClifor").ToString
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The entity and business objects are fields, so they are cleared here on every path,
            ' including after an error, before forcing a collection.
            ObterRelacaoClientes = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _CLiente = Nothing
            _Pessoa = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as DadosDoCliente for a location: the id is passed as the third argument of
    ''' ObterLocaisCliente, and the first row's Clocal and NLocal fill txtLocal.
    ''' </summary>
    Public Sub DadosDoLocal(ByVal idLOcal As Integer)
        Try
            _LocalCliente = New ObterLocalClienteBo
            Dim DTLocal As New DataTable
            DTLocal = _LocalCliente.ObterLocaisCliente(0, "", idLOcal, "", "", "")


            If DTLocal Is Nothing Then
                Throw New ObterLocalClienteExceptions
            End If
            If DTLocal.Rows.Count = 0 Then
                Throw New Exception("Não Encontramos correspondências em sua base de dados para este parâmetro informado :" & idLOcal)
            End If
            txtLocal.Text = DTLocal.Rows(0).Item("Clocal").ToString.ZeroFill(5) & "  " & DTLocal.Rows(0).Item("NLocal").ToString
        Catch ex As ObterLocalClienteExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros de Fazenda / Local", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _LocalCliente = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the given control with the list of states. The inner handler shows a fixed message for
    ''' ObterRelacaoCidadesExceptions; any other exception falls to the outer handler, which shows
    ''' the exception's own message.
    ''' </summary>
    Private Sub CarregaLIstadeEstados(ByVal controle As System.Windows.Forms.Control)
        Try
            Try
                ObterRelacaoCidades = New ObterRelacaoCidadesBo
                ObterRelacaoCidades.ObterRelacaoEstados(controle)
            Catch ex As ObterRelacaoCidadesExceptions
                'Para tratar uma ora a erros especificos
                frmModalGlobal = New MetroMessageBox("Erro.", "Problemas em Carregar Relação de Estados", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Relação de Estados", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the given control with the cities of the state typed in txtUF, so txtUF must be set
    ''' before this runs; errors are split the same way as for states.
    ''' </summary>
    Private Sub CarregaLIstadeCidades(ByVal controle As System.Windows.Forms.Control)
        Try
            Try
                ObterRelacaoCidades = New ObterRelacaoCidadesBo
                ObterRelacaoCidades.ObterRelacaoCidades(controle, txtUF.Text.Trim)
            Catch ex As ObterRelacaoCidadesExceptions
                'Para tratar uma ora a erros especificos
                frmModalGlobal = New MetroMessageBox("Erro Relação de Estados", "Problemas em Carregar Relação de Cidades", 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Relação de Estados", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Puts the form back in its idle state. Text boxes are emptied only when Limpar is True, and
    ''' only SolarTextBox_ controls placed directly in pnCadastros, not those inside nested
    ''' containers. On every call the code label returns to 00000, Novo and Pesquisar are enabled,
    ''' Editar and Excluir are disabled, each button Tag becomes 'nao' and the tab at index pagina
    ''' is selected.
    ''' </summary>
    Public Sub LimparControles(Optional ByVal Limpar As Boolean = False, Optional ByVal pagina As Integer = 0)
        If Limpar Then
            For Each Ctl As Control In pnCadastros.Controls
                If TypeOf Ctl Is Solar.Core.SolarTextBox_ Then
                    With CType(Ctl, Solar.Core.SolarTextBox_)
                        If Limpar Then .Text = ""
                    End With
                End If
            Next
        End If
        ' The trailing 00000 is what ExcluirVeiculoCliente reads as no vehicle selected.
        lblCVeic.Text = "Veículo/Bem do Cliente Código :00000"
        cboAtivo.Text = "SIM"

        btnNovo.Text = "&Novo"
        btnEditar.Text = "&Editar"
        btnNovo.Enabled = True
        btnEditar.Enabled = False
        btnPesquisar.Enabled = True
        btnExcluir.Enabled = False
        optPlaca.Checked = True

        btnNovo.Tag = "nao"
        btnEditar.Tag = "nao"
        btnPesquisar.Tag = "nao"

        btnExcluir.Tag = "nao"

        tabVeiculos.SelectedIndex = pagina
    End Sub
    ''' <summary>
    ''' Deletes the vehicle whose code ends lblCVeic and returns True only when the business object
    ''' reports success; a missing code or a failed delete shows the 'Faltam Informações!' box and
    ''' returns False.
    ''' </summary>
    Public Function ExcluirVeiculoCliente()
        retorno = False
        Try
            Try
                Dim idu As Integer = 0
                ' Takes the last five characters, e.g. 'Veículo/Bem do Cliente Código :00123'
                ' gives 123; non-numeric text makes the conversion throw, which the outer handler
                ' reports.
                idu = Microsoft.VisualBasic.Right(lblCVeic.Text.Trim, 5)

                If Val(idu) = 0 Then Throw New ExcluirVeiculoClienteExceptions("Você precisa selecionar antes um Veículo/Bem CADASTRADO para prosserguir !!!.")
                _ExcluirVeiculoCliente = New ExcluirVeiculoClienteBo
                _Cli_Veic = New Key.Entidades.CLI_VEIC
                _Cli_Veic.CVeic = idu
                _ExcluirVeiculoCliente._CLI_VEIC = _Cli_Veic
                retorno = _ExcluirVeiculoCliente.ExcluirVeiculoCliente
                ' A False from the business object is turned into an exception so it reaches the
                ' same message box as the missing-code case.
                If retorno = False Then Throw New ExcluirVeiculoClienteExceptions("Não conseguimos completar a operação !!!.")

                '=============== LOG =================================
                _log = New KeyLog
                ' Logging runs only after the delete reports success; an exception while logging
                ' is shown by the outer handler, but retorno stays True.
                Dim cDados As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                msgLog = "Excluiu Veículo/Bem de Cliente " & idu & "-" & _Cli_Veic.NVeic & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                ' The entry is written under the LOG folder of _pathApp, with cDados (user code,
                ' user name and short date passed through PreparaStringNFe) as the third argument.
                _log.Log(_pathApp & "\LOG\", msgLog, cDados)
                _log = Nothing
                GC.Collect()
                '=============== LOG =================================

            Catch ex As ExcluirVeiculoClienteExceptions
                frmModalGlobal = New MetroMessageBox("Faltam Informações!.", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
        Return retorno
    End Function

End Class
