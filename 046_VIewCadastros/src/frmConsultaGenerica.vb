' Lookup form that lists the products linked to documents for one customer, filtered by the typed
' search text, and hands the chosen row back to the caller through public fields. Before showing
' it, the caller sets _oCliente, usuario, DadosEmpresaLogada and dtConfigGeral. On load the form
' fades in, fills the list through Relaciona, and uses a timer to move focus to the search box.
' Each text change re-runs the query once the typed length reaches a minimum read from the
' configuration. Picking a line parses its fixed-width text back into _oProd, _oRef, _oNProd and
' _oPedido, then hides the form so the caller can read them.
Imports Vendas.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports VIew.Cadastros.Extrutura
Imports Solar.Core
Imports System.Data.SqlClient
Imports Loguin.BLL
Imports Wait.BLL
Imports Extencoes_Solar.Solar.Extencao
Public Class frmConsultaGenerica
    ''' <summary>
    ''' Holds the result of the most recent query; Relaciona replaces it on every call.
    ''' </summary>
    Dim dtResult As New DataTable
    Public dtConfigGeral As DataTable
    Public _oCliente As Integer
    Public _oProd As Integer
    Public _oNProd As String
    Public _oRef As String
    Public _oPedido As String
    Private _ObterRelacaoProdutosVendidosCliente As ObterRelacaoProdutosDocumentoBo
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    ''' <summary>
    ''' Reused for every error or alert dialog this form shows.
    ''' </summary>
    Dim frmModalGlobal As New Form
#Region "Código Gerado."
    ''' <summary>
    ''' Shared by the three sets of mouse handlers below, so the picture box, the label and the menu
    ''' bar can each drag the window. mousex and mousey store the cursor's offset from the form's
    ''' top-left corner at the moment of the press.
    ''' </summary>
    Dim drag As Boolean = False, mousex As Integer, mousey As Integer


#Region "Eventos do Formulário"
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Example: with the cursor at X 500 and the form's Left at 300, mousex is 200. Moving the
    ''' cursor to 550 then places the form at 350.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Shows the empty-result message only when the list has no items.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the list, queries the documents of _oCliente with the trimmed search text, and adds
    ''' one formatted line per returned row.
    ''' </summary>
    Public Sub Relaciona()
        lstResultado.Items.Clear()

        Try
            Try
                _ObterRelacaoProdutosVendidosCliente = New ObterRelacaoProdutosDocumentoBo

                ' Apart from the customer and the search text, every argument passed here is a
                ' fixed value.
                dtResult = _ObterRelacaoProdutosVendidosCliente.ObterRelacaoProdutosDocumentos(
                                                "", Nothing, Nothing, _oCliente, 0, 0, 0, 0, txtParametro.Text.Trim, "", False, "S", Nothing)

                ' A Nothing result is turned into this exception so that the inner Catch only
                ' refreshes the empty message. Any other exception reaches the outer Catch and
                ' shows an error dialog. The Finally block runs on both paths.
                If dtResult Is Nothing Then
                    Throw New ObterRelacaoGrupoSubGrupoSecaoExceptions
                Else
                    Dim linha As String


                    For Each dr As DataRow In dtResult.Rows
                        ' The code goes through ZeroFill with width 5, followed by a space and the
                        ' reference through AlinT with width 25. lstResultado_DoubleClick reads
                        ' these fields back by position, so the widths used here and there must
                        ' stay in step.
                        linha = String.Format("{0} {1} - {2} {3} ",
                                              ZeroFill(dr.Item("CProd").ToString, 5),
                                              AlinT(dr.Item("Ref").ToString.Trim, 25),
                                              AlinT(dr.Item("NProd").ToString, 100),
                                              dr.Item("DOc").ToString)
                        lstResultado.Items.Add(linha)
                    Next


                End If
            Catch ex As ObterRelacaoGrupoSubGrupoSecaoExceptions
                VerificaDados()
            Finally

                _ObterRelacaoProdutosVendidosCliente = Nothing
                VerificaDados()

            End Try
        Catch ex As Exception

            frmModalGlobal = New MetroMessageBox("Erro na Consulta Itens  por Cliente.", ex.Message, Solar.Core.TipoInformacao.TPInformacoe_ERROR, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try


    End Sub

#Region "Tratamento do Retorno"
    ''' <summary>
    ''' Down moves focus into the list. Enter picks the line that is currently selected without
    ''' leaving the box.
    ''' </summary>
    Private Sub txtParametro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Characters 1 to 5 give the product code, and the last 10 characters of the trimmed line give
    ''' the document. Mid from position 7 for 25 characters gives the reference. The name is
    ''' whatever remains after those parts and every "-" are removed. For example, "00042 …" gives
    ''' _oProd = 42. Hide, rather than Close, leaves the fields readable by the caller.
    ''' </summary>
    Private Sub lstResultado_DoubleClick(sender As Object, e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then Exit Sub
            Dim _CCodigo As String = ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
            _oPedido = ExtencaoSolar.Right(lstResultado.Text.ToString.Trim, 10).Trim
            _oProd = CInt(_CCodigo)
            _oRef = Mid(lstResultado.Text.ToString, 7, 25)
            _oNProd = LTrim(RTrim(lstResultado.Text.ToString.Trim.Replace(_CCodigo, "").Replace(_oRef, "").Replace(_oPedido, "").Replace("-", "").Trim()))
            Me.Hide()
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Pressing Up on the first item returns to the search box and selects its text, so
            ' typing replaces it.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The usuario field is read outside the Try, so it must be set before the form loads. If
    ''' building the company text fails, the label falls back to showing the version only.
    ''' </summary>
    Private Sub frmConsultaGenerica_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim ver As Version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
            ver = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        fade_in()
        Relaciona()
        ' One-shot timer: its Tick disables it and focuses the search box once the form is up.
        tm1.Enabled = True
    End Sub

    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

#Region "Fade_Effect"
    ''' <summary>
    ''' x takes the values 0, 0.5 and 1.0 and reaches 1.5 on the third pass, so the loop sets
    ''' opacity three times. It sleeps 2 ms each pass on the UI thread.
    ''' </summary>
    Public Sub fade_in()
        Dim x As Double = 0
        Do
            Me.Opacity = x
            Me.Refresh()
            Threading.Thread.Sleep(2)
            x = x + 0.5
        Loop Until x > 1.1
    End Sub

#End Region


    ''' <summary>
    ''' The minimum length comes from the configuration row whose CHAVE is 61. If there is no such
    ''' row it stays 0, so every change queries. Example: with Dados "3", typing "ab" does not query
    ''' but "abc" does. Clearing the box always re-queries and lists everything.
    ''' </summary>
    Private Sub txtParametro_TextChanged(sender As Object, e As System.EventArgs) Handles txtParametro.TextChanged
        Try
            Dim _QtdeMinimaParaRealizarConsultas As Integer = 0
            Dim _SQL As String = "CHAVE = 61"
            Dim dv As New DataView(dtConfigGeral)
            dv.RowFilter = _SQL
            If dv.Count > 0 Then
                _QtdeMinimaParaRealizarConsultas = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If
            If txtParametro.Text.Trim.Length >= _QtdeMinimaParaRealizarConsultas OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If

            ' Pre-selects the first line so that Enter in the search box picks it.
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If

        Catch ex As ObterOperacoesInternasExceptions

            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbCrLf & txtParametro.Text.Trim & vbCrLf & "Se o problema persistir." & vbCrLf & "Informe ao Suporte.", Solar.Core.TipoInformacao.TPInformacoe_Alerta, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Minimizes instead of closing, so the instance and its fields stay alive.
    ''' </summary>
    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
