' Runs a form that lists pending sales-release requests, lets the operator mark one, authorize or
' deny it with a note, and browse past requests filtered by date, status, text field and
' completion. Load reads the database path, the CGC and the user code from the command line,
' builds the connection, loads the user and the configuration table, then queues the form to hide
' in the tray. While hidden, tmVerifica polls through Verifica and brings the form back when
' pending rows appear. The toOculto flag is shared by polling, showing, hiding and closing; drag,
' mousex and mousey are shared by the three drag handler sets.
Imports System.Data
Imports Solar.Core
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Drawing
Imports System.Threading
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports System.Reflection
Imports System.Runtime
Imports System.Data.SqlClient
Imports Loguin.BLL
Imports Loguin.Entidades
Imports Vendas.BLL
Imports StringDeConecao
Imports System.IO
Imports Cadastro.BLL

Public Class frmLiberacao
    ''' <summary>
    ''' Native window flash; tmVerifica calls it with bInvert 1 on every tick while the form is
    ''' visible.
    ''' </summary>
    Private Declare Function FlashWindow Lib "user32" (ByVal hwnd As IntPtr, ByVal bInvert As Integer) As Integer
    Dim cgc As String
    Dim LinhaConexao As String
    Dim filtro As String
    ''' <summary>
    ''' Holds every message box this form shows, and FormClosing reads its DialogResult after
    ''' ShowDialog, so it must be reassigned before each ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Tick counter for tmVerifica; Verifica runs when it reaches 11, then it restarts from 0.
    ''' </summary>
    Dim contaTempo As Integer = 0
    Dim _cusuario As Integer = 0
    ''' <summary>
    ''' True while the form sits hidden in the tray. Verifica uses it to pop the form up once when
    ''' pending requests arrive, tmVerifica flashes only when it is False, and FormClosing asks for
    ''' confirmation only when it is False.
    ''' </summary>
    Private toOculto As Boolean = True
    ''' <summary>
    ''' Mirrors configuration key 631: True when its Dados value is "1". Set in Load and in
    ''' CheckBox1_Click.
    ''' </summary>
    Dim usarSaldoHistoricodeCaixa As Boolean = False
    Private dv As New DataView
    ''' <summary>
    ''' relacaoPendente backs dgPendentes (requests awaiting a decision); relacao backs griSolicits
    ''' (history filtered by the option buttons and txtParametro).
    ''' </summary>
    Dim relacaoPendente, relacao, informacoesUsuario As New DataTable
    Private _ObterSolicitPendentes As ObterSolicitPendentesBo
    Private _ObterRelacaoSolicit As ObterRelacaoSolicitBo
    Private _AlterarSolicitBo As AlterarSolicitBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo
    Private _InformacoesUsuario As InformacoesUsuarioLogadoBo
    Private _loguinBo As LoguinBO
    Private usuario As Key_Usuario
    ''' <summary>
    ''' Every configuration key row, loaded once in Load and reloaded after CheckBox1 changes key
    ''' 631; filtered locally by CHAVE through DataViews.
    ''' </summary>
    Dim dtConfigGeral As DataTable
    Dim retorno As Boolean
    Dim strAliasCOnexao As String
    Dim DadosEmpresaLogada As Key_Empresa
    Dim executavelUninfe As String
    Dim _pathApp As String
    Dim pastaUninfedaEmpresaSelecionada As String
    Dim permissaoUsuario As DataTable
    Dim dt_uninfeEmpresaSelecionada As New DataTable
    ''' <summary>
    ''' Set by any MouseDown on the title controls and cleared on MouseUp; the MouseMove handlers
    ''' move the form only while it is True.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Public menu_contexto As New ContextMenu()
    ''' <summary>
    ''' Closing from the tray menu goes through Close, so FormClosing still decides between hiding
    ''' and ending the process.
    ''' </summary>
    Public WithEvents sai_app As New System.Windows.Forms.MenuItem("Sair")
    Public WithEvents abre_app As New System.Windows.Forms.MenuItem("Abrir")

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the cursor-to-corner offset captured at MouseDown, so the form follows the cursor
    ''' without jumping.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor offset from the form's top-left corner. Example: cursor (500,300) and form
    ''' at (400,250) give offset (100,50); moving the cursor to (520,310) then puts the form at
    ''' (420,260).
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as PictureBox1, so the label also acts as a title bar.
    ''' </summary>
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

    ''' <summary>
    ''' Same drag logic for the menu bar panel.
    ''' </summary>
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
    ''' Styles dgPendentes. AutoGenerateColumns False keeps only the designer columns, so a bound
    ''' DataTable adds no extra columns. GridColor is set twice; the last value, Silver, is the one
    ''' kept.
    ''' </summary>
    Private Sub PFormataGridView()
        With dgPendentes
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
    ''' Same styling for the history grid griSolicits.
    ''' </summary>
    Private Sub PFormataGridView1()
        With griSolicits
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
    ''' Draws a 1-based row number in each row header, zero-padded to the digit count of RowCount.
    ''' Example: with 120 rows, row index 4 draws "005".
    ''' </summary>
    Private Sub dgPendentes_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles dgPendentes.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < dgPendentes.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            ' The header only grows, to the text width plus 20, so the 15-pixel left offset used
            ' below plus a margin always fits; it never shrinks back.
            If dgPendentes.RowHeadersWidth < CInt((size.Width + 20)) Then
                dgPendentes.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            ' Vertically centers the number: the row top plus half of the row height minus the
            ' text height.
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Same row numbering for griSolicits.
    ''' </summary>
    Private Sub griSolicits_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles griSolicits.RowPostPaint
        Try
            Dim strRowNumber As String = (e.RowIndex + 1).ToString()
            While strRowNumber.Length < griSolicits.RowCount.ToString().Length
                strRowNumber = "0" + strRowNumber
            End While
            Dim size As SizeF = e.Graphics.MeasureString(strRowNumber, Me.Font)
            If griSolicits.RowHeadersWidth < CInt((size.Width + 20)) Then
                griSolicits.RowHeadersWidth = CInt((size.Width + 20))
            End If
            Dim b As Brush = SystemBrushes.ControlText
            e.Graphics.DrawString(strRowNumber, Me.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Makes the Selecionar checkbox column act as a single choice. Checking a row unchecks every
    ''' other row; unchecking the checked row clears the three edit boxes.
    ''' </summary>
    Private Sub dgPendentes_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPendentes.CellClick

        Try
            ' Skips the header row (index -1), the new-row placeholder and the row-header column
            ' (index -1).
            If e.RowIndex >= 0 AndAlso Not Me.dgPendentes.Rows(e.RowIndex).IsNewRow AndAlso e.ColumnIndex >= 0 Then
                If e.ColumnIndex = Me.dgPendentes.Columns("Selecionar").Index Then
                    Dim marcado As Boolean = CBool(Me.dgPendentes.Rows(e.RowIndex).Cells("Selecionar").Value)

                    If marcado = False Then
                        Me.dgPendentes.Rows(e.RowIndex).Cells("Selecionar").Value = True
                        For i As Integer = 0 To Me.dgPendentes.RowCount - 1

                            If i <> e.RowIndex Then

                                Me.dgPendentes.Rows(i).Cells("Selecionar").Value = False

                            End If

                        Next

                    Else
                        Me.dgPendentes.Rows(e.RowIndex).Cells("Selecionar").Value = False
                        txtControle.Text = ""

                        txtRecado.Text = ""
                        txtObs.Text = ""
                    End If
                End If
                ' Runs for a click on any column of a data row, so clicking any cell loads that
                ' row into the edit boxes.
                ObterDadosLinhaSelecionada(e.RowIndex)
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the "no data" label when the pending grid has no rows.
    ''' </summary>
    Private Sub VerificaDadosDataGri()
        If dgPendentes.RowCount = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Same for the history grid and its own label.
    ''' </summary>
    Private Sub VerificaDadosDataGrid()
        If griSolicits.RowCount = 0 Then
            lblMensagem1.Visible = True
        Else
            lblMensagem1.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Status texts are stored with a leading "&amp;" (Processar sends "&amp;LIBERADO"); only the
    ''' displayed value has it removed, so "&amp;LIBERADO" shows as "LIBERADO" while the bound data
    ''' stays unchanged.
    ''' </summary>
    Private Sub dgPendentes_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgPendentes.CellFormatting
        Try

            If e.ColumnIndex = Me.dgPendentes.Columns("TipoRecado").Index Then

                Dim ocell As DataGridViewCell = Me.dgPendentes.Rows(e.RowIndex).Cells(e.ColumnIndex)
                If Me.dgPendentes.Rows(e.RowIndex).Cells("TipoRecado").Value IsNot Nothing Then
                    e.Value = Me.dgPendentes.Rows(e.RowIndex).Cells("TipoRecado").Value.ToString().Replace("&", "")
                End If
                ocell = Nothing
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Strips "&amp;", upper-cases the text, then colors it: "PEDIR LIBERAÇÃO" green, "EXPIRADO" or
    ''' "NEGADO" red, "LIBERADO" blue. Any other text keeps the default color. Errors here are
    ''' swallowed, because CellFormatting fires for every visible cell.
    ''' </summary>
    Private Sub griSolicits_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles griSolicits.CellFormatting
        Try

            If e.ColumnIndex = Me.griSolicits.Columns("Tipo_").Index Then

                Dim ocell As DataGridViewCell = Me.griSolicits.Rows(e.RowIndex).Cells(e.ColumnIndex)
                If Me.griSolicits.Rows(e.RowIndex).Cells("Tipo_").Value IsNot Nothing Then
                    e.Value = e.Value.ToString().Replace("&", "").ToUpper()

                    Dim str As String = e.Value.ToString()
                    Select Case str

                        Case "PEDIR LIBERAÇÃO", "Pedir Liberação"


                            e.CellStyle.ForeColor = Color.LimeGreen
                        Case "EXPIRADO", "NEGADO"
                            e.CellStyle.ForeColor = Color.Red
                        Case "Liberar", "LIBERADO"
                            e.CellStyle.ForeColor = Color.Blue
                    End Select

                End If

                ocell = Nothing

            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Reloads pending requests with fixed arguments. The grid is bound only when rows come back.
    ''' The first time rows appear while the form is hidden, toOculto is cleared and the form is
    ''' shown through NotifyIcon1_Click. An exception disposes the form; the Finally still updates
    ''' the empty-grid label.
    ''' </summary>
    Sub Verifica()
        Try
            Try
                ' Unbinding first means an empty result leaves the grid empty instead of showing
                ' stale rows.
                dgPendentes.DataSource = Nothing
                _ObterSolicitPendentes = New ObterSolicitPendentesBo
                relacaoPendente = _ObterSolicitPendentes.ObterSolicitPendentes(False, "", "", "", "",
                                                                               Nothing, Nothing)


                If relacaoPendente.Rows.Count > 0 Then
                    dgPendentes.DataSource = relacaoPendente
                    If toOculto Then
                        toOculto = False
                        NotifyIcon1_Click(Nothing, Nothing)
                    End If
                End If
            Catch ex As Exception
                Dispose()
            End Try
        Finally
            VerificaDadosDataGri()
        End Try
    End Sub

    ''' <summary>
    ''' Turns the option buttons into the filter codes ObterRelacaoSolicit expects, queries the
    ''' history and binds it when rows come back. Like Verifica, it disposes the form on error and
    ''' refreshes its empty label in Finally.
    ''' </summary>
    Sub Relaciona()
        Try
            Try
                griSolicits.DataSource = Nothing
                _ObterRelacaoSolicit = New ObterRelacaoSolicitBo
                Dim status As String = ""
                If optLiberado.Checked Then
                    ' Status codes carry the same leading "&" that stored statuses have; "US" is
                    ' sent for the user/password option, and "" when no status option is checked.
                    status = "&LIBERADO"
                ElseIf optNegado.Checked Then
                    status = "&NEGADO"
                ElseIf optExpirado.Checked Then
                    status = "&EXPIRADO"
                ElseIf optUsuarioSenha.Checked Then
                    status = "US"

                End If
                ' opcao names the field that txtParametro is matched against; it stays "" when no
                ' field option is checked.
                Dim opcao As String = ""
                If optNUsuario.Checked Then
                    opcao = "USUARIO"
                ElseIf optRecado.Checked Then
                    opcao = "RECADO"
                ElseIf optNMaq.Checked Then
                    opcao = "NMAQ"
                ElseIf optObs.Checked Then
                    opcao = "OBS"
                ElseIf optDoc.Checked Then
                    opcao = "DOC"

                End If
                Dim concluido As String = ""
                If optTudo.Checked Then
                    concluido = "TODOS"
                ElseIf optPendente.Checked Then
                    concluido = "false"
                ElseIf optConcluido.Checked Then
                    concluido = "true"

                End If
                relacao = _ObterRelacaoSolicit.ObterRelacaoSolicit(dtInicio.Value, dtFim.Value, status, txtParametro.Text.Trim(), opcao, concluido)
                If relacao.Rows.Count > 0 Then
                    griSolicits.DataSource = relacao
                End If

            Catch ex As Exception
                Dispose()
            End Try
        Finally
            VerificaDadosDataGrid()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the row's Controle, Recado and Obs into the edit boxes, then focuses Obs with its
    ''' text selected, so typing replaces the note. A blank Controle shows a warning instead. It
    ''' does nothing when the grid is empty or the index is negative.
    ''' </summary>
    Sub ObterDadosLinhaSelecionada(linha As Integer)

        If dgPendentes.RowCount > 0 Then
            If Val(linha) < 0 Then
                Exit Sub
            End If

            Dim strControle As String = dgPendentes.Rows(linha).Cells("Controle").Value.ToString()

            If strControle.Trim() <> "" Then
                txtControle.Text = strControle
                txtRecado.Text = dgPendentes.Rows(linha).Cells("Recado").Value.ToString()
                txtObs.Text = dgPendentes.Rows(linha).Cells("Obs").Value.ToString()

                txtObs.Focus()
                txtObs.SelectAll()

            Else
                frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.",
                                                     "Não existem registros selecionado para sua busca.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sends the decision for txtControle: "&amp;LIBERADO" when optAutorizar is checked, otherwise
    ''' "&amp;NEGADO", together with the note and the logged user's code, name and password. A False
    ''' return becomes AlterarSolicitExceptions, which shows a specific message.
    ''' </summary>
    Sub Processar()
        Try
            Try

                _AlterarSolicitBo = New AlterarSolicitBo
                Dim status As String = ""
                If optAutorizar.Checked Then
                    status = "&LIBERADO"
                Else
                    status = "&NEGADO"
                End If
                Dim retorno As Boolean = _AlterarSolicitBo.AlterarSolicit(
                        txtControle.Text.Trim,
                        status, True, txtObs.Text.Trim, CStr(usuario.CUsuario), usuario.NUsuario, usuario.Senha)
                If retorno = False Then
                    Throw New AlterarSolicitExceptions
                End If
                If status = "&NEGADO" Then
                    retorno = False
                End If
            Catch ex As AlterarSolicitExceptions
                frmModalGlobal = New MetroMessageBox("Não conseguimos concluir a operação.",
                                                     "Por algum motivo o sistema não foi capaz de alterar o STATUS do Controle : " & txtControle.Text.Trim, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado!!!.", ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Finally
            ' This block runs whether or not the update succeeded. It needs a current row in
            ' dgPendentes, removes it, reloads the pending list and clears the edit boxes.
            _AlterarSolicitBo = Nothing
            GC.Collect()
            Dim indice As Integer = dgPendentes.CurrentRow.Index

            dgPendentes.Rows.RemoveAt(dgPendentes.CurrentRow.Index)
            ' Verifica rebinds from the data source, so the grid ends up showing what is still
            ' pending rather than the locally edited rows.
            Verifica()

            txtControle.Text = ""
            txtObs.Text = ""
            txtRecado.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Loads the user's permissions for the "PERMISSÕES" module and returns the table, or Nothing
    ''' when the query fails. The specific exception shows a message; any other error disposes the
    ''' form.
    ''' </summary>
    Function ChecarPermissaoUsuarioModulo() As DataTable
        permissaoUsuario = Nothing
        Try
            Try

                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(
                    usuario.CUsuario, "PERMISSÕES", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                frmModalGlobal = New MetroMessageBox("Falha na consulta",
                                                     "Encontramos problemas ao retornar As permissões Do usuário para o módulo selecionado.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            Dispose()
        Finally
            _ObterPermissaoUsuario = Nothing
            System.GC.Collect()
        End Try
        Return permissaoUsuario
    End Function

    ''' <summary>
    ''' Centers on the primary screen. Example: a 1920x1080 screen and an 800x600 form give Top 240
    ''' and Left 560.
    ''' </summary>
    Public Sub CentralizaForm()
        Me.Top = CInt((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
    End Sub

    ''' <summary>
    ''' Sizes the form to the working area (excluding the taskbar) of the screen holding its current
    ''' location, then moves it to the origin.
    ''' </summary>
    Private Sub Maximizar()

        Dim TelaAtual As Screen = Screen.FromPoint(Me.Location)

        Me.Size = TelaAtual.WorkingArea.Size
        Me.Location = Point.Empty

    End Sub

    ''' <summary>
    ''' Opacity steps 0, 0.5 and 1.0 with a 2 ms pause each; at 1.5 the loop condition (&gt; 1.1)
    ''' ends it.
    ''' </summary>
    Sub fade_in()

        Dim i As Double
        i = 0
        Do

            Me.Opacity = i
            Me.Refresh()
            Thread.Sleep(2)
            i = i + 0.5
        Loop Until i > 1.1

    End Sub

    ''' <summary>
    ''' One-shot: disables itself first so focus is set only once, after NotifyIcon1_Click has shown
    ''' the form.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        dgPendentes.Focus()
    End Sub


    ''' <summary>
    ''' Hides the form to the tray, marks it hidden and shows the balloon for 500 ms with the CGC
    ''' alias. Timer1_Tick calls it once after startup.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs)
        toOculto = True

        NotifyIcon1.BalloonTipTitle = "Olá, sou o Gerenciador de Liberações da empresa : " & strAliasCOnexao.ToString()
        NotifyIcon1.BalloonTipText = "Clique sobre o ÍCONE para ter acesso ao Atualizador."
        NotifyIcon1.ShowBalloonTip(500)
        NotifyIcon1.Text = "Gerenciador de Liberações de Vendas : " & strAliasCOnexao.ToString

        MyBase.Hide()


    End Sub

    ''' <summary>
    ''' Startup sequence: tray menu, command-line arguments, connection, user, permissions, window,
    ''' date range, version label, timers, key 631, then the first pending load. Any exception ends
    ''' Load silently and skips the remaining steps.
    ''' </summary>
    Private Sub frmLiberacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            usuario = New Key_Usuario
            CheckForIllegalCrossThreadCalls = False

            Me.Cursor = Cursors.Arrow
            ' The tray menu gets only the exit item.
            Dim menu_contexto As New ContextMenu()

            menu_contexto.MenuItems.Add(sai_app)

            NotifyIcon1.ContextMenu = menu_contexto

            Dim args() As String = System.Environment.GetCommandLineArgs()
            ' args(0) is the program itself; the main menu hands on the database, the CGC and the user code.
            If args.Count < 4 Then
                MsgBox("Este módulo só pode ser invocado pelo MENU PRINCIPAL do Nexo ERP.",
                       MsgBoxStyle.Critical,
                       "Erro Esperado!")
                End
            End If
            ' The database file path must exist, otherwise the process ends without a message.
            If Not File.Exists(args(1).ToString()) Then
                End
            End If

            ' The Jet OLEDB connection string is built from the file path and registered through
            ' LinhaDeConexao; the CGC becomes the alias shown in tray texts.
            Dim strCon As String = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & args(1).ToString
            cgc = args(2).ToString
            ' A non-numeric user code throws here, and the outer handler ends Load.
            _cusuario = CInt(args(3).ToString)
            strAliasCOnexao = cgc
            LinhaConexao = strCon
            Dim ss As New LinhaDeConexao
            ss.ConnectionString(LinhaConexao)
            usuario.CUsuario = _cusuario
            _loguinBo = New LoguinBO
            _InformacoesUsuario = New InformacoesUsuarioLogadoBo
            Try
                ' Finds the user's name from the code, then loads the full user by that name with
                ' an empty password. On failure usuario keeps only CUsuario.
                informacoesUsuario = _InformacoesUsuario.ObterInformacoesUsuarioLogado(usuario.CUsuario)
                usuario = _loguinBo.ObterUsuarioParaLogar(informacoesUsuario.Rows(0)("NUsuario").ToString.Trim, "", 0)

            Catch ex As Exception
            Finally
                _loguinBo = Nothing
                _InformacoesUsuario = Nothing
                System.GC.Collect()
            End Try
            ChecarPermissaoUsuarioModulo()
            fade_in()
            Maximizar()

            lblUsuario.Text &= usuario.NUsuario.ToString
            PFormataGridView()

            PFormataGridView1()
            ' Sets the history range to the current month, from its first day to the last day of
            ' the month of dtInicio.
            dtInicio.Value = FormatDateTime(ExtencaoSolar.PrimeiroDiaMes(Date.Now()), DateFormat.ShortDate)
            dtFim.Value = FormatDateTime(ExtencaoSolar.UltimoDiaMes(dtInicio.Value), DateFormat.ShortDate)


            Try
                Dim ver As Version = My.Application.Info.Version
                ' When the company data is unavailable, this access throws and the Catch shows
                ' only the assembly version.
                lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            Catch ex As Exception
                lblVersao.Text = "Versão: " & " " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
            End Try

            ' Starts polling; Timer1 fires once to send the form to the tray.
            tmVerifica.Enabled = True
            Timer1.Start()

            Dim _obterChaveConfig As New ObterValorChaveConfigBo
            ' Loads every configuration key (empty filters); lookups below filter it locally.
            dtConfigGeral = _obterChaveConfig.ObterDadosChave("", "")
            _obterChaveConfig = Nothing

            dv = New DataView(dtConfigGeral)

            ' The checkbox starts checked in every case; only the flag below follows the stored
            ' value of key 631.
            CheckBox1.Checked = True

            filtro = "CHAVE = 631"

            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If dv.Item(0).Row("Dados").ToString = "1" Then
                    usarSaldoHistoricodeCaixa = True
                    CheckBox1.Checked = True
                Else
                    usarSaldoHistoricodeCaixa = False
                End If
            Else
                Try
                    ' When key 631 is missing it is created with value "1" and its description; a
                    ' False return asks the user to add it by hand.
                    Dim _incluirKey As New IncluirKey_SysBo
                    Dim retorno = _incluirKey.IncluirKey_SysBo(631,
                                                         "NÃO USAR TELA DE PEDIDO DE LIBERAÇÃO DE VENDAS", "1", False)
                    If retorno = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 631",
                                                             "NÃO USAR TELA DE PEDIDO DE LIBERAÇÃO DE VENDAS" & vbNewLine &
                                                       "INCLUA MANUALMENTE.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End If
                    _incluirKey = Nothing
                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                Finally
                    GC.Collect()
                End Try
                usarSaldoHistoricodeCaixa = False
            End If

            ' First pending load; if rows exist it shows the form again through NotifyIcon1_Click.
            Verifica()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing.
    ''' </summary>
    Sub sai_app_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sai_app.Click
        MyBase.Close()
    End Sub

    Sub abre_app_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles abre_app.Click
        Call NotifyIcon1_Click(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Requires a loaded request: txtControle is filled only by ObterDadosLinhaSelecionada.
    ''' </summary>
    Private Sub btnEntrar_Click(sender As Object, e As EventArgs) Handles btnEntrar.Click

        If txtControle.Text = "" Then
            frmModalGlobal = New MetroMessageBox("Não há nada selecionado !.",
                                                 "Deve haver algum pedido de solicitação de liberação selecionado.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        Processar()
    End Sub

    ''' <summary>
    ''' Flashes the window on every tick while it is visible. Verifica first runs on tick 12
    ''' (counter 0..11), then every 11 ticks, because after a reset the counter goes from 0 straight
    ''' to 1.
    ''' </summary>
    Private Sub tmVerifica_Tick(sender As Object, e As EventArgs) Handles tmVerifica.Tick
        Try


            If toOculto Then
            Else
                FlashWindow(Me.Handle, 1)
            End If

            If contaTempo >= 11 Then
                contaTempo = 0
                Verifica()
            End If
            contaTempo += 1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows and maximizes the form and arms tm1, so the pending grid gets focus on its next tick.
    ''' </summary>
    Private Sub NotifyIcon1_Click(sender As Object, e As EventArgs) Handles NotifyIcon1.Click
        toOculto = False
        Me.Show()

        Maximizar()
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' A visible form asks for confirmation. Answering No minimizes it, hides it to the tray and
    ''' marks it hidden. Any other answer, or closing while already hidden, ends the whole process
    ''' with End.
    ''' </summary>
    Private Sub frmLiberacao_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not toOculto Then

            frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Vai mesmo fechar este módulo ?", 5, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case Windows.Forms.DialogResult.No
                    WindowState = FormWindowState.Minimized
                    NotifyIcon1.BalloonTipTitle = "Olá, sou o Gerenciador de Liberações da empresa : " & strAliasCOnexao.ToString()
                    NotifyIcon1.BalloonTipText = "Clique sobre o ÍCONE para ter acesso ao Atualizador."
                    NotifyIcon1.ShowBalloonTip(500)
                    NotifyIcon1.Text = "Gerenciador de Liberações de Vendas : " & strAliasCOnexao.ToString

                    toOculto = True
                    Hide()
                    Return
            End Select

            End
            GC.Collect()
            Return
        Else
            End
        End If

    End Sub

    ''' <summary>
    ''' Configuration key 61 sets the minimum parameter length before the history is queried; a
    ''' missing key gives 0, so every change queries. Example with 3: "ab" does not query, "abc"
    ''' does, and clearing the box queries again.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim qtd As Integer = 0
            Dim filtro = "CHAVE = 61"
            Dim dv As New DataView(dtConfigGeral)
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                qtd = CInt(dv.Item(0).Row("Dados").ToString)
            End If

            If txtParametro.Text.Trim.Length >= qtd OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Faturas",
                                        "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine &
                                        txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' The Down arrow moves focus from the search box to the first history row, when there is one.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Down AndAlso griSolicits.RowCount > 0 Then
            griSolicits.CurrentCell = griSolicits.Rows(0).Cells(0)
            griSolicits.Focus()
        End If
    End Sub

    Private Sub bkPendentes_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
        tmVerifica.Enabled = True
    End Sub

    ''' <summary>
    ''' Leaving the end date reloads the history with the new range.
    ''' </summary>
    Private Sub dtFim_Leave(sender As Object, e As EventArgs) Handles dtFim.Leave
        Relaciona()
    End Sub

    ''' <summary>
    ''' Any status or completion option reloads the history at once.
    ''' </summary>
    Private Sub optTodos_Click(sender As Object, e As EventArgs) Handles optTodos.Click, optTudo.Click, optLiberado.Click, optNegado.Click, optExpirado.Click, optUsuarioSenha.Click, optPendente.Click, optConcluido.Click
        Relaciona()
        Relaciona()
    End Sub

    ''' <summary>
    ''' Field options only return focus to the search box with its text selected; the query runs
    ''' when the text changes.
    ''' </summary>
    Private Sub optNUsuario_Click(sender As Object, e As EventArgs) Handles optNUsuario.Click, optRecado.Click, optObs.Click, optDoc.Click, optNMaq.Click

        txtParametro.Focus()
        txtParametro.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus from the start date to the end date, and dtFim_KeyDown continues the chain
    ''' to txtParametro.
    ''' </summary>
    Private Sub dtInicio_KeyDown(sender As Object, e As KeyEventArgs) Handles dtInicio.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtFim.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One-shot: hides the form to the tray shortly after Load.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        NsControlButton2_Click(Nothing, Nothing)
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Minimizes and hides to the tray with the same balloon; unlike NsControlButton2_Click it
    ''' leaves toOculto unchanged.
    ''' </summary>
    Private Sub NsControlButton2_Click_1(sender As Object, e As EventArgs) Handles NsControlButton2.Click

        WindowState = FormWindowState.Minimized
        NotifyIcon1.BalloonTipTitle = "Olá, sou o Gerenciador de Liberações da empresa : " & strAliasCOnexao.ToString()
        NotifyIcon1.BalloonTipText = "Clique sobre o ÍCONE para ter acesso ao Atualizador."
        NotifyIcon1.ShowBalloonTip(500)
        NotifyIcon1.Text = "Gerenciador de Liberações de Vendas : " & strAliasCOnexao.ToString

        Me.Hide()

    End Sub
    ''' <summary>
    ''' Alternates the tray icon between two resources on every Timer3 tick.
    ''' </summary>
    Dim ico1 As Integer = 0
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        If ico1 = 0 Then
            NotifyIcon1.Icon = My.Resources.libera2
            ico1 = 1
        Else
            If ico1 = 1 Then
                NotifyIcon1.Icon = My.Resources.libera1
                ico1 = 0
            End If
        End If


    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub dtFim_KeyDown(sender As Object, e As KeyEventArgs) Handles dtFim.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtParametro.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes "1" or "0" to key 631 according to the checkbox and throws if the write fails. It
    ''' then reloads the configuration table, so later key lookups see the new value, and updates
    ''' the flag to match.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click

        Dim _alterarConfigGeral As New AlterarValorKey_SysBo
        Dim retorno1 = _alterarConfigGeral.AlterarValorKey_Sys(CStr(If(CheckBox1.Checked, 1, 0)), "631")
        If retorno1 = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _obterChaveCOnfig2 As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _obterChaveCOnfig2.ObterDadosChave("", "")

        _obterChaveCOnfig2 = Nothing
        _alterarConfigGeral = Nothing
        GC.Collect()

        If CheckBox1.Checked Then
            usarSaldoHistoricodeCaixa = True
        Else
            usarSaldoHistoricodeCaixa = False
        End If
    End Sub


End Class
