' Shows a dialog that looks up a client's locations through ObterLocalClienteBo and lists them in
' lstResultado. The text typed in txtParametro, read according to the checked option button,
' filters the search. Picking a row by double click or Enter fetches that location again and
' stores its code and name in the shared fields _sCLocal and _sNLocal before the form closes, so
' the caller reads the choice after the dialog ends. The client code lives in the shared CClifor,
' which keeps its value between searches and between instances. On Load the form fades in, runs an
' initial search, and then a one-shot timer moves focus to the text box.
Imports Cadastro.BLL
Imports Key.Entidades
Imports Solar.Core
Imports Wait.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Public Class frmConsultaLocais
    ''' <summary>
    ''' Each error or warning dialog below replaces this reference with a new MetroMessageBox and
    ''' shows it modally.
    ''' </summary>
    Private frmModalGlobal As Form = New System.Windows.Forms.Form
    Public dtConfigGeral As DataTable
    Public Shared _looOut As Boolean
    Private _LocalCliente As ObterLocalClienteBo
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public Shared CClifor As Integer 'para saber se o cliente sem Local foi carregado
    Public Shared _sCLocal As String
    Public Shared _sNLocal As String
    ''' <summary>
    ''' The picture box, title label and menu bar share these three fields, so pressing on any of
    ''' them and moving over any of them drags the borderless form.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer


    Private Sub PictureBox1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's corner. For example, a form at Left 100 with
        ' the cursor at X 130 gives mousex 30. If the cursor then moves to 200, MouseMove sets
        ' Left to 170, keeping the grab point under the cursor.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Receives a location code parsed from the list, not a row index. It queries that single
    ''' location for the current CClifor and closes the form only when a row comes back.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionadaPessoa(linha As Integer)
        If lstResultado.Items.Count > 0 Then
            If Val(linha) < 0 Then
               Exit Sub
            End If
            ' A code of 0, for example from a row whose first five characters are "00000", falls
            ' to Case Else and only shows the warning.
            Select Case linha
                Case Is > 0
                    Try
                        _LocalCliente = New ObterLocalClienteBo
                        Dim dt As New DataTable
                        dt = _LocalCliente.ObterLocaisCliente(CClifor, "", linha, "", "", "")

                        If dt.Rows.Count > 0 Then
                            ' The code is stored padded to five digits, so "42" becomes "00042",
                            ' matching the width shown in the list.
                            _sCLocal = dt.Rows(0).Item("CLocal").ToString.Trim.PadLeft(5, "0"c)
                            _sNLocal = dt.Rows(0).Item("NLocal").ToString.Trim
                            Me.Close()
                        Else
                            ' This is caught just below, so the user sees the error dialog and the
                            ' form stays open with the earlier selection unchanged.
                            Throw New ObterLocalClienteExceptions("Não encontramos dados para sua solicitação !!!")
                        End If

                    Catch ex As ObterLocalClienteExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do local / fazenda selecionada.", MessageBeepType.Critical)
                        frmModalGlobal.ShowDialog()
                    End Try
                Case Else
                    frmModalGlobal = New MetroMessageBox("Pelo menos um registro deve ser selecionado.", "Não existem registros selecionado para sua busca.", MessageBeepType.Exclamation)
                    frmModalGlobal.ShowDialog()
                    Exit Select
            End Select
        End If
    End Sub


    Private optCharacter As String = ""
    ''' <summary>
    ''' Rebuilds the list from scratch on every call. The inner Finally always refreshes the
    ''' empty-results label, including when a general exception escapes to the outer Catch and its
    ''' message box.
    ''' </summary>
    Public Sub RelacionaLocais()
        lstResultado.Items.Clear()

        Try
            Try
                Dim cNome As String = ""
                Dim cCodigoClifor As Integer = 0
                Dim cNlocal As String = ""
                Dim cClocal As Integer = 0

                If optNome.Checked Then cNome = txtParametro.Text.Trim
                If optCodigo.Checked Then
                    cCodigoClifor = CType(Val(txtParametro.Text.Trim), Integer)
                    ' CClifor changes only while the code option is checked. Under the other
                    ' options the search reuses the last client code. Val keeps leading digits, so
                    ' "12a" gives 12 and "abc" gives 0.
                    CClifor = cCodigoClifor
                End If
                If optCLocal.Checked Then cClocal = CType(Val(txtParametro.Text.Trim), Integer)
                If optNomeLocal.Checked Then cNlocal = txtParametro.Text.Trim

                _LocalCliente = New ObterLocalClienteBo


                Dim dt As New DataTable()

                dt = _LocalCliente.ObterLocaisCliente(CClifor, "", cClocal, cNlocal, "", "")

                If dt Is Nothing Then
                    ' A missing table is turned into the lookup exception, so the inner Catch
                    ' handles it quietly instead of the outer message box.
                    Throw New ObterLocalClienteExceptions
                End If
                For Each Dr As DataRow In dt.Rows
                    ' The code must occupy the first five characters of each entry, because
                    ' lstResultado_DoubleClick parses the selected location from exactly that
                    ' prefix.
                    Dim stg As String = String.Format("{0} - {1} {2} ", ZeroFill(Dr.Item("CLocal").ToString(), 5), _
                     AlinT(Dr.Item("NLocal").ToString(), 60), Dr.Item("CLI_LOCAL.IE").ToString())
                    lstResultado.Items.Add(stg)
                Next

            Catch ex As ObterLocalClienteExceptions
                VerificaDados()
            Finally
                VerificaDados()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Locais de Cliente", ex.Message, MessageBeepType.Critical)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Shows lblMensagem only when the list is empty, whatever the reason for the empty result.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter in the text box acts like a double click on whatever the list currently
            ' selects. The handler ignores its arguments, so Nothing is passed.
            lstResultado_DoubleClick(Nothing, Nothing)

        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As System.EventArgs) Handles lstResultado.DoubleClick
        If lstResultado.Items.Count > 0 Then
            If lstResultado.Text.Trim = "" Then
                Exit Sub
            End If
            ' The first five characters of the selected entry are read as the location code, for
            ' example "00042 - ..." gives 42.
            Dim cCodigoPessoa As Integer = CType(ExtencaoSolar.Left(lstResultado.Text.ToString(), 5), Integer)
            ObterDadosLinhaSelecionadaPessoa(cCodigoPessoa)
        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstResultado.KeyDown

        If e.KeyCode = Keys.Enter Then
            If lstResultado.Items.Count > 0 Then
                lstResultado_DoubleClick(Nothing, Nothing)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up on the first item hands focus back to the text box with its text selected, so
            ' typing replaces the filter.
            If lstResultado.SelectedIndex = 0 Then
                txtParametro.Focus()
                txtParametro.SelectAll()
            End If
        End If
    End Sub

    Private Sub frmConsultaLocais_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The caller must assign usuario before showing the form, because this line sits outside
        ' the Try.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim asembly As Version = My.Application.Info.Version
            ' If the company data is not available, the Catch falls back to a label with only the
            ' version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            asembly = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        ' The fade runs before the initial search, so the form is fully opaque while the first
        ' list loads.
        fade_in()
        RelacionaLocais()
        ' Focus is set from the timer rather than here, so it happens after Load returns and the
        ' form is on screen.
        tm1.Enabled = True
    End Sub

    Private Sub tm1_Tick(sender As System.Object, e As System.EventArgs) Handles tm1.Tick
        ' The timer disables itself on its first tick, so it fires only once per Load.
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    Public Sub fade_in()
        Dim d As Double = 0

        ' Opacity steps through 0, 0.5 and 1.0, with a forced repaint and a 2 ms pause at each
        ' step. The loop stops once d reaches 1.5.
        Do
            Me.Opacity = d

            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            d += 0.5
        Loop Until d > 1.1
    End Sub

    Private Sub txtParametro_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtParametro.TextChanged
        Try

            Dim nQtDigitado As Integer = 0
            Dim sArgs As String
            ' Configuration key 61 in dtConfigGeral holds the minimum filter length in its Dados
            ' column. If no row matches, the minimum stays 0 and every keystroke searches.
            sArgs = "CHAVE = 61"
            Dim OdvFiltraConfig As DataView = New DataView(dtConfigGeral)
            OdvFiltraConfig.RowFilter() = sArgs
            If OdvFiltraConfig.Count > 0 Then
                nQtDigitado = CType(OdvFiltraConfig(0).Row("Dados").ToString(), Integer)
            End If

            ' With a minimum of 3, typing "ab" does not search, "abc" does, and clearing the box
            ' searches again to list everything.
            If txtParametro.Text.Trim.Length >= nQtDigitado Then
                RelacionaLocais()
            ElseIf txtParametro.Text.Trim.Length = 0 Then
                RelacionaLocais()
            End If

            If lstResultado.Items.Count > 0 Then
                ' The first result is preselected so that Enter from the text box picks it
                ' immediately.
                lstResultado.SetSelected(0, True)
            End If
        Catch ex As ObterLocalClienteExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", MessageBeepType.Exclamation)
            frmModalGlobal.ShowDialog()

        End Try


    End Sub

    Private Sub optCLocal_Click(sender As System.Object, e As System.EventArgs) Handles optCLocal.Click
        ' Changing the option does not rerun the search. The new option takes effect on the next
        ' text change, and selecting the text lets that change replace it.
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNomeLocal_Click(sender As System.Object, e As System.EventArgs) Handles optNomeLocal.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNome_Click(sender As System.Object, e As System.EventArgs) Handles optNome.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub NsControlButton1_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton1.Click
        ' Closing here leaves _sCLocal and _sNLocal holding whatever values they had before.
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As System.Object, e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub optCodigo_Click(sender As System.Object, e As System.EventArgs) Handles optCodigo.Click
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub
End Class
