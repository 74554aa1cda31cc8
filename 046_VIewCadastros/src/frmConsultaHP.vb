' Implements a lookup dialog for standard history records (HP) that lists them from
' ObterRelacaoHPBo, filtered either by a numeric code or by text, with each shown as a "code -
' name" line. Opening the form lists the records once, and editing the search box relists them
' once the text reaches a minimum length read from dtConfigGeral. Picking a line with double-click
' or Enter fetches that record again by code, stores its padded code and name in the shared fields
' _IDHP and _NHP, and closes the form. Three title-area controls share the drag fields so the
' window can be moved by mouse.
Imports Key.LOG
Imports Key.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Wait.BLL
Imports Cadastro.BLL
Imports Solar.Core
Imports System.Threading

Public Class frmConsultaHP

    ''' <summary>
    ''' Holds the last query result; both Relaciona and ObterDadosLinhaSelecionada overwrite it.
    ''' </summary>
    Dim dtHP As New DataTable
    ''' <summary>
    ''' Must be assigned by the caller before typing starts, because txtParametro_TextChanged
    ''' filters it for the row whose CHAVE is 61.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Dim passeiPorTudo As Boolean = False
    ''' <summary>
    ''' These shared fields outlive the form; _IDHP and _NHP are only written on a successful pick,
    ''' so closing without a choice leaves any earlier values in place.
    ''' </summary>
    Public Shared _looOut As Boolean
    Public Shared _IDHP As String
    Public Shared _NHP As String
    Public Shared oqueBuscar As String
    Private _ObterRelacaoHPBo As ObterRelacaoHPBo

    ''' <summary>
    ''' Must be set before Load, which reads usuario.NUsuario outside any Try.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Dim frmModalGlobal As New Form

    ''' <summary>
    ''' Shared by the PictureBox1, NsLabel1 and SolarBarraMenu handlers, so a drag can start on one
    ''' control and continue over another.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer


    Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor offset from the form corner; with the cursor at X 500 and the form
        ' left at 300 the offset is 200, so moving the cursor to 520 puts the form at 320.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    'OK
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)

        ' The parameter is a record code, not a list index.
        If Not lstResultado.Items.Count > 0 Then
            Return
        End If

        If Val(linha.ToString) < 0 Then
            Return
        End If

        ' A code of 0 reaches Case Else and shows the alert, while negative codes return silently
        ' above.
        Select Case Val(linha.ToString)
            Case Is > 0

                Try

                    _ObterRelacaoHPBo = New ObterRelacaoHPBo
                    dtHP = _ObterRelacaoHPBo.ObterRelacaoHP(linha, "")

                    If dtHP.Rows.Count > 0 Then
                        ' Pads the code to five digits, so "42" becomes "00042".
                        _IDHP = dtHP.Rows(0).Item("CHP").ToString.Trim.PadLeft(5, "0"c)
                        _NHP = dtHP.Rows(0).Item("NHP").ToString.Trim
                        Me.Close()
                    Else
                        ' An empty result is raised as the exception type caught just below so it
                        ' ends in the error dialog; other exception types are not caught here.
                        Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions("Não encontramos dados para sua solicitação !!!")
                    End If

                Catch ex As ObterRelacaoGrupoSubGrupoSecaoExceptions
                    frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Histórico Padrão selecionada(o).", enumTipoBotao.Ok, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try

            'Se não existir nenhuma linha selecionada 
            Case Else
                frmModalGlobal = New MetroMessageBox("Não existem registros selecionado para sua busca.", "Pelo menos um registro deve ser selecionado.", enumTipoBotao.Alerta, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
        End Select
    End Sub

    'OK
    Public Sub Relaciona()

        lstResultado.Items.Clear()
        Dim parametro As String
        Dim icod As Integer
        Try
            Try

                parametro = ""
                icod = 0

                ' In code mode Val reads leading digits, so "12ab" gives 12 and non-numeric text
                ' gives 0; in text mode the code stays 0. If neither option is checked, both
                ' filters stay empty.
                If optCCoi.Checked = True Then
                    icod = Val(txtParametro.Text.Trim.ToString)

                End If
                If optNCoi.Checked = True Then
                    parametro = txtParametro.Text.Trim

                End If

                _ObterRelacaoHPBo = New ObterRelacaoHPBo
                dtHP = _ObterRelacaoHPBo.ObterRelacaoHP(icod, parametro)

                ' A Nothing result is sent to the inner handler, which only updates the empty-list
                ' message.
                If dtHP Is Nothing Then
                    Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions()
                Else
                    For Each row As DataRow In dtHP.Rows
                        ' lstResultado_DoubleClick turns the first five characters of the line
                        ' back into the code, so this prefix must stay five characters wide.
                        Dim cDados As String = String.Format("{0} - {1}", ZeroFill(row.Item("CHP").ToString, 5), AlinT(row.Item("NHP").ToString, 40))
                        lstResultado.Items.Add(cDados)
                    Next

                End If
            Catch ex As ObterRelacaoGrupoSubGrupoSecaoExceptions
                VerificaDados()
            Finally
                ' Runs on success and on failure, so the empty-list message always matches the
                ' list.
                _ObterRelacaoHPBo = Nothing
                VerificaDados()
            End Try
        Catch exGeno As Exception
            ' Catches anything else, including errors raised while adding lines, and shows its
            ' message.
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Históricos Padrões", exGeno.Message, enumTipoBotao.Ok, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter in the search box picks the currently selected line, which
            ' txtParametro_TextChanged sets to the first result.
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            ' Nothing is selected when the list text is blank, so no lookup happens.
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim codGerencia As Integer = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(codGerencia)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then lstResultado_DoubleClick(Nothing, Nothing)
            Return
        End If
        If e.KeyCode = Keys.Up Then
            ' Up on the first line moves back to the search box and selects its text for retyping.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
                Return
            End If
        End If
    End Sub

    Private Sub frmConsultaHP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Pegando o detalhe do usuário Logado No SISTEMA.
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try

            Dim version As Version = My.Application.Info.Version
            'Lista a Versão Geral + a BUILD  
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try

        ' Runs on the UI thread and blocks until the fade ends.
        fade_in()

        passeiPorTudo = True
        Relaciona()
        ' Moves focus to the search box on the first tick after Load; the handler turns the timer
        ' off, so it fires once.
        tm1.Enabled = True
        Return
    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()

    End Sub

    Public Sub fade_in()
        Dim fade As Double = 0
        ' Opacity steps 0, 0.5, 1.0; the next value, 1.5, exceeds 1.1 and ends the loop after
        ' three frames.
        Do
            Me.Opacity = fade
            Me.Refresh()
            Thread.Sleep(2)
            fade += 0.5
        Loop While fade <= 1.1
    End Sub

    Private Sub txtParametro_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtParametro.TextChanged
        Try


            ' With no CHAVE 61 row the minimum stays 0 and every edit searches. With a minimum of
            ' 3, "ab" does not search but "abc" does, and clearing the box always relists.
            Dim ConsultaMinimo As Integer = 0
            Dim Condicao As String = ("CHAVE = 61")
            Dim dv As New DataView(dtConfigGeral)
            dv.RowFilter = Condicao
            If dv.Count > 0 Then
                ConsultaMinimo = CInt(dv(0).Row.Item("Dados").ToString)
            End If

            If (txtParametro.Text.Trim.Length >= ConsultaMinimo) OrElse (txtParametro.Text.Trim.Length = 0) Then
                Relaciona()
            End If


            ' Preselects the top result so Enter or double-click has a line to pick.
            If lstResultado.Items.Count > 0 Then lstResultado.SetSelected(0, True)
        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", enumTipoBotao.Alerta, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try
    End Sub

    Private Sub optNCoi_Click(sender As System.Object, e As System.EventArgs) Handles optNCoi.Click
        ' Selects the current text so the next keystroke replaces it. Switching mode alone does
        ' not rerun the search until the text changes.
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        ' Closes without a pick, leaving the shared result fields as they were.
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optCCoi_Click(sender As System.Object, e As System.EventArgs) Handles optCCoi.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

End Class
