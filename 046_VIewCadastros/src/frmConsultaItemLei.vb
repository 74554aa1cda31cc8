' A borderless lookup form for Item Lei 116/03 entries. Text typed in txtParametro goes to
' Relaciona as either a code or a description filter, depending on the checked option, and the
' rows that ObterItemLeiBo returns fill lstResultado. Choosing a line passes its code to
' ObterDadosLinhaSelecionada, which looks it up again, stores the result in the shared _oItemLei
' and _DescricaoItemLei fields, and hides the form. Load needs usuario and DadosEmpresaLogada, and
' TextChanged needs dtConfigGeral. The picture box, label and menu bar all drag the window through
' the same drag/mousex/mousey state.
Imports System.Data.Sql
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports Key.Entidades
Imports Loguin.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Key.LOG
Imports Cadastro.BLL
Imports Key.BLL

Public Class frmConsultaItemLei
    Private frmModalGlobal As New System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so the chosen code and description outlive the form instance; they are only written
    ''' when a lookup finds a row, so an earlier selection stays until a later one succeeds.
    ''' </summary>
    Public Shared _oItemLei As String
    Public Shared _DescricaoItemLei As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable()

    ' Salvando Log
    Dim msgLog As String = String.Empty
    Dim retorno As Boolean
    Dim _log As KeyLog

    Private _DadosChave As ObterValorChaveConfigBo
    Private _ObterRelacaoItemLei As ObterItemLeiBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo

    'ATRIBUTOS DE CLASSE 
    Public Shared _looOut As Boolean
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String

    ''' <summary>
    ''' Drag state shared by the three MouseDown/MouseMove/MouseUp pairs, so a drag started on one
    ''' control keeps moving the form from the others' handlers.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer


    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's offset from the form corner so MouseMove keeps the grab point fixed:
        ' form Left 100, cursor X 130 gives mousex 30; cursor at 180 then puts Left at 150.
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Shows the "no results" label only while the list is empty; called after every search
    ''' attempt.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Receives the code text taken from a list line; a blank or whitespace-only value does
    ''' nothing.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(linha As String)
        If lstResultado.Items.Count > 0 Then
            If linha.Trim = "" Then Exit Sub
            Select Case linha.Trim
                Case Is = ""
                    frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Case Else
                    Try

                        Dim _CodNUM As String = linha
                        Dim tamanho As Integer = _CodNUM.Length

                        ' Dotless codes get a dot by length: "101" (3 chars) becomes "1.01",
                        ' "1401" (4 chars) becomes "14.01"; other lengths pass through unchanged.
                        ' The length is measured on the untrimmed text.
                        If Not _CodNUM.Trim.Contains(".") Then '' SE NÃO POSSUIR PONTO  .

                            Select Case tamanho
                                Case Is = 3 '' CÓDIGO SEM PONTO
                                    _CodNUM = _CodNUM.Left(1) & "." & _CodNUM.Substring(1, 2)
                                Case Is = 4 '' CÓDIGO SEM PONTO
                                    _CodNUM = _CodNUM.Left(2) & "." & _CodNUM.Substring(2, 2)
                            End Select

                        End If

                        _ObterRelacaoItemLei = New ObterItemLeiBo()
                        Dim dt As New DataTable
                        ' The formatted code goes in as the code argument with an empty
                        ' description, and only the first returned row is used.
                        dt = _ObterRelacaoItemLei.ObterItemLei(_CodNUM, "")
                        If dt.Rows.Count > 0 Then
                            _oItemLei = dt.Rows(0)("ItemLei").ToString.Trim
                            _DescricaoItemLei = dt.Rows(0)("Descricao").ToString.Trim
                            ' Hides rather than closes, leaving the values in the shared fields
                            ' for whoever opened the form.
                            Me.Hide()
                        Else
                            ' An empty result raises ObterItemLeiExceptions so the Catch below
                            ' shows the error dialog; other exception types are not caught here.
                            Throw New ObterItemLeiExceptions("Não encontramos dados para sua solicitação !!!")
                        End If

                    Catch ex As ObterItemLeiExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Item Lei 116/03 selecionado.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Clears the list, then sends the box text as the code argument or the description argument
    ''' according to the checked option, leaving both empty if neither is checked.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.Items.Clear()

        Try
            Try
                Dim _oncm As String = ""
                Dim _oDescricao As String = ""
                Dim _linha As String = ""

                If optncm_tbc.Checked = True Then
                    _oncm = txtParametro.Text.Trim
                End If
                If optdescricao_tbc.Checked = True Then
                    _oDescricao = txtParametro.Text.Trim
                End If

                _ObterRelacaoItemLei = New ObterItemLeiBo()
                Dim Lista As New DataTable

                Lista = _ObterRelacaoItemLei.ObterItemLei(_oncm, _oDescricao)
                ' ObterRelacaoCESTExceptions is not the type the inner Catch handles, so it
                ' reaches the outer Catch and its message is shown; the inner Finally still runs
                ' first.
                If Lista Is Nothing Then
                    Throw New ObterRelacaoCESTExceptions
                End If
                For Each row As DataRow In Lista.Rows
                    ' The code column is padded by FillRight to five characters so the selection
                    ' handlers can recover it with Left(5).
                    _linha = String.Format("{0} {1}", row("ItemLei").ToString.FillRight(5, " "c), row("Descricao").ToString)
                    lstResultado.Items.Add(_linha)
                Next
            Catch ex As ObterRelacaoNCMExceptions
                VerificaDados()
            Finally
                ' Runs after every attempt, successful or not, so the empty-result label always
                ' matches the list.
                VerificaDados()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Itens Lei 116/03.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Down moves into the results; Enter acts on the list's current selection as if it were
    ''' double-clicked.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
            Exit Sub
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            ' The first five characters are the padded code column built in Relaciona, passed on
            ' as text.
            Dim codigo As String = lstResultado.Text.ToString.Left(5)
            ObterDadosLinhaSelecionada(codigo)
        End If

    End Sub

    Private Sub lstResultado_Click(sender As Object, e As EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub

            ' Turns the code column into an Integer and back to text before the lookup; if the
            ' resulting text has no dot, ObterDadosLinhaSelecionada inserts one by length.
            Dim codigo As Integer = CInt(lstResultado.Text.ToString.Left(5))
            ObterDadosLinhaSelecionada(CStr(codigo))
        End If

    End Sub

    ''' <summary>
    ''' Fires on every key release with a selection, arrow keys included, so moving through the list
    ''' looks up the item and hides the form once a lookup succeeds.
    ''' </summary>
    Private Sub lstResultado_KeyUp(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then Exit Sub
            Dim codigo As Integer = CInt(lstResultado.Text.ToString.Left(5))
            ObterDadosLinhaSelecionada(CStr(codigo))
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first item returns focus to the search box with its text selected for
            ' retyping.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub frmConsultaItemLei_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False

        ' usuario is read outside the Try, so it must be set before the form loads; a failure
        ' reading the company data only drops the company part of the version label.
        lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly.GetName.Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        optncm_tbc.Checked = True

        ' Initial listing with the code option checked and an empty parameter.
        Relaciona()

        Call fade_in()

        ' The timer moves focus to the search box once after loading and disables itself on its
        ' first tick.
        tm1.Enabled = True

    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick

        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0 with a 2 ms pause each; the next value, 1.5, exceeds
    ''' 1.1 and ends the loop. The whole fade runs on the UI thread.
    ''' </summary>
    Sub fade_in()
        Dim valor As Double = 0

        Do
            Me.Opacity = valor
            Me.Refresh()
            Threading.Thread.Sleep(2)
            valor += 0.5

        Loop While valor <= 1.1
    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim lenMsg As Integer = 0
            ' The minimum search length comes from the dtConfigGeral row whose CHAVE is 61, in its
            ' Dados column; with no such row lenMsg stays 0 and every change searches.
            Dim _EnderecoDataRow As String = "CHAVE = 61"  ''61 tamanho digitado no Campo para pesquisar
            Dim _dataview As New DataView(dtConfigGeral)
            _dataview.RowFilter = _EnderecoDataRow
            If _dataview.Count > 0 Then
                lenMsg = CInt(_dataview.Item(0).Row("Dados").ToString)
            End If

            ' With Dados "3", typing "1" or "10" does not search but "101" does; emptying the box
            ' always searches again.
            If (txtParametro.Text.Trim.Length >= lenMsg OrElse txtParametro.Text.Trim.Length = 0) Then
                Relaciona()
            End If

            If lstResultado.Items.Count > 0 Then
                ' Preselects the first result so Enter in the search box acts on it.
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros",
                                                 "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim() & vbCrLf &
                                                 "Se o problema persistir." & vbCrLf &
                                                 "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Changing the search option only refocuses the box; the list refreshes on the next text
    ''' change.
    ''' </summary>
    Private Sub optncm_tbc_Click(sender As Object, e As EventArgs) Handles optncm_tbc.Click
        txtParametro.SelectAll()
        txtParametro.Focus()

    End Sub

    Private Sub lstResultado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstResultado.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Closes the form without setting the shared selection fields.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optdescricao_tbc_Click(sender As Object, e As EventArgs) Handles optdescricao_tbc.Click
        txtParametro.SelectAll()
        txtParametro.Focus()

    End Sub
End Class
