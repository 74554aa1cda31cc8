' Collects freight bill entries (bill number, carrier, origin invoice, issue date and amount) in
' the dgEntradas grid. Depending on lancarAvulso, it either hands them back by hiding the form or
' writes each row through AdicionarFreteBo. DadosPessoa fills the carrier field as "00042-NAME",
' and AdicionaNoGrid later splits that text into code and name columns. Button1_Click validates
' the inputs, then AdicionaNoGrid appends a row or overwrites the row picked by a grid click.
' Closing the window is redirected to the save button, and the one-shot timer tm1 returns focus to
' the bill number field after loads, removals and edits.
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Extencoes_Solar.Solar.Extencao

Public Class oFormFrete

    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    ''' <summary>
    ''' Set to True only when the user confirms in non-avulso mode. The form is then hidden rather
    ''' than closed, so it and its grid remain available.
    ''' </summary>
    Public temDados As Boolean = False
    ''' <summary>
    ''' Holds the result of the most recent AdicionarFrete call; GravaFrfetes reads it after the
    ''' loop to decide whether to dispose the form.
    ''' </summary>
    Public retorno As Boolean = False
    ''' <summary>
    ''' Shared across all instances of this form, and forwarded unchanged to frmPessoas' shared
    ''' field when the registration form is opened.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Dim msgLog As String = String.Empty
    ''' <summary>
    ''' Reused for every message box; after ShowDialog its DialogResult is read to get the user's
    ''' answer.
    ''' </summary>
    Dim frmModalGlobal As New Form

    'Variáveis de Modulo 
#Region "Variaveis de Módulo qeu servem para o envio de informações nas estaciadas e Retorno pelas processadas"

    Private newPropertyValue As String
    Dim _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Dim _log As Key.LOG.KeyLog
    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Cliente As Key.Entidades.Cliente
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor
    Dim _AdicionarFreteAvulso As Global.Compras.BLL.AdicionarFreteBo
#End Region


    ''' <summary>
    ''' Keeps the last lookup result after DadosPessoa returns, and txtCClifor_KeyDown checks its
    ''' row count to decide whether to add the entry. A lookup that throws leaves the previous
    ''' result in place.
    ''' </summary>
    Dim dtPessoa As New DataTable

    ''' <summary>
    ''' When non-empty, AdicionaNoGrid writes this number into the bill field in place of what was
    ''' typed. It is cleared only after an edit, so in add mode it applies to every new row.
    ''' </summary>
    Public oNUmeroConhecimento As String = ""
    ''' <summary>
    ''' False makes the save button just hide the form with temDados set; True makes it persist the
    ''' grid rows immediately.
    ''' </summary>
    Public lancarAvulso As Boolean = False

    ''' <summary>
    ''' These session values are passed on to the forms this one opens. usuario also feeds the
    ''' header label and each log line, and DadosEmpresaLogada feeds the version label.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    'Essa parte do codigo serve para o fomulaio ser arrastado
#Region "Mover o Formulario"
    ''' <summary>
    ''' Shared by the picture, label and menu bar handlers, so dragging any of them moves the form.
    ''' mousex/mousey store the cursor's offset from the form's corner at mouse-down: with the form
    ''' at Left 100 and the cursor at X 130 the offset is 30, and moving the cursor to 200 puts Left
    ''' at 170.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex, mousey As Integer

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
    'Fim Mover Formulario Metodos e Variaveis debaixo deste

#End Region
    ''' <summary>
    ''' 99999 marks "no row selected". Together with toEditando it is set by a grid click and reset
    ''' after AdicionaNoGrid overwrites that row.
    ''' </summary>
    Private qRowSelecionada As Integer = 99999
    Private toEditando As Boolean = False
    ''' <summary>
    ''' Writes the current inputs into a new grid row, or in edit mode into the row recorded by the
    ''' last cell click, then leaves edit mode. Any exception is shown in an error box, and the row
    ''' may be left partly filled.
    ''' </summary>
    Public Sub AdicionaNoGrid()
        Try
            With dgEntradas

                Dim i As Integer = 0
                If toEditando = False Then
                    i = .Rows.Add
                Else
                    If oNUmeroConhecimento.Trim <> "" Then
                        txtConhecimento.Text = oNUmeroConhecimento.Trim
                    End If
                    i = qRowSelecionada
                End If

                .Rows(i).Cells("ID").Value = ""
                If oNUmeroConhecimento.Trim <> "" Then
                    txtConhecimento.Text = oNUmeroConhecimento.Trim
                End If
                .Rows(i).Cells("CONH").Value = txtConhecimento.Text.Trim
                ' The carrier text is read as "code-name". For "00042-TRANSP X" the first five
                ' characters give code 42 via Val, and Mid from position 7 skips the hyphen to
                ' give "TRANSP X".
                .Rows(i).Cells("CTRANS").Value = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                .Rows(i).Cells("NTRANS").Value = Mid(txtCClifor.Text.Trim, 7, 100)
                .Rows(i).Cells("ORIGEM").Value = txtNota.Text.Trim

                ' An unparseable issue date falls back to today's short date, so the row always
                ' carries text that GravaFrfetes can convert with CDate.
                If IsDate(dtEmis.Text.Trim) = False Then
                    .Rows(i).Cells("DEMIS").Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
                Else
                    .Rows(i).Cells("DEMIS").Value = dtEmis.Text.Trim
                End If

                ' Stored as a string formatted to two decimals; non-numeric text such as "abc" is
                ' stored as 0 formatted the same way.
                .Rows(i).Cells("Valor").Value = FormatNumber(If(IsNumeric(txtValor.Text.Trim), CDbl(txtValor.Text.Trim), 0), 2)

                ' Resetting here makes the next call append a new row again.
                If toEditando Then
                    oNUmeroConhecimento = ""
                    qRowSelecionada = 99999
                    toEditando = False
                End If
            End With
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MessageBoxButtons.Erro)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

#Region "métodos de Verificação e Motagens Tela"
    ''' <summary>
    ''' Shows the placeholder label only while the grid has no rows; it is called after every add
    ''' and every removal.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If dgEntradas.RowCount = 0 Then
            lblProdutosVenda.Visible = True
        Else
            lblProdutosVenda.Visible = False
        End If
    End Sub
#End Region

#Region "Configuração do data Grids para ExibEliminar setoresnformação e coleta dos dados de geração"
    ''' <summary>
    ''' Sets fonts and colours for headers and rows. AutoGenerateColumns is off, so only the columns
    ''' defined on the control appear, and the rest of the code addresses them by name.
    ''' </summary>
    Private Sub PFormataGridView()
        With Me.dgEntradas
            'Configura as colunas de Exibição
            .AutoGenerateColumns = False
            'Atribui Titulo nas Colunas do dataGrid
            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
            'Configura as cores das linhas do DataGrid
            .GridColor = Color.Blue
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
            ' Overrides the Blue assigned above, so the grid lines end up Silver.
            .GridColor = Color.Silver
            'Configura as cores de seleção do dataGrid
            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

        End With
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each row header, left-padded with zeros to the digit count of
    ''' the row total: with 12 rows, the third row shows "03". The header is widened to the text
    ''' width plus 20 when needed but never narrowed, and drawing errors are ignored.
    ''' </summary>
    Private Sub dgEntradas_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgEntradas.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString
            While strRowNumber.Length < dgEntradas.RowCount.ToString.Length
                strRowNumber = "0" + strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgEntradas.RowHeadersWidth < CType(size.Width + 20,  _
               Integer) Then
                dgEntradas.RowHeadersWidth = CType(size.Width + 20, _
                   Integer)
            End If
            Dim b As Brush = SystemBrushes.ControlText

            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15,
                e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Pesquisa, Pessoa"
    ''' <summary>
    ''' Opens the person lookup dialog with the session context and, if a positive code was chosen,
    ''' loads that person through DadosPessoa. The wait message is closed before ShowDialog so it
    ''' does not sit over the modal dialog, and closed again in Finally in case setup throws.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional ByVal bytOp As Byte = 0)

        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoa(CInt(oFormPessoa.CClifor))
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MessageBoxButtons.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

#End Region

#Region "Buscar pessoa"
    ''' <summary>
    ''' Looks up a person using only the filters given: a positive code, a non-blank name or a
    ''' non-blank trade name. On a hit, the first row fills txtCClifor with the code zero-filled to
    ''' five digits plus the name, so 42 and "ABC" give "00042-ABC", the shape AdicionaNoGrid
    ''' parses. Each exception type gets its own message box, and the business object and entities
    ''' are released in Finally.
    ''' </summary>
    Public Sub DadosPessoa(Optional ByVal CClifor As Integer = 0, Optional ByVal NPessoa As String = "", Optional ByVal nFant As String = "")
        Try
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo()
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            'Preenche a Entidade Pessoas (Somente os Dados necessários).. Para Servir de filtro.
            If CClifor > 0 Then
                _Pessoa.IdClifor = CClifor
            End If
            If NPessoa.Trim <> "" Then
                _Pessoa.NCliFor = NPessoa
            End If
            If nFant.Trim <> "" Then
                _Pessoa.Fant = nFant
            End If

            'Passa as entidades para o B.O atraves das propriedades.
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            'Coleta os dados da Pessoa no Banco de Dados
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            If dtPessoa.Rows.Count > 0 Then
                txtCClifor.Text = ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString.Trim, 5) & "-" & dtPessoa.Rows(0).Item("NClifor").ToString
            End If

        Catch ex1 As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex1.Message, Solar.Core.MessageBoxButtons.Erro)
            frmModalGlobal.ShowDialog()

        Catch ex1 As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & "Informe o problema ao Suporte.", Solar.Core.MessageBoxButtons.Erro)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MessageBoxButtons.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            System.GC.Collect()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Persists each grid row through AdicionarFreteBo and logs every successful insert under the
    ''' LOG folder of the application path. The loop stops at the first row whose bill number cell
    ''' has no value. Because retorno is overwritten per row, Finally disposes the form only if the
    ''' last call made returned True; an exception mid-loop leaves the previous row's result.
    ''' </summary>
    Public Sub GravaFrfetes()
        Try

            Dim l As Integer
            _AdicionarFreteAvulso = New Global.Compras.BLL.AdicionarFreteBo()
            For l = 0 To dgEntradas.RowCount - 1

                If dgEntradas.Rows(l).Cells("CONH").Value Is Nothing Then
                    Exit For
                Else
                    retorno = _AdicionarFreteAvulso.AdicionarFrete(dgEntradas.Rows(l).Cells("CONH").Value.ToString.Trim, _
                                                                     dgEntradas.Rows(l).Cells("CTRANS").Value.ToString.Trim, _
                                                                     "", _
                                                                     dgEntradas.Rows(l).Cells("NTRANS").Value.ToString.Trim, _
                                         CDbl(dgEntradas.Rows(l).Cells("VALOR").Value.ToString.Trim), _
                                         "", dgEntradas.Rows(l).Cells("ORIGEM").Value.ToString.Trim, _
                                         CDate(FormatDateTime(CDate(dgEntradas.Rows(l).Cells("DEMIS").Value.ToString.Trim), DateFormat.ShortDate)), _
                                         Nothing, 0)

                    If retorno Then
                        _log = New Key.LOG.KeyLog
                        Dim _path As String = _pathApp

                        ' scx combines the user code, the user name and today's date prepared by
                        ' PreparaStringNFe, and is handed to the logger along with the message.
                        ' The message holds the bill, the origin invoice, the user, the Windows
                        ' account and a timestamp, separated by "|".
                        Dim scx As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                        msgLog = "Incluiu novo Frete " & dgEntradas.Rows(l).Cells("CONH").Value.ToString.Trim & ", pela nota: " & dgEntradas.Rows(l).Cells("ORIGEM").Value.ToString.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                        _log.Log(_path & "\LOG\", msgLog, scx)
                        _log = Nothing
                        System.GC.Collect()
                    End If
                End If


            Next

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MessageBoxButtons.Erro)
            frmModalGlobal.ShowDialog()
        Finally
            _AdicionarFreteAvulso = Nothing
            System.GC.Collect()
            If retorno = True Then
                MyBase.Dispose()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Runs once per enable: it turns itself off and moves focus to the bill field after the event
    ''' that started it has finished.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtConhecimento.Focus()
    End Sub

    ''' <summary>
    ''' Steps opacity through 0, 0.5 and 1.0 with a 2 ms pause each. The next value, 1.5, exceeds
    ''' 1.1 and ends the loop, so the form finishes fully opaque.
    ''' </summary>
    Sub fade_in()
        Dim sngOpacity As Double = 0 'initialize the variable to track the current opacity value
        Do
            'set the opacity to sngOpacity and re-draw the form
            Me.Opacity = sngOpacity
            Me.Refresh()
            System.Threading.Thread.Sleep(2) 'pause for 2 ms
            sngOpacity += 0.5 'increment the opacity variable
        Loop Until sngOpacity > 1.1 'repeat until the sngOpacity variable > 1.1
    End Sub


    ''' <summary>
    ''' Reads usuario and DadosEmpresaLogada, so both must be set before the form is shown. It ends
    ''' by starting tm1 so focus lands on the bill field once loading is done.
    ''' </summary>
    Private Sub frmObservacao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblUsuario.Text += usuario.NUsuario.ToString
        PFormataGridView()

        'Verifica se tem dados no GRID
        VerificaDadosDataGrid()
        With My.Application.Info.Version
            Me.lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        End With
        fade_in()
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' In non-avulso mode the form is hidden with temDados set instead of being closed; in avulso
    ''' mode the rows are written now.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If Not lancarAvulso Then
            temDados = True
            Me.Hide()

        Else
            GravaFrfetes()
        End If

    End Sub

    ''' <summary>
    ''' Lets shutdown, Application.Exit and Task Manager close the form. Any other close is
    ''' cancelled and turned into a save-button click, so closing the window either hides the form
    ''' or persists the grid.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)

        If e.CloseReason = CloseReason.WindowsShutDown OrElse _
            e.CloseReason = CloseReason.ApplicationExitCall OrElse _
            e.CloseReason = CloseReason.TaskManagerClosing Then
            Return
        End If

        e.Cancel = True
        btnGravar_Click(Nothing, Nothing)
    End Sub

#Region "Padrão"
    ''' <summary>
    ''' Disposes the form; exceptions from disposing or closing are ignored.
    ''' </summary>
    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Try

            MyBase.Dispose()
            Me.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
#End Region

    ''' <summary>
    ''' Opens the person registration form non-modally with the session context. The shared
    ''' DataTable is copied to the shared field of frmPessoas, not to the new instance.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape2.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim oForm As New VIew.Cadastros.frmPessoas
        VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oForm.dtConfigGeral = dtConfigGeral
        oForm._pathApp = _pathApp
        oForm.executavelUninfe = executavelUninfe
        oForm.permissaoUsuario = permissaoUsuario
        oForm.usuario = usuario
        oForm.DadosEmpresaLogada = DadosEmpresaLogada
        oForm.LinhaConexao = LinhaConexao
        oForm.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        oForm.ShowInTaskbar = True
        oForm.Show()
        Wait.BLL.Wait.Close()

    End Sub


    ''' <summary>
    ''' On Enter, a positive code in the first five characters loads that person directly, while
    ''' blank text or a non-positive code opens the search dialog instead. Whenever the lookup
    ''' result has rows, Button1_Click then validates and adds the entry, so Enter in this field
    ''' completes it. Exceptions reaching the outer handler are ignored.
    ''' </summary>
    Private Sub txtCClifor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCClifor.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim idCliFor As Integer = 0
                If txtCClifor.Text.Trim <> "" Then
                    Try
                        If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) > 0 Then
                            idCliFor = Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5))
                            DadosPessoa(idCliFor, "1", "")
                            If dtPessoa.Rows.Count > 0 Then
                                Call Button1_Click(Nothing, Nothing)
                            End If
                        Else
                            If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) <= 0 Then
                                ChamaFormPesquisaPessoa(1)
                                If dtPessoa.Rows.Count > 0 Then
                                    Call Button1_Click(Nothing, Nothing)
                                End If
                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Pessoa.", Solar.Core.MessageBoxButtons.Alerta)
                                frmModalGlobal.ShowDialog()
                            End If

                        End If
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MessageBoxButtons.Erro)
                        frmModalGlobal.ShowDialog()
                    End Try

                Else
                    ChamaFormPesquisaPessoa(1)
                    If dtPessoa.Rows.Count > 0 Then
                        Call Button1_Click(Nothing, Nothing)
                    End If
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates in order: an amount greater than zero, the origin invoice, the bill number, then a
    ''' positive carrier code. The first failure shows a message and focuses that field. On success
    ''' the row is added or updated and the inputs are cleared, with the amount reset to "0,00".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If isNumero(txtValor.Text.Trim) <= 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Coloque um Valor.", Solar.Core.MessageBoxButtons.Alerta)
            frmModalGlobal.ShowDialog()
            txtValor.Focus()
        Else
            If txtNota.Text.Trim.Trim = "" Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Coloque um Valor.", Solar.Core.MessageBoxButtons.Alerta)
                frmModalGlobal.ShowDialog()
                txtNota.Focus()
            Else
                If txtConhecimento.Text.Trim = "" Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Coloque um número de Conhecimento.", Solar.Core.MessageBoxButtons.Alerta)
                    frmModalGlobal.ShowDialog()
                    txtConhecimento.Focus()
                Else
                    If Val(ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)) <= 0 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Coloque uma Transportadora.", Solar.Core.MessageBoxButtons.Alerta)
                        frmModalGlobal.ShowDialog()
                        txtCClifor.Focus()
                    Else
                        AdicionaNoGrid()
                        'Verifica se tem dados no GRID
                        VerificaDadosDataGrid()
                        txtConhecimento.Text = "" : txtCClifor.Text = "" : txtNota.Text = "" : txtValor.Text = "0,00"
                        txtConhecimento.Focus()
                        txtConhecimento.SelectAll()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter on the issue date moves on to the carrier field with its text selected.
    ''' </summary>
    Private Sub dtEmis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtEmis.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCClifor.Focus()
            txtCClifor.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Swaps the trash icon back to black when the pointer leaves the remove column; header cells
    ''' (negative indices) and the new-row placeholder are skipped.
    ''' </summary>
    Private Sub dgEntradas_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntradas.CellMouseLeave
        If e.RowIndex >= 0 AndAlso Not dgEntradas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = remover.Index Then
                dgEntradas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the red trash icon while the pointer is over the remove column of a data row.
    ''' </summary>
    Private Sub dgEntradas_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntradas.CellMouseEnter
        If e.RowIndex >= 0 AndAlso Not dgEntradas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = remover.Index Then
                dgEntradas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click in the remove column asks for confirmation and deletes the current row. A click in
    ''' any other column copies that row into the inputs and enters edit mode, so the next add
    ''' overwrites it.
    ''' </summary>
    Private Sub dgEntradas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEntradas.CellClick
        'Remove a linha se for clicado no lixo
        If e.RowIndex >= 0 AndAlso Not dgEntradas.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = remover.Index Then


                If Not dgEntradas.CurrentRow.IsNewRow() Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Conhecimento ?", Solar.Core.MessageBoxButtons.Pergunta)
                    frmModalGlobal.ShowDialog()
                    Dim result As DialogResult = frmModalGlobal.DialogResult

                    If result = Windows.Forms.DialogResult.No Then
                        Me.Select()
                        Exit Sub
                    End If

                    dgEntradas.Rows.RemoveAt(dgEntradas.CurrentRow.Index)
                    VerificaDadosDataGrid()
                    ' Returns focus to the bill field once this click has been processed.
                    tm1.Enabled = True
                End If

            Else
                txtNota.Text = dgEntradas.Rows(e.RowIndex).Cells("ORIGEM").Value.ToString.Trim
                dtEmis.Text = dgEntradas.Rows(e.RowIndex).Cells("DEmis").Value.ToString.Trim
                txtConhecimento.Text = dgEntradas.Rows(e.RowIndex).Cells("CONH").Value.ToString.Trim
                txtValor.Text = dgEntradas.Rows(e.RowIndex).Cells("Valor").Value.ToString.Trim
                ' The carrier text is rebuilt as code-name from the stored cells; the code cell
                ' holds the numeric value without zero fill.
                txtCClifor.Text = dgEntradas.Rows(e.RowIndex).Cells("CTRANS").Value.ToString.Trim & "-" & dgEntradas.Rows(e.RowIndex).Cells("NTRANS").Value.ToString.Trim

                toEditando = True
                qRowSelecionada = e.RowIndex
                tm1.Enabled = True

            End If

        End If
    End Sub

End Class
