' Lookup dialog for internal operations: it lists the records that match a code or name typed by
' the user, narrowed by class and type combos, and hands the chosen record back through shared
' fields. Load applies any preset filters, fades the form in, sets the guard flag and runs the
' first search. Later searches run on typing or on combo changes. Picking a row by double-click or
' Enter fetches that record by its code, stores code, name and notes in the shared fields, and
' closes the form, so callers read those fields after the dialog returns.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports System.Data.OleDb

Public Class frmCOnsultaCOI

    ''' <summary>
    ''' Configuration table that Load and typing read. The row with CHAVE = 61 gives, in its Dados
    ''' column, the minimum search text length.
    ''' </summary>
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Preset class filter that the caller sets before showing the form. Load trims it, so it must
    ''' not be Nothing. A non-blank value fixes cboClass and disables it.
    ''' </summary>
    Public Shared _ScboClass As String
    ''' <summary>
    ''' Preset type filter, handled like _ScboClass but applied to cboTipo.
    ''' </summary>
    Public Shared _ScboTipo As String
    ''' <summary>
    ''' Guard that RelacionaFPG checks. It stays False until Load has applied the presets, so combo
    ''' and text events raised while the form is being built do not start a search.
    ''' </summary>
    Dim passeiPorTudo As Boolean = False

    Public Shared _looOut As Boolean

    ''' <summary>
    ''' Selected operation code, left-padded with zeros to 5 characters (12 becomes "00012"). It is
    ''' set only when a record is actually picked.
    ''' </summary>
    Public Shared _sCCoi As String
    Public Shared _sNcoi As String

    Public Shared _ObsCoi As String

    Dim _OperacoesInternas As ObterOperacoesInternasBo

    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa

    Dim frmModalGlobal As New Form

#Region " DRAG FORM SO SELECIONAR BARRA DO MENU "


    ''' <summary>
    ''' Shared drag state for the three title-bar controls below. mousex/mousey hold the cursor
    ''' offset from the form's top-left corner at mouse-down. Each move then places the form at
    ''' cursor minus offset, so the grabbed point stays under the pointer.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey

        End If

    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey

        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey

        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

    ''' <summary>
    ''' linha is the operation code parsed from the list text, not a list index. Negative values are
    ''' ignored and zero only shows a warning. A positive code is looked up again with only enabled
    ''' records, NFSe included. When a row comes back, the shared result fields are filled and the
    ''' form closes. An empty result raises the lookup exception, which is caught here and shown as
    ''' a message while the form stays open. Other exceptions are not caught here.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)

        If lstResultado.Items.Count > 0 Then

            If Val(linha) < 0 Then
                Exit Sub
            End If

            Select Case linha
                Case Is > 0

                    Try

                        _OperacoesInternas = New ObterOperacoesInternasBo

                        Dim _dados As New DataTable

                        _dados = _OperacoesInternas.ObterOperacoesInternas(linha, "", "", "", ObterOperacoesInternasBo.Apenas.Apenas_Habilitados, "", ObterOperacoesInternasBo.MostrarNFSe.Sim)

                        If _dados.Rows.Count > 0 Then
                            _sCCoi = _dados.Rows(0)("CCOI").ToString.Trim.PadLeft(5, "0"c)
                            _sNcoi = _dados.Rows(0)("NCOI").ToString.Trim
                            _ObsCoi = _dados.Rows(0)("ObsCoi").ToString.Trim
                            Me.Close()
                        Else
                            Throw New ObterOperacoesInternasExceptions("Não encontramos dados para sua solicitação !!!")
                        End If


                    Catch ex As ObterOperacoesInternasExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro da Operação Interna selecionada.", MetroMessageBox.Icones2.Erro, MetroMessageBox.Buttons2.btOK)
                        frmModalGlobal.ShowDialog()

                    Finally
                        _OperacoesInternas = Nothing
                        GC.Collect()
                    End Try

                Case Else
                    frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", MetroMessageBox.Icones2.Warning, MetroMessageBox.Buttons2.btOK)
                    frmModalGlobal.ShowDialog()
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the result list from the current filters. With optCCoi checked, the text goes
    ''' through Val, so "12a" becomes 12 and non-numeric text becomes 0. With optNCoi checked, the
    ''' text is the name filter, and the code stays 0 (sent as "0"). Otherwise both filters stay
    ''' empty/0. A Nothing table raises the lookup exception, which the inner Catch absorbs. Any
    ''' other error reaches the outer Catch and is shown in a message box.
    ''' </summary>
    Public Sub RelacionaFPG()

        If passeiPorTudo = False Then
            Exit Sub
        End If

        Try

            Try


                lstResultado.Items.Clear()

                ' These locals shadow the shared result fields of the same names, so searching
                ' never changes a previous selection.
                Dim _sNcoi As String = ""
                Dim _sCCoi As Integer = 0
                Dim _sClass As String = ""
                Dim _sNatu As String = ""

                If optCCoi.Checked = True Then
                    _sCCoi = CInt(Val(txtParametro.Text.Trim))
                End If

                If optNCoi.Checked = True Then
                    _sNcoi = txtParametro.Text.Trim
                End If

                If (cboClass.Text.Trim <> "TODAS") Then
                    _sClass = cboClass.Text.Trim()
                End If

                Dim _tipo As ObterOperacoesInternasBo.Apenas

                If (cboTipo.Text.Trim <> "TODOS") Then
                    Select Case cboTipo.Text.Trim()
                        Case "SAIDAS"
                            _sNatu = "S"
                        Case Else
                            _sNatu = "E"
                    End Select
                End If

                _tipo = ObterOperacoesInternasBo.Apenas.Apenas_Habilitados


                ' "NÃO FISCAL" is not passed on as a class. It switches the mode to
                ' Apenas_NaoFiscais and clears the class filter.
                If _sClass.Trim() = "NÃO FISCAL" Then
                    _tipo = ObterOperacoesInternasBo.Apenas.Apenas_NaoFiscais
                    _sClass = ""
                End If

                _OperacoesInternas = New ObterOperacoesInternasBo

                Dim _dados As New DataTable

                _dados = _OperacoesInternas.ObterOperacoesInternas(CStr(_sCCoi), _sNcoi, _sClass, _sNatu, _tipo, "", ObterOperacoesInternasBo.MostrarNFSe.Sim)

                If _dados Is Nothing Then
                    Throw New ObterOperacoesInternasExceptions()
                End If

                For Each item As DataRow In _dados.Rows

                    ' The code is zero-filled to 5 characters at the start of each line so the
                    ' double-click handler can recover it with Left(..., 5). For example, code 7
                    ' gives "00007 - " followed by the name padded to 60 and the type.
                    Dim _str As String = String.Format("{0} - {1} {2} ", Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(item("CCOi").ToString, 5),
                                                       Extencoes_Solar.Solar.Extencao.ExtencaoSolar.AlinT(item("NCOI").ToString, 60),
                                                       item("Tipo").ToString)

                    lstResultado.Items.Add(_str)


                Next

            Catch ex As ObterOperacoesInternasExceptions
                ' Reached when the table is Nothing. The list is already cleared, so the
                ' empty-result label appears. Finally then runs VerificaDados again.
                VerificaDados()
            Finally
                _OperacoesInternas = Nothing
                GC.Collect()
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Operações Internas", ex.Message, MetroMessageBox.Icones2.Erro, MetroMessageBox.Buttons2.btOK)
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Shows lblMensagem only when the list has no items.
    ''' </summary>
    Private Sub VerificaDados()

        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True

        Else
            lblMensagem.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Down arrow moves focus into the result list. Enter picks the currently selected row.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()

        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' lstResultado.Text is blank when nothing is selected, and that case is skipped. Otherwise the
    ''' first five characters are the zero-filled code ("00012" gives 12). Callers pass Nothing for
    ''' both arguments, and they are not used.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResultado.DoubleClick


        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Exit Sub
            End If
            ObterDadosLinhaSelecionada(CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(lstResultado.Text.ToString(), 5)))
        End If
    End Sub

    ''' <summary>
    ''' Up arrow on the first row returns focus to the search box with its text selected. Together
    ''' with Down in the text box, this lets the user move between the two without the mouse.
    ''' </summary>
    Private Sub lstResultado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown

        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub frmConsultaLocais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Appends the user name to the label's design-time text.
        lblUsuario.Text += usuario.NUsuario.ToString

        ' Any exception here, for example from DadosEmpresaLogada, falls back to showing only the
        ' version.
        Try

            Dim _versao As Version = My.Application.Info.Version
            lblVersao.Text = "Versão: " + " " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString() + " - CONECTADO" + " : " + Me.DadosEmpresaLogada.CGC + "-" + Me.DadosEmpresaLogada.Fant
            _versao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão: " + " " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()
        End Try


        If _ScboClass.Trim <> "" Then
            cboClass.Text = _ScboClass.Trim
            cboClass.Enabled = False
        End If

        If _ScboTipo.Trim <> "" Then
            cboTipo.Text = _ScboTipo.Trim
            cboTipo.Enabled = False
        End If

        fade_in()

        ' The guard is set only after the presets are applied. The explicit call then fills the
        ' list once with the final filters.
        passeiPorTudo = True
        RelacionaFPG()
        ' tm1 is a one-shot timer. Its tick moves focus to the search box after the form has been
        ' shown.
        tm1.Enabled = True

    End Sub

    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick

        tm1.Enabled = False
        txtParametro.Focus()

    End Sub

    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0. The next value, 1.5, exceeds 1.1 and ends the loop.
    ''' Each step repaints and sleeps 2 ms on the UI thread, so Load is blocked briefly.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop While (i <= 1.1)

    End Sub

    ''' <summary>
    ''' With no CHAVE = 61 row, Ilen stays 0 and every keystroke searches. With Ilen = 3, "ab" does
    ''' not search, "abc" does, and clearing the box searches again to restore the full list. The
    ''' first row is then preselected so Enter can pick it at once. A non-numeric Dados value raises
    ''' an exception that is not caught here.
    ''' </summary>
    Private Sub txtParametro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParametro.TextChanged

        Try

            Dim Ilen As Integer = 0
            Dim PesqChave As String = "CHAVE = 61"
            Dim UDview As New DataView(dtConfigGeral)
            UDview.RowFilter = PesqChave
            If UDview.Count > 0 Then
                Ilen = CInt(UDview(0).Row("Dados").ToString())
            End If

            If Me.txtParametro.Text.Trim.Length >= Ilen OrElse Me.txtParametro.Text.Trim.Length = 0 Then

                RelacionaFPG()

            End If

            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " + vbNewLine + _
                                                 Me.txtParametro.Text.Trim + vbNewLine + "Se o problema persistir." + vbNewLine + "Informe ao Suporte.", MetroMessageBox.Icones2.Warning, MetroMessageBox.Buttons2.btOK)
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Changing either filter combo refreshes the list and returns focus to the search box. While
    ''' the guard is False, the refresh does nothing.
    ''' </summary>
    Private Sub cboTDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClass.SelectedIndexChanged
        RelacionaFPG()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub MetroComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTipo.SelectedIndexChanged


        RelacionaFPG()
        txtParametro.SelectAll()
        txtParametro.Focus()

    End Sub


    ''' <summary>
    ''' The radio buttons do not search by themselves. They only refocus the text box, and the new
    ''' mode applies on the next text change or combo change.
    ''' </summary>
    Private Sub optNCoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    Private Sub optCCoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
End Class
