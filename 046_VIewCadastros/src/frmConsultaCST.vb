' Provides a lookup window for tax situation codes. On load it lists the codes returned for the
' search box contents, and it refreshes that list as the user types. On Enter or double-click it
' fetches the chosen record through ObterRelacaoCSTBo. The chosen values are written to Shared
' fields just before the form closes, so the caller reads them after the dialog ends. The caller
' sets usuario, DadosEmpresaLogada and dtConfigGeral, and also _UF when observations are wanted,
' before showing the form; the borderless window is dragged through three controls that share one
' drag state.
Imports Key.Entidades
Imports Key.BLL
Imports Cadastro.BLL
Imports Wait.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports Loguin.Entidades


Public Class frmConsultaCST

    ''' <summary>
    ''' Configuration rows searched by CHAVE; the row with CHAVE 61 gives, in its Dados column, the
    ''' minimum search length used by txtParametro_TextChanged.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public Shared _looOut As Boolean
    ''' <summary>
    ''' CST, NST and the two observation fields are Shared results filled by
    ''' ObterDadosLinhaSelecionada just before the form closes; being Shared, they keep their last
    ''' values across instances.
    ''' </summary>
    Public Shared CST As String
    Public Shared NST As String
    Public Shared _obsSt1 As String
    Public Shared _obsSt2 As String
    ''' <summary>
    ''' State code that selects which observation columns are read; when it is Nothing or blank,
    ''' _obsSt1 and _obsSt2 are left untouched.
    ''' </summary>
    Public Shared _UF As String

    Dim _RelacaoCST As ObterRelacaoCSTBo
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Dim frmModalGlobal As New Form()
    ''' <summary>
    ''' Drag state shared by the PictureBox1, NsLabel1 and SolarBarraMenu handlers; pressing any of
    ''' them and moving over the same control moves the form.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's corner. With the form at Left 100 and the cursor
    ''' at X 150, mousex is 50, and a later move to X 300 puts Left at 250.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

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
    ''' Looks up the full record for a code taken from the list and, when it is found, fills the
    ''' Shared results and closes the form; an empty list or a blank code does nothing.
    ''' </summary>
    Sub ObterDadosLinhaSelecionada(ByVal linha As String)

        If lstResultado.Items.Count > 0 Then
            If Trim(linha) = "" Then
                Exit Sub
            End If

            Dim cNconta As String = linha

            Select Case Trim(cNconta)
                Case Is <> ""
                    Try
                        _RelacaoCST = New ObterRelacaoCSTBo
                        Dim _dt As New DataTable
                        ' The code goes in the first argument and the second is left empty, the
                        ' same slot Relaciona fills when optCCoi is checked.
                        _dt = _RelacaoCST.ObterRelacaoCST(cNconta, "")

                        If _dt.Rows.Count > 0 Then

                            ' The code is stored left-padded to three digits, so "10" becomes
                            ' "010".
                            CST = _dt.Rows(0).Item("CST").ToString.Trim.PadLeft(3, "0"c)
                            NST = _dt.Rows(0).Item("NST").ToString.Trim
                            If Not _UF Is Nothing Then
                                If _UF.Trim <> "" Then
                                    ' Column names are built from the state, so with _UF "SP" the
                                    ' columns read are SP_OBS1 and SP_OBS2, and the result table
                                    ' must contain them.
                                    _obsSt1 = _dt.Rows(0).Item(_UF & "_OBS1").ToString.Trim
                                    _obsSt2 = _dt.Rows(0).Item(_UF & "_OBS2").ToString.Trim
                                End If
                            End If

                            Me.Close()

                        Else
                            ' Thrown and caught just below, so a missing record shows an error box
                            ' and leaves the form open for another choice.
                            Throw New ObterRelacaoCSTExceptions("Não encontramos dados para sua solicitação !!!")
                        End If
                    Catch ex As ObterRelacaoCSTExceptions
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro da Situação Tributária selecionada.", 2, Solar.Core.MetroMessageBoxButtons.btnOK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Case Else
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", 6, Solar.Core.MetroMessageBoxButtons.btnOK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
            End Select

        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the list from the search box. The checked option decides whether the text is sent
    ''' as the first argument (optCCoi) or the second (optNCoi) of ObterRelacaoCST, and each row
    ''' becomes a "code - name" line.
    ''' </summary>
    Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            Try

                Dim cNconta As String = ""
                Dim cCODconta As String = ""

                If Me.optCCoi.Checked = True Then
                    cCODconta = Trim(Me.txtParametro.Text.Trim)
                End If

                If Me.optNCoi.Checked = True Then
                    cNconta = Me.txtParametro.Text.Trim
                End If

                _RelacaoCST = New ObterRelacaoCSTBo
                Dim _dt As New DataTable
                _dt = _RelacaoCST.ObterRelacaoCST(cCODconta, cNconta)

                If _dt Is Nothing Then
                    Throw New ObterRelacaoCSTExceptions
                Else
                    ' Each line starts with the code, which lstResultado_DoubleClick relies on
                    ' when it takes the first three characters back as the code.
                    For Each Row As DataRow In _dt.Rows
                        Dim _prodFrm As String = String.Format("{0} - {1}",
                                                              ExtencaoSolar.ZeroFill(Row("CST").ToString, 3),
                                                              ExtencaoSolar.AlinT(Row("NST").ToString, 60))
                        Me.lstResultado.Items.Add(_prodFrm)
                    Next
                End If

            Catch Exx As ObterRelacaoContaGerencialExceptions
                VerificaDados()
            Finally
                ' Runs whether or not the lookup succeeds, so the empty-result label tracks the
                ' list after every lookup.
                VerificaDados()
            End Try

        Catch ex As Exception
            ' Any other exception is reported with its own message.
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Consulta de Situações Tributárias", ex.Message, 2, Solar.Core.MetroMessageBoxButtons.btnOK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf (e.KeyCode = Keys.Return) Then
            ' Enter acts like a double-click on the current list item, which TextChanged
            ' preselects as the first row.
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            Dim _cConta As String = ExtencaoSolar.Left(lstResultado.Text.ToString, 3)
            ObterDadosLinhaSelecionada(_cConta)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf (e.KeyCode = Keys.Up) Then
            ' Up on the first row hands focus back to the search box with its text selected for
            ' retyping.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub frmConsultaLocais_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' usuario must be set before the form loads, because this line sits outside the Try.
        lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim _version As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            _version = Nothing

        Catch ex As Exception
            ' If reading the company fields fails, for example when DadosEmpresaLogada is Nothing,
            ' only the version is shown.
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        fade_in()
        Relaciona()
        ' The timer moves focus to the search box on its first tick and then switches itself off,
        ' so focus is set after loading has finished.
        tm1.Enabled = True
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' Raises opacity in steps of 0.5 from 0. The loop runs with 0, 0.5 and 1.0 and stops when i
    ''' reaches 1.5, sleeping 2 ms after each refresh.
    ''' </summary>
    Sub fade_in()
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
            Dim _cParamentroMinimo As Integer = 0
            Dim _dv As DataView
            Dim _filter As String = "CHAVE = 61"
            _dv = New DataView(dtConfigGeral)
            _dv.RowFilter = _filter

            ' Without a CHAVE 61 row the minimum stays 0, so every change refreshes the list.
            If _dv.Count > 0 Then _cParamentroMinimo = CInt(_dv.Item(0).Row("Dados").ToString)

            ' With a minimum of 3, typing "01" leaves the list as it was, "010" refreshes it, and
            ' clearing the box refreshes it with an empty parameter.
            If txtParametro.Text.Trim.Length >= _cParamentroMinimo OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

            If lstResultado.Items.Count > 0 Then
                ' Preselecting the first row gives Enter in the search box an item to act on.
                lstResultado.SetSelected(0, True)
            End If

        Catch Exx As ObterRelacaoCSTExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros",
                                                            "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine _
                                                            & txtParametro.Text.Trim & vbNewLine _
                                                            & "Se o problema persistir." & vbNewLine _
                                                            & "Informe ao Suporte.",
                                                            6, Solar.Core.MetroMessageBoxButtons.btnOK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub optNCoi_Click(sender As Object, e As EventArgs) Handles optNCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub


    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        ' Closes without touching the Shared result fields.
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Both search options only return focus to the search box; the checked option is read the next
    ''' time Relaciona runs.
    ''' </summary>
    Private Sub optCCoi_Click(sender As Object, e As EventArgs) Handles optCCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

End Class
