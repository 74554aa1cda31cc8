' Implements a borderless lookup window for CEST records that lists matches for a search typed in
' txtParametro and hands the chosen record's legal_tbc value back through _oCest before closing.
' Relaciona queries ObterRelacaoCestBo with the text routed to the code, NCM or description filter
' according to the checked option, and fills lstResultado with one formatted line per row. Typing
' re-runs the search once the text reaches a minimum length read from dtConfigGeral. Double-click
' or Enter parses the leading code from the selected line and passes it to
' ObterDadosLinhaSelecionada, which looks the record up again. The caller must set usuario,
' DadosEmpresaLogada and dtConfigGeral before showing the form.
#Region "Imports"
Imports Microsoft.VisualBasic
Imports Solar.Core
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao
#End Region

Public Class frmConsultaCest

#Region "Declarações"

    Public Shared _looOut As Boolean
    Private msgLog As String = String.Empty
    Private retorno As Boolean
    Private _log As KeyLog
    Private _DadosChave As ObterValorChaveConfigBo
    Private _ObterRelacaoCest As ObterRelacaoCestBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _IncluirCest As AdicionarCestBo
    Private _AlterarCest As AlterarCestBo
    Private _ExcluirCest As ExcluirCestBo
    Private frmModalGlobal As Form = New Form
    ''' <summary>
    ''' Output of the form, set only just before Close when a record is chosen; it stays Nothing if
    ''' the window is closed without a choice.
    ''' </summary>
    Public _oCest As String
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public executavelUninfe As String

#End Region


#Region "Mover"
    ''' <summary>
    ''' Drag state shared by the picture box, the label and the menu bar, so pressing on any of them
    ''' and moving on any of them moves the window.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex, mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False

    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove


        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        drag = True
        ' Stores the cursor's offset from the form's top-left corner; MouseMove subtracts it so
        ' the grabbed point stays under the cursor.
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

#End Region

#Region "Verifica Dados"
    ''' <summary>
    ''' Shows the "no results" label exactly when the list is empty.
    ''' </summary>
    Private Sub VerificaDados()

        If lstResultado.Items.Count = 0 Then
            Me.lblMensagem.Visible = True
        Else
            Me.lblMensagem.Visible = False
        End If
    End Sub
#End Region

#Region "Rotina de Seleção da Linha Selecionada"

    ''' <summary>
    ''' With saltar False the method returns at once, so click and key-up calls do nothing here.
    ''' With True, a code of 0 shows the "select a record" message, and a positive code is fetched
    ''' again by code alone, storing legal_tbc and closing the form.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional ByVal saltar As Boolean = True)
        If Not saltar Then
            Exit Sub
        End If
        If Me.lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If
            Select Case Val(linha)
                Case Is > 0
                    Try
                        Me._ObterRelacaoCest = New ObterRelacaoCestBo()

                        Dim dt As New DataTable
                        dt = Me._ObterRelacaoCest.ObterRelacaoCest(linha, "", "", "")
                        If dt.Rows.Count > 0 Then
                            Me._oCest = dt.Rows(0).Item("legal_tbc").ToString.Trim()
                            If saltar Then
                                Me.Close()
                            End If
                        Else
                            ' Thrown here so an empty lookup lands in the catch below and shows
                            ' the same error dialog as a failed one.
                            Throw New ObterRelacaoCESTExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As ObterRelacaoCESTExceptions
                        Me.frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do CEST selecionado.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try

                Case Else
                    Me.frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
            End Select
        End If
    End Sub

#End Region

#Region "Rotina de Relaciona"

    Public Sub Relaciona()
        Me.lstResultado.Items.Clear()
        Try
            Dim ob As ObterRelacaoNCMExceptions
            Try

                ' All three filters start empty and only the one whose option is checked gets the
                ' text, so an empty search box passes three empty filters to the query.
                Dim legal_tbc As String = ""
                Dim ncm_tbc As String = ""
                Dim descricao_tbc As String = ""
                If Me.optncm_tbc.Checked = True Then
                    ncm_tbc = Me.txtParametro.Text.Trim
                End If
                If Me.optlegal_tbc.Checked Then
                    legal_tbc = Me.txtParametro.Text.Trim
                End If
                If Me.optdescricao_tbc.Checked Then
                    descricao_tbc = Me.txtParametro.Text.Trim
                End If

                Me._ObterRelacaoCest = New ObterRelacaoCestBo
                Dim dtRelaciona As New DataTable
                dtRelaciona = Me._ObterRelacaoCest.ObterRelacaoCest(0, legal_tbc, ncm_tbc, descricao_tbc)

                If dtRelaciona Is Nothing Then
                    Throw New ObterRelacaoCESTExceptions()
                Else

                    For Each r As DataRow In dtRelaciona.Rows
                        ' The selection handlers read the first five characters of an entry as the
                        ' code, so codigo_tbc must fill exactly the first five; an entry starting
                        ' 00012 yields code 12.
                        Dim dadosrelacao As String = String.Format("{0} {1} {2} {3}", ZeroFill(r.Item("codigo_tbc").ToString(), 5), _
                                                                                       ZeroFill(r.Item("legal_tbc").ToString(), 7), _
                                                                                       AlinT(r.Item("ncm_tbc").ToString(), 8), _
                                                                                       r.Item("descricao_tbc").ToString())
                        Me.lstResultado.Items.Add(dadosrelacao)
                    Next
                End If
            Catch ob
                Me.VerificaDados()
            Finally
                Me.VerificaDados()
            End Try
        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro na Consulta de CEST's.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        End Try
    End Sub

#End Region

#Region "Rotinas de Relações"

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            Me.lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts on whatever is selected in the list; TextChanged selects the first
            ' result, so Enter from the box picks the top match.
            Me.lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If Me.lstResultado.Items.Count > 0 Then
            If Me.lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            ' The first five characters of the selected entry are the zero-filled code written by
            ' Relaciona.
            Dim linhaResultado As Integer = CInt(ExtencaoSolar.Left(Me.lstResultado.Text.ToString(), 5))
            ObterDadosLinhaSelecionada(linhaResultado, False)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If Me.lstResultado.Items.Count > 0 Then
            If Me.lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            ' The five-character string is converted to Integer implicitly when passed to the
            ' Integer parameter.
            Dim linhaResultado As String = ExtencaoSolar.Left(Me.lstResultado.Text.ToString(), 5)
            ObterDadosLinhaSelecionada(linhaResultado, True)

        End If
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If Me.lstResultado.Items.Count > 0 Then
            If Me.lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            Dim linhaResultado As Integer = CInt(ExtencaoSolar.Left(Me.lstResultado.Text.ToString(), 5))
            ObterDadosLinhaSelecionada(linhaResultado, False)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If Me.lstResultado.Items.Count > 0 Then

                Me.lstResultado_DoubleClick(Nothing, Nothing)
            End If

        ElseIf e.KeyCode = System.Windows.Forms.Keys.Up Then
            ' Up on the first entry returns focus to the search box with its text selected, so
            ' typing replaces it.
            If Me.lstResultado.SelectedIndex = 0 Then
                Me.txtParametro.Focus()
                Me.txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub frmConsultaVeiculosCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off cross-thread checks for every control in the application, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False
        ' Dereferenced outside any Try, so usuario must be set before the form loads.
        Me.lblUsuario.Text += Me.usuario.NUsuario.ToString()

        ' If the company details cannot be read, the label falls back to showing the version
        ' alone.
        Try
            Dim version = My.Application.Info.Version
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & Me.DadosEmpresaLogada.CGC & "-" & Me.DadosEmpresaLogada.Fant
            version = Nothing
        Catch ex As Exception
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()

        End Try

        Me.Relaciona()
        Me.fade_in()
        ' Focus is set from the timer's first tick instead of here, so it happens after the form
        ' has finished showing; the tick disables the timer, so it runs once.
        Me.tm1.Enabled = True

    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        Me.tm1.Enabled = False
        Me.txtParametro.Focus()
    End Sub

    Sub fade_in()
        Dim sng As Double
        ' Steps through 0, 0.5 and 1.0; the next value, 1.5, exceeds 1.1 and ends the loop,
        ' leaving the form fully opaque.
        For sng = 0 To 1.1 Step 0.5
            Me.Opacity = sng
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next
    End Sub
#End Region

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            ' The minimum search length comes from the configuration row whose CHAVE is 61 and
            ' defaults to 0 when that row is absent, which makes every change search.
            Dim ValordeBusca As Integer = 0
            Dim condicao As String = "CHAVE = 61"
            Dim dv As New DataView(Me.dtConfigGeral)
            dv.RowFilter = condicao
            If dv.Count > 0 Then
                ValordeBusca = (CInt(dv.Item(0).Row("Dados").ToString))
            End If
            ' With a minimum of 3, typing "ab" does not search, "abc" does, and clearing the box
            ' searches again with empty filters.
            If Me.txtParametro.Text.Trim.Length >= ValordeBusca OrElse Me.txtParametro.Text.Trim.Length = 0 Then
                Me.Relaciona()
            End If
            If Me.lstResultado.Items.Count > 0 Then
                Me.lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterOperacoesInternasExceptions
            Me.frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & Me.txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Changing the option only readies the box for new text; the search with the new filter runs
    ''' on the next text change.
    ''' </summary>
    Private Sub optlegal_tbc_Click(sender As Object, e As EventArgs) Handles optlegal_tbc.Click
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub

    Private Sub optncm_tbc_Click(sender As Object, e As EventArgs) Handles optncm_tbc.Click
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optdescricao_tbc_Click(sender As Object, e As EventArgs) Handles optdescricao_tbc.Click
        Me.txtParametro.SelectAll()
        Me.txtParametro.Focus()
    End Sub

End Class
