' Lets the user search management accounts and pick one, leaving the chosen code and name in
' public fields when the form closes. Relaciona queries ObterRelacaoContaGerencialBo using the
' search text and two combo filters, then fills lstResultado with fixed-width lines. Loading the
' form, typing and changing a combo all call it. A double-click or Enter reads the first five
' characters of the selected line as the account code and passes it to ObterDadosLinhaSelecionada,
' which sets CCOnta, NCOnta and Natu and closes the form. The window is moved by dragging three
' controls that share one drag flag and offset.
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports Solar.Core
Imports Loguin.Entidades
Imports Key.Entidades
Imports System.Math
Imports System.Threading

Public Class frmConsultaContaGerencial

    ''' <summary>
    ''' Read in txtParametro_TextChanged, so it must be assigned before typing starts; its row with
    ''' CHAVE 61 holds the minimum search length.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _looOut As Boolean

    ''' <summary>
    ''' CCOnta, NCOnta and Natu are set by ObterDadosLinhaSelecionada just before the form closes; a
    ''' pick by positive code leaves Natu empty.
    ''' </summary>
    Public CCOnta As String
    Public NCOnta As String
    Public Natu As String
    ''' <summary>
    ''' Passed unchanged to the list query in Relaciona; Nothing unless the caller sets it.
    ''' </summary>
    Public _bancos As Boolean? = Nothing
    Dim _RelacaoContaGerencial As ObterRelacaoContaGerencialBo

    ''' <summary>
    ''' Dereferenced in the Load handler outside its Try, so it must be set before the form is
    ''' shown.
    ''' </summary>
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa

    ''' <summary>
    ''' Replaced by a new MetroMessageBox each time a message is shown.
    ''' </summary>
    Dim frmModalGlobal As New Form
    ''' <summary>
    ''' Shared by all three sets of drag handlers: MouseDown stores the cursor's offset from the
    ''' form corner and MouseMove keeps that offset. Example: with Left at 100 and the cursor at X
    ''' 130, mousex is 30; moving the cursor to 200 puts Left at 170.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex, mousey As Integer


    ' salva posição
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ' move
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                Handles PictureBox1.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ' inicia 
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub NsLabel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            NsLabel1.MouseUp
        drag = False
    End Sub

    ' move
    Private Sub NsLabel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            NsLabel1.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ' inicia
    Private Sub NsLabel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            NsLabel1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub


    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' A positive code is looked up again and the stored code and name are returned. Code 0 (shown
    ''' as 00000) goes to Case Else, which takes the values from the selected text instead. A
    ''' negative value does nothing.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada(ByVal linha As Integer)

        ' Cleared on every call so a pick by code never keeps a nature left from an earlier pick.
        Natu = ""
        If lstResultado.Items.Count > 0 Then

            If Val(linha) < 0 Then
                Exit Sub

            End If

            Select Case Val(linha)
                Case Is > 0

                    Try
                        _RelacaoContaGerencial = New ObterRelacaoContaGerencialBo()
                        Dim dt_ As New DataTable
                        ' Only the code filter is supplied; every other argument is empty or
                        ' Nothing.
                        dt_ = _RelacaoContaGerencial.ObterRelacaoContaGerencial(0, linha, "", "", "", "", "", "", "", "", Nothing, "")

                        If dt_.Rows.Count > 0 Then
                            ' The stored code is padded to five digits, so 42 becomes "00042".
                            CCOnta = dt_.Rows(0)("CCOnta").ToString.Trim.PadLeft(5, "0"c)
                            NCOnta = dt_.Rows(0)("NCOnta").ToString.Trim

                            ' Closing only after both fields are set lets the caller read them
                            ' afterwards.
                            Me.Close()
                        Else

                            ' An empty result goes to the catch below, which shows an error and
                            ' leaves the form open.
                            Throw New ObterRelacaoContaGerencialExceptions("Não encontramos dados para sua solicitação !!!")
                        End If


                    Catch ex As ObterRelacaoContaGerencialExceptions
                        frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro da Conta Gerencial selecionada.", 2, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try


                Case Else
                    frmModalGlobal = New MetroMessageBox("Veja bem.", "Você está escolhendo propositalmente uma conta Agrupadora." & vbNewLine & "Para o sistema, este tipo de conta só tem utilidade no módulo Contrutor de DRE, então usar esta conta agrupadora é decisão  sua.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    ExtencaoSolar.Left(lstResultado.Text.ToString, 5)
                    ' The first 17 characters hold the five-digit code and the four two-character
                    ' class columns, each followed by a space, as formatted in Relaciona.
                    CCOnta = ExtencaoSolar.Left(lstResultado.Text.ToString, 17)
                    CCOnta = PreparaStringNFe(PegaNUmerodeumaString(CCOnta), True, True)
                    ' Converting through CInt drops leading zeros before the value is stored back
                    ' as a string.
                    CCOnta = CInt(CCOnta)

                    NCOnta = lstResultado.Text.ToString.Substring(15, 30).Trim


                    ' Any combo text other than DÉBITO, TODAS included, yields C.
                    If cboClass.Text.Trim = "DÉBITO" Then
                        Natu = "D"
                    Else
                        Natu = "C"

                    End If

                    Me.Close()

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds lstResultado from the current filters. The inner catch and the Finally both refresh
    ''' the empty-list label. The outer catch shows any exception in a message box, including the
    ''' one thrown for a Nothing table, so callers get no exception from here.
    ''' </summary>
    Public Sub Relaciona()

        ' Cleared first so a failed query leaves an empty list and the empty-list label appears.
        lstResultado.Items.Clear()

        Try
            Try
                Try

                    Dim str_descricao As String = ""
                    Dim int_codigo As Integer = 0
                    Dim str_natureza As String = ""
                    Dim str_tipo As String = ""


                    If optCCoi.Checked = True Then
                        ' Val followed by CInt turns non-numeric text into 0.
                        int_codigo = CInt(Val(txtParametro.Text.Trim))
                    End If


                    If optNCoi.Checked = True Then
                        str_descricao = txtParametro.Text.Trim
                    End If

                    ' TODAS or any other text becomes an empty natureza.
                    If cboClass.Text.Trim = "DÉBITO" Then
                        str_natureza = "D"
                    ElseIf cboClass.Text.Trim = "CRÉDITO" Then
                        str_natureza = "C"

                    Else
                        str_natureza = ""
                    End If


                    ' AGRUPADORA maps to S and ANALÍTICA to A; other text becomes empty.
                    If cboTipo.Text.Trim = "AGRUPADORA" Then
                        str_tipo = "S"

                    ElseIf cboTipo.Text.Trim = "ANALÍTICA" Then
                        str_tipo = "A"

                    Else
                        str_tipo = ""
                    End If


                    _RelacaoContaGerencial = New ObterRelacaoContaGerencialBo()
                    Dim dt_ As New DataTable
                    dt_ = _RelacaoContaGerencial.ObterRelacaoContaGerencial(0, int_codigo, str_descricao, "", "", "", "", str_natureza, str_tipo, "", _bancos, "")

                    If dt_ Is Nothing Then
                        Throw New ObterOperacoesInternasExceptions
                    End If

                    For Each TLinha As DataRow In dt_.Rows
                        ' Each line starts with the zero-filled five-character code followed by
                        ' fixed-width columns. lstResultado_DoubleClick and
                        ' ObterDadosLinhaSelecionada read fixed character positions, so changing
                        ' these widths breaks them. Any Natu other than D is shown as CRÉDITO.
                        lstResultado.Items.Add(String.Format("{0} {1} {2} {3} {4} {5} {6}",
                                                            ZeroFill(TLinha.Item("CConta").ToString, 5),
                                                            AlinT(TLinha.Item("Class1").ToString, 2),
                                                            AlinT(TLinha.Item("Class2").ToString, 2),
                                                            AlinT(TLinha.Item("Class3").ToString, 2),
                                                            AlinT(TLinha.Item("Class4").ToString, 2),
                                                             AlinT(TLinha.Item("NConta").ToString, 60),
                                                            IIf(TLinha.Item("Natu").ToString.Trim = "D",
                                                                "DÉBITO",
                                                                "CRÉDITO")))
                    Next

                Catch ex As ObterRelacaoContaGerencialExceptions
                    VerificaDados()
                End Try

            Finally

                VerificaDados()

            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de Contas Gerenciais", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' lblMensagem is shown only when the list is empty.
    ''' </summary>
    Private Sub VerificaDados()
        If lstResultado.Items.Count = 0 Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    Private Sub txtParametro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtParametro.KeyDown
        If e.KeyCode = Keys.Down Then
            lstResultado.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter in the search box picks whatever is selected, normally the first item that
            ' txtParametro_TextChanged selected.
            lstResultado_DoubleClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub lstResultado_DoubleClick(sender As Object, e As EventArgs) Handles lstResultado.DoubleClick

        If lstResultado.Items.Count > 0 Then
            ' With nothing selected, Text is empty and nothing happens.
            If lstResultado.Text.Trim = "" Then
                Exit Sub
            End If

            ' Reads the five zero-filled code characters; 00000 gives 0, which
            ' ObterDadosLinhaSelecionada handles in its Case Else branch.
            Dim linha = CInt(ExtencaoSolar.Left(lstResultado.Text.ToString, 5))
            ObterDadosLinhaSelecionada(linha)

        End If
    End Sub

    Private Sub lstResultado_KeyDown(sender As Object, e As KeyEventArgs) Handles lstResultado.KeyDown
        If e.KeyCode = Keys.Enter Then

            If lstResultado.Items.Count > 0 Then

                lstResultado_DoubleClick(Nothing, Nothing)

            End If
        ElseIf e.KeyCode = Keys.Up Then

            ' Up on the first item returns focus to the search box with its text selected.
            If lstResultado.SelectedIndex = 0 Then

                txtParametro.Focus()
                txtParametro.SelectAll()

            End If
        End If

    End Sub

    Private Sub frmConsultaLocais_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Appends to the label's existing text.
        lblUsuario.Text &= usuario.NUsuario.ToString

        Try


            Dim _ver As Version
            _ver = My.Application.Info.Version
            ' Reads DadosEmpresaLogada; if that throws, the catch shows the version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            _ver = Nothing
        Catch ex As Exception

            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try

        cboClass.Text = "TODAS"
        cboTipo.Text = "TODAS"

        ' The fade runs before the list is filled, and focus moves to the search box only when the
        ' timer fires after Load.
        fade_in()
        Relaciona()

        ' tm1 disables itself on its first tick, so the search box is focused only once.
        tm1.Enabled = True

    End Sub

    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        txtParametro.Focus()
    End Sub

    Public Sub fade_in()
        ' Opacity steps through 0, 0.5 and 1.0; the loop stops when fade reaches 1.5.
        Dim fade As Double = 0
        Do
            Opacity = fade
            Me.Refresh()
            Thread.Sleep(2)
            fade += 0.5
        Loop Until fade > 1.1
    End Sub

    Private Sub txtParametro_TextChanged(sender As Object, e As EventArgs) Handles txtParametro.TextChanged
        Try

            Dim int_limite As Integer = 0

            Dim filtra As String = "CHAVE = 61"

            Dim view As New DataView(dtConfigGeral)
            view.RowFilter = filtra

            If view.Count > 0 Then

                ' With no CHAVE 61 row, int_limite stays 0 and every change runs a query.
                int_limite = CInt(view(0).Row("Dados").ToString)

            End If

            ' Example with Dados 3: "ab" does not refresh, "abc" does, and clearing the box
            ' refreshes again.
            If txtParametro.Text.Trim.Length >= int_limite OrElse txtParametro.Text.Trim.Length = 0 Then
                Relaciona()
            End If
            ' Selecting the first row lets Enter in the search box pick it.
            If lstResultado.Items.Count > 0 Then
                lstResultado.SetSelected(0, True)
            End If

        Catch ex As ObterOperacoesInternasExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar informações do cadastro pelo parâmetro : " & vbNewLine & txtParametro.Text.Trim & vbNewLine & "Se o problema persistir." & vbNewLine & "Informe ao Suporte.", 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        End Try
    End Sub

    Private Sub cboTDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboClass.SelectedIndexChanged
        ' A filter change runs the query again and returns focus to the search box.
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub MetroComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedIndexChanged
        Relaciona()
        txtParametro.SelectAll()
        txtParametro.Focus()
    End Sub

    Private Sub optNCoi_Click(sender As Object, e As EventArgs) Handles optNCoi.Click
        ' Switching search mode only refocuses the box; the new mode applies when the next
        ' keystroke runs Relaciona.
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
