' Moves the window when the user drags the picture box, a label or the menu bar, checks the local
' registration key against the logged-in company, and loads the product list. DadosChaveLocal
' drives the checks: it reads the key, decrypts its CNPJ, compares it with the company's CGC, then
' stores the decrypted dates in criacaochave and validoAte and calls Vencimentos, which ends the
' process once validoAte has passed. Vencimento repeats the date decryption on the already loaded
' chaveLocal, so it needs DadosChaveLocal to have run first. CarregarProdutos fills dtProdutos and
' dvProdutos through LinhaConexao, which the caller must set first.
Imports SpedPisCofins.TipoFormaPagamento
Imports SpedPisCofins.CCSituacaoDocumento
Imports SpedPisCofins.ICMS.TipoOperacao
Imports System.IO
Imports SpedPisCofins.Utils.Helpers
Imports SpedPisCofins
Imports StringDeConecao
Imports System.Data
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSpedContribuicoes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    ''' <summary>
    ''' Reused for every dialog in the methods below; each error replaces it with a new
    ''' MetroMessageBox shown modally.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    Dim frmModalGlobalImput As Form
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Public executavelUninfe As String

    Public _pathApp As String
    ''' <summary>
    ''' Connection text passed to the product query in CarregarProdutos; empty or Nothing here
    ''' reaches that call unchanged.
    ''' </summary>
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Filled by DadosChaveLocal; its CGC is compared with the CNPJ decrypted from the key.
    ''' </summary>
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public usuario As Loguin.Entidades.Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    Dim LinhaDeConexao As New LinhaDeConexao
    Dim SPED As EFD

    ''' <summary>
    ''' Key record loaded by DadosChaveLocal; Vencimento reads its date fields, so it fails silently
    ''' if called before that load.
    ''' </summary>
    Private chaveLocal As Key.Entidades.UsuarDto
    Private _ObterChaveLocal As Key.BLL.ObterDadosChaveBo

    ''' <summary>
    ''' Shared by all three pairs of mouse handlers, so a drag started on one control keeps working
    ''' while the cursor is over another.
    ''' </summary>
    Private drag As Boolean = False
    ''' <summary>
    ''' Horizontal distance from the form's left edge to the cursor at mouse down; mousey holds the
    ''' vertical distance from the top.
    ''' </summary>
    Private mousex As Int32
    Private mousey As Int32

    Dim dblSomaBasePisGeral As Double = 0
    Dim somaValorCofinsItrens As Double = 0
    Dim somaValorPisItens As Double = 0
    Dim dblSomaBaseCofinsGeral As Double = 0
    Dim dblSomaDebitoPisGeral As Double = 0
    Dim dblSomaDebitoCofinsGeral As Double = 0
    Dim dblDescontoBaseCalculo As Double = 0
    Dim dblBaseDeCalculoIntegral As Double = 0
    Dim dblDevolucoes As Double = 0
    Dim dblDevolucoesBRUTO As Double = 0
    Dim dblBaseDeCalculoDescontada As Double = 0
    Dim somaValorC100 As Double = 0
    Dim somaNaotributado As Double = 0
    Dim _cusuario As Integer = 0
    Dim contaC100 As Integer = 0

    Dim codigoContador As Integer = 0
    Dim crccontador As String = ""
    Dim CPF_Contador As String = ""
    Dim cprContador As String = ""
    Dim filtro As String
    Dim emailContador As String = ""
    Dim Email_Contador As String = ""
    ''' <summary>
    ''' Company CNPJ after PreparaStringNFe, kept for the comparison with the key's CNPJ.
    ''' </summary>
    Dim cgc As String = ""
    Dim caminhoEFD As String = ""
    Dim filtroOut As String = ""
    Dim LinhaConexaoFiliais As String
    Dim informacoesUsuario As New DataTable
    Private _Pessoa As Key.Entidades.Pessoa
    Private _Cliente As Key.Entidades.Cliente
    Private _Funcionario As Key.Entidades.Funcionario
    Private _Fornecedor As Key.Entidades.Fornecedor
    ''' <summary>
    ''' Expiry text decrypted from the key; Vencimentos parses it, so it must hold a date the
    ''' current culture can read.
    ''' </summary>
    Dim validoAte As String = ""
    Dim criacaochave As String = ""

    Dim valorUltimaApuracao As Double = 0
    Dim valorApuracaoaTransportar As Double = 0

    Dim SW As StreamWriter

    Dim docDevInterna As New List(Of String)
    Dim listaProdutos200 As New List(Of String)
    Dim listaEmpresasEFD As New List(Of String)

    Dim dtPessoa As New DataTable
    Dim dtPessoas As New DataTable
    Dim _IncluirKey_SysBo As Key.BLL.IncluirKey_SysBo
    Dim _loguinBo As Loguin.BLL.LoguinBO
    Private ObterDadosEmpresaLogada As Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo
    Private _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Private _ObterRelacaoProdutos As Cadastro.BLL.ObterRelacaoProdutos_2Bo
    Private _ObterRelacaoFatura As Vendas.BLL.ObterRelacaoFaturaBo
    Private _ObterPessoaDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Private _InformacoesUsuario As Loguin.BLL.InformacoesUsuarioLogadoBo
    Private _ObterRelacaoCoi As Cadastro.BLL.ObterOperacoesInternasBo
    Dim dtContador As New DataTable
    Dim dtProdutos As New DataTable
    Dim dtEntradas As New DataTable
    Dim dtSaidas As New DataTable
    Dim dtSaidasS As New DataTable
    Dim dtCOI As New DataTable
    Dim dtProdutosESV As New DataTable
    Dim dv As New DataView
    Dim dvProdutos As New DataView
    Dim dvPessoas As New DataView
    Dim dvEntradas As New DataView
    Dim dvSaidas As New DataView
    Dim dvSaidasS As New DataView
    Dim dvProdutosESV As New DataView
    Dim dsGeneric As New DataSet
    Dim emailUD As EmailUnidanfe.BLL.emailExt




    Dim dtTempSD As New DataTable
    Dim dtTempSDS As New DataTable
    Dim dtTempES As New DataTable

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents NsLabel1 As System.Windows.Forms.Label
    Friend WithEvents SolarPanel2 As Solar.Core.SolarPanel
    Friend WithEvents NsControlButton2 As System.Windows.Forms.Button
    Friend WithEvents NsControlButton1 As System.Windows.Forms.Button
    Friend WithEvents Pb As Solar.Core.ProgressbarWithPercentage
    Friend WithEvents btnTransportador As System.Windows.Forms.Button
    Friend WithEvents btnPbs As System.Windows.Forms.Button
    Friend WithEvents btnParcelamento As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tm1 As System.Windows.Forms.Timer
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvFluxo As System.Windows.Forms.DataGridView
    Friend WithEvents lblUsuario As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' If you’ve moved the mouse on the panel to move the window around, you’ll tell the panel to move the window
        If (drag = True) Then
            ' Subtracting the offset saved on mouse down keeps the same point of the window under
            ' the cursor: with mousex = 30 and the cursor at X = 530, Left becomes 500.
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' If you’ve clicked on the panel to move the window around, you’ll tell the panel to move the window
        drag = True
        ' Saved as cursor minus window position so the move handlers only need to subtract it
        ' back.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If (drag = True) Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If (drag = True) Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Decrypts the creation and expiry dates from chaveLocal and reformats validoAte as a short
    ''' date. Every exception is swallowed, so a failure in CDate can leave criacaochave updated
    ''' while validoAte keeps its earlier value.
    ''' </summary>
    Private Sub Vencimento()

        Try

            If chaveLocal.DCad_Vencimento Is Nothing Then
                Exit Sub
            End If

            While chaveLocal Is Nothing

                Application.DoEvents()

            End While

            criacaochave = DecryptINI(chaveLocal.DCad_Vencimento.ToString.Trim, "SamplePassword")
            validoAte = DecryptINI(chaveLocal.DVenc_Cadastro.ToString.Trim, "SamplePassword")
            ' CDate parses with the current culture, and the short-date format drops any time part
            ' before Vencimentos compares it.
            validoAte = FormatDateTime(CDate(validoAte), DateFormat.ShortDate)


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads the registration key and the logged-in company and stops if their CNPJs differ;
    ''' otherwise stores the key dates and calls Vencimentos. A missing key throws
    ''' ObterDadosChaveExceptions, which the outer handler answers by minimising the window; company
    ''' errors are shown by the inner handlers.
    ''' </summary>
    Sub DadosChaveLocal()

        Dim cnpjD As String = ""
        Try

            chaveLocal = New Key.Entidades.UsuarDto
            _ObterChaveLocal = New Key.BLL.ObterDadosChaveBo
            ' Replaces the empty instance created above; only the result of ObterDadosChave is
            ' used afterwards.
            chaveLocal = _ObterChaveLocal.ObterDadosChave

            If chaveLocal Is Nothing Then
                Throw New Key.BLL.ObterDadosChaveExceptions
            Else
                cnpjD = DecryptINI(chaveLocal._001_CNPJ.Trim, "SamplePassword")

                ' Keys whose Senha_GUI ends in "nw" skip this block; for the rest, when the
                ' decrypted text is neither a valid CNPJ nor a valid CPF, the CNPJ is read again
                ' with DeCriptSenha and that value is used in the comparison below.
                If (ExtencaoSolar.Right(chaveLocal.Senha_GUI.Trim, 2)) <> "nw" Then
                    If Not ValidaCNPJ(cnpjD) Then
                        If Not validaCPF(cnpjD) Then
                            cnpjD = DeCriptSenha(chaveLocal._001_CNPJ.Trim)

                            Dim dvalidoate As String = ""
                            Dim dcriacao As String = ""
                            Dim ultimosdias As String = ""

                            'validacao aqui
                            dcriacao = DecryptINI(chaveLocal.DCad_Vencimento.ToString.Trim, "SamplePassword")
                            ' A creation date that does not decrypt to a date defaults to today;
                            ' an expiry that fails the same way defaults to today plus 30 days.
                            If Not IsDate(dcriacao) Then
                                dcriacao = FormatDateTime(Now, DateFormat.ShortDate)
                            End If

                            dvalidoate = DecryptINI(chaveLocal.DVenc_Cadastro.ToString.Trim, "SamplePassword")
                            If Not IsDate(dvalidoate) Then
                                dvalidoate = FormatDateTime(DateAdd("d", 30, Now), DateFormat.ShortDate)
                            End If

                            ' DateDiff counts whole days, so with both defaults it gives 30; the
                            ' Long result is stored as text in ultimosdias.
                            ultimosdias = DateDiff("d", dcriacao, dvalidoate)
                        End If
                    End If

                End If


            End If


            Try
                'OBTER DADOS DA EMPRESA LOGADA
                DadosEmpresaLogada = New Key.Entidades.Key_Empresa
                ObterDadosEmpresaLogada = New Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo
                DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")


                If DadosEmpresaLogada IsNot Nothing Then
                    ' The company CGC is normalised by PreparaStringNFe before both sides are
                    ' trimmed and compared with cnpjD.
                    cgc = PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True)

                    'checa se o cnpj da empresa logada é o mesmo que esta na key
                    If cgc.Trim <> cnpjD.Trim Then

                        frmModalGlobal = New MetroMessageBox("Erro!", "O CNPJ DE SUA CHAVE DE REGISTRO NÃO CONFERE COM O CNPJ BASE DA EMPRESA LOGADA." & ControlChars.NewLine &
                                                                        "Contacte o suporte e informe o problema.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        ' Returning here skips Vencimentos but still runs both Finally blocks, so
                        ' the wait indicator is closed.
                        Return

                    End If

                    Try

                    Catch ex As Exception
                        Wait.BLL.Wait.Close()
                    Finally
                        Wait.BLL.Wait.Close()
                    End Try

                    'VERIFICAR VENCIMENTOS
                    If chaveLocal.DCad_Vencimento Is Nothing Then
                        Exit Sub
                    End If

                    While chaveLocal Is Nothing

                        Application.DoEvents()

                    End While

                    ' Unlike Vencimento, validoAte is not reformatted here; Vencimentos parses the
                    ' decrypted text as it is.
                    criacaochave = DecryptINI(chaveLocal.DCad_Vencimento.ToString.Trim, "SamplePassword")
                    validoAte = DecryptINI(chaveLocal.DVenc_Cadastro.ToString.Trim, "SamplePassword")

                    Vencimentos()
                Else
                    ' A missing company record is raised as a plain Exception, so the
                    ' System.Exception handler below shows this text.
                    Throw New Exception("O CNPJ DE SUA CHAVE DE REGISTRO NÃO CONFERE COM O CNPJ BASE DA EMPRESA LOGADA." & ControlChars.NewLine &
                                                                        "Contacte o suporte e informe o problema.")
                End If


            Catch ex As Key.EmpresaBLL.ObterDadosEmpresaConectadaExceptions
                ' This handler is listed before the generic one because VB takes the first Catch
                ' whose type matches.
                frmModalGlobal = New MetroMessageBox("ERRO KEY_EMPRESA", "Não foi possível encontrar dados de sua empresa na tabela correspondente.", MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As System.Exception
                frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                Wait.BLL.Wait.Close()
            End Try

        Catch ex As Key.BLL.ObterDadosChaveExceptions
            ' A missing key produces no message; the form is only minimised.
            WindowState = FormWindowState.Minimized
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro!", ex.Message, MetroMessageBox.TipoImagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The inner Finally has already called Close on most paths, so Close runs more than
            ' once in one call of this method.
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Compares only the date parts of today and validoAte. Before or on the expiry day nothing
    ''' happens; from the next day on, End stops the whole process at once. If validoAte is empty or
    ''' not parseable, the Catch also ends the process, so this must only run after validoAte has
    ''' been filled.
    ''' </summary>
    Public Sub Vencimentos()
        Try
            If System.DateTime.Compare(DateValue(System.DateTime.Now), DateValue(Convert.ToDateTime(validoAte.Trim))) < 0 Then
            ElseIf System.DateTime.Compare(DateValue(DateTime.Now), DateValue(Convert.ToDateTime(validoAte.Trim))) > 0 Then
                End
            End If
        Catch ex As Exception
            End
        End Try
    End Sub

    Public Sub CarregarProdutos()

        Try

            _ObterRelacaoProdutos = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            ' Passes the connection plus empty strings, zeros, Nothing and two True flags as
            ' positional filters; the meaning of each position is defined by ObterRelacaoProdutos.
            dtProdutos = _ObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", 0, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            ' The view is rebuilt over the new table so that it reflects the latest load rather
            ' than the previous one.
            dvProdutos = New DataView(dtProdutos)


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.TipoImagem.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs whether or not the load succeeded; on failure dtProdutos and dvProdutos keep
            ' their previous contents.
            _ObterRelacaoProdutos = Nothing
        End Try
    End Sub
End Class
