' Windows Forms screen that links a master product to its similar products and keeps those links
' in the database through the Cadastro BLL objects. The user picks the master by typing a code or
' through the search dialog, and leaving that field loads its existing links into the grid.
' Picking a similar product looks it up into dtProduto and runs the save handler at once. The save
' inserts a new link, or updates the link whose grid row was clicked last when idAgrup is
' non-zero, then reloads the grid from the database. Clicking the delete column removes a link
' after confirmation, and the borderless window is dragged through three controls that share one
' drag state.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Cadastro.BLL
Public Class frmProdutosSimilares
    Private frmModalGlobal As New Form
    Dim oFormProduto As frmConsultaProdutos
    ''' <summary>
    ''' Holds the last product looked up by DadosProdutos; the save handler reads NProd and Ref from
    ''' its first row, so it must hold the similar product, not the master, when a save runs.
    ''' </summary>
    Dim dtProduto As New DataTable
    ''' <summary>
    ''' Bound to dgvProdutos; rebuilt on every RelacionaAgrupamentos call, so rows added locally are
    ''' replaced by what the database returns.
    ''' </summary>
    Private dtRelacao As New DataTable
    Dim rowNew As DataRow
    ''' <summary>
    ''' Zero makes the save insert a new link; a non-zero value, taken from the ID cell of a clicked
    ''' grid row, makes it update that link instead. The save handler resets it to zero afterwards.
    ''' </summary>
    Dim idAgrup As Integer = 0
    Public Shared _looOut As Boolean
    Dim msgLog As String = String.Empty
    Dim retorno As Boolean
    Dim _log As Key.LOG.KeyLog
    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Dim _ObterRelacaoANP As Cadastro.BLL.ObterRelacaoANPBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _AdicionarProdutosSimilares As Cadastro.BLL.AdicionarProdutosSimilaresBo
    Dim _ObterProdutosSimilares As Cadastro.BLL.ObterRelacaoProdutosSimilaresBo
    Dim _AlterarProdutoSimilares As Cadastro.BLL.AlterarProdutosSimilaresBo
    Dim _DeletarProdutosSimilaress As Cadastro.BLL.DeletarProdutosSimilaresBo
    '---parametros gerais
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    'variavel de conexao
    Public LinhaConexao As String
    'variavel de empresa - para caminho da uninfe da empresa
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Shared across every instance of this form and handed on to frmProduto's shared field of the
    ''' same name when the product register is opened.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    '/variavel de dados para o usuario
    Public usuario As Loguin.Entidades.Key_Usuario
    '/variavel dos dados da empresa selecionada
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    '/variavel de permissao do usuario
    Public permissaoUsuario As DataTable
    ' / Caminho de instalação do Uninfe para contem na máquina
    Public executavelUninfe As String
    ''' <summary>
    ''' Shared by the PictureBox, label and menu-bar handlers, so a drag started on one control
    ''' follows the mouse in any of the three move handlers.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, _
 e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the offset taken at mouse-down: with the form at Left 100 and a press at screen X 130
    ''' (mousex 30), moving the cursor to X 200 puts Left at 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove( _
 ByVal sender As Object, _
 ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            'Set the new form location
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub


    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner so the window moves with the grip
    ''' point instead of jumping its corner to the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, _
 e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, _
e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove( _
ByVal sender As Object, _
ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            'Set the new form location
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub


    Private Sub NsLabel1_MouseDown(sender As Object, _
e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, _
e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove( _
ByVal sender As Object, _
ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            'Set the new form location
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If

    End Sub


    Private Sub SolarPanel1_MouseDown(sender As Object, _
e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub
    ''' <summary>
    ''' Clears permissaoUsuario first, so the function returns Nothing whenever either lookup fails.
    ''' The inner Catch handles only the BLL's own permission exception with a fixed message; any
    ''' other exception reaches the outer Catch and shows its own text. The caller at load ignores
    ''' the return value and relies on the field, which is later passed to frmProduto.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)
            Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", Solar.Core.MetroMessageBoxIcon.Critical, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()

        End Try
        Return permissaoUsuario
    End Function
    ''' <summary>
    ''' With a step of 0.5 and a limit of 1.1 the opacity goes through 0, 0.5 and 1.0, so the fade
    ''' takes three repaints about 2 ms apart.
    ''' </summary>
    Sub fade_in()
        Dim fadeinc As Double
        fadeinc = 0
        Do
            Me.Opacity = fadeinc
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            fadeinc += 0.5
        Loop While fadeinc <= 1.1
    End Sub
    ''' <summary>
    ''' The grid is emptied before the code check, so a master code of zero leaves an empty list;
    ''' the Finally still runs VerificaItensGrid, which shows the empty-grid label in that case.
    ''' </summary>
    Public Sub RelacionaAgrupamentos(ByVal CAgru As Integer)
        Try
            dtRelacao = New DataTable
            dtRelacao.Clear()
            dgvProdutos.DataSource = dtRelacao
            If Val(CAgru) = 0 Then
                Exit Sub
            End If
            _ObterProdutosSimilares = New Cadastro.BLL.ObterRelacaoProdutosSimilaresBo
            dtRelacao = _ObterProdutosSimilares.ObterRelacaoProdutosSimilares(CAgru)
            dgvProdutos.DataSource = dtRelacao
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterProdutosSimilares = Nothing
            VerificaItensGrid()
        End Try
    End Sub
    ''' <summary>
    ''' AutoGenerateColumns is False, so only columns already defined on the grid are shown when a
    ''' DataTable is bound. GridColor is set twice, and Silver is the value that remains.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgvProdutos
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
    ''' <summary>
    ''' Shows the message label only while the grid has no rows; called after each reload, add and
    ''' initial load.
    ''' </summary>
    Public Sub VerificaItensGrid()
        If dgvProdutos.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' bytOp 0 writes the chosen product into the master box; any other value writes it into the
    ''' similar box. A _CProd above zero means a product was picked, and the text is built as code,
    ''' " - ", name so later handlers can take the first five characters with Left and Val to get
    ''' the code back.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto(Optional ByVal bytOp As Byte = 0)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao
            ' The wait screen is closed before ShowDialog so it does not stay open over the modal
            ' search form; the Finally closes it again for when building the form throws.
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()
            If Val(oFormProduto._CProd) > 0 Then
                If bytOp = 0 Then
                    txtCProdMestre.Text = ZeroFill(oFormProduto._CProd.ToString, 5) & " - " & oFormProduto._NProd.ToString
                Else
                    txtCProdEscravo.Text = ZeroFill(oFormProduto._CProd.ToString, 5) & " - " & oFormProduto._NProd.ToString
                End If

            End If

            ' Reloads dtProduto for the product chosen in the dialog, so the save that follows a
            ' search reads that product's NProd and Ref.
            DadosProdutos(oFormProduto._CProd)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    Public Sub DadosProdutos(ByVal Cprod As Integer)
        Try
            Dim _ObterProduto As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            ' Only the product code comes from the caller; every other filter argument is fixed.
            ' The result replaces dtProduto, which the Enter handlers and the save handler read.
            dtProduto = _ObterProduto.ObterRelacaoProdutos(LinhaConexao, "", Cprod, "", "", "", "", "M", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            _ObterProduto = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    Private Sub frmProdutosSimilares_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Turns off WinForms' cross-thread control check for the whole process, not just this
        ' form.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim __version As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        ' Builds dtRelacao from the grid with the imported extension, giving the save handler a
        ' table to add rows to before any master has been loaded.
        dtRelacao = GetDataTableFromDataGridView(dgvProdutos)
        PFormataGridView()
        VerificaItensGrid()
        ChecarPermissaoUsuarioModulo()
        fade_in()
        ' The timer's first tick disables it and focuses the master box, so focus is set only
        ' once, after the load and fade-in are over.
        tm1.Enabled = True
    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtCProdMestre.Focus()
    End Sub

    ''' <summary>
    ''' Opens the full product register without a modal wait, handing it the same connection, user,
    ''' company, permission and Uninfe settings this form received.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim proCAd As New frmProduto
        frmProduto.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        proCAd.dtConfigGeral = dtConfigGeral
        proCAd._pathApp = _pathApp
        proCAd.executavelUninfe = executavelUninfe
        proCAd.permissaoUsuario = permissaoUsuario
        proCAd.usuario = usuario
        proCAd.DadosEmpresaLogada = DadosEmpresaLogada
        proCAd.LinhaConexao = LinhaConexao
        proCAd.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        proCAd.ShowInTaskbar = True
        proCAd.Show()
        Wait.BLL.Wait.Close()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' On Enter with an empty box the search dialog picks the master; otherwise the typed code is
    ''' looked up and, when found, redisplayed as code - name. Moving focus to the similar box fires
    ''' txtCProdMestre_Leave, which loads the master's existing links.
    ''' </summary>
    Private Sub txtCProdMestre_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCProdMestre.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCProdMestre.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaProduto(0)
                    txtCProdEscravo.Focus()
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                DadosProdutos(txtCProdMestre.Text.Trim)
                txtCProdEscravo.Focus()
                If dtProduto.Rows.Count > 0 Then
                    txtCProdMestre.Text = ZeroFill(dtProduto.Rows(0)("CProd").ToString, 5) & " - " & dtProduto.Rows(0)("NProd").ToString.ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a local row with ID 0 first, then saves to the database. Both the insert and the update
    ''' take Ref and NProd from row 0 of dtProduto, so the last DadosProdutos call must have been
    ''' for the similar product. A False return becomes an exception shown as an error, and the
    ''' Finally reloads the grid from the database for the master code either way.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        With dgvProdutos
            rowNew = dtRelacao.NewRow
            rowNew("CProd") = ZeroFill(txtCProdMestre.Text.Trim, 5)
            rowNew("CSimil") = ZeroFill(txtCProdEscravo.Text.Trim, 5)
            rowNew("NSimil") = dtProduto.Rows(0)("NProd").ToString.Trim
            rowNew("RSimil") = dtProduto.Rows(0)("Ref").ToString.Trim
            rowNew("ID") = 0
            dtRelacao.Rows.Add(rowNew)
            dtRelacao.AcceptChanges()
            dgvProdutos.DataSource = dtRelacao
            Dim i As Integer = dtRelacao.Rows.Count

            txtCProdEscravo.Focus()
            txtCProdEscravo.SelectAll()
            Try
                If dtProduto.Rows.Count > 0 Then

                End If
            Catch ex As Exception
                DadosProdutos(txtCProdEscravo.Text.Trim)
            End Try
            Try
                ' Insert when no grid row was selected, keyed by the master and similar codes;
                ' otherwise update the selected link by its ID with the new similar code.
                If Val(idAgrup) = 0 Then
                    _AdicionarProdutosSimilares = New Cadastro.BLL.AdicionarProdutosSimilaresBo
                    retorno = _AdicionarProdutosSimilares.AdicionarProdutosSimilares(Val(ExtencaoSolar.Left(txtCProdMestre.Text.Trim, 5)), Val(ExtencaoSolar.Left(txtCProdEscravo.Text.Trim, 5)), dtProduto.Rows(0)("Ref").ToString.Trim, dtProduto.Rows(0)("NProd").ToString.Trim)
                    If retorno Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", Solar.Core.MetroMessageBoxIcon.Success, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Else
                        Throw New Exception("Não conseguimos concluir a atualualização !!!")
                    End If

                Else
                    _AlterarProdutoSimilares = New Cadastro.BLL.AlterarProdutosSimilaresBo
                    retorno = _AlterarProdutoSimilares.AlterarProdutosSimilares(idAgrup, Val(ExtencaoSolar.Left(txtCProdEscravo.Text.Trim, 5)), dtProduto.Rows(0)("Ref").ToString.Trim, dtProduto.Rows(0)("NProd").ToString.Trim)
                    If retorno Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", Solar.Core.MetroMessageBoxIcon.Success, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Else
                        Throw New Exception("Não conseguimos concluir a atualualização !!!")
                    End If
                End If

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _AdicionarProdutosSimilares = Nothing
                _AlterarProdutoSimilares = Nothing
                RelacionaAgrupamentos(Val(ExtencaoSolar.Left(txtCProdMestre.Text.Trim, 5)))
            End Try


        End With

        ' Reset so the next save inserts a new link unless another grid row is clicked first.
        idAgrup = 0
        VerificaItensGrid()
    End Sub

    ''' <summary>
    ''' Puts back the black trash icon in column 4 when the pointer leaves the cell; the enter
    ''' handler below shows the red one, giving a hover effect. Header and new rows are skipped.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex >= 0 Then
                If e.ColumnIndex = 4 Then
                    dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
                End If
            End If
        End If
    End Sub

    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow Then
            If e.ColumnIndex >= 0 Then
                If e.ColumnIndex = 4 Then
                    dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each row header, left-padded with zeros to the digit count of
    ''' RowCount: with 120 rows, row index 4 shows "005". The header is widened to text width plus
    ''' 20 when needed and never narrowed, and the text is centred vertically in the row.
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim rowIdx As String = (e.RowIndex + 1).ToString()

            While rowIdx.Length < dgvProdutos.RowCount.ToString().Length
                rowIdx = "0" & rowIdx
            End While
            Dim textSize = e.Graphics.MeasureString(rowIdx, Me.Font)
            If dgvProdutos.RowHeadersWidth < CInt((textSize.Width + 20)) Then
                dgvProdutos.RowHeadersWidth = CInt((textSize.Width + 20))
            End If
            Dim b = System.Drawing.SystemBrushes.ControlText
            e.Graphics.DrawString(rowIdx, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - textSize.Height) / 2))

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On Enter the similar product is found through the search dialog or by the typed code, which
    ''' leaves its data in dtProduto, and the save handler runs at once. e.Handled stops further
    ''' handling of the Enter key.
    ''' </summary>
    Private Sub txtCProdEscravo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCProdEscravo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCProdEscravo.Text.Trim = "" Then
                Try
                    ChamaFormPesquisaProduto(1)
                    SolarUIButtonRodape1_Click(Nothing, Nothing)
                    e.Handled = True
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            Else
                DadosProdutos(txtCProdEscravo.Text.Trim)
                If dtProduto.Rows.Count > 0 Then
                    txtCProdEscravo.Text = ZeroFill(dtProduto.Rows(0)("CProd").ToString, 5) & " - " & dtProduto.Rows(0)("NProd").ToString.ToString
                End If
                SolarUIButtonRodape1_Click(Nothing, Nothing)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any cell click loads the row's ID into idAgrup, so the next save updates this link, and puts
    ''' its similar product into the text box and dtProduto. A click in column 3 also deletes the
    ''' link by ID after a Yes answer, then reloads the grid. An ID of zero or less, as on a row
    ''' added locally, is refused with an error.
    ''' </summary>
    Private Sub dgvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        Try
            idAgrup = dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("ID").Value.ToString()
            txtCProdEscravo.Text = ZeroFill(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CSimil").Value.ToString(), 5) & " - " & dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("NSimil").Value.ToString()
            DadosProdutos(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CSimil").Value.ToString())
            If dgvProdutos.CurrentCell.ColumnIndex = 3 Then
                If idAgrup <= 0 Then
                    Throw New Exception("Não existem dados para Excluir !!!")
                End If
                frmModalGlobal = New Solar.Core.MetroMessageBox("Preste Atenção !!!", "Quer mesmo Remover este Item Selecionado ?", Solar.Core.MetroMessageBoxIcon.Question, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Select Case frmModalGlobal.DialogResult
                    Case Windows.Forms.DialogResult.Yes
                        _DeletarProdutosSimilaress = New Cadastro.BLL.DeletarProdutosSimilaresBo
                        retorno = _DeletarProdutosSimilaress.DeletarProdutosSimilares(idAgrup)
                        If retorno Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Arquivo Excluido com Sucesso !!!", Solar.Core.MetroMessageBoxIcon.Warning, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            RelacionaAgrupamentos(Val(ExtencaoSolar.Left(txtCProdMestre.Text.Trim, 5)))
                        Else
                            Throw New Exception("Não conseguimos concluir a atualualização !!!")
                        End If
                    Case Else

                End Select

            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message & vbCrLf & "Informe ao Suporte.", Solar.Core.MetroMessageBoxIcon.Error, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _DeletarProdutosSimilaress = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid for the master code whenever focus leaves a non-empty master box, including
    ''' when the Enter handler moves focus to the similar box.
    ''' </summary>
    Private Sub txtCProdMestre_Leave(sender As Object, e As EventArgs) Handles txtCProdMestre.Leave
        If txtCProdMestre.Text.Trim <> "" Then
            RelacionaAgrupamentos(Val(ExtencaoSolar.Left(txtCProdMestre.Text.Trim, 5)))
        End If
    End Sub

    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
    End Sub

End Class
