' Implements a borderless lookup window for third-party cheques: the user picks a search field
' with one of the option controls, types into txtParametro, and each qualifying keystroke re-runs
' Relaciona, which sends the text to ObterRelacaoChequesBo and binds the returned table to
' dgvFolhas. dtNCM holds the latest result and is shared by the query, selection and keyboard
' handlers. Picking a row by double click or Enter queries again by that row's id, copies the
' result into the public dtCheque and hides the form. The caller must fill usuario and
' dtConfigGeral before the form loads.
Imports Solar.Core
Imports System.Windows.Forms

Public Class frmConsultaChequesTerceiros

    ''' <summary>
    ''' Reused for every error dialog; each failure replaces it with a new MetroMessageBox before
    ''' showing it modally.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Public _looOut As Boolean
    Dim msgLog As String = String.Empty
    Dim retorno As Boolean
    Dim _log As Key.LOG.KeyLog
    Private _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Private _ObterRelacaoChequesBo As Cadastro.BLL.ObterRelacaoChequesBo

    ''' <summary>
    ''' Latest table returned by Relaciona; the grid is bound to it and dgvFolhas_CellDoubleClick
    ''' reads it right after requerying by id.
    ''' </summary>
    Dim dtNCM As New DataTable
    Public _cheque As String
    ''' <summary>
    ''' Filled only when a row is picked and its id query returns at least one row.
    ''' </summary>
    Public dtCheque As New DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    ''' <summary>
    ''' Drag state shared by the PictureBox1, NsLabel1 and SolarBarraMenu handlers, so pressing on
    ''' any of them moves the window.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

#Region "Metodos Gerais"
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
        ' Stores the cursor's offset from the form's corner. With the cursor at X 500 and the
        ' form's Left at 300, mousex is 200; moving the cursor to 550 then puts Left at 350.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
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
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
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
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''verifica se ouve dados para mostrar no dgv
    Private Sub VerificaDados()
        '' aqui as consultas vão no datagrid dgvFolhas
        If dgvFolhas.Rows.Count = 0 Then
            ' Shows the empty-result message whenever the grid has no rows; it is called before
            ' and after each query so the label matches the current binding.
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    Private Sub PFormataGridView()
        With dgvFolhas
            ' With auto-generation off, only the columns defined on the grid are shown, and each
            ' must be bound to a column of the query result.
            .AutoGenerateColumns = False
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption

            .GridColor = Color.Silver

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    Sub fade_in()
        ' Opacity steps by 0.5, so the form is drawn at 0, 0.5 and 1.0; at 1.5 the loop ends
        ' because it exceeds 1.1.
        Dim opacidade As Double = 0
        Do
            Me.Opacity = opacidade
            Me.Refresh()
            Threading.Thread.Sleep(2)
            opacidade = opacidade + 0.5
        Loop Until opacidade > 1.1
    End Sub

    ''' <summary>
    ''' Runs the cheque query using the filter chosen by the option controls; a nonzero id is passed
    ''' through to the business layer so a single cheque can be fetched.
    ''' </summary>
    Sub Relaciona(Optional id As Integer = 0)
        Try
            Dim NBanco As String = "", Conta As String = "", Port As String = "", Obs As String = "",
                Emit As String = "", Valor As Double = 0, Agencia As String = "", Dest As String = "", Doc As String = ""
            ' Each checked option copies the trimmed text into its own argument; arguments of
            ' unchecked options stay empty, or 0 for Valor.
            If optNBanco.Checked = True Then
                NBanco = txtParametro.Text.Trim
            End If
            If optConta.Checked = True Then
                Conta = txtParametro.Text.Trim
            End If
            If optPortador.Checked = True Then
                Port = txtParametro.Text.Trim
            End If
            If optDest.Checked = True Then
                Dest = txtParametro.Text.Trim
            End If
            If optAgencia.Checked = True Then
                Agencia = txtParametro.Text.Trim
            End If

            If optValor.Checked = True Then
                If IsNumeric(txtParametro.Text.Trim) Then
                    Valor = CDbl(txtParametro.Text.Trim)
                Else
                    Valor = 0
                    ' Clearing the box raises txtParametro_TextChanged, which calls Relaciona
                    ' again with empty text.
                    txtParametro.Text = ""
                End If
            End If
            If optDoc.Checked = True Then
                Doc = txtParametro.Text.Trim
            End If
            If optEmitente.Checked = True Then
                Emit = txtParametro.Text.Trim
            End If
            If optObs.Checked = True Then
                Obs = txtParametro.Text.Trim
            End If

            _ObterRelacaoChequesBo = New Cadastro.BLL.ObterRelacaoChequesBo
            ' The grid is bound to an empty table and the label refreshed before the query, so old
            ' rows are not shown while it runs.
            dtNCM = New DataTable

            dgvFolhas.DataSource = dtNCM
            VerificaDados()

            ' Only the sort or date key "DVenc", the chosen filters and id carry values; every
            ' other argument is Nothing or empty.
            dtNCM = _ObterRelacaoChequesBo.ObterRelacaoCheques(NBanco, Doc, Agencia, Port, Conta, Valor, Dest, Nothing, "DVenc", Nothing, Nothing, Obs, Emit, id, "", Nothing)

            ' A Nothing result is turned into an exception instead of being bound to the grid.
            If dtNCM Is Nothing Then
                Throw New Cadastro.BLL.ObterRelacaoANPExceptions()
            End If
            dgvFolhas.DataSource = dtNCM

        Catch ex As Cadastro.BLL.ObterRelacaoNCMExceptions
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Cheques de TErceiros", ex.Message,
                                                    MetroMessageBox.Tipo.ERRO, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike, so lblMensagem always reflects the final grid
            ' content.
            VerificaDados()
        End Try
    End Sub

    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            dgvFolhas.Focus()
            Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
            If dgvFolhas.Rows.Count > 0 Then
                ' Enter in the search box acts like a double click on row 0, column 1, which picks
                ' the first result.
                dgvFolhas_CellDoubleClick(dgvFolhas, New DataGridViewCellEventArgs(1, 0))
            End If
            Exit Sub
        End If
    End Sub

    Private Sub dgvFolhas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvFolhas.KeyDown
        If e.KeyCode = Keys.Enter Then
            If (dgvFolhas.Rows.Count > 0) Then
                ' Enter always picks the first row, whatever row is current.
                dgvFolhas.CurrentCell = dgvFolhas.Rows(0).Cells(1)
                dgvFolhas_CellDoubleClick(dgvFolhas, New DataGridViewCellEventArgs(1, 0))
            End If
            Exit Sub
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first row sends focus back to the search box with its text selected, so
            ' typing replaces the filter.
            If (dgvFolhas.SelectedRows(0).Index = 0) Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub dgvFolhas_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFolhas.CellDoubleClick
        If e.RowIndex >= 0 AndAlso Not dgvFolhas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            Try


                ' The grid must contain a column named "id"; its value is handed to Relaciona to
                ' fetch that single cheque.
                Dim ativo As String = dgvFolhas.Rows(e.RowIndex).Cells("id").Value.ToString

                Relaciona(ativo)
                If dtNCM.Rows.Count > 0 Then
                    dtCheque = dtNCM

                End If
                ' Hide leaves the form instance alive, so its public dtCheque can still be read
                ' afterwards. Any exception in this block is ignored and skips the Hide.
                Me.Hide()
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub dgvFolhas_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvFolhas.RowPostPaint
        Try

            ' Row numbers are zero-padded to the width of the row count: with 120 rows, row index
            ' 4 is drawn as "005".
            Dim RowNumber As String = (e.RowIndex + 1).ToString()
            While RowNumber.Length < dgvFolhas.RowCount.ToString().Length
                RowNumber = "0" & RowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(RowNumber, Me.Font)
            ' The row header only ever widens, to the measured text width plus 20 pixels, so
            ' numbers are never clipped.
            If (dgvFolhas.RowHeadersWidth < CInt((size.Width + 20))) Then
                dgvFolhas.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(RowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvFolhas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFolhas.CellClick
        If e.RowIndex >= 0 AndAlso Not dgvFolhas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            ' A single click also reruns the query filtered by the clicked row's id, rebinding the
            ' grid to that result.
            Dim ativo As String = dgvFolhas.Rows(e.RowIndex).Cells("id").Value.ToString
            Relaciona(ativo)
        End If
    End Sub

    Private Sub txtParametro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim tamMinimo As Integer = 0
            ' The minimum search length is read from the configuration row whose CHAVE is 61,
            ' column "Dados"; without that row the minimum stays 0 and every change queries.
            Dim compAfterLike As String = "CHAVE = 61"
            Dim dataView As New DataView(dtConfigGeral)
            dataView.RowFilter = compAfterLike
            If dataView.Count > 0 Then
                tamMinimo = CInt(dataView(0).Row("Dados").ToString)
            End If
            ' With a minimum of 3, typing "ab" does not query but "abc" does; clearing the box
            ' always queries.
            If txtParametro.Text.Trim.Length >= tamMinimo OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            ''posiciona na primeira Linha
            Dim linhaS As Integer
            If dgvFolhas.CurrentRow IsNot Nothing Then
                linhaS = dgvFolhas.CurrentRow.Index
            End If
            ' After the query, the current cell moves one row down from the current row, or from
            ' row 0 when there is none; with 5 rows and row 0 current it moves to row 1.
            If dgvFolhas.Rows.Count > linhaS + 1 Then
                dgvFolhas.CurrentCell = dgvFolhas.Item(0, linhaS + 1)
            End If
        Catch ex As Cadastro.BLL.ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros de Cheques",
                                                    "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.",
                                                    MetroMessageBox.Tipo.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        ' One-shot timer: it disables itself so focus is set on the search box just once after
        ' loading.
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    ''' <summary>
    ''' One handler serves all nine option controls; switching the field selects the typed text but
    ''' does not run a new query.
    ''' </summary>
    Private Sub optNBanco_Click(sender As Object, e As EventArgs) Handles optNBanco.Click, optConta.Click, optPortador.Click, optAgencia.Click, optDoc.Click, optValor.Click, optDest.Click, optObs.Click, optEmitente.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

#End Region

    Private Sub dgvFolhas_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFolhas.CellContentClick

    End Sub


    Private Sub frmConsultaChequesTerceiros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This switch is static, so it turns off cross-thread checks for every control in the
        ' process, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False

        ' Outside the Try, so usuario must be set before the form is shown.
        lblUsuario.Text += usuario.NUsuario.ToString()
        Try
            Dim appVersion As System.Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

        Catch ex As Exception
            ' Fallback when company data is missing: only the assembly version is shown.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString'' esta já e uma solução alternativa,
        End Try

        ' Grid styling runs before the first query so the initial binding already uses the
        ' formatted, non-generated columns.
        PFormataGridView()

        ''verifica se ouve dados para mostrar no dgv
        VerificaDados()

        ''daqui para baixo coloque as rotinas que ir ao carrengar
        Relaciona()
        ' Fade-in runs after the first query so the window appears with its results already
        ' loaded.
        fade_in()
        tm1.Enabled = True
    End Sub


End Class
