' A borderless lookup window that lists NCM records returned by ObterRelacaoNCMBo.ObterRelacaoNCM
' and hands the chosen record back through the shared fields _NCM and _NNCM. Relaciona turns the
' search text, the NCM/NNCM option and the PIS and COFINS combos into query arguments, then binds
' the resulting table to lstResultado; VerificaDados then updates the status labels. Clicking a
' row or moving through the list with the keys previews the code in txtNCM_; double-click or Enter
' stores the shared fields and closes the form. usuario must be set before the form loads, and
' dtConfigGeral is read on every change to the search text.
Imports Cadastro.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Public Class frmConsultaNCM
    Public dtConfigGeral As DataTable

    Public Shared _looOut As Boolean
    ''' <summary>
    ''' Filled only when a row is confirmed, just before Close, so a caller reads them after the
    ''' form has closed.
    ''' </summary>
    Public Shared _NCM As String
    Public Shared _NNCM As String
    ''' <summary>
    ''' Replaced by a new instance on every query.
    ''' </summary>
    Dim _ObterRelacaoNCM As ObterRelacaoNCMBo
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa

    ''' <summary>
    ''' Reassigned to a new MetroMessageBox each time an error or notice is shown.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Shared by the picture box, label and menu bar handlers, so dragging any of them moves the
    ''' form. mousex and mousey hold the cursor's offset from the form's corner, taken on MouseDown.
    ''' For example, with the cursor at X 500 and Left at 300, mousex is 200, so moving the cursor
    ''' to 520 puts Left at 320.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' For an empty list it shows lblMensagem and hides lblResult, resetting it to the loading
    ''' text. Otherwise it shows the count, e.g. three items give "Foram Encontrados 3
    ''' ,registro(s).".
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
            lblResult.Visible = False
            lblResult.Text = "Aguarde Carregando !!!"
        Else
            lblResult.Visible = True
            lblResult.Text = "Foram Encontrados " & lstResultado.Items.Count & " ,registro(s)."
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' linha is the NCM bound as the list's ValueMember. Val makes it numeric: a negative value
    ''' exits silently, zero shows the no-selection message, and a positive value queries again by
    ''' NCM alone. saltar picks between a preview and a confirm-and-close.
    ''' </summary>
    Sub ObterDadosLinhaSelecionada(ByVal linha As String, Optional ByVal saltar As Boolean = True)
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then Exit Sub
            Select Case Val(linha)
                Case Is > 0
                    Try
                        _ObterRelacaoNCM = New ObterRelacaoNCMBo

                        Dim dtsConsulta As New DataTable

                        dtsConsulta = _ObterRelacaoNCM.ObterRelacaoNCM(linha, "", "", "")

                        ' Only the first returned row is used.
                        If dtsConsulta.Rows.Count > 0 Then
                            txtNCM_.Text = ""

                            If Not saltar Then
                                txtNCM_.Text = dtsConsulta.Rows(0).Item("NCM").ToString.Trim
                            Else
                                _NCM = dtsConsulta.Rows(0).Item("NCM").ToString.Trim
                                _NNCM = dtsConsulta.Rows(0).Item("NNCM").ToString.Trim
                                Me.Close()
                            End If
                        Else
                            ' An empty result is thrown here so the catch below shows the error
                            ' box. Exceptions of other types are not caught here and go back to
                            ' the calling event handler.
                            Throw New ObterRelacaoNCMExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As ObterRelacaoNCMExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do NCM selecionado.", MetroMessageBox.Botoes.btnSim, MetroMessageBox.TipoMsg.msgErro, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Case Else
                    frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", MetroMessageBox.Botoes.btnOk, MetroMessageBox.TipoMsg.msgErro, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
            End Select
        End If
    End Sub

    Sub Relaciona()
        ' Clearing the source first leaves the list empty if the query fails, so VerificaDados
        ' then reports no records.
        lstResultado.DataSource = Nothing
        Try
            Try
                lblResult.Visible = True
                lblResult.Text = "Aguarde Carregando !!!"
                lblResult.Refresh()

                ' Lets the loading label paint before the query blocks the UI thread.
                Application.DoEvents()
                Application.DoEvents()
                Application.DoEvents()

                ' These locals hide the shared _NCM/_NNCM, so a search never changes the value
                ' handed back to the caller.
                Dim _NCM As String = ""
                Dim _NNCM As String = ""
                Dim _PIS As String = ""
                Dim _COFINS As String = ""
                ' The search text goes only into the argument of the checked option; the other
                ' stays empty.
                If optNCM.Checked Then
                    _NCM = txtParametro.Text.Trim
                End If

                If optNNCM.Checked Then
                    _NNCM = txtParametro.Text.Trim
                End If
                ' Only the first two characters of each combo's text are sent as its code.
                If cboCofins_.Text.Trim <> "" Then _COFINS = ExtencaoSolar.Left(cboCofins_.Text.Trim, 2)
                If cboPIS_.Text.Trim <> "" Then _PIS = ExtencaoSolar.Left(cboPIS_.Text.Trim, 2)

                _ObterRelacaoNCM = New ObterRelacaoNCMBo

                Dim dtsConsulta As New DataTable

                dtsConsulta = _ObterRelacaoNCM.ObterRelacaoNCM(_NCM, _NNCM, _PIS, _COFINS)

                ' A Nothing result is turned into the exception caught below, and the list keeps
                ' no data source.
                If dtsConsulta Is Nothing Then Throw New ObterRelacaoNCMExceptions

                lstResultado.DisplayMember = "NNCM"
                lstResultado.ValueMember = "NCM"
                lstResultado.DataSource = dtsConsulta
            Catch ex As ObterRelacaoNCMExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            lblResult.Visible = False
            lblResult.Text = "Aguarde Carregando !!!"
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Operações Internas", ex.Message, MetroMessageBox.Botoes.btnSim, MetroMessageBox.TipoMsg.msgErro, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Down hands focus to the list; Enter confirms the selected row just as a double-click does.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A blank Text means no row is selected, so nothing is looked up. Passing True stores the
    ''' result and closes the form.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim _Valor As String = lstResultado.SelectedValue
            ObterDadosLinhaSelecionada(_Valor, True)
        End If
    End Sub

    ''' <summary>
    ''' SelectedValue is converted to Integer and back to String when passed; False only previews
    ''' the code in txtNCM_.
    ''' </summary>
    Private Sub lstResultado_Click(sender As System.Object, e As System.EventArgs) Handles lstResultado.Click
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim _Valor As Integer = lstResultado.SelectedValue
            ObterDadosLinhaSelecionada(_Valor, False)
        End If
    End Sub

    ''' <summary>
    ''' Handling KeyUp makes the preview follow the highlight as the arrow keys move it.
    ''' </summary>
    Private Sub lstResultado_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyUp
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim _Valor As Integer = lstResultado.SelectedValue
            ObterDadosLinhaSelecionada(_Valor, False)
        End If
    End Sub

    ''' <summary>
    ''' Enter confirms the row. Up on the first row sends focus back to the search box with its text
    ''' selected, so typing replaces it.
    ''' </summary>
    Private Sub lstResultado_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
            Exit Sub
        End If

        If e.KeyCode = Keys.Up Then
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
            Exit Sub
        End If
    End Sub

    Private Sub frmConsultaLocais_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' This runs outside the Try, so a form shown without usuario fails here.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim _Versao As Version
            _Versao = My.Application.Info.Version
            ' Missing company data lands in the Catch, which shows the version alone.
            lblVersao.Text = "Versão:  " & String.Concat(System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString, " - CONECTADO : ", DadosEmpresaLogada.CGC, "-", DadosEmpresaLogada.Fant)
            _Versao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' Both combos start at index 1 before the first load, so that load already filters by
        ' these PIS and COFINS codes.
        cboCofins_.SelectedIndex = 1
        cboPIS_.SelectedIndex = 1

        Relaciona()

        fade_in()

        ' The timer moves focus to the search box after Load has finished.
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Steps i through 0, 0.5 and 1.0 with 2 ms pauses. At 1.5 the loop exits, so the form ends
    ''' fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0.0
        Do
            Opacity = i
            Refresh()
            System.Threading.Thread.Sleep(2)
            i += 0.5
        Loop Until i > 1.1
    End Sub

    ''' <summary>
    ''' One-shot: the timer turns itself off on its first tick.
    ''' </summary>
    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' The minimum search length comes from the Dados column of the dtConfigGeral row with CHAVE =
    ''' 61, and defaults to 0, so every change searches. With Dados 3, "84" does not search, "847"
    ''' does, and clearing the box searches again to reload the full list.
    ''' </summary>
    Private Sub txtParametro_TextChanged(ByVal sender As System.Object, e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim _Inicio As Integer = 0

            Dim filterstring As String = "CHAVE = 61"

            Dim DtvConfigGeral As New DataView(dtConfigGeral)
            DtvConfigGeral.RowFilter = filterstring
            If DtvConfigGeral.Count > 0 Then
                _Inicio = DtvConfigGeral.Item(0).Row("Dados").ToString
            End If

            If txtParametro.Text.Trim.Length >= _Inicio OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            ' Selecting the first item lets Enter confirm it at once. This also runs when no new
            ' search was made.
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterRelacaoNCMExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", MetroMessageBox.Botoes.btnOk, MetroMessageBox.TipoMsg.msgErro, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The combo and option handlers only return focus to the search box; changing them does not
    ''' search.
    ''' </summary>
    Private Sub cboPIS_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPIS_.SelectedIndexChanged
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub cboCofins__SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCofins_.SelectedIndexChanged
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNCM.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNNCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNNCM.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the PIS combo reruns the search with its new code.
    ''' </summary>
    Private Sub cboPIS__Leave(sender As System.Object, e As System.EventArgs) Handles cboPIS_.Leave
        Relaciona()
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Leaving the COFINS combo reruns the search the same way.
    ''' </summary>
    Private Sub cboCofins__Leave(sender As System.Object, e As System.EventArgs) Handles cboCofins_.Leave
        Relaciona()
    End Sub
End Class
