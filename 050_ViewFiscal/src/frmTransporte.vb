' Collects transport data in a borderless window: a freight mode, a carrier picked from the CLIFOR
' table, and a grid of volumes with quantity, kind, brand, numbering and net and gross weights. On
' load the volume fields are reset unless toPesquisando is set, and a one-shot timer then selects
' the first freight mode. A carrier is chosen by typing its code and pressing Enter, or through
' the search form. Either way RelacionaPessoa loads it into dtPessoa. Saving or closing hides the
' form instead of disposing it, sets temDados and leaves dtPessoa and dtVolumes in public fields.
Imports Solar.Core
Imports System.Reflection
Imports System.Data.SqlClient
Imports Solar.Fiscal
Imports Cadastro.BLL
Imports Key.BLL
Imports Key.LOG
Imports System.Resources
Imports Key.Entidades
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar


Public Class frmTransporte
    ''' <summary>
    ''' A single form variable reused for every message box in this class; the button handlers read
    ''' its DialogResult right after ShowDialog returns.
    ''' </summary>
    Private frmModalGlobal As New System.Windows.Forms.Form
    Private _looOut As Boolean
    Private retorno As Boolean
    Private _Pessoa As Pessoa
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _Cliente As Cliente
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _DadosChave As ObterValorChaveConfigBo
    Private _log As KeyLog
    ''' <summary>
    ''' Holds the selected carrier's row from RelacionaPessoa. Clearing txtCTrans replaces it with
    ''' an empty table, and freight mode 0 sets it to Nothing; the tooltip handler treats both as no
    ''' carrier.
    ''' </summary>
    Public dtPessoa As New DataTable
    ''' <summary>
    ''' A DataTable copy of the volumes grid. Within this form it is rebuilt only in
    ''' AdicionarLinhaNoGrid, so it matches the grid as it stood after the last added row.
    ''' </summary>
    Public dtVolumes As New DataTable
    Dim msgLog As String = String.Empty
    Public temDados As Boolean = False
    ''' <summary>
    ''' When set before the form loads, the load handler keeps the current volume fields, the timer
    ''' does not force freight mode 0, and any later freight mode change clears the carrier text.
    ''' </summary>
    Public toPesquisando As Boolean = False

    Public Enum TipoPessoa
        Cliente = 0
        Fornecedor
        Funcionario
        Todos
    End Enum

    ''' <summary>
    ''' Shared across all instances and copied onto the people registration form's shared field when
    ''' that form is opened from here.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Drag state shared by the picture box, label and menu bar handlers below, so the borderless
    ''' window can be moved by any of them.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' The three controls use the same pattern. MouseDown stores the cursor's offset from the
    ''' form's top-left corner, MouseMove keeps that offset, and MouseUp stops it. Example: Left 100
    ''' and cursor X 130 give mousex 30, so moving the cursor to X 200 sets Left to 170.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then Me.Left = Windows.Forms.Cursor.Position.X - mousex : Me.Top = Windows.Forms.Cursor.Position.Y - mousey
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True : mousex = Windows.Forms.Cursor.Position.X - Me.Left : mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then Me.Left = Windows.Forms.Cursor.Position.X - mousex : Me.Top = Windows.Forms.Cursor.Position.Y - mousey
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True : mousex = Windows.Forms.Cursor.Position.X - Me.Left : mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then Me.Left = Windows.Forms.Cursor.Position.X - mousex : Me.Top = Windows.Forms.Cursor.Position.Y - mousey
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True : mousex = Windows.Forms.Cursor.Position.X - Me.Left : mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


    ''' <summary>
    ''' Appends one row from the entry boxes. Numeric fields go through isNumero and text fields are
    ''' cut to their first 60 characters. The whole grid is then converted again into dtVolumes, so
    ''' that table includes the new row.
    ''' </summary>
    Sub AdicionarLinhaNoGrid()
        With dgVolumes
            Dim n As Integer = .Rows.Add
            .Rows(n).Cells("qVol").Value = isNumero(txtqVol.Text.Trim)
            .Rows(n).Cells("esp").Value = ExtencaoSolar.Left(txtesp.Text.Trim, 60)
            .Rows(n).Cells("marca").Value = ExtencaoSolar.Left(txtmarca.Text.Trim, 60)
            .Rows(n).Cells("nVol").Value = ExtencaoSolar.Left(txtnVol.Text.Trim, 60)
            .Rows(n).Cells("pesoL").Value = isNumero(txtpesoL.Text.Trim)
            .Rows(n).Cells("pesoB").Value = isNumero(txtpesoB.Text.Trim)
        End With
        dtVolumes = Nothing
        dtVolumes = New DataTable
        dtVolumes = GetDataTableFromDataGridView(dgVolumes)
    End Sub

    ''' <summary>
    ''' Column 6 holds the delete icon. Leaving the cell restores the black icon and entering it, in
    ''' the next handler, shows the red one. Header rows and the new row are skipped by the index
    ''' checks.
    ''' </summary>
    Private Sub dgVolumes_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgVolumes.CellMouseLeave
        If (e.RowIndex >= 0 AndAlso Not dgVolumes.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 6 Then
                dgVolumes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Preto
            End If
        End If
    End Sub

    Private Sub dgVolumes_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgVolumes.CellMouseEnter
        If (e.RowIndex >= 0 AndAlso Not dgVolumes.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 6 Then
                dgVolumes.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = My.Resources.lixeira16Vermeho
            End If
        End If
    End Sub

    ''' <summary>
    ''' Paints a 1-based row number padded with zeros to the digit count of RowCount, e.g. with 12
    ''' rows the first row shows "01". The header is widened to the text width plus 20 when needed
    ''' but never narrowed. The text is drawn 15 pixels in and centred vertically, and any painting
    ''' error is ignored.
    ''' </summary>
    Private Sub dgVolumes_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgVolumes.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString
            While strRowNumber.Length < dgVolumes.RowCount.ToString.Length
                strRowNumber = "0" & strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If dgVolumes.RowHeadersWidth < CInt(size.Width + 20) Then
                dgVolumes.RowHeadersWidth = CInt(size.Width + 20)
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, _
            e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Column generation is turned off and only styling is set here, so the grid's columns,
    ''' including qVol, pesoB and the icon column at index 6, must already exist on the control. The
    ''' second GridColor assignment, Silver, is the one that takes effect.
    ''' </summary>
    Sub PFormataGridView()
        With dgVolumes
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
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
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
    ''' Opens the people search modally with the session's configuration, user and company. A
    ''' positive CClifor puts the code and name into txtCTrans and reloads the carrier through
    ''' RelacionaPessoa, which rewrites the text from the database row. Cancelling moves focus to
    ''' the save button. The Finally block closes the wait window again in case building the form
    ''' failed before the first Close.
    ''' </summary>
    Sub ChamaFormPesquisaPessoa(Optional ByVal quePessoa As TipoPessoa = TipoPessoa.Fornecedor)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                txtCTrans.Text = ZeroFill(oFormPessoa.CClifor.ToString, 5) & "  " & oFormPessoa.NClifor.ToString
                If oFormPessoa.CClifor > 0 Then RelacionaPessoa(oFormPessoa.CClifor)
                txtCTrans.Focus()
                txtCTrans.SelectAll()
            Else
                btnGravar.Focus()
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.enumTipoBotao.btnMsgBox_OK, MetroMessageBox.enumTipoMsg.msgERRO, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Blocks the UI thread for three opacity steps, 0, 0.5 and 1.0, each followed by a 2 ms sleep;
    ''' the loop stops when d reaches 1.5.
    ''' </summary>
    Sub fade_in()
        Dim d As Double = 0
        Do
            Me.Opacity = d
            Me.Refresh()
            Threading.Thread.Sleep(2)
            d = d + 0.5
        Loop While d <= 1.1
    End Sub

    ''' <summary>
    ''' Zero or negative codes return without querying. The code is handed to the business object
    ''' through a new Pessoa, and the SELECT text plus Nothing and an empty string are passed to
    ''' ObterRelacaoClientes. A Nothing result raises ObterRelacaoClientesExceptions, which shows
    ''' the support warning. The Finally block releases the business object and forces a garbage
    ''' collection.
    ''' </summary>
    Sub RelacionaPessoa(ByVal CClifor As Integer)
        Try
            If Val(CClifor) <= 0 Then Exit Sub
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            _Pessoa.IdClifor = CClifor
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            ' Builds the contact column: Fone1 followed by Fone2, Fone3 and Celu, each preceded by
            ' a comma only when it is not empty. For example, Fone1 "1111", an empty Fone2 and
            ' Celu "9999" give "1111,9999".
            Dim sCampos As String = "(CLIFOR.Fone1"
            sCampos = sCampos & _
                    "+IIF(CLIFOR.Fone2<>'',',' + CLIFOR.Fone2,'')+IIF(CLIFOR.Fone3<>'',',' + CLIFOR.Fone3,'')+IIF(CLIFOR.Celu<>'',',' + CLIFOR.Celu,''))"
            Dim Tsql As String = "SELECT CLIFOR.CCliFor, CLIFOR.NClifor, CLIFOR.Fant, CLIFOR.Tipo,  IIf(CLIFOR.CGC='',CLIFOR.CPF,CLIFOR.CGC) AS CPF_CNPJ, CLIFOR.RG,CLIFOR.IE, " & sCampos & " as contato,  CLIFOR.Lock, CLIFOR.NHabil, CLIFOR.Conc,CLIFOR.[End],CLIFOR.Cid,CLIFOR.Bair,CLIFOR.UF,CLIFOR.Cep FROM CLIFOR "
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes(Tsql, Nothing, "")
            If dtPessoa Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            Else
                ' Reads only the first returned row. The code goes into the first five characters,
                ' which the Enter handler parses back with Val(Left(text, 5)). An empty result
                ' table fails here and is reported by the general error handler.
                txtCTrans.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NCLifor").ToString
            End If
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Transportadoras.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", MetroMessageBox.enumTipoBotao.btnMsgBox_OK, MetroMessageBox.enumTipoMsg.msgAviso, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.enumTipoBotao.btnMsgBox_OK, MetroMessageBox.enumTipoMsg.msgERRO, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Runs once after load, because the first tick disables the timer. When the new index differs
    ''' from the old one, setting SelectedIndex 0 runs the freight mode handler, which clears the
    ''' grid and the carrier. That reset is why it is skipped while toPesquisando is set.
    ''' </summary>
    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If Not toPesquisando Then
            cboModFrete.SelectedIndex = 0
            cboModFrete.Focus()
            cboModFrete.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Typing in the carrier box is first set to Desabilitado, and only index 0 changes it to
    ''' Habilitado. Index 0 also empties the volumes grid, the carrier text and dtPessoa. Any other
    ''' index just moves focus to the carrier box.
    ''' </summary>
    Private Sub cboModFrete_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModFrete.SelectedIndexChanged
        txtCTrans.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Desabilitado
        If toPesquisando Then txtCTrans.Text = ""
        Select Case cboModFrete.SelectedIndex
            Case 0
                dgVolumes.Rows.Clear()
                dgVolumes.Refresh()
                txtCTrans.Text = ""
                dtPessoa = Nothing
                txtCTrans.MEUBloqueiaDigitacao = SolarTextBox_.BloqueiaDigitacao.Habilitado
            Case Else
                txtCTrans.Focus()
                txtCTrans.SelectAll()
        End Select
    End Sub

    Private Sub frmTransporte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Turns off the cross-thread check for the form's controls, so access from other threads
        ' is not stopped by the framework.
        CheckForIllegalCrossThreadCalls = False
        fade_in()
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim infos As Version = My.Application.Info.Version
            ' Appends the logged company's CGC and trade name. If reading them throws, the Catch
            ' shows only the assembly version.
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            infos = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try
        If Not toPesquisando Then
            ' Default numeric texts use a comma as the decimal separator, matching the values
            ' isNumero later reads back.
            txtqVol.Text = "0,00"
            txtesp.Text = ""
            txtmarca.Text = ""
            txtnVol.Text = ""
            txtpesoB.Text = "0,00"
            txtpesoL.Text = "0,00"
        End If
        PFormataGridView()
        tm1.Enabled = True
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' If any volume field holds data while the grid is still empty, the typed values are added
        ' as the only row, so they are kept even when Incluir was never pressed. The form is then
        ' hidden rather than closed, which keeps the instance and its public data.
        If isNumero(txtqVol.Text.Trim) > 0 OrElse txtesp.Text.Trim <> "" OrElse txtnVol.Text.Trim <> "" OrElse txtmarca.Text.Trim <> "" OrElse isNumero(txtpesoB.Text.Trim) > 0 OrElse isNumero(txtpesoL.Text.Trim) > 0 Then
            If dgVolumes.Rows.Count = 0 Then AdicionarLinhaNoGrid()
        End If
        temDados = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Windows shutdown, Application.Exit and Task Manager closes return at once. Every other
    ''' close, including the close button's Me.Close, is cancelled and handled as a save, so the
    ''' form is hidden with its data. MyBase.OnFormClosing is not called in either path.
    ''' </summary>
    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If e.CloseReason = CloseReason.WindowsShutDown OrElse e.CloseReason = CloseReason.ApplicationExitCall OrElse e.CloseReason = CloseReason.TaskManagerClosing Then Return
        e.Cancel = True
        btnGravar_Click(Nothing, Nothing)
    End Sub

    Private Sub frmTransporte_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        btnGravar_Click(Nothing, Nothing)
    End Sub

    Private Sub txtCTrans_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCTrans.TextChanged
        ' An empty carrier box replaces dtPessoa with a new empty table, so the tooltip then
        ' reports no carrier through its Rows.Count check.
        If txtCTrans.Text.Trim = "" Then dtPessoa = Nothing : dtPessoa = New DataTable
    End Sub

    ''' <summary>
    ''' Builds the carrier tooltip from the first row of dtPessoa. Labels are padded to 20
    ''' characters and values to 40 with StringFill and AlinT, so the entries line up. Nothing or an
    ''' empty table gives the "no carrier" text.
    ''' </summary>
    Private Sub picInfoPessoa_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfoPessoa.MouseHover
        If dtPessoa Is Nothing Then
            Dim txttoolipCFOP As String = "Não há Transportador Selecionado."
            ToolTip1.SetToolTip(picInfoPessoa, txttoolipCFOP)
        Else
            If dtPessoa.Rows.Count > 0 Then
                Dim txttoolip As String = "Informações do Fornecedor / Transportador " & txtCTrans.Text.Trim & vbCrLf
                txttoolip &= "------------------------------------------------------------------------------------------------------" & vbCrLf
                txttoolip &= StringFill("Fantasia  ", 20, " "c, False) & ": " & AlinT(dtPessoa.Rows(0)("Fant").ToString, 40) & vbCrLf
                txttoolip &= StringFill("CPF / CNPJ", 20, " "c, False) & ": " & dtPessoa.Rows(0)("CPF_CNPJ").ToString & vbCrLf
                txttoolip &= AlinT("Inscrição Estadual", 20) & ": " & AlinT(dtPessoa.Rows(0)("IE").ToString, 40) & vbCrLf
                txttoolip &= AlinT("Endereço", 20) & ": " & AlinT(dtPessoa.Rows(0)("End").ToString, 40) & vbCrLf
                txttoolip &= AlinT("Cidade", 20) & ": " & AlinT(dtPessoa.Rows(0)("Cid").ToString, 40) & "-" & dtPessoa.Rows(0)("UF").ToString & vbCrLf
                txttoolip &= AlinT("Bairro", 20) & ": " & AlinT(dtPessoa.Rows(0)("Bair").ToString, 40) & vbCrLf
                txttoolip &= AlinT("Cep", 20) & ": " & dtPessoa.Rows(0)("Cep").ToString & vbCrLf
                txttoolip &= AlinT("Contato", 20) & ": " & AlinT(dtPessoa.Rows(0)("contato").ToString, 40) & vbCrLf
                txttoolip &= "------------------------------------------------------------------------------------------------------"
                ToolTip1.SetToolTip(picInfoPessoa, txttoolip)
            Else
                Dim txttoolip As String = "Não há Transportador Selecionado."
                ToolTip1.SetToolTip(picInfoPessoa, txttoolip)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the people registration form without blocking and passes it the session context:
    ''' configuration, paths, permissions, user, company, connection line and the shared table set
    ''' on that class.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape1.Click
        Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
        Dim oFormPessoas As New VIew.Cadastros.frmPessoas
        VIew.Cadastros.frmPessoas.dt_uninfeEmpresaSelecionada = dt_uninfeEmpresaSelecionada
        oFormPessoas.dtConfigGeral = dtConfigGeral
        oFormPessoas._pathApp = _pathApp
        oFormPessoas.executavelUninfe = executavelUninfe
        oFormPessoas.permissaoUsuario = permissaoUsuario
        oFormPessoas.usuario = usuario
        oFormPessoas.DadosEmpresaLogada = DadosEmpresaLogada
        oFormPessoas.LinhaConexao = LinhaConexao
        oFormPessoas.pastaUninfedaEmpresaSelecionada = pastaUninfedaEmpresaSelecionada
        oFormPessoas.ShowInTaskbar = True
        oFormPessoas.Show()
        Wait.BLL.Wait.Close()
    End Sub

    Private Sub txtCTrans_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCTrans.Leave
    End Sub

    Private Sub btIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btIncluir.Click
        AdicionarLinhaNoGrid()
        btnGravar.Focus()
    End Sub

    ''' <summary>
    ''' Enter with a positive number in the first five characters loads that carrier directly. Any
    ''' other non-empty text shows the "select a carrier" warning. An empty box opens the search
    ''' form, whose default argument is TipoPessoa.Fornecedor.
    ''' </summary>
    Private Sub txtCTrans_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCTrans.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim nCClifor As Integer = 0
            'Chamar pesquisa
            If txtCTrans.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCTrans.Text.Trim, 5)) > 0 Then
                        nCClifor = Val(ExtencaoSolar.Left(txtCTrans.Text.Trim, 5))
                        RelacionaPessoa(nCClifor)
                        txtCTrans.Focus()
                        txtCTrans.SelectAll()
                    Else
                        If Val(ExtencaoSolar.Left(txtCTrans.Text.Trim, 5)) > 0 Then
                            ChamaFormPesquisaPessoa()
                        Else
                            frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Transportadora.", MetroMessageBox.enumTipoBotao.btnMsgBox_OK, MetroMessageBox.enumTipoMsg.msgAviso, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    End If
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBox.enumTipoBotao.btnMsgBox_OK, MetroMessageBox.enumTipoMsg.msgERRO, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaPessoa()
            End If
        End If
    End Sub

    Private Sub dgVolumes_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgVolumes.CellContentClick
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Deletes only the current row and only after a click on the icon column. Any answer other
    ''' than No removes the row, then focus returns to the quantity box for the next entry.
    ''' </summary>
    Private Sub dgVolumes_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgVolumes.CellClick
        If (e.RowIndex >= 0 AndAlso Not dgVolumes.Rows(e.RowIndex).IsNewRow) AndAlso e.ColumnIndex >= 0 Then
            If e.ColumnIndex = 6 Then
                If Not dgVolumes.CurrentRow.IsNewRow Then
                    frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Deseja REALMENTE Excluir este Volume ?", MetroMessageBox.enumTipoBotao.btnMsgBox_YesNo, MetroMessageBox.enumTipoMsg.msgTerminar, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case Windows.Forms.DialogResult.No
                            MyBase.Select()
                            Exit Sub
                    End Select
                    dgVolumes.Rows.RemoveAt(dgVolumes.CurrentRow.Index)
                    dgVolumes.Refresh()
                    txtqVol.Focus()
                    txtqVol.SelectAll()
                End If
            End If
        End If
    End Sub
End Class
