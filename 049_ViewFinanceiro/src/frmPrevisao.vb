' Shows the history of forecast notes for one receivable or payable document and records new ones.
' The caller sets oDoc, oClifor, oNlifor, oRP, usuario and DadosEmpresaLogada before showing the
' form. Load fills the editor from those fields, adapts the captions to oRP, and calls Relaciona
' to load the grid. Clicking a row's Detalhes cell copies that note into the editor, and Button2
' puts the caller's document back. Button1 validates the note, saves it through
' AdicionarPrevisaoPRBo, and then always calls Relaciona again so the grid shows the result.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Financeiro.Entidades
Imports Cadastro.Entidades
Imports Compras.Entidades
Imports Key.Entidades
Imports Loguin.Entidades
Imports Key.BLL
Imports Key.LOG

Imports Solar.Core
Imports Solar.SolarDbProvider


Public Class frmPrevisao

    ''' <summary>
    ''' Every message box in the form is created into this one field and then shown modally.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim SomaColunaValor As String = ""
    Dim SomaColunaSaldo As String = ""
    Dim SomaColunaValorVencemHoje As String = ""
    Dim SomaColunaValorVencido As String = ""
    Dim SomaColunaValorVenceAmanha As String = ""
    ''' <summary>
    ''' These caller-supplied values identify the document, the counterpart code and name, and the
    ''' AR or other mode. Load calls Trim on oDoc, oNlifor and oRP, so all three must be set before
    ''' the form loads.
    ''' </summary>
    Public oDoc As String
    Public oClifor As Integer
    Public oNlifor As String
    Public oRP As String
    ''' <summary>
    ''' Holds the most recent query result from Relaciona.
    ''' </summary>
    Dim dtP As New DataTable
    Dim _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Dim _ObterPrevisaoPR As Global.Financeiro.BLL.ObterPrevisaoPRBo
    Dim _AdicionarPrevisaoPR As Global.Financeiro.BLL.AdicionarPrevisaoPRBo


    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public DadosEmpresaLogada As Key_Empresa
    Public usuario As Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Because it is Shared, one table is seen by every instance of this form.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' The three drag handler groups share this flag and offset, so dragging the picture, the title
    ''' label or the menu bar all move the window the same way.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex, mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False

    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If

    End Sub
    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner. With Left 100 and cursor X 150,
    ''' mousex becomes 50; when the cursor later moves to 300, MouseMove sets Left to 250, so the
    ''' grab point stays under the cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top


    End Sub
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False

    End Sub
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If

    End Sub
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top


    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False

    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If

    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top


    End Sub
    ''' <summary>
    ''' The Double result of / is rounded when it is assigned to Integer. A screen 1080 high and a
    ''' form 600 high give Top 240.
    ''' </summary>
    Sub CentralizaForm()
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Sizes the form to the working area of the screen that holds its top-left corner, then moves
    ''' it to the origin.
    ''' </summary>
    Private Sub Maximizar()
        Dim s As Screen = Screen.FromPoint(Me.Location)
        Me.Size = s.WorkingArea.Size
        Me.Location = Point.Empty
    End Sub
    ''' <summary>
    ''' Opacity takes the values 0, 0.5 and 1.0, with a 2 ms pause after each. At 1.5 the loop test
    ''' exceeds 1.1 and the loop stops, so the form ends fully opaque.
    ''' </summary>
    Public Sub fade_in() ' efeito de fade
        Dim i As Double = 0

        Do
            Me.Opacity = i
            Me.Refresh()

            Threading.Thread.Sleep(2)

            i = i + 0.5
        Loop Until i > 1.1
    End Sub
    Function ChecarPermissaoUsuarioModulo() As DataTable
        ''Critica 1 - Buscando a lista de permissões do usuário que esta logado no sistema

        Me.permissaoUsuario = Nothing

        ' permissaoUsuario is cleared first so that any failure returns Nothing. The inner Catch
        ' handles only the BO's own exception type, and everything else reaches the outer Catch.
        Try
            Try

                Me._ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo()

                Me.permissaoUsuario = Me._ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(Me.usuario.CUsuario, "ARECEBER", 0)

            Catch ex1 As ObterPermissaoUsuarioAoModuloExceptions

                frmModalGlobal = New MetroMessageBox("Falha na consulta",
                                                   "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.",
                                                   MetroMessageBoxIcon.Warning,
                                                   MetroMessageBoxButtons.Ok)
                frmModalGlobal.ShowDialog()

            End Try

        Catch ex As Exception
            ' Mensagem que será exibida para o usuário.
            ' ---
            frmModalGlobal = New MetroMessageBox("Erro.",
                                               ex.Message,
                                               MetroMessageBoxIcon.Error,
                                               MetroMessageBoxButtons.Ok)
            frmModalGlobal.ShowDialog()


        Finally
            ' The BO reference is dropped whether the call succeeded or not.
            Me._ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try

        Return Me.permissaoUsuario


    End Function

    ''' <summary>
    ''' Loads the notes for oDoc and oClifor using the fixed type "AR". The grid is bound to the new
    ''' table only when it has rows.
    ''' </summary>
    Sub Relaciona()
        dvDocumentos.DataSource = dtP
        Try
            Try
                _ObterPrevisaoPR = New Global.Financeiro.BLL.ObterPrevisaoPRBo
                dtP = _ObterPrevisaoPR.ObterPrevisaoPR("AR", oDoc, oClifor)
                If dtP.Rows.Count > 0 Then
                    PFormataGridView()
                    dvDocumentos.DataSource = dtP
                End If
            Catch ex1 As Global.Financeiro.BLL.ObterRelacaoContasAReceberExceptions
                frmModalGlobal = New MetroMessageBox("Problemas ao carregar Contas à Receber",
                                                   ex1.Message, MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.Ok)
                frmModalGlobal.ShowDialog()
                ' When the query raises its own exception type, the form disposes itself after the
                ' warning.
                MyBase.Dispose()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                               ex.Message + vbCrLf + "Informe ao Suporte.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.Ok)
            frmModalGlobal.ShowDialog()
        Finally
            ' The Finally block runs on every path, so the empty-list label always matches what
            ' the grid ends up showing.
            VerificaDadosDataGrid()
            _ObterPrevisaoPR = Nothing
            GC.Collect()
        End Try
    End Sub
    Private Sub PFormataGridView()
        With dvDocumentos
            ' With auto-generation off, only the designer's columns appear, so table fields must
            ' match their DataPropertyName to be shown.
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
            ' Overrides the Blue grid colour set a few lines above, so Silver is the colour that
            ' applies.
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
    ''' Shows lblMensagem only when the grid has zero rows.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dvDocumentos.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The guard rejects the header row (-1), the new-row placeholder and the row-header column
    ''' (-1) before any cell is indexed.
    ''' </summary>
    Private Sub dvDocumentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvDocumentos.CellClick
        If e.RowIndex < 0 OrElse Me.dvDocumentos.Rows(e.RowIndex).IsNewRow _
           OrElse e.ColumnIndex < 0 Then
            Return
        End If

        Try

            If e.RowIndex < 0 OrElse Me.dvDocumentos.Rows(e.RowIndex).IsNewRow _
           OrElse e.ColumnIndex < 0 Then
                Return
            End If

            ' Only the Detalhes column copies a row into the editor; clicks on other columns do
            ' nothing.
            If e.ColumnIndex = dvDocumentos.Columns("Detalhes").Index Then
                txtDoc.Text = dvDocumentos.Rows(e.RowIndex).Cells("Doc").Value.ToString
                txtConversa.Text = dvDocumentos.Rows(e.RowIndex).Cells("Informacoes").Value.ToString
                txtCliente.Text = dvDocumentos.Rows(e.RowIndex).Cells("CClifor").Value.ToString.ZeroFill(5) +
                    "-" + dvDocumentos.Rows(e.RowIndex).Cells("NClifor").Value.ToString.ZeroFill(5)
                txtUsuário.Text = dvDocumentos.Rows(e.RowIndex).Cells("OUsuario").Value.ToString
                ' Both dates are parsed from the cell text with CDate. An empty or unparsable
                ' value throws and is reported by the Catch below.
                dtPrevisao.Value = CDate(dvDocumentos.Rows(e.RowIndex).Cells("Previsao").Value.ToString)
                mskdMov.Text = FormatDateTime(CDate(dvDocumentos.Rows(e.RowIndex).Cells("DataHora").Value.ToString), DateFormat.ShortDate)

            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                             ex.Message,
                                             MetroMessageBoxIcon.Error, MetroMessageBoxButtons.Ok)

            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' One-shot timer enabled at the end of Load; it focuses the note box after the form is already
    ''' displayed.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtConversa.Focus()

    End Sub

    ''' <summary>
    ''' Disables itself before disposing, so the form is disposed only once even if another tick is
    ''' queued.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        MyBase.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' DateValue drops the time on both sides. A forecast of today at 08:00 therefore passes at
        ' 15:00, while yesterday at 23:00 is rejected.
        If DateValue(dtPrevisao.Value) < DateValue(Date.Now) Then
            frmModalGlobal = New MetroMessageBox("Mais Atenção !!!.",
                                              "Se estamos falando de uma Previsão para recebimento, esta deve ser no mínimo IGUAL ou MAIOR que a data de HOJE.",
                                              MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.Ok)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        ' A note made only of spaces counts as empty.
        If txtConversa.Text.Trim = "" Then
            frmModalGlobal = New MetroMessageBox("Mais Atenção !!!.",
                                              "Se estamos falando de uma Previsão para recebimento, esta deve ter no mínimo uma explicação para justificar o aumento do prazo.",
                                              MetroMessageBoxIcon.Warning, MetroMessageBoxButtons.Ok)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        Try
            Try
                _AdicionarPrevisaoPR = New Global.Financeiro.BLL.AdicionarPrevisaoPRBo
                ' Sends the user name, mode, current date-time as text, forecast date as short
                ' date text, counterpart code and name, note and document. On True the note box is
                ' cleared; on False nothing is shown.
                Dim retorno As Boolean = _AdicionarPrevisaoPR.AdicionarPrevisaoPR(txtUsuário.Text.Trim, oRP.Trim, CStr(Date.Now), FormatDateTime(dtPrevisao.Value, DateFormat.ShortDate), oClifor, oNlifor.Trim, txtConversa.Text.Trim, txtDoc.Text.Trim)
                If retorno Then
                    txtConversa.Text = ""
                    txtConversa.Focus()
                    frmModalGlobal = New MetroMessageBox("Tudo parece bem.",
                                             "Previsão incluída com Sucesso !!!",
                                             MetroMessageBoxIcon.Information, MetroMessageBoxButtons.Ok)
                    frmModalGlobal.ShowDialog()

                End If
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                                               ex.Message + vbCrLf + "Informe ao Suporte.",
                                               MetroMessageBoxIcon.Error, MetroMessageBoxButtons.Ok)

                frmModalGlobal.ShowDialog()
            End Try
        Finally
            ' Runs after both success and failure, so the grid is always reloaded from the store.
            Relaciona()
        End Try
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Throws away any values copied from a grid row and restores the editor to the caller's
    ''' document, with today as both dates.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        txtDoc.Text = oDoc.Trim
        txtConversa.Text = ""
        txtCliente.Text = oClifor.ToString.ZeroFill(5) + "-" + oNlifor.Trim
        txtUsuário.Text = usuario.NUsuario.Trim
        dtPrevisao.Value = Date.Now
        mskdMov.Text = FormatDateTime(Date.Now, DateFormat.ShortDate)
    End Sub

    ''' <summary>
    ''' Order matters here. Grid formatting and the editor fields are set before fade-in and
    ''' maximizing, and Relaciona runs last, after the captions are chosen.
    ''' </summary>
    Private Sub frmPrevisao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChecarPermissaoUsuarioModulo()
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim vResp = My.Application.Info.Version
            ' If DadosEmpresaLogada is Nothing, reading CGC throws, and the Catch shows only the
            ' version.
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            vResp = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        PFormataGridView()
        Dim v As String = FormatDateTime(Date.Now, DateFormat.ShortDate)
        mskdMov.Text = v
        dtPrevisao.Text = v
        txtUsuário.Text = usuario.NUsuario.ToString
        txtCliente.Text = oClifor.ToString.ZeroFill(5) + "-" + oNlifor.Trim
        txtDoc.Text = oDoc.Trim
        Call fade_in()
        Call Maximizar()
        tm1.Enabled = True
        ' Any value other than "AR" after trimming uses the payment and supplier wording.
        If oRP.Trim = "AR" Then
            NsLabel1.Text = "Previsão de Recebimento"
            Label7.Text = "Históricos de Conversas com o Cliente Relacionada ao Documento."
            Label5.Text = "Sua conversa com o Cliente"
            Label4.Text = "Cliente"
        Else
            NsLabel1.Text = "Previsão para Pagamento"
            Label7.Text = "Históricos de Conversas com o Fornecedor Relacionada ao Documento."
            Label5.Text = "Sua conversa com o Fornecedor"
            Label4.Text = "Fornecedor"
        End If
        Relaciona()
    End Sub
End Class
