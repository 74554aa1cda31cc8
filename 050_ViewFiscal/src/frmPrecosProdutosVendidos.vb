' Shows a product's price options and its recent negotiated sale prices in two lists, and lets the
' user pick one value, which is left in _Valor when the form closes. The caller must set _CProd,
' oCCLifor, usuario and DadosEmpresaLogada before showing the form. Load fills the price list
' (PrecosProduto), then the sales list (PrecosVendas), fades the form in, and a one-shot timer
' then moves focus to the price list. Double-click or Enter on a row parses the number at the end
' of the line into _Valor and closes the form, while Click and KeyUp pass saltar False and only
' select. Each query sets the form to 937 pixels wide when it has rows or 347 when empty, and the
' picture box, label and menu bar all drag the window.
Imports Key.BLL
Imports Key.Entidades
Imports Cadastro.BLL
Imports Loguin.Entidades
Imports Key.LOG
Imports Key.EmpresaBLL
Imports Solar.Core
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao

Public Class frmPrecosProdutosVendidos

    ''' <summary>
    ''' Reused for every message box this form shows; each error path replaces it with a new
    ''' MetroMessageBox and shows it modally.
    ''' </summary>
    Private frmModalGlobal As New Form

    Public _looOut As Boolean
    Private msgLog As String = String.Empty
    Private retorno As Boolean
    Private _log As KeyLog

    Private _ObterRelacaoProdutos As ObterRelacaoProdutosBo
    Private _ObterPermissaoUsuario As ObterPermissaoUsuarioAoModuloBo

    Private _ObterUltimosValoresNegociadosProduto As ObterUltimosValoresNegociadosProdutoBo
    Private _PRODUTO As PRODUTO

    ''' <summary>
    ''' Customer/supplier code passed to the sales query together with _CProd; it stays 0 unless the
    ''' caller sets it.
    ''' </summary>
    Public oCCLifor As Integer = 0

    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    ''' <summary>
    ''' Read without a guard in Load, so it must be assigned before the form is shown.
    ''' </summary>
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String

    ''' <summary>
    ''' Shared by the three drag handler sets, so pressing on any of the picture box, label or menu
    ''' bar starts the same move.
    ''' </summary>
    Private drag As Boolean = False
    Private mousex As Integer
    Private mousey As Integer


    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' Keeps the cursor's offset inside the form constant: with mousex 30, moving the cursor to
    ''' screen X 200 puts Left at 170.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Records where the cursor sits relative to the form's top-left corner, e.g. Left 100 and
    ''' cursor X 130 give mousex 30.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag logic as the picture box, wired to the label.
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
    ''' Same drag logic again, wired to SolarBarraMenu despite the SolarPanel1 method names.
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
    ''' Lists the last negotiated prices for _CProd; txtUltimos gives how many to fetch, and a
    ''' non-numeric value there makes CInt throw into the outer catch and its message box.
    ''' </summary>
    Public Sub PrecosVendas()

        lstVendas.Items.Clear()

        Try
            Try

                _ObterUltimosValoresNegociadosProduto = New ObterUltimosValoresNegociadosProdutoBo

                Dim dtResultado As New DataTable

                dtResultado = _ObterUltimosValoresNegociadosProduto.ObterUltimosValoresNegociadosProduto(_CProd, CInt(txtUltimos.Text), oCCLifor)

                ' An empty or missing result shrinks the form and throws the marker exception, so
                ' the loop is skipped and the inner catch only recentres the form.
                If dtResultado Is Nothing Then
                    Me.Size = New System.Drawing.Size(347, 287) : NsLabel1.Text = "Outros Valores" : Throw New ObterUltimosValoresNegociadosProdutoExceptions
                ElseIf dtResultado.Rows.Count = 0 Then
                    Me.Size = New System.Drawing.Size(347, 287) : NsLabel1.Text = "Outros Valores" : Throw New ObterUltimosValoresNegociadosProdutoExceptions
                Else
                    ' With rows the form widens, but CentralizaForm is not called on this path, so
                    ' the window keeps the position from the earlier centring.
                    Me.Size = New System.Drawing.Size(937, 287) : NsLabel1.Text = "Outros Valores   que poderão ser utilizadosv"
                End If

                For Each drResultado As DataRow In dtResultado.Rows

                    Dim itens As String

                    ' Each line is date, document-code, the zero-filled customer code, the aligned
                    ' customer name and the unit price formatted to two decimals; the price must
                    ' stay last because picking a row reads only the line's last nine characters.
                    itens = String.Format("{0} {1}-{2} {3} {4}", FormatDateTime(CDate(drResultado("DEmis").ToString), DateFormat.ShortDate), drResultado("Doc").ToString,
                               ZeroFill(drResultado("CClifor").ToString, 5),
                               AlinT(drResultado("NClifor").ToString, 15), AlinN(FormatNumber(isNumero(drResultado("VUn1").ToString), 2), 12))

                    lstVendas.Items.Add(itens)

                Next

            Catch ex As ObterUltimosValoresNegociadosProdutoExceptions

                CentralizaForm()

            Finally
                _ObterRelacaoProdutos = Nothing
                GC.Collect()
            End Try
        Catch ex As Exception
            ' Any other failure, including a bad date or the CInt above, ends here with a modal
            ' error box and leaves lstVendas cleared or partly filled.
            frmModalGlobal = New MetroMessageBox("Erro na Consulta para obter os ultimos valores praticados para este produto.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Fills lstPreco with the four price kinds of product _CProd; the product is handed to the
    ''' business object through its _PRODUTO property before the query runs.
    ''' </summary>
    Public Sub PrecosProduto()

        lstPreco.Items.Clear()

        Try
            Try

                _ObterRelacaoProdutos = New ObterRelacaoProdutosBo

                _PRODUTO = New PRODUTO

                _PRODUTO.CProd = _CProd

                _ObterRelacaoProdutos._PRODUTO = _PRODUTO

                Dim dtResultado As New DataTable

                ' The column list starts the query text; the fields read below (Venda, VVista,
                ' VMinimo, VPromo) must be among them.
                dtResultado = _ObterRelacaoProdutos.ObterRelacaoProdutos("Select Fisico,Fiscal,Venda,VVista,VMinimo,vPromo,Cprod,NProd,Ref,Original From ")

                ' Same empty-result handling as PrecosVendas: shrink, throw the marker exception,
                ' and let the inner catch recentre.
                If dtResultado Is Nothing Then
                    Me.Size = New System.Drawing.Size(347, 287) : NsLabel1.Text = "Outros Valores" : Throw New ObterRelacaoProdutosExceptions
                ElseIf dtResultado.Rows.Count = 0 Then
                    Me.Size = New System.Drawing.Size(347, 287) : NsLabel1.Text = "Outros Valores" : Throw New ObterRelacaoProdutosExceptions
                Else
                    Me.Size = New System.Drawing.Size(937, 287) : NsLabel1.Text = "Outros Valores que poderão ser utilizados"
                End If

                ' Centring here uses the width just set; because Load calls PrecosVendas
                ' afterwards, that call decides the final size.
                CentralizaForm()

                ' Every product row adds four lines, so a single matching product yields exactly
                ' four entries.
                For Each drResultado As DataRow In dtResultado.Rows

                    Dim itens As String

                    itens = String.Format("{0} {1}", "À PRAZO  : ", AlinN(FormatNumber(isNumero(drResultado("Venda").ToString), 2), 12))

                    lstPreco.Items.Add(itens)

                    ' DataRow column lookup ignores case, so VVIsta finds the VVista column.
                    itens = String.Format("{0} {1}", "À VISTA  : ", AlinN(FormatNumber(isNumero(drResultado("VVIsta").ToString), 2), 12))

                    lstPreco.Items.Add(itens)

                    itens = String.Format("{0} {1}", "MÍNIMO   : ", AlinN(FormatNumber(isNumero(drResultado("VMinimo").ToString), 2), 12))

                    lstPreco.Items.Add(itens)


                    itens = String.Format("{0} {1}", "PROMOÇÃO : ", AlinN(FormatNumber(isNumero(drResultado("VPromo").ToString), 2), 12))

                    lstPreco.Items.Add(itens)


                Next

            Catch ex As ObterRelacaoProdutosExceptions

                CentralizaForm()

            Finally
                _ObterRelacaoProdutos = Nothing
                GC.Collect()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro na Consulta de ANP's.", ex.Message, 2, 0)
            frmModalGlobal.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Handles a pick from the price list: only when saltar is True is the value parsed into _Valor
    ''' and the form closed; with False nothing is read, so selecting a row leaves the form open.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada1(ByVal linha As String, Optional saltar As Boolean = True)

        If lstPreco.Items.Count > 0 Then

            If linha = "" Then Exit Sub

            Try

                If saltar = True Then
                    ' Only the rightmost nine characters of the line are parsed, which is why each
                    ' list line ends with the right-aligned amount.
                    _Valor = CDbl(FormatNumber(isNumero(ExtencaoSolar.Right(linha.ToString(), 9)), 2))
                    Close()
                End If

            Catch ex As ObterRelacaoProdutosExceptions
                frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Produto selecionado.", 2, 0)
                frmModalGlobal.ShowDialog()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Same as ObterDadosLinhaSelecionada1 but guarded by the sales list's item count.
    ''' </summary>
    Public Sub ObterDadosLinhaSelecionada2(ByVal linha As String, Optional saltar As Boolean = True)

        If lstVendas.Items.Count > 0 Then

            If linha = "" Then Exit Sub

            Try

                If saltar = True Then
                    _Valor = CDbl(FormatNumber(isNumero(ExtencaoSolar.Right(linha.ToString(), 9)), 2))
                    Close()
                End If

            Catch ex As ObterRelacaoProdutosExceptions
                frmModalGlobal = New MetroMessageBox("Erro na Consulta!", "Erro na tentativa de buscar informações do cadastro do Preço selecionado.", 2, 0)
                frmModalGlobal.ShowDialog()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Centres on the primary screen; the Double result is rounded when assigned, e.g. (1080 - 287)
    ''' / 2 = 396.5 becomes Top 396 and (1920 - 937) / 2 = 491.5 becomes Left 492.
    ''' </summary>
    Public Sub CentralizaForm()

        Me.Top = ((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
        Me.Left = ((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)

    End Sub

    ''' <summary>
    ''' The value the caller reads after the form closes; it stays 0 if the form is closed without a
    ''' pick.
    ''' </summary>
    Public _Valor As Double
    ''' <summary>
    ''' Product code both queries use; it must be set before Load runs.
    ''' </summary>
    Public _CProd As Integer

    Private Sub frmPrecosProdutosVendidos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This is a shared setting, so it switches off the cross-thread check for every control in
        ' the process, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False

        lblUsuario.Text += usuario.NUsuario.ToString

        ' If reading the company data fails, the version label falls back to the version alone.
        Try
            Dim _versao = My.Application.Info.Version
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            _versao = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Try

        ' Price list first, sales list second; the second call's result decides the final size and
        ' title text.
        PrecosProduto()

        PrecosVendas()

        fade_in()

        lblCProd.Text = "Código do Produto : " & ZeroFill(_CProd.ToString, 5)

        ' The timer fires once after Load finishes, so focus reaches lstPreco after the form is
        ' shown.
        tm1.Enabled = True

    End Sub

    ''' <summary>
    ''' Double-click is the only price-list path that passes saltar True, so it alone sets _Valor
    ''' and closes.
    ''' </summary>
    Private Sub lstPreco_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPreco.DoubleClick

        If lstPreco.Items.Count > 0 Then

            If lstPreco.Text.ToString = "" Then Exit Sub

            Dim Linha As String = lstPreco.Text.ToString

            ObterDadosLinhaSelecionada1(Linha)

        End If

    End Sub
    ''' <summary>
    ''' Click and KeyUp pass saltar False, so moving through the list never closes the form.
    ''' </summary>
    Private Sub lstResultado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPreco.Click

        If lstPreco.Items.Count > 0 Then

            If lstPreco.Text.ToString = "" Then Exit Sub

            Dim Linha As String = lstPreco.Text.ToString

            ObterDadosLinhaSelecionada1(Linha, False)

        End If

    End Sub
    Private Sub lstPreco_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstPreco.KeyUp

        If lstPreco.Items.Count > 0 Then

            If lstPreco.Text.ToString = "" Then Exit Sub

            Dim Linha As String = lstPreco.Text.ToString

            ObterDadosLinhaSelecionada1(Linha, False)

        End If


    End Sub

    ''' <summary>
    ''' Double-click or Enter picks a past sale price into _Valor and closes the form.
    ''' </summary>
    Private Sub lstVendas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVendas.DoubleClick

        If lstVendas.Items.Count > 0 Then

            If lstVendas.Text.ToString = "" Then Exit Sub

            Dim Linha As String = lstVendas.Text.ToString

            ObterDadosLinhaSelecionada2(Linha)

        End If

    End Sub
    Private Sub lstVendas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVendas.Click

        If lstVendas.Items.Count > 0 Then

            If lstPreco.Text.ToString = "" Then Exit Sub

            Dim Linha As String = lstVendas.Text.ToString

            ObterDadosLinhaSelecionada2(Linha, False)

        End If
    End Sub
    Private Sub lstVendas_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstVendas.KeyUp

        If lstVendas.Items.Count > 0 Then

            If lstVendas.Text.ToString = "" Then Exit Sub

            Dim Linha As String = lstVendas.Text.ToString

            ObterDadosLinhaSelecionada2(Linha, False)

        End If


    End Sub

    ''' <summary>
    ''' Enter acts like a double-click, and the Right arrow moves focus to the sales list when it
    ''' has rows.
    ''' </summary>
    Private Sub lstPreco_KeyDown(sender As Object, e As KeyEventArgs) Handles lstPreco.KeyDown

        Select Case e.KeyCode

            Case Keys.Enter

                If lstPreco.Items.Count > 0 Then

                    lstPreco_DoubleClick(Nothing, Nothing)

                End If

            Case Keys.Right
                If lstVendas.Items.Count > 0 Then
                    lstVendas.Focus()
                End If


        End Select

    End Sub
    ''' <summary>
    ''' Enter picks the sales row, and the Left arrow returns focus to the price list.
    ''' </summary>
    Private Sub lstVendas_KeyDown(sender As Object, e As KeyEventArgs) Handles lstVendas.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter

                If lstVendas.Items.Count > 0 Then

                    lstVendas_DoubleClick(Nothing, Nothing)

                End If

            Case Keys.Left
                If lstPreco.Items.Count > 0 Then
                    lstPreco.Focus()
                End If


        End Select
    End Sub

    ''' <summary>
    ''' Opacity steps 0, 0.5 and 1.0 with a 2 ms pause each; the next value, 1.5, passes 1.1 and
    ''' ends the loop, so the form always finishes fully opaque.
    ''' </summary>
    Public Sub fade_in()
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop Until i > 1.1
    End Sub
    ''' <summary>
    ''' Reruns only the sales query, e.g. after txtUltimos is changed; the price list is left as it
    ''' is.
    ''' </summary>
    Private Sub SolarUIButtonRodape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape2.Click

        PrecosVendas()

    End Sub

    Private Sub NsControlButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton1.Click

        Close()

    End Sub
    Private Sub NsControlButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NsControlButton2.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub
    ''' <summary>
    ''' Selects the sales line whose full text equals the trimmed input; the loop does not stop at a
    ''' match, so with duplicates the last one stays selected.
    ''' </summary>
    Private Sub txtNProd_TextChanged(sender As Object, e As EventArgs) Handles txtNProd.TextChanged
        Dim Achei As Integer = 0
        Dim i As Integer

        For Count As Integer = 0 To lstVendas.Items.Count - 1 Step 1
            If lstVendas.Items(Count) = txtNProd.Text.Trim Then
                i = Count
                Achei = 1
                lstVendas.SelectedIndex = Count
            End If
        Next

    End Sub

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Disabling the timer first makes this a one-shot tick.
    ''' </summary>
    Private Sub tm1_Tick_1(sender As Object, e As EventArgs) Handles tm1.Tick

        tm1.Enabled = False

        lstPreco.Focus()

    End Sub


End Class
