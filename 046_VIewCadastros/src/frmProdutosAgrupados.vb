' Maintains the components grouped under a master product: the master code picks the grouping, and
' the grid lists its component products with their quantities, loaded through
' RelacionaAgrupamentos. Products are found by typed code or through the search dialog;
' DadosProdutos loads the chosen product into dtProduto, which the add routine reads for the new
' row's name and stock. Adding a row, or finishing an edit of the quantity column, goes through
' dgvProdutos_CellEndEdit, which inserts or updates the record and then reloads the grid from the
' database. Clicking the trash column deletes a saved row after the user confirms it.
Imports System
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data
Public Class frmProdutosAgrupados
    ''' <summary>
    ''' One shared modal box is reused for every message; code that needs the user's answer reads
    ''' its DialogResult right after ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Private oFormProduto As frmConsultaProdutos
    Public dtConfigGeral As Data.DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Last product loaded by DadosProdutos; the add routine takes NProd and Fisico from its first
    ''' row, so it must hold the component being added.
    ''' </summary>
    Private dtProduto As New DataTable

    ''' <summary>
    ''' Backing table of the grid; rows with ID 0 have not been saved yet, and
    ''' dgvProdutos_CellEndEdit uses that to choose insert over update.
    ''' </summary>
    Private dtRelacao As New DataTable
    Private rowNew As DataRow
    ''' <summary>
    ''' ID of the relation row last clicked in the grid; zero or less means no saved row is
    ''' selected, which blocks deletion.
    ''' </summary>
    Private idAgrup As Integer = 0
    Public Shared _looOut As Boolean
    Dim msgLog As String = String.Empty
    Dim retorno As Boolean
    Dim _log As Key.LOG.KeyLog
    Dim _DadosChave As Key.BLL.ObterValorChaveConfigBo
    Dim _ObterRelacaoANP As Cadastro.BLL.ObterRelacaoANPBo
    Dim _ObterPermissaoUsuario As Key.BLL.ObterPermissaoUsuarioAoModuloBo
    Dim _AdicionarProdutosAgrupados As Cadastro.BLL.AdicionarProdutosAgrupadosBo
    Dim _ObterProdutosAgrupadosBo As Cadastro.BLL.ObterProdutosAgrupadosBo
    Dim _AlterarProdutoAgrupado As Cadastro.BLL.AlterarProdutoAgrupadoBo
    Dim _DeletarProdutosAgrupados As Cadastro.BLL.DeletarProdutosAgrupadosBo


#Region "Move Formulario"
    ''' <summary>
    ''' The drag handlers below are shared by the picture box, the label and the menu bar, so any of
    ''' them can move the borderless form.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' While dragging, the saved offset is kept between cursor and form origin. For example, with
    ''' the offset at 50, a cursor at X=200 puts the form's Left at 150.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey

        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner. A form at Left 100 grabbed at
    ''' screen X 150 gives mousex 50.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top

    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey

        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
#End Region

    ''' <summary>
    ''' Loads the user's rights for the "PRODUTOS" module into permissaoUsuario, which is later
    ''' handed to the product form. It is reset first, so any failure returns Nothing after showing
    ''' a message.
    ''' </summary>
    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing

        Try
            _ObterPermissaoUsuario = New Key.BLL.ObterPermissaoUsuarioAoModuloBo
            permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "PRODUTOS", 0)
        Catch ex As Key.BLL.ObterPermissaoUsuarioAoModuloExceptions
            frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Steps opacity through 0, 0.5 and 1.0; the next value, 1.5, fails the 1.1 test and ends the
    ''' loop. That gives three short steps, with a 2 ms pause after each.
    ''' </summary>
    Public Sub fade_in()
        Dim x As Double = 0.0

        Do
            Me.Opacity = x
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            x += 0.5
        Loop While x <= 1.1
    End Sub

    ''' <summary>
    ''' Reloads the grid with the components of master code CAgru. The finally block refreshes the
    ''' empty-grid message whether the load succeeded, failed or was skipped.
    ''' </summary>
    Public Sub RelacionaAgrupamentos(ByVal CAgru As Integer)
        Try
            ' The grid is bound to an empty table first, so a zero code or a failed query leaves
            ' an empty grid rather than the previous master's rows.
            dtRelacao = New DataTable
            dtRelacao.Clear()
            dgvProdutos.DataSource = dtRelacao

            If Val(CAgru) = 0 Then
                Exit Sub
            End If

            _ObterProdutosAgrupadosBo = New Cadastro.BLL.ObterProdutosAgrupadosBo
            dtRelacao = _ObterProdutosAgrupadosBo.ObterProdutosAgrupados(CAgru)
            dgvProdutos.DataSource = dtRelacao

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterProdutosAgrupadosBo = Nothing

            VerificaItensGrid()
        End Try

    End Sub

    ''' <summary>
    ''' Turning AutoGenerateColumns off keeps the grid on its designer columns. Code elsewhere
    ''' depends on those by name (ID, CProd, NProd, Quant, CAgru) and by index (3 for quantity, 4
    ''' for the trash icon).
    ''' </summary>
    Private Sub PFormataGridView()

        With dgvProdutos
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Drawing.Font("Segoe UI Semibold", 10.0!, Drawing.FontStyle.Bold)
            End With
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Drawing.Font("Segoe UI Semibold", 10.0!, Drawing.FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            .GridColor = Color.Silver
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Drawing.Font("Segoe UI Semibold", 10.0!, Drawing.FontStyle.Bold)
            End With
        End With

    End Sub

    ''' <summary>
    ''' Shows the "no items" label only when the grid has no rows.
    ''' </summary>
    Public Sub VerificaItensGrid()

        If dgvProdutos.RowCount = 0 _
        Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the product search dialog. With bytOp 0 the chosen product fills the master box; any
    ''' other value fills the component box. Both are filled as the zero-padded code, " - ", then
    ''' the name.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto(Optional ByVal bytOp As Byte = 0)
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao


            ' The wait window is closed before the modal dialog opens, so it does not stay over
            ' the search form; the finally block closes it again in case setup threw first.
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()

            ' A code of zero or less means the search was closed without a choice, so neither text
            ' box is touched.
            If Val(oFormProduto._CProd) > 0 Then

                If bytOp = 0 Then
                    txtCProdMestre.Text = ZeroFill(oFormProduto._CProd.ToString, 5) & " - " & oFormProduto._NProd.ToString
                Else
                    txtCProdEscravo.Text = ZeroFill(oFormProduto._CProd.ToString, 5) & " - " & oFormProduto._NProd.ToString
                End If

            End If

            ' Runs even when nothing was chosen, so dtProduto is reloaded with whatever code the
            ' search form holds.
            DadosProdutos(oFormProduto._CProd)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces dtProduto with the product whose code is Cprod; every other filter argument is
    ''' passed empty or default. If the query throws, the error is shown and dtProduto keeps its
    ''' previous contents.
    ''' </summary>
    Public Sub DadosProdutos(ByVal Cprod As Integer)
        Try
            Dim _ObtemDadosBo As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            dtProduto = _ObtemDadosBo.ObterRelacaoProdutos(LinhaConexao, "", Cprod, "", "", "", "", "M", 0, 0, 0, Nothing, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            _ObtemDadosBo = Nothing
            GC.Collect()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub frmProdutosAgrupados_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Lets controls be touched from other threads without WinForms raising cross-thread
        ' exceptions.
        CheckForIllegalCrossThreadCalls = False

        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim objAssembly As Version = My.Application.Info.Version

            lblVersao.Text = "Versão:  " & _
                        System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & _
                        " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant


            objAssembly = Nothing
        Catch ex As Exception
            ' If building the full caption throws, for instance when no logged company data is
            ' set, only the assembly version is shown.
            lblVersao.Text = "Versão:  " & _
                         System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()

        End Try
        ' Captures the grid's current contents as the starting relation table before any master
        ' code is chosen.
        dtRelacao = GetDataTableFromDataGridView(dgvProdutos)

        PFormataGridView()
        VerificaItensGrid()

        ChecarPermissaoUsuarioModulo()

        fade_in()

        ' The one-shot timer moves focus to the master box after Load ends, when the form is
        ' already visible and can take focus.
        tm1.Enabled = True

    End Sub

    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick

        tm1.Enabled = False

        txtCProdMestre.Focus()

    End Sub

    ''' <summary>
    ''' Opens the full product registration form without blocking, passing on the connection, user,
    ''' company and permission context of this form.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape2.Click

        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim FmProduto As New frmProduto
        ' dt_uninfeEmpresaSelecionada is Shared, so it is set through the class rather than the
        ' instance.
        frmProduto.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        FmProduto.dtConfigGeral = dtConfigGeral
        FmProduto._pathApp = _pathApp
        FmProduto.executavelUninfe = executavelUninfe
        FmProduto.permissaoUsuario = permissaoUsuario
        FmProduto.usuario = usuario
        FmProduto.DadosEmpresaLogada = DadosEmpresaLogada
        FmProduto.LinhaConexao = LinhaConexao
        FmProduto.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        FmProduto.ShowInTaskbar = True
        FmProduto.Show()
        Wait.BLL.Wait.Close()

    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click

        Me.Close()

    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Enter on an empty master box opens the search; otherwise the typed code is looked up. Either
    ''' way focus moves on to the component box.
    ''' </summary>
    Private Sub txtCProdMestre_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCProdMestre.KeyDown

        If e.KeyCode <> Keys.Enter Then
            Exit Sub
        End If

        If txtCProdMestre.Text.Trim = "" Then

            Try
                ChamaFormPesquisaProduto()
                txtCProdEscravo.Focus()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Else
            ' If the lookup finds the product, the box is rewritten as "code - name", which is the
            ' format later read back by the leading-code extraction.
            DadosProdutos(txtCProdMestre.Text.Trim)
            txtCProdEscravo.Focus()
            If dtProduto.Rows.Count > 0 Then
                txtCProdMestre.Text = ZeroFill(dtProduto.Rows(0)("CProd").ToString, 5) & " - " & dtProduto.Rows(0)("NProd").ToString.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the product in dtProduto as a new component of the current master, with quantity
    ''' 1,00 and ID 0. It then saves it at once through the quantity end-edit handler.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        With dgvProdutos
            rowNew = dtRelacao.NewRow
            rowNew("CAgru") = ZeroFill(txtCProdMestre.Text.Trim, 5)
            rowNew("CProd") = ZeroFill(txtCProdEscravo.Text.Trim, 5)
            rowNew("NProd") = dtProduto.Rows(0)("NProd").ToString.Trim
            rowNew("Fisico") = FormatNumber(dtProduto.Rows(0)("Fisico").ToString.Trim, 2)
            ' The default quantity is a string with a comma decimal separator, which relies on the
            ' current culture when it is formatted and converted later.
            rowNew("Quant") = "1,00"
            ' ID 0 marks the row as unsaved, so the end-edit handler inserts it instead of
            ' updating it.
            rowNew("ID") = 0
            dtRelacao.Rows.Add(rowNew)
            ' Accepting changes leaves the row marked unchanged in the table; saving is done only
            ' through the explicit insert call.
            dtRelacao.AcceptChanges()
            dgvProdutos.DataSource = dtRelacao
            Dim i = dtRelacao.Rows.Count
            ' Selects the quantity cell of the new last row. The handler is then called directly
            ' because it reads CurrentCell, not its event arguments, and it saves the row and
            ' reloads the grid.
            dgvProdutos.CurrentCell = dgvProdutos(3, i - 1)
            dgvProdutos_CellEndEdit(Nothing, Nothing)
            ' Tries to start editing quantity on row i. If that cell cannot be selected after the
            ' reload, the exception is swallowed and focus returns to the component box for the
            ' next entry.
            Try
                dgvProdutos.CurrentCell = dgvProdutos(3, i)
                dgvProdutos.BeginEdit(True)
            Catch ex As Exception
                txtCProdEscravo.Focus()
                txtCProdEscravo.SelectAll()
            End Try
        End With
        ' Clears the selected row ID so a later trash click cannot act on a row chosen before this
        ' addition.
        idAgrup = 0
        VerificaItensGrid()
    End Sub

    ''' <summary>
    ''' Puts back the black trash icon in column 4 when the pointer leaves it; the header row, the
    ''' new-row placeholder and negative indexes are skipped.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseLeave

        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

            If e.ColumnIndex = 4 Then : dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows the red trash icon in column 4 while the pointer is over a data row's cell.
    ''' </summary>
    Private Sub dgvProdutos_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellMouseEnter

        If e.RowIndex >= 0 AndAlso Not dgvProdutos.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then

            If e.ColumnIndex = 4 Then : dgvProdutos.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If

        End If

    End Sub

    ''' <summary>
    ''' Draws the 1-based row number in the row header, zero-padded to the digit count of the row
    ''' total. With 12 rows, the third row shows "03". Painting errors are ignored so drawing never
    ''' breaks the grid.
    ''' </summary>
    Private Sub dgvProdutos_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgvProdutos.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgvProdutos.RowCount.ToString().Length
                strRowNumber = "0" & strRowNumber
            End While

            Dim sizef As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)

            ' The header only grows, to the text width plus 20 pixels, so longer numbers are not
            ' clipped; the text is drawn 15 pixels in and centred vertically.
            If dgvProdutos.RowHeadersWidth < CInt((sizef.Width + 20)) Then
                dgvProdutos.RowHeadersWidth = CInt((sizef.Width + 20))
            End If

            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - sizef.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter on the component box finds the product (search dialog when empty, typed code
    ''' otherwise) and adds it to the grouping immediately.
    ''' </summary>
    Private Sub txtCProdEscravo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCProdEscravo.KeyDown

        If e.KeyCode <> Keys.Enter Then : Exit Sub
        End If

        If txtCProdEscravo.Text.Trim = "" Then

            Try

                ChamaFormPesquisaProduto(1)
                SolarUIButtonRodape1_Click(Nothing, Nothing)
                ' Marking the key handled stops further default processing of Enter once the row
                ' has been added.
                e.Handled = True
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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

    End Sub

    Private Sub dgvProdutos_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvProdutos.CellBeginEdit

    End Sub

    ''' <summary>
    ''' Clicking a row loads its ID and product into the component box and dtProduto. A click in
    ''' column 4 then starts deletion, but only for saved rows (ID above zero).
    ''' </summary>
    Private Sub dgvProdutos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellClick
        Try

            idAgrup = CInt(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("ID").Value.ToString)
            txtCProdEscravo.Text = ZeroFill(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString, 5) _
                                & " - " & dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("NProd").Value.ToString
            DadosProdutos(CInt(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString))
            If dgvProdutos.CurrentCell.ColumnIndex = 4 Then
                If idAgrup <= 0 Then
                    Throw New Exception("Não existem dados para Excluir !!!")
                Else
                    frmModalGlobal = New MetroMessageBox("Preste Atenção !!!", "Quer mesmo Remover este Agrupamento para o Item Selecionado ?", 5, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ' Deletion runs only on Yes; No leaves everything unchanged. After a
                    ' successful delete the grid is reloaded from the database for the master
                    ' code.
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.Yes
                            _DeletarProdutosAgrupados = New Cadastro.BLL.DeletarProdutosAgrupadosBo
                            retorno = _DeletarProdutosAgrupados.DeletarProdutosAgrupados(idAgrup)
                            If retorno Then
                                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo Excluido com Sucesso !!!", 4, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                                RelacionaAgrupamentos(Val(ExtencaoSolar.Left(txtCProdMestre.Text.Trim, 5)))
                            Else
                                Throw New Exception("Não conseguimos concluir a atualualização !!!")
                            End If
                        Case Windows.Forms.DialogResult.No


                    End Select
                End If

            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _DeletarProdutosAgrupados = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' When the master box is left with text in it, the grid is reloaded for the numeric code at
    ''' the start of its text.
    ''' </summary>
    Private Sub txtCProdMestre_Leave(sender As Object, e As EventArgs) Handles txtCProdMestre.Leave

        If txtCProdMestre.Text.Trim = "" Then
            Exit Sub
        Else
            RelacionaAgrupamentos(Val(ExtencaoSolar.Left(txtCProdMestre.Text.Trim, 5)))
        End If

    End Sub

    Private Sub txtCProdMestre_TextChanged(sender As Object, e As EventArgs) Handles txtCProdMestre.TextChanged

    End Sub

    Private Sub txtCProdEscravo_TextChanged(sender As Object, e As EventArgs) Handles txtCProdEscravo.TextChanged

    End Sub

    Private Sub dgvProdutos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellContentClick

    End Sub

    ''' <summary>
    ''' Persists the quantity of the current row when column 3 is the current cell; edits in other
    ''' columns save nothing. It is also called directly from the add routine with Nothing
    ''' arguments.
    ''' </summary>
    Private Sub dgvProdutos_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProdutos.CellEndEdit
        Try

            If dgvProdutos.CurrentCell.ColumnIndex = 3 Then

                ' The quantity is normalised to two decimals before it is converted with CDbl and
                ' sent.
                dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("Quant").Value = FormatNumber(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("Quant").Value, 2)

                ' Rows with ID 0 are new, so they are inserted with master code, product code and
                ' quantity. Saved rows update only the quantity, keyed by ID.
                If Val(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("ID").Value) = 0 Then
                    _AdicionarProdutosAgrupados = New Cadastro.BLL.AdicionarProdutosAgrupadosBo
                    retorno = _AdicionarProdutosAgrupados.AdicionarProdutosAgrupados(CInt(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CAgru").Value.ToString), CInt(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("CProd").Value.ToString), CDbl(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("Quant").Value.ToString))
                    If retorno Then
                        frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", 0, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Else
                        Throw New Exception("Não conseguimos concluir a atualualização !!!")
                    End If
                Else
                    _AlterarProdutoAgrupado = New Cadastro.BLL.AlterarProdutoAgrupadoBo
                    retorno = _AlterarProdutoAgrupado.AlterarProdutoAgrupado(CInt(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("ID").Value.ToString), CDbl(dgvProdutos.Rows(dgvProdutos.CurrentRow.Index).Cells("Quant").Value.ToString))
                    If retorno Then
                        frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Arquivo atualização realizada com Sucesso !!!", 0, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    Else
                        Throw New Exception("Não conseguimos concluir a atualualização !!!")
                    End If
                End If

                txtCProdEscravo.Focus()

            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message & vbNewLine & "Informe ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarProdutoAgrupado = Nothing
            _AdicionarProdutosAgrupados = Nothing
            ' The grid is always reloaded from the database, so inserted rows get their real IDs
            ' and a failed save does not leave a phantom row.
            RelacionaAgrupamentos(Val(ExtencaoSolar.Left(txtCProdMestre.Text.Trim, 5)))
        End Try
    End Sub

End Class
