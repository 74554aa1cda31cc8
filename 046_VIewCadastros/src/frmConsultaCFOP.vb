Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Loguin.Entidades
Imports Key.Entidades
Imports Key.BLL

Public Class frmConsultaCFOP

    Public Shared _looOut As Boolean
    Private msgLog As String = String.Empty
#Region "[ VARIAVEIS GLOBAIS ]"
    Private retorno As Boolean
    Private _log As Key.LOG.KeyLog
    Private _DadosChave As ObterValorChaveConfigBo
    Private _ObterRelacaoCFOP As Cadastro.BLL.ObterRelacaoCFOPBo
    Private _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Private frmModalGlobal As New Form
    Public Shared _CCFOP As String
    Public Shared _NCFOP As String
    Public Shared Tipo As String
#End Region


#Region "Acesso Remoto"
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
#End Region

    Private Sub PictureBox1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's corner. For example, with the cursor at 500
        ' and the form's left edge at 300 the offset is 200, so moving the cursor to 600 puts the
        ' form at 400. The title bar, the icon and the label all share this one drag state.
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer, Optional ByVal saltar As Boolean = True)
        ' With saltar False the method returns at once. Single clicks and KeyUp therefore never
        ' query the database. Only double-click or Enter looks up the code and closes the dialog.
        If saltar = False Then Exit Sub
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If
            Dim Cod_Oco_Cidade As String = linha
            If Val(Cod_Oco_Cidade) > 0 Then
                Try
                    _ObterRelacaoCFOP = New Cadastro.BLL.ObterRelacaoCFOPBo
                    Dim dt = New DataTable
                    ' Looks up by code alone: the description and type filters are passed empty.
                    dt = _ObterRelacaoCFOP.ObterRelacaoCFOP(Cod_Oco_Cidade, "", "")

                    If dt.Rows.Count > 0 Then
                        ' Results are kept in Shared fields because the caller reads them after
                        ' this form has closed. This form assigns them only after a successful
                        ' lookup, so closing without choosing leaves the earlier values.
                        _CCFOP = dt.Rows(0).Item("CCFOP").ToString.Trim
                        _NCFOP = dt.Rows(0).Item("NCFOP").ToString.Trim
                        If saltar Then
                            Me.Close()
                        End If
                    Else
                        ' An empty result is raised as an exception so that the catch below shows
                        ' the error dialog.
                        Throw New Cadastro.BLL.ObterRelacaoCFOPExceptions("Não encontramos dados para sua solicitação !!!")
                    End If
                Catch ex As Cadastro.BLL.ObterRelacaoCFOPExceptions
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do CFOP selecionado.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ' A code of zero means no usable code was cut from the row.
                frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub

    Public Sub Relaciona()
        ' The list is cleared before querying, so a failed query never leaves stale results on
        ' screen.
        lstResultado.Items.Clear()
        Try
            Try


                Dim pCCFOP As String = ""
                Dim pNCFOP As String = ""
                ' Only the filter matching the chosen option is filled, so the query searches
                ' either by code or by description, never both.
                If optCCFOP.Checked = True Then
                    pCCFOP = txtParametro.Text.Trim
                End If
                If optNCFOP.Checked = True Then
                    pNCFOP = txtParametro.Text.Trim
                End If

                _ObterRelacaoCFOP = New Cadastro.BLL.ObterRelacaoCFOPBo
                Dim dt = New DataTable
                dt = _ObterRelacaoCFOP.ObterRelacaoCFOP(pCCFOP, pNCFOP, Tipo)

                ' A missing table is treated like an empty result. The inner catch and the finally
                ' both update the "no record" message, and any other exception reaches the outer
                ' catch.
                If dt Is Nothing Then Throw New Cadastro.BLL.ObterRelacaoCFOPExceptions

                For Each row As DataRow In dt.Rows
                    ' The code is zero-filled to four digits so that every row starts with a
                    ' fixed-width code. The selection handlers cut the first five characters, so
                    ' changing this layout breaks the lookup.
                    Dim Linha As String = String.Format("{0} {1}", ZeroFill(row.Item("CCFOP").ToString, 4), row.Item("NCFOP").ToString)
                    lstResultado.Items.Add(Linha)
                Next
            Catch ex As Cadastro.BLL.ObterRelacaoCFOPExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de CFOP's.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As System.EventArgs) Handles lstResultado.DoubleClick
        Dim Linha As String

        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            ' Takes the first five characters of the row, which Relaciona builds as a four-digit
            ' zero-filled code plus a space. For example, "5102 Venda..." gives "5102 ", and
            ' converting it gives 5102.
            Linha = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(Linha, True)
        End If
    End Sub

    Private Sub lstResultado_Click(sender As Object, e As System.EventArgs) Handles lstResultado.Click
        Dim Linha As Integer

        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            Linha = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(Linha, False)
        End If
    End Sub

    Private Sub lstResultado_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyUp
        Dim Linha As Integer

        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.ToString = "" Then
                Exit Sub
            End If
            Linha = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            ObterDadosLinhaSelecionada(Linha, False)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Pressing Up on the first row returns focus to the search box and selects its text
            ' for retyping.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub frmConsultaCFOP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        ' usuario must be set before the form loads, because this line runs outside the Try block.
        ' A missing company only drops the company details from the version label.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim v As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - " & "CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            v = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        Call Relaciona()
        ' The form starts at opacity 0. With step 0.5 the loop sets 0, 0.5 and 1.0, then stops at
        ' 1.5 because that exceeds 1.1.
        fade_in()
        tm1.Enabled = True
    End Sub

    Private Sub tm1_Tick_1(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' The timer switches itself off, so focus is set only once, on its first tick after Load.
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    Public Sub fade_in()
        Dim at As Double
        For at = 0 To 1.1 Step 0.5
            Me.Opacity = at
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
        Next
    End Sub
    Private Sub txtParametro_TextChanged(sender As Object, e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim sinal As Integer = 0
            Dim filtro = "CHAVE = 61"
            ' Config row CHAVE = 61 holds the minimum number of characters before searching. With
            ' no such row the minimum stays 0, and every keystroke runs a search.
            Dim dt As New DataView(dtConfigGeral)
            dt.RowFilter = filtro
            If dt.Count > 0 Then
                sinal = dt.Item(0).Row("Dados").ToString
            End If
            ' Empty text always refreshes, so clearing the box brings back the unfiltered list.
            If txtParametro.Text.Trim.Length >= sinal OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            If lstResultado.Items.Count > 0 Then
                ' The first row is preselected so that Enter in the search box picks it through
                ' the double-click path.
                lstResultado.SetSelected(0, True)
            End If

        Catch ex As Cadastro.BLL.ObterRelacaoCFOPExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub optCCFOP_Click(sender As Object, e As System.EventArgs) Handles optCCFOP.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub lstResultado_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstResultado.SelectedIndexChanged

    End Sub

    Private Sub optNCFOP_Click(sender As System.Object, e As System.EventArgs) Handles optNCFOP.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
End Class
