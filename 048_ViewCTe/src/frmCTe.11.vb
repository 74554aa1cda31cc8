' Shows and styles the CT-e list grid and wires the rest of the form's interaction: a status icon
' and status colour per row, and zero-padded row numbers painted in the row headers. Three header
' controls share the drag, mousex and mousey fields so the borderless window can be dragged from
' any of them. The Load handler runs the start-up sequence in a fixed order and ends by calling
' ObsApoliceeOutras and VerificaDadosDataGrid. ObsApoliceeOutras reads configuration keys 642, 643
' and 651, creating missing ones, and appends insurance and default notes to txtxObs. Leaving a
' date field or clicking chkCancel re-runs Relaciona.
Imports Key.BLL
Imports Solar.Core
Imports Cadastro.BLL
Imports Key.Entidades
Imports System.Runtime.InteropServices
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Loguin.Entidades
Imports System.Reflection
Imports System.IO.Compression
Imports System.Net.Mime.MediaTypeNames

Partial Public Class frmCte
    Inherits System.Windows.Forms.Form

#Region "PROPRIEDADES"
#End Region

#Region "FORMATAR"
    ''' <summary>
    ''' Runs for each cell as it is painted and reads the status text from the SituacaoCte cell of
    ''' the same row. The three cancellation texts are tested before "Autorizado", so they take
    ''' priority. For example, "Cancelamento de CT-e homologado" gives a red icon and red text. Any
    ''' exception leaves the cell with its default value and style.
    ''' </summary>
    Private Sub gridCtes_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles gridCtes.CellFormatting
        Try
            If e.ColumnIndex = gridCtes.Columns.Item("SituacaoCteIMG").Index Then
                Dim cell As DataGridViewCell = gridCtes.Rows(e.RowIndex).Cells(e.ColumnIndex)
                ' Contains is a case-sensitive substring test, so a status text only needs to
                ' include one of these phrases.
                If gridCtes.Rows(e.RowIndex).Cells("SituacaoCte").Value.ToString().Contains("Cancelado") OrElse _
                    gridCtes.Rows(e.RowIndex).Cells("SituacaoCte").Value.ToString().Contains("Evento registrado e vinculado a CT-e") OrElse _
                    gridCtes.Rows(e.RowIndex).Cells("SituacaoCte").Value.ToString().Contains("Cancelamento de CT-e homologado") Then

                    e.Value = My.Resources.joiavermelho16

                Else
                    e.Value = My.Resources.joiaverde16

                End If
            End If

            'pintar o texto da coluna 
            If e.ColumnIndex = gridCtes.Columns.Item("SituacaoCte").Index Then
                Dim cell As DataGridViewCell = gridCtes.Rows(e.RowIndex).Cells(e.ColumnIndex)
                If gridCtes.Rows(e.RowIndex).Cells("SituacaoCte").Value.ToString().Contains("Cancelado") OrElse _
                    gridCtes.Rows(e.RowIndex).Cells("SituacaoCte").Value.ToString().Contains("Evento registrado e vinculado a CT-e") OrElse _
                    gridCtes.Rows(e.RowIndex).Cells("SituacaoCte").Value.ToString().Contains("Cancelamento de CT-e homologado") Then

                    e.CellStyle.ForeColor = Color.Red

                ElseIf gridCtes.Rows(e.RowIndex).Cells("SituacaoCte").Value.ToString().Contains("Autorizado") Then
                    e.CellStyle.ForeColor = Color.Green

                Else
                    ' Any other status text, including an empty one, is shown in blue.
                    e.CellStyle.ForeColor = Color.CornflowerBlue

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' With AutoGenerateColumns off, the grid keeps only its predefined columns. The formatting
    ''' handler looks those columns up by name.
    ''' </summary>
    Sub PFormataGridView()
        With (gridCtes)
            .AutoGenerateColumns = False

            With .ColumnHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.SteelBlue
                .ForeColor = Color.White
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With

            .GridColor = Color.Blue '>Cor das Linhas de Grade - Substituida
            .DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            .DefaultCellStyle.ForeColor = Color.Black
            .RowsDefaultCellStyle.BackColor = Color.White
            .AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
            ' This later assignment is the grid colour that takes effect.
            .GridColor = Color.Silver

            '--------Cabeçario de Linha------------------

            With .RowHeadersDefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.White
                .ForeColor = Color.MediumBlue
                .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Shows lblMensagem only when the grid has no rows; Load calls this as its last step.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If gridCtes.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each row header, left-padded with zeros to the digit count of
    ''' RowCount. For example, with 120 rows, row index 4 is drawn as "005". The header width only
    ''' grows, to the text width plus 20, and never shrinks. The text is drawn 15 pixels in from the
    ''' row's left edge and centred vertically.
    ''' </summary>
    Private Sub gridCtes_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles gridCtes.RowPostPaint
        Try
            Dim RowIdx As String = (e.RowIndex + 1).ToString()
            While RowIdx.Length < gridCtes.RowCount.ToString().Length
                RowIdx = "0" + RowIdx
            End While

            Dim centerFormat As SizeF = e.Graphics.MeasureString(RowIdx, Me.Font)

            If gridCtes.RowHeadersWidth < CInt(centerFormat.Width + 20) Then
                gridCtes.RowHeadersWidth = CInt(centerFormat.Width + 20)
            End If

            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(RowIdx, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - centerFormat.Height) / 2.0F))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ends a drag started on any of the three drag controls, because they all share the drag flag.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the cursor at the same offset from the form's top-left corner that was recorded on
    ''' MouseDown.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If (drag = True) Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's corner. For example, with Left at 100 and the
    ''' cursor at X 250, mousex becomes 150; moving the cursor to 300 then puts Left at 150.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as PictureBox1, applied to the label and sharing the same fields.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If (drag = True) Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Wired to SolarBarraMenu despite the handler name; it uses the same shared drag fields.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If (drag = True) Then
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
    ''' The tooltip text is rebuilt on every hover from DadosEmpresaLogada, so it reflects the
    ''' current address, phone and email values.
    ''' </summary>
    Private Sub picEnderecoCobranca_MouseHover(sender As Object, e As EventArgs) Handles picEnderecoCobranca.MouseHover
        picEnderecoCobranca.Image = My.Resources.Cobranca128Azul
        Dim texto As String
        texto = "Endereço e Contato do Emitente:" & vbNewLine
        texto = texto & vbNewLine
        texto = texto & DadosEmpresaLogada.End.ToString() & vbNewLine
        texto = texto & DadosEmpresaLogada.Bair.ToString() & vbNewLine
        texto = texto & DadosEmpresaLogada.Cid.ToString() & "-" & DadosEmpresaLogada.UF.ToString() & vbNewLine
        texto = texto & DadosEmpresaLogada.Cep.ToString() & vbNewLine
        texto = texto & DadosEmpresaLogada.Fone.ToString() & vbNewLine
        texto = texto & DadosEmpresaLogada.email.ToString() & vbNewLine
        texto = texto & vbNewLine

        ToolTip1.SetToolTip(picEnderecoCobranca, texto)
    End Sub
#End Region

#Region "EVENTOS"

    ''' <summary>
    ''' Leaving either date field re-runs Relaciona with the edited range.
    ''' </summary>
    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Relaciona()
    End Sub

    Private Sub dtInicio_Leave(sender As Object, e As EventArgs) Handles dtInicio.Leave
        Relaciona()
    End Sub

    ''' <summary>
    ''' Start-up order: clear the controls, format the other two grids, load the CST and CFOP lists,
    ''' fade in and maximize. Then it fills the labels, checks permissions and selects the first tab
    ''' before the emission type and notes are set.
    ''' </summary>
    Private Sub frmCTe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        LimparControles(True, 0, False)
        PFormataGridView_InfQ()
        PFormataGridView_Docs()
        TodasCST()
        TodasCFOP()

        fade_in()
        Maximizar()

        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim nuvVer As Version = My.Application.Info.Version
            ' Appends the connected company's CGC and Fant. If building this text fails, the label
            ' falls back to the version alone.
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        ChecarPermissaoUsuarioModulo()
        'seleciona o controle doTabPage selecionado
        tabCTe.SelectedIndex = 0
        ' Lets tm1_Tick_1 move the focus to txtParametro once the form has finished loading.
        tm1.Enabled = True

        ' The short-date string drops the time part, so the field holds today's date.
        dtEmissao.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)

        ' Needs at least one row in dt_uninfeEmpresaSelecionada. Only "1" and "3" change the
        ' labels; "2", "4" and any other value leave them as they were.
        Select Case dt_uninfeEmpresaSelecionada.Rows(0).Item("tpEmis").ToString
            Case "1"
                Dim tpEmis As String = "1-Normal"
                Label28.Text = "Emissão: 1-Normal"
                lblTipoEmissao.Text = "Emissão: 1-Normal"
            Case "2"
            Case "3"
                Label28.Text = "Emissão: 3-Contingência SCAN"
                lblTipoEmissao.Text = "Emissão: 3-Contingência SCAN"
            Case "4"
        End Select

        ObsApoliceeOutras()
        VerificaDadosDataGrid()

    End Sub
#End Region

#Region "FUNÇOES"
    ''' <summary>
    ''' Text is appended to txtxObs, not replaced, so each call adds the notes again. The filter is
    ''' left on key 651 when the method returns.
    ''' </summary>
    Sub ObsApoliceeOutras()
        'SEGURO E OBSERVAÇÕES PADRÕES
        numeroapolicesegurosCTEMDFE = ""
        ' Key 642 holds the insurance policy number. If it is absent, it is created with empty
        ' data.
        filtro = "CHAVE = 642"
        dv.RowFilter = filtro
        If dv.Count = 0 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo()
                Dim incinc2 As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(642, "NUMERO DA APOLICE DE SEGUROS CTE/MDFE", "", False)

                If (incinc2 = False) Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 642", "NUMERO DA APOLICE DE SEGUROS CTE/MDFE" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                ' Runs whether or not the insert succeeded.
                GC.Collect()
            End Try

        Else
            ' The policy line and the insurer lookup happen only when key 642 has non-blank data.
            If (dv.Item(0).Row.Item("Dados").ToString.Trim <> "") Then
                numeroapolicesegurosCTEMDFE = dv.Item(0).Row.Item("Dados").ToString.Trim
                txtxObs.Text &= "APÓLICE DE SEGURO : " & numeroapolicesegurosCTEMDFE

                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor

                ' Only IdClifor is set on the lookup objects, so codigoSeguradora is the one
                ' filter applied.
                _Pessoa.IdClifor = codigoSeguradora 'se tiver codigo vai usar, se nao tiver vai ignorar
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                Dim dt = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                ' Zero or several matches add no insurer line.
                If dt.Rows.Count = 1 Then
                    txtxObs.Text &= vbCrLf & "SEGURADORA : " & dt.Rows(0).Item("CGC").ToString.Trim & "-" & dt.Rows(0).Item("NClifor").ToString.Trim
                End If
                _ObterRelacaoPessoas = Nothing
                _Pessoa = Nothing
                _Cliente = Nothing
                _Funcionario = Nothing
                _Fornecedor = Nothing

            End If
        End If

        ' Key 643 is only created here when missing; its data is not read in this method.
        filtro = "CHAVE = 643"
        dv.RowFilter = filtro
        If dv.Count = 0 Then

            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo()
                Dim incinc2 As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(643, "CODIGO INTERNO DA SEGURADORA CTE/MDFE", "", False)

                If (incinc2 = False) Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 643", "CODIGO INTERNO DA SEGURADORA CTE/MDFE" & vbCrLf & "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If
        ' Cleared before the lookup so that a missing key 651 leaves it empty; when present, it is
        ' appended after a single space.
        obsPadraoCte = ""
        filtro = "CHAVE = 651"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            obsPadraoCte = dv.Item(0).Row.Item("Dados").ToString.Trim
            txtxObs.Text &= " " & obsPadraoCte
        End If
    End Sub

    ''' <summary>
    ''' Disables itself first so the focus change happens only once, and only while the first tab is
    ''' selected.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        If (tabCTe.SelectedIndex = 0) Then
            txtParametro.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Expects e.Argument to be a funcoes instance. The ping result is stored in
    ''' temConexaocomInternet, and the worker and e are passed through to the check.
    ''' </summary>
    Private Sub bkgInternet_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Me.Cursor = Cursors.Arrow
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim funcoes As Extencoes_Solar.Solar.Extencao.Funcoes.funcoes = CType(e.Argument, Extencoes_Solar.Solar.Extencao.Funcoes.funcoes)
        temConexaocomInternet = funcoes.Verificar_conexion_a_internet_Ping_2("www.g1.globo.com", worker, e)

    End Sub

    ''' <summary>
    ''' Acts only on the first tab. It selects the search text so the next keystroke replaces it,
    ''' then refreshes the list.
    ''' </summary>
    Private Sub chkCancel_Click(sender As Object, e As EventArgs) Handles chkCancel.Click
        If (tabCTe.SelectedIndex = 0) Then
            txtParametro.Focus()
            txtParametro.SelectAll()
            Relaciona()
        End If
    End Sub

#End Region

End Class
