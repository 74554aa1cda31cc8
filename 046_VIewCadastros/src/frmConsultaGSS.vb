' Lets the user look up a group, subgroup or section by code or by name and returns the chosen
' code and name through shared fields. Before showing the form, the caller sets oqueBuscar,
' usuario, DadosEmpresaLogada and dtConfigGeral. Load copies oqueBuscar into cboTipo and fills the
' list through Relaciona, which queries ObterRelacaoGrupoSubGrupoSecaoBo for rows of the chosen
' type. Typing in txtParametro runs Relaciona again. Picking a line calls
' ObterDadosLinhaSelecionada, which fetches that record, stores _idGSS and _nomeGSS, and closes
' the form.
Imports System.Reflection
Imports Key.Entidades
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Public Class frmConsultaGSS
    ''' <summary>
    ''' Query filter handed to the BO. It is rebuilt on every search, with Id set for a code search
    ''' and nOme set for a name search.
    ''' </summary>
    Dim _GRUSUBSEC As GRUSUBSEC
    ''' <summary>
    ''' Configuration rows read by txtParametro_TextChanged. The row whose CHAVE is 61 holds the
    ''' minimum text length that triggers a search.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Dim passeiPorTudo As Boolean = False
    ''' <summary>
    ''' _idGSS and _nomeGSS are shared, so the caller can still read the chosen code and name after
    ''' this form has closed.
    ''' </summary>
    Public Shared _looOut As Boolean
    Public Shared _idGSS As String
    Public Shared _nomeGSS As String
    ''' <summary>
    ''' Type to search, expected to be "GRUPO", "SUBGRUPO" or anything else for sections. Load
    ''' copies it into cboTipo.
    ''' </summary>
    Public Shared oqueBuscar As String
    Dim _ObterRelacaoGrupoSubGrupoSecao As ObterRelacaoGrupoSubGrupoSecaoBo
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' Single form field reused for every message dialog this form shows.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Drag state shared by all three mouse handler pairs. The picture box, title label or menu bar
    ''' can each move the form.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' Keeps the form at the cursor minus the grab offset. For example, cursor X 500 with Left 400
    ''' gives mousex 100; moving the cursor to 550 puts Left at 450.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True                                                 '/ Sinaliza o drag drop
        mousex = Windows.Forms.Cursor.Position.X - Me.Left          '/ Salva a posição da coordenada x do cursor
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top           '/ Salva a posição da coordenada y do cursor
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
        drag = True                                                 '/ Sinaliza o drag drop
        mousex = Windows.Forms.Cursor.Position.X - Me.Left          '/ Salva a posição da coordenada x do cursor
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top           '/ Salva a posição da coordenada y do cursor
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
        drag = True                                                 '/ Sinaliza o drag drop
        mousex = Windows.Forms.Cursor.Position.X - Me.Left          '/ Salva a posição da coordenada x do cursor
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top           '/ Salva a posição da coordenada y do cursor
    End Sub

    ''' <summary>
    ''' Shows the "no results" label only while the list is empty.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The argument is the record code parsed from the selected list line, not a list index. The
    ''' code's type decides the BO query number (0, 1 or 2) and the column names read back.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)
        Dim texto As String
        Dim para As Integer
        Dim esc As String
        Dim FiltroOr As String
        Dim FiltroDesc As String
        If cboTipo.Text = "GRUPO" Then
            texto = " do GRUPO selecionado "
            para = 0
            esc = "Grupo Código :"
            FiltroOr = "CGRU"
            FiltroDesc = "NGRU"
        ElseIf cboTipo.Text = "SUBGRUPO" Then
            texto = " do SUBGRUPO selecionado"
            para = 1
            esc = "SubGrupo Código :"
            FiltroOr = "CSUB"
            FiltroDesc = "NSUB"
        Else
            texto = " da SEÇÃO selecionada"
            para = 2
            esc = "Seção Código :"
            FiltroOr = "CSEC"
            FiltroDesc = "NSEC"
        End If
        Dim varId As Integer

        ' Nothing happens when the list is empty or the code is negative. A code of 0 falls
        ' through to the warning below.
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then Exit Sub
            varId = linha
            If Val(varId) > 0 Then
                Try
                    _ObterRelacaoGrupoSubGrupoSecao = New ObterRelacaoGrupoSubGrupoSecaoBo
                    Dim dtRel As New DataTable
                    _GRUSUBSEC = New GRUSUBSEC
                    _GRUSUBSEC.Id = varId
                    _GRUSUBSEC.nOme = ""
                    _ObterRelacaoGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC
                    ' Re-queries by Id alone, with nOme blank, so the result row carries the
                    ' stored code and name.
                    dtRel = _ObterRelacaoGrupoSubGrupoSecao.ObterRelacaoGrupoSubGrupoSecao(para)
                    If dtRel.Rows.Count > 0 Then
                        ' The code is returned zero-padded to five digits, so 12 becomes "00012".
                        _idGSS = dtRel.Rows(0)(FiltroOr).ToString.Trim.PadLeft(5, "0"c)
                        _nomeGSS = dtRel.Rows(0)(FiltroDesc).ToString.Trim
                        ' Closing here ends the dialog with the shared result fields already set.
                        Me.Close()
                    Else
                        ' No matching row is reported through the catch below as a lookup error.
                        Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions("Não encontramos dados para sua solicitação !!!")
                    End If


                Catch ex As ObterRelacaoGrupoSubGrupoSecaoExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro da(o) " & cboTipo.Text.Trim & " selecionada(o).", TpMsgModal.MSG_ERROR, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", TpMsgModal.MSG_WARNING, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list for the current type and search text. An empty result, or the BO's own
    ''' exception, leaves the "no results" label visible. Any other exception is shown as an error
    ''' dialog.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.Items.Clear()
        Try
            Try
                Dim varId As Integer
                Dim varNome As String
                varNome = ""
                varId = 0
                ' By code, Val takes the leading number, so "12a" searches code 12 and non-numeric
                ' text gives 0. By name, the trimmed text is used. If neither option is checked,
                ' Id 0 and an empty name are sent.
                If optCCoi.Checked Then
                    varId = CInt(Val(txtParametro.Text.Trim))
                End If
                If optNCoi.Checked Then
                    varNome = txtParametro.Text.Trim
                End If
                Dim para As Integer
                Dim FiltroOr As String
                Dim FiltroDesc As String
                If cboTipo.Text = "GRUPO" Then
                    para = 0
                    FiltroOr = "CGRU"
                    FiltroDesc = "NGRU"
                ElseIf cboTipo.Text = "SUBGRUPO" Then
                    para = 1
                    FiltroOr = "CSUB"
                    FiltroDesc = "NSUB"
                Else
                    para = 2
                    FiltroOr = "CSEC"
                    FiltroDesc = "NSEC"
                End If
                _ObterRelacaoGrupoSubGrupoSecao = New ObterRelacaoGrupoSubGrupoSecaoBo
                Dim _dtRelacao As New DataTable
                _GRUSUBSEC = New GRUSUBSEC
                _GRUSUBSEC.Id = varId
                _GRUSUBSEC.nOme = varNome
                _ObterRelacaoGrupoSubGrupoSecao._GRUSUBSEC = _GRUSUBSEC
                _dtRelacao = _ObterRelacaoGrupoSubGrupoSecao.ObterRelacaoGrupoSubGrupoSecao(para)
                ' A missing table is routed to the inner catch, so the list stays empty.
                If _dtRelacao Is Nothing Then
                    Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions
                End If
                For Each lin As DataRow In _dtRelacao.Rows
                    ' Each line starts with the five-character zero-filled code, which
                    ' lstResultado_DoubleClick reads back with Left(…, 5).
                    Dim texto As String = String.Format("{0} - {1}", ExtencaoSolar.ZeroFill(lin(FiltroOr).ToString(), 5), ExtencaoSolar.AlinT(lin(FiltroDesc).ToString(), 40))
                    lstResultado.Items.Add(texto)
                Next
            Catch ex As ObterRelacaoGrupoSubGrupoSecaoExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de " & cboTipo.Text.Trim, ex.Message, TpMsgModal.MSG_ERROR, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Down moves into the list. Enter selects the highlighted list line, as a double-click would.
    ''' </summary>
    Private Sub txtParametro_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Return Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Exit Sub
            End If
            ' Converts the first five characters of the line, such as "00012", to 12.
            Dim varId As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(varId)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Return Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first line returns to the search box with its text selected for retyping.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub frmConsultaGSS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Dereferenced outside the Try, so usuario must be assigned before the form loads.
        lblUsuario.Text &= usuario.NUsuario.ToString
        Try
            Dim versao As Version = My.Application.Info.Version
            ' If reading the company data fails, the catch shows the version alone.
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        cboTipo.Text = oqueBuscar
        NsLabel1.Text = "Consulta   " & cboTipo.Text
        ' Opacity is set in steps of 0.5 and ends at 1.0. Relaciona runs only after the fade
        ' finishes.
        fade_in()
        passeiPorTudo = True
        Relaciona()
        ' Focus is deferred to the timer's first tick, because setting it during Load may not take
        ' effect before the form is visible.
        tm1.Enabled = True
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        ' Turning the timer off first makes it fire once.
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub
    Public Sub fade_in()
        Dim value As Double = 0.0
        Do
            Me.Opacity = value
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            ' The values 0, 0.5 and 1.0 are applied; the next value, 1.5, ends the loop. Each step
            ' blocks the UI thread for 2 ms.
            value = value + 0.5
        Loop While value <= 1.1
    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try
            Dim minRef As Integer = 0
            ' When no configuration row matches, minRef stays 0 and every keystroke searches.
            Dim FiltroR As String = "CHAVE = 61"
            Dim dvResult As DataView = New DataView(dtConfigGeral)
            dvResult.RowFilter = FiltroR
            If dvResult.Count > 0 Then
                minRef = CInt(dvResult(0).Row("Dados").ToString())
            End If

            ' With minRef 3, typing "ab" does not search but "abc" does. Clearing the box always
            ' searches, so the full list comes back.
            If txtParametro.Text.Trim.Length >= minRef OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

            ' Preselects the first result so Enter in the search box picks it.
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", TpMsgModal.MSG_WARNING, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Switching the type re-runs the search with the current text.
    ''' </summary>
    Private Sub cboTipo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedValueChanged
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNCoi_Click(sender As Object, e As EventArgs) Handles optNCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optCCoi_Click(sender As Object, e As EventArgs) Handles optCCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
End Class
