' Part of a borderless form for received accounts: it lets the window be dragged by its picture
' box, title label or menu bar, and adds helpers that load payer data, check the user's module
' permission, open a managerial-account lookup dialog and load a chosen account's data. The three
' drag handler pairs share the drag flag and the mousex/mousey offsets. Each helper reports errors
' through a MetroMessageBox kept in frmModalGlobal, and in its Finally block sets its business
' object to Nothing and calls GC.Collect, so loaded results survive only in the form's DataTables.
Option Explicit On

#Region "***** IMPORTS *****"

Imports Key.Entidades
Imports Cadastro.BLL
Imports Key.BLL
Imports System.Data.SqlClient
Imports System.Threading
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports System
Imports RPT.Financeiro.Areceber_1
Imports RPT.Financeiro.Recebidas_1
Imports Financeiro.BLL
Imports System.Windows.Forms.DataVisualization.Charting
Imports Compras.BLL
Imports Solar.Core
Imports VIew.Cadastros
Imports ClosedXML.Excel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel
Imports System.Windows.Forms.DataVisualization
Imports System.Runtime.InteropServices


#End Region
Partial Public Class frmContasRecebidas
    Inherits System.Windows.Forms.Form

    Public WithEvents txtObs As SolarTextBox_

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "PROPRIEDADES"

#End Region
#Region "VARIAVEIS"

    ''' <summary>
    ''' Reused by every helper for its error dialog, and replaced by a new MetroMessageBox each time
    ''' one is shown.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim calcMedia As Double = 0
    Private SomaColunaValor As Double = 0
    Private SomaColunaRecebido As Double = 0
    Private SomaColunaValorAtraso As Double = 0
    Private SomaColunaValoremDia As Double = 0
    Private SomaColunaValoAntecipado As Double = 0
    Private msgLog As String = ""
    Dim campoFiltroRetorno1 As Integer = 2
    Private totalmenteCarregado As Boolean = False
    Dim estornarJurostambem As Boolean = True
#End Region
#Region "PROPRIEDADES LOCAIS"
    ''' <summary>
    ''' Filled by RelacaoContas, and left as Nothing when the lookup returns no table.
    ''' </summary>
    Private dtContas As DataTable = New DataTable
    Private dtRecebidas As DataTable = New DataTable
    ''' <summary>
    ''' Filled by DadosDoSacaco with the payer rows for one client code.
    ''' </summary>
    Private dtSacado As DataTable = New DataTable
    Private dtContaRecebida As DataTable = New DataTable
    Private dtAreceber As DataTable = New DataTable
    Private dtEmpresa As dsRecebidas1.dtEmpresaDataTable = New dsRecebidas1.dtEmpresaDataTable
    Private dtRecebidas1 As dsRecebidas1.dtRecebidas1DataTable = New dsRecebidas1.dtRecebidas1DataTable
    Private dtGrafico As dsRecebidas1.dtGraficoDataTable = New dsRecebidas1.dtGraficoDataTable
    Private dtGraficoTMP As dsRecebidas1.dtGraficoDataTable = New dsRecebidas1.dtGraficoDataTable
    Dim dv As DataView = New DataView
    Dim ds As DataSet = New DataSet

#End Region
#Region "PROPRIEDADES SOLAR"
#End Region
#Region "LOGICA PARA MOVER FORMULÁRIO SEM BORDAS"
    ''' <summary>
    ''' Set on MouseDown and cleared on MouseUp by all three draggable controls, so only a held
    ''' button moves the form.
    ''' </summary>
    Dim drag As Boolean = False

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            ' Subtracts the offset captured on MouseDown so the same point of the form stays under
            ' the cursor: with the cursor at X 500 and Left 300, mousex is 200, and a move to X
            ' 520 gives Left 320.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown

        drag = True
        ' Stores the cursor's distance from the form's top-left corner in screen coordinates,
        ' which MouseMove uses.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag pattern as the picture box, using the same flag and offsets.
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

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown

        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Handles the SolarBarraMenu control despite the handler names, with the same drag logic as
    ''' above.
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

#End Region
#Region "PROPRIEDADES HEADER CHECKBOX"
    Dim headerCheckBox As New CheckBox
#End Region
#Region "MÉTODOS GERAIS"
    ''' <summary>
    ''' Builds a person filter and loads the matching payer rows into dtSacado. The client code is
    ''' set only when it is positive; otherwise the filter objects keep their defaults.
    ''' </summary>
    Public Sub DadosDoSacaco(CClifor As Integer)
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            If Val(CClifor) > 0 Then
                _Pessoa.IdClifor = Val(CClifor)
            End If


            ' All four filter objects must be assigned to the business object before
            ' ObterRelacaoClientes is called, because the query reads them from there.
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' An empty result throws ObterRelacaoClientesExceptions. The first Catch handles
            ' ObterRelacaoContasAReceberExceptions, so this exception reaches the general handler
            ' and is shown under the "Erro Inesperado." title.
            If dtSacado.Rows.Count = 0 Then
                Throw New ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." & vbNewLine & _
                                                         "Contacte o Suporte e informe o problema.")
            End If

        Catch ex As ObterRelacaoContasAReceberExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and on failure; dtSacado keeps whatever the query returned.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            GC.Collect()
        End Try
    End Sub
    Public Sub CentralizaForm()
        ' Centers on the primary screen: a 1080-high screen and a 600-high form give Top
        ' (1080-600)/2 = 240.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    Private Sub Maximizar()
        ' Takes the working-area size of the screen that contains the form's top-left corner, then
        ' moves the form to point (0,0).
        Dim s As Screen = Screen.FromPoint(Me.Location)
        Me.Size = s.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
    Public Sub fade_in()
        ' Opacity steps through 0, 0.5 and 1.0, and the loop stops because 1.5 exceeds 1.1, so the
        ' fade has three refreshes with a 2 ms sleep each.
        For img As Double = 0 To 1.1 Step 0.5
            Me.Opacity = img
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Cleared first, so if the query fails the function returns Nothing rather than an earlier
        ' result.
        permissaoUsuario = Nothing
        Try
            _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
            ' Asks for the logged-in user's permissions on the "FLUXO" module.
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "FLUXO", 0)
        Catch ex As ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function
    Public Sub ChamaFormPesquisaContas(Optional bytOP As Byte = 0)
        Try
            ' The wait notice covers the dialog's construction and is closed before ShowDialog so
            ' it does not stay over the modal window; Finally closes it again in case construction
            ' throws.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            ' Presets the lookup filters to credit, analytic accounts and turns off the bank
            ' option before the dialog opens.
            oFormContas.cboClass.Text = "CRÉDITO"

            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False

            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()

            ' Writes to txtParametro only when the user picked an account with a positive code and
            ' bytOP is 0. The text is the code padded by ZeroFill to width 5, a space, then the
            ' trimmed account name.
            If Val(oFormContas.CCOnta) > 0 Then
                If bytOP = 0 Then
                    txtParametro.Text = (ZeroFill(oFormContas.CCOnta.ToString.Trim, 5) & " " & oFormContas.NCOnta.ToString.Trim)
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
    ''' Loads the managerial account with the given code into dtContas. A non-positive code returns
    ''' at once and leaves dtContas unchanged.
    ''' </summary>
    Public Sub RelacaoContas(CConta As Integer)
        Try
            If Val(CConta) <= 0 Then
                Exit Sub
            End If

            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo

            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "C", "A", "", Nothing, "")

            ' A Nothing result throws so the user sees the fixed account-loading message instead
            ' of the raw exception text.
            If dtContas Is Nothing Then
                Throw New ObterRelacaoContaGerencialExceptions
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", _
                                                            "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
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

#End Region

End Class
