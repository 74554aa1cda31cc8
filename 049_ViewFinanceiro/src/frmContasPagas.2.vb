' Windows form code for listing paid accounts. The window has no title bar, so the picture box,
' the label and the menu bar each drag it using the shared drag flag and cursor offsets. The
' helper methods load the payer record, check the user's permission for the "FLUXO" module, open a
' ledger-account search dialog, and load a chosen ledger account into dtContas. Each helper builds
' its BLL object on demand and releases it in a Finally block, followed by GC.Collect. Failures
' are shown through the single reusable frmModalGlobal message box.
Imports Solar
Imports Key.Entidades
Imports CadstrosBLL = Cadastro.BLL
Imports PessoasEntidades = Key.Entidades
Imports System.Data.SqlClient
Imports FinanceiroBLL = Financeiro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.Log
Imports RPT.Financeiro.Pagas_1
Imports WaitBLL = Wait.BLL

Partial Public Class frmContasPagas
    Inherits System.Windows.Forms.Form

    Public WithEvents txtObs As Solar.Core.SolarTextBox_

    ''' <summary>
    ''' Reused for every error dialog. Each handler assigns a new MetroMessageBox here and then
    ''' calls ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim calcMedia As Double = 0
    Dim SomaColunaValor As Double = 0
    Dim SomaColunaRecebido As Double = 0
    Dim SomaColunaValorAtraso As Double = 0
    Dim SomaColunaValoremDia As Double = 0
    Dim SomaColunaValoAntecipado As Double = 0
    Dim msgLog As String = ""
    Dim campoFiltroRetorno1 As Int32 = 2
    Dim totalmenteCarregado As Boolean = False
    ''' <summary>
    ''' Replaced by the BLL result in RelacaoContas, but only when a positive account code is given.
    ''' </summary>
    Dim dtContas As DataTable = New DataTable()
    Dim dtRecebidas As DataTable = New DataTable()
    ''' <summary>
    ''' Overwritten by DadosDoSacaco with the client rows it finds for the requested id.
    ''' </summary>
    Dim dtSacado As DataTable = New DataTable()
    Dim dtContaRecebida As DataTable = New DataTable()
    Dim dtAreceber As DataTable = New DataTable()
    Dim dtEmpresa As New dsPagas.dtEmpresaDataTable()
    Dim dtParametros As New dsPagas.dtParametrosDataTable()

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Releasing the mouse ends dragging, so later MouseMove events no longer move the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the form only while drag is set, keeping the cursor at the grab offset. For example,
    ''' with mousex 200, a cursor X of 650 gives Left 450.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records where the cursor sits relative to the form's corner. For example, a cursor at X 500
    ''' with Left at 300 stores mousex 200.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The label uses the same drag fields as the picture box, so a drag may start on one control
    ''' and continue on another.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Captures the grab offset exactly as the picture box handler does.
    ''' </summary>
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The menu bar handlers follow the same down/move/up protocol on the shared fields.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag from the menu bar by storing the cursor offset from the form's top-left
    ''' corner.
    ''' </summary>
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub
    Dim ds As New DataSet
    Dim dv As New DataView()
    ''' <summary>
    ''' Builds empty person, client, employee and supplier entities for the relationship BLL,
    ''' filtered only by IdClifor. The query result replaces dtSacado.
    ''' </summary>
    Public Sub DadosDoSacaco(ByVal CClifor As Integer)
        Try
            Try
                _ObterRelacaoPessoas = New CadstrosBLL.ObterRelacaoClientesBo
                _Pessoa = New Key.Entidades.Pessoa
                _Cliente = New Key.Entidades.Cliente
                _Funcionario = New Key.Entidades.Funcionario
                _Fornecedor = New Key.Entidades.Fornecedor
                ' The id is assigned only when positive. Zero or a negative value leaves the
                ' entity's id at its default.
                If Val(CClifor) > 0 Then _Pessoa.IdClifor = CInt(Val(CClifor))
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor
                dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                ' An empty result raises an exception. That exception reaches the outer handler,
                ' which shows its message under "Erro Inesperado."
                If dtSacado.Rows.Count = 0 Then
                    Throw New CadstrosBLL.ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbNewLine &
                                                                                   "Contacte o Suporte e informe o problema.")
                End If
            Catch obterRelacaoExceptions As FinanceiroBLL.ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Sacado / Pagador",
                obterRelacaoExceptions.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.",
            ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike, dropping every BLL and entity reference before
            ' forcing a collection.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Centres the form on the primary screen. For example, a 1080-pixel-high screen and a
    ''' 600-pixel form give Top = 240.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = ((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = ((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)

    End Sub

    ''' <summary>
    ''' Sizes the form to the working area of the screen that contains its top-left corner, then
    ''' moves it to the origin.
    ''' </summary>
    Private Sub Maximizar()
        Dim screen1 As Screen = Screen.FromPoint(Me.Location)
        Me.Size = screen1.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0 with a 2 ms pause and a repaint after each step. When t
    ''' reaches 1.5 the loop ends, so there are three steps in total.
    ''' </summary>
    Public Sub fade_in()
        Dim t As Double = 0.0
        Do
            Me.Opacity = t
            Me.Refresh()
            Threading.Thread.Sleep(2)
            t += 0.5
        Loop While (t <= 1.1)
    End Sub

    ''' <summary>
    ''' Clears permissaoUsuario first, so a failed query returns Nothing instead of an earlier
    ''' user's permissions.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
                ' Looks up the logged-in user's rights for the "FLUXO" module.
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "FLUXO", 0)
            Catch ObterPermissoesExceptions As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta",
   "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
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
    ''' Opens the ledger-account search dialog preset to debit and analytic accounts. If the user
    ''' picks an account and bytOP is 0, the choice is written into txtParametro.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas(Optional ByVal bytOP As Byte = 0)
        Try
            WaitBLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New View.Cadastros.frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormContas.cboClass.Text = "DÉBITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            ' The wait screen closes before the modal dialog opens so it does not stay over the
            ' dialog. The Finally block closes it again in case an exception occurs before this
            ' point.
            WaitBLL.Wait.Close()
            oFormContas.ShowDialog()
            If Val(oFormContas.CCOnta) > 0 Then
                If bytOP = 0 Then
                    ' The code is zero-filled to five digits and followed by the account name. For
                    ' example, account 42 named ALUGUEL becomes "00042 ALUGUEL".
                    txtParametro.Text = ExtencaoSolar.ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString.Trim

                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                        ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            WaitBLL.Wait.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Queries only for a positive account code, passing "D" and "A" together with the code. A
    ''' Nothing result is turned into the ledger-specific exception so the user sees the tailored
    ''' message.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)
        Try
            If Val(CConta) > 0 Then
                _ObterRelacaoContas = New Cadastro.BLL.ObterRelacaoContaGerencialBo
                dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "D", "A", "", Nothing, "")
                If dtContas Is Nothing Then
                    Throw New Cadastro.BLL.ObterRelacaoContaGerencialExceptions
                End If
            End If
        Catch obterRelacaoContaGerencialExceptions As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros " &
                                                                                                                                                                     "dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.",
                          ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all three pairs of mouse handlers. It is true only between a MouseDown and the
    ''' next MouseUp.
    ''' </summary>
    Dim drag As Boolean = False
    Dim headerCheckBox As New CheckBox()

End Class
