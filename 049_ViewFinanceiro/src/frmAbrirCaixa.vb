' Opens a cash-register session by saving one opening movement for the register in codigoCaixa. On
' load the form reads configuration keys from dtConfigGeral through a DataView filtered by CHAVE.
' Key 630 decides whether opening and closing are replaced by a historical balance. Key 574 gives
' the default person and key 589 the default management account, and the form keeps reopening the
' search forms until each is set, then writes the choice back to the key. It then reloads the
' configuration, proposes the register's last closing balance as the opening amount and draws a
' verification image. The save button checks the mode, the typed letters and the user's
' permission, builds a CX_CAIXA record and passes it to AdicionarMovimentoCaixa, which stores it,
' writes a log entry and closes the form.
Imports Transitions
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Text
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar.Core
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Loguin.Entidades
Imports Cadastro.BLL
Imports Financeiro.BLL

''' <summary>
''' The caller must assign usuario, DadosEmpresaLogada, dtConfigGeral, permissaoUsuario, codigoCaixa
''' and _pathApp before showing the form, because Load, the save button and the logging dereference
''' them directly.
''' </summary>
Public Class frmAbrirCaixa

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Dim drag As Boolean = False
    ''' <summary>
    ''' mousex and mousey store the cursor's offset from the form's top-left corner at mouse-down,
    ''' so the grab point stays under the cursor while dragging.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' One message-box instance is reused for every prompt; callers read its DialogResult after
    ''' ShowDialog returns.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas

    ''' <summary>
    ''' Default account (key 589) and default person (key 574) for the opening record; 0 means not
    ''' yet known and makes Load prompt until a positive value is chosen.
    ''' </summary>
    Dim contaPadraoCX_VENDA As Integer = 0
    Dim codCliforPadraoCX_VENDA As Integer = 0

    ' Vars
    Dim usarSaldoHistoricodeCaixa As Boolean = False
    Dim filtro As String = String.Empty
    ''' <summary>
    ''' Wraps dtConfigGeral; each lookup sets RowFilter to "CHAVE = n" and reads the Dados column of
    ''' the first matching row.
    ''' </summary>
    Dim dv As New DataView
    Dim _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    Dim _IncluirKey_SysBo As IncluirKey_SysBo
    Dim _AlterarChaveKeySys As AlterarValorKey_SysBo
    Dim _UltimoCaixaFechadoUsuario As UltimoCaixaFechadoUsuarioBo
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _CX_CAIXA As CX_CAIXA
    Dim _Pessoao As New Pessoa
    Dim _Cliente As New Cliente
    Dim _Funcionario As New Funcionario
    Dim _Fornecedor As New Fornecedor
    Dim _Pessoa As New Pessoa
    Dim dtContas As New DataTable
    Dim _DadosChave As ObterValorChaveConfigBo
    Dim _log As KeyLog
    Dim msgLog As String = String.Empty
    ''' <summary>
    ''' A value of Nothing means no movement date was supplied, and Load then uses today's date for
    ''' dtMov.
    ''' </summary>
    Public _adtMov As Date = Nothing
    ''' <summary>
    ''' Shown in lblCodigoCaixa, used to fetch the last closing balance and stored as CCx on the
    ''' opening record.
    ''' </summary>
    Public codigoCaixa As Int32 = 0
    Public codigoPDV As Int32 = 0
    Public temDados As Boolean = False
    Public executavelUninfe As String
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable
    ''' <summary>
    ''' Current verification text; an empty value makes GetRandomText create a new one, and Button3
    ''' clears it for a refresh.
    ''' </summary>
    Dim code As String
    ''' <summary>
    ''' Shared across all instances of the form; DadosPessoa overwrites it with each lookup result.
    ''' </summary>
    Public Shared dtPessoa As New DataTable
    Public Shared toPesquisando As Boolean = False
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    ''' <summary>
    ''' Example: form Left 100 and cursor X 130 give mousex 30; moving the cursor to X 200 sets Left
    ''' to 170. The NsLabel1 and SolarBarraMenu handlers repeat this logic.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Shared generator for the line points and font sizes; GetRandomText uses its own Random
    ''' instead.
    ''' </summary>
    Dim rand As New Random()
    ''' <summary>
    ''' Returns one two-point segment: the first point lies in 10..149 and the second in 10..99,
    ''' because Next excludes its upper bound.
    ''' </summary>
    Private Function GetRandomPoints() As Point()
        Return New Point() {New Point(rand.[Next](10, 150), rand.[Next](10, 150)), New Point(rand.[Next](10, 100), rand.[Next](10, 100))}
    End Function

    ''' <summary>
    ''' Renders the verification text to a 200x50 bitmap, saves it to the temp folder and loads it
    ''' back into PictureBox2.
    ''' </summary>
    Private Sub CreateImage()
        ' Returns the cached code when it is set, so a redraw keeps the same letters unless code
        ' was cleared first.
        Dim str As String = GetRandomText()

        Dim bmp As New Bitmap(200, 50, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim p As New Pen(Color.Yellow)
        Dim rect As New Rectangle(0, 0, 200, 50)
        Dim bkBrush As New SolidBrush(Color.White)
        Dim foreBrush As New SolidBrush(Color.Black)
        Dim X As Integer = 0
        'draw yellow rectangle
        g.DrawRectangle(p, rect)
        'fill the rectangle with background brush
        g.FillRectangle(bkBrush, rect)
        'draw each character in the code using a random font size
        For i As Integer = 0 To str.Length - 1
            ' Each character is drawn at x = 10 + 20*i, y = 10, with a font size of 10 +
            ' Next(14,18), which gives 24 to 27 points; six characters start at x 10, 30, ... 110.
            g.DrawString(str(i).ToString(), New Font("Georgia", 10 + rand.[Next](14, 18)), foreBrush, New PointF(10 + X, 10))
            X += 20
        Next
        'Draw some random lines on the image
        DrawRandomLines(g)

        ' Backslashes in the temp path are replaced with forward slashes, and the result is
        ' concatenated directly with the file name.
        Dim pathFoto As String = System.IO.Path.GetTempPath
        pathFoto = pathFoto.Replace("\", "/")
        ' The file name comes from the user's CCLifor, CUsuario and the current long time, passed
        ' through PegaNUmerodeumaString.
        Dim nomeFotoUsuario As String = PegaNUmerodeumaString((usuario.CCLifor & usuario.CUsuario & FormatDateTime(Date.Now, DateFormat.LongTime)).ToString)

        ' The previous image is disposed so that the file Image.FromFile loaded earlier is
        ' released. On the first call there may be no image yet, and the empty Catch absorbs the
        ' resulting exception.
        Try
            PictureBox2.Image.Dispose()
            PictureBox2.Image = Nothing
            PictureBox2.Image = My.Resources.search_in_folder_16
        Catch ex As Exception

        End Try

        ' An existing file is deleted before saving, and errors are reported in a message box. In
        ' the Else branch, File.Delete on a missing path does not throw, but a failure in Save is
        ' not caught here and reaches the caller.
        If System.IO.File.Exists(pathFoto & nomeFotoUsuario & ".bmp") Then
            Try
                System.IO.File.Delete(pathFoto & nomeFotoUsuario & ".bmp")
                bmp.Save(pathFoto & nomeFotoUsuario & ".bmp")
            Catch ex As Exception
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Else
            System.IO.File.Delete(pathFoto & nomeFotoUsuario & ".bmp")
            bmp.Save(pathFoto & nomeFotoUsuario & ".bmp")
        End If
        ' The drawing objects are released before the image is loaded from disk; the loaded image
        ' keeps the file open until it is disposed.
        g.Dispose()
        bmp.Dispose()
        PictureBox2.Image = Image.FromFile(pathFoto & nomeFotoUsuario & ".bmp")
    End Sub

    Private Function GetRandomText() As String
        Dim sb As New StringBuilder()
        ' Six characters (0 To 5) are taken from a 36-symbol alphabet of lowercase letters and
        ' digits, then cached in code.
        If String.IsNullOrEmpty(code) Then
            Dim s As String = "abcdefghijklmnopqrstuvwxyz1234567890"
            Dim r As New Random()

            For i As Integer = 0 To 5
                sb.Append(s(r.[Next](s.Length)))
            Next
            code = sb.ToString()
        End If
        Return code
    End Function


    ''' <summary>
    ''' Draws 20 green two-pixel segments at random points over the text.
    ''' </summary>
    Private Sub DrawRandomLines(g As Graphics)
        Dim b As New SolidBrush(Color.Green)
        For i As Integer = 0 To 19
            g.DrawLines(New Pen(b, 2), GetRandomPoints())
        Next
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas()
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The wait window is closed before ShowDialog so it does not sit over the modal
            ' search, and closed again in Finally for the error path.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                DadosPessoa(oFormPessoa.CClifor)
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the person with IdClifor = CClifor through the relation BO, using empty filters;
    ''' only the first returned row is used.
    ''' </summary>
    Public Sub DadosPessoa(ByVal CClifor As Integer)
        Try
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
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            If dtPessoa.Rows.Count > 0 Then
                ' ZeroFill pads to five digits, and assigning to an Integer drops the padding
                ' again, so "00042" becomes 42.
                codCliforPadraoCX_VENDA = ZeroFill(dtPessoa.Rows(0).Item("CCLifor").ToString, 5)
            End If

        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            ' A failed relation query gets a fixed support message, while other exception types
            ' show their own text.
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                     "Informe o problema ao Suporte.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Only the BO and parameter objects are cleared; the shared dtPessoa keeps the result.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' A non-positive code returns without querying. Otherwise the account is looked up and
    ''' txtCConta is written as five padded digits, a dash and the name, such as "00042-NAME".
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Int32)
        Try
            If Val(CConta) <= 0 Then
                Exit Sub
            End If
            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo
            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "C", "A", "", Nothing, "")
            If dtContas.Rows.Count > 0 Then
                txtCConta.Text = ZeroFill(dtContas.Rows(0).Item("CCOnta").ToString, 5) & "-" & dtContas.Rows(0).Item("NConta").ToString
            End If
        Catch ex As ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                     "Informe o problema ao Suporte.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoContas = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the account search preset to CRÉDITO and ANALÍTICA with _bancos False. A CCOnta above
    ''' zero is stored in contaPadraoCX_VENDA and shown in txtCConta in the same "00042-NAME" format
    ''' that RelacaoContas produces.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New VIew.Cadastros.frmConsultaContaGerencial()
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormContas.cboClass.Text = "CRÉDITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            ' TopMost keeps the search above other windows while it is shown modally from Load.
            oFormContas.TopMost = True
            oFormContas.ShowDialog()
            If Val(oFormContas.CCOnta) > 0 Then
                contaPadraoCX_VENDA = ZeroFill(oFormContas.CCOnta.ToString.Trim, 5)
                txtCConta.Text = ZeroFill(contaPadraoCX_VENDA.ToString, 5) & "-" & oFormContas.NCOnta.ToString
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opacity steps through 0, 0.5 and 1.0, with a 2 ms pause and repaint after each step; the
    ''' loop exits when iVar reaches 1.5.
    ''' </summary>
    Sub fade_in()
        Dim iVar As Double = 0
        Do
            Me.Opacity = iVar
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            iVar = iVar + 0.5
        Loop While iVar <= 1.1
    End Sub
    ''' <summary>
    ''' Saves the record through the add BO. On success it confirms, closes the form and logs the
    ''' action; on a False result it reports the failed Doc and leaves the form open for another
    ''' attempt.
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As CX_CAIXA)
        Dim retorno As Boolean = False
        Try
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA() = _CX_CAIXA
            retorno = _AdicionarCX_CAIXA.AdicionarCX_CAIXA()
            If retorno = False Then
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Else
                frmModalGlobal = New MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbNewLine & _
                                                                            "Você já pode voltar ao Trabalho.", MetroMessageBoxIcon.Information, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Me.Close()
            End If
        Catch ex As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The log is written only when the insert returned True. The entry goes to
            ' _pathApp\LOG\ under a key built from user code, user name and the short date passed
            ' through PreparaStringNFe.
            If retorno Then
                _log = New KeyLog
                Dim codLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & FormatDateTime(Date.Now, DateFormat.ShortDate).ToString.PreparaStringNFe(True, True)
                msgLog = "Incluiu Caixa Venda pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, codLog)
                _log = Nothing
            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Asks the BO for a random document number for the CX_CAIXA table; on error it shows the
    ''' message and returns an empty string.
    ''' </summary>
    Public Function ObtemCodigoDoc() As String
        Dim retorno As String = String.Empty
        Dim MostraNumeroDocumentoLancamentoBo As VerificarSeoNumeroOrigemEstaUsadoBo
        MostraNumeroDocumentoLancamentoBo = New VerificarSeoNumeroOrigemEstaUsadoBo
        Try
            Dim cod As String = ""
            cod = MostraNumeroDocumentoLancamentoBo.ObterNumeroRandonico("CX_CAIXA")
            retorno = cod
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            MostraNumeroDocumentoLancamentoBo = Nothing
        End Try
        Return retorno
    End Function
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Load order matters: the config keys are settled first, then the config is reloaded, then the
    ''' balance, date and verification image are filled in.
    ''' </summary>
    Private Sub frmAbrirCaixa_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' This setting is Shared on Control, so it turns off cross-thread call checks for every
        ' control in the process, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False
        fade_in()
        dv = New DataView(dtConfigGeral)
        ' Appends the user name to the label's designer text.
        lblUsuario.Text += usuario.NUsuario.ToString
        Me.lblCodigoCaixa.Text = "Código do Caixa : " & codigoCaixa
        Try
            Dim versaoApp As Version = My.Application.Info.Version
            ' If DadosEmpresaLogada is missing or fails, the Catch shows only the assembly
            ' version.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            versaoApp = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try

        CheckBox1.Checked = False
        filtro = "CHAVE = 630" ' NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO 
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only the exact value "1" enables historical-balance mode and ticks CheckBox1; any
            ' other value leaves it off.
            If dv(0).Row.Item("Dados").ToString = "1" Then
                usarSaldoHistoricodeCaixa = True
                CheckBox1.Checked = True
            Else
                usarSaldoHistoricodeCaixa = False
            End If
        Else
            ' When key 630 does not exist it is created with value "0", and the mode is treated as
            ' off whether or not the insert worked.
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(630, "NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO", "0", False)
                If retorno = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO" & vbNewLine & _
                                                                                                        "INCLUA MANUALMENTE.", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
            usarSaldoHistoricodeCaixa = False
        End If
        ' CLIENTE PADRÃO PARA ABERTURA DE CAIXA VENDA
AbreCAixavenda:
        filtro = "CHAVE = 574"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Dados is converted implicitly from String to Integer, so a non-numeric value in key
            ' 574 raises a conversion error here.
            codCliforPadraoCX_VENDA = dv(0).Row.Item("Dados").ToString
        End If
        If Val(codCliforPadraoCX_VENDA) <= 0 Then
            ChamaFormPesquisaPessoa()
            If Val(codCliforPadraoCX_VENDA) <= 0 Then
                GoTo AbreCAixavenda
            Else
                ' The chosen person is saved to key 574 so later loads skip the prompt; if the
                ' update fails, the form is disposed.
                _AlterarChaveKeySys = New AlterarValorKey_SysBo
                Dim retorno As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(codCliforPadraoCX_VENDA, 574)
                If retorno = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 574", "CÓDIGO DA SUA EMPRESA NO BANCO DE DADOS" & vbNewLine & _
                                                                                                       "ALTERE MANUALMENTE.", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    MyBase.Dispose()
                End If
            End If
        End If
        filtro = "CHAVE = 589"
        dv.RowFilter = filtro
        ' vaiInsert records that key 589 is absent, so a chosen account is inserted as a new key
        ' instead of updating an existing one.
        Dim vaiInsert As Boolean = False
        If dv.Count > 0 Then
            contaPadraoCX_VENDA = dv(0).Row.Item("Dados").ToString
        Else
            vaiInsert = True
        End If
        If Val(contaPadraoCX_VENDA) = 0 Then
            frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa informar uma conta Gerencial para prosseguir...", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Try
' The search repeats through this label until a positive account is chosen; each empty result
' first shows a warning.
ExecutaNovamente:
                ChamaFormPesquisaContas()
                If Val(contaPadraoCX_VENDA) <= 0 Then
                    frmModalGlobal = New MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar uma conta Gerencial para prosseguir...", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If
                If Val(contaPadraoCX_VENDA) <= 0 Then
                    GoTo ExecutaNovamente
                Else
                    If vaiInsert Then
                        _IncluirKey_SysBo = New IncluirKey_SysBo
                        ' A failed insert or update resets the account to 0, so RelacaoContas
                        ' below skips the lookup and txtCConta stays empty.
                        Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", contaPadraoCX_VENDA, False)
                        If retorno = False Then
                            frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbNewLine & _
                                                                                                                "INCLUA MANUALMENTE.", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            contaPadraoCX_VENDA = 0
                        End If
                    Else
                        _AlterarChaveKeySys = New AlterarValorKey_SysBo
                        Dim retorno As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(contaPadraoCX_VENDA, 589)
                        If retorno = False Then
                            frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbNewLine & _
                                                                             "ALTERE MANUALMENTE.", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                            contaPadraoCX_VENDA = 0
                        End If
                    End If

                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If
        ' Fills txtCConta from the account settled above; a value of 0 makes this a no-op.
        RelacaoContas(contaPadraoCX_VENDA)

        ' Colocado para obter o último saldo do caixa fechado do usuário logado
        Try
            ' The configuration is reloaded from the database so dtConfigGeral and dv reflect the
            ' keys just inserted or changed.
            Dim _DadosChave As New ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = _DadosChave.ObterDadosChave("", "")
            _DadosChave = Nothing
            GC.Collect()
            dv = New DataView(dtConfigGeral)
            ' CAPTURAR O ÚLTIMO FECHAMENTO DO CAIXA
            _UltimoCaixaFechadoUsuario = New UltimoCaixaFechadoUsuarioBo
            ' Reads the last closing balance for this register; any failure is silently skipped,
            ' and lblSaldo keeps its designer text.
            Dim saldo As Double = _UltimoCaixaFechadoUsuario.UltimoCaixaFechadoUsuario(codigoCaixa)
            lblSaldo.Text = FormatNumber(saldo, 2)
        Catch ex As Exception
        Finally
            _UltimoCaixaFechadoUsuario = Nothing
            GC.Collect()
            ' The opening amount defaults to that balance with two decimals in the current
            ' culture, so 150.5 shows as 150.50 with the local decimal separator.
            txtAbrirCX.Text = FormatNumber(lblSaldo.Text.Trim, 2)
        End Try
        If _adtMov = Nothing Then
            dtMov.Value = FormatDateTime(Date.Now, DateFormat.ShortDate)
        Else
            dtMov.Value = FormatDateTime(_adtMov, DateFormat.ShortDate)
        End If
        ' The image is drawn last, and Timer1 then moves focus to TextBox1 once the form is on
        ' screen.
        CreateImage()
        Timer1.Enabled = True
    End Sub
    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Saves the opening, and F7 triggers the same handler. The checks run in order: historical
    ''' mode blocks, then the typed text must match code ignoring case and surrounding spaces, then
    ''' the first permission row's Permis04 must be True, then the user confirms.
    ''' </summary>
    Private Sub btnCancelarItem_Click(sender As Object, e As EventArgs) Handles btnCancelarItem.Click
        If usarSaldoHistoricodeCaixa Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Seu sistema está configurado para NÃO utilizar abertura e Fechamento de CAIXA !!!", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        If Not TextBox1.Text.Trim.ToUpper = code.ToString.Trim.ToUpper Then
            frmModalGlobal = New MetroMessageBox("Os dados não estão Corretos.", "A Verificação das LETRAS não estão CORRETAS !!!", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            TextBox1.SelectAll()
            TextBox1.Focus()
            Exit Sub
        End If
        ' Verificar acesso
        If Not CBool(permissaoUsuario.Rows(0)("Permis04")) Then
            frmModalGlobal = New MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If
        frmModalGlobal = New MetroMessageBox("Tem Certeza?", "Confirma a inclusão deste Registro ?", MetroMessageBoxIcon.Question, MetroMessageBoxButtons.OK, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        ' Only a No result stops here; any other result continues to the save.
        Select Case frmModalGlobal.DialogResult
            Case System.Windows.Forms.DialogResult.No
                MyBase.Select()
                Exit Sub
            Case System.Windows.Forms.DialogResult.Yes

        End Select
        ' isNumero parses the amount text, and IsNumeric on its result decides between saving and
        ' the error message.
        If IsNumeric(isNumero(txtAbrirCX.Text.Trim)) Then
            _CX_CAIXA = New CX_CAIXA
            _CX_CAIXA.Origem1 = "ABERTURA"
            _CX_CAIXA.CCliFor = codCliforPadraoCX_VENDA
            ' An empty string here means the document-number request failed; the record is still
            ' built and sent.
            _CX_CAIXA.Doc = ObtemCodigoDoc()
            _CX_CAIXA.DEmis = FormatDateTime(dtMov.Value, DateFormat.ShortDate)
            _CX_CAIXA.Natu = "C"
            _CX_CAIXA.Debito = 0
            _CX_CAIXA.Credito = 0
            _CX_CAIXA.Valor = isNumero(txtAbrirCX.Text.Trim)
            _CX_CAIXA.OBS = "ABERTURA DE CAIXA - " & lblCodigoCaixa.Text
            _CX_CAIXA.Desab = False
            _CX_CAIXA.SaldoDisponivelEncerramento = 0
            _CX_CAIXA.SaldoTotalEncerramento = 0
            ' The opening amount is stored both as Valor and as SaldoAbertura, and the closing
            ' balances start at 0.
            _CX_CAIXA.SaldoAbertura = _CX_CAIXA.Valor
            _CX_CAIXA.Status = "CONCILIAÇÃO"
            _CX_CAIXA.CUsuario = usuario.CUsuario
            _CX_CAIXA.Forma = "ABERTURA DE CAIXA"
            _CX_CAIXA.Tipo = "CAIXA"
            ' The default person is used both as the client and as the destination code.
            _CX_CAIXA.CDestino = codCliforPadraoCX_VENDA
            _CX_CAIXA.CCx = codigoCaixa
            _CX_CAIXA.HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
            ' Every date field takes dtMov's day, and only HMOv carries the current time.
            _CX_CAIXA.DMOv = FormatDateTime(dtMov.Value, DateFormat.ShortDate)
            _CX_CAIXA.DComp = FormatDateTime(dtMov.Value, DateFormat.ShortDate)
            _CX_CAIXA.DVenc = FormatDateTime(dtMov.Value, DateFormat.ShortDate)
            _CX_CAIXA.CCOnta = 0
            AdicionarMovimentoCaixa(_CX_CAIXA)

        Else
            frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Sem Valor mesmo ??? ", MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the account box parses its first five characters, so "00042-NAME" gives 42 and
    ''' triggers a lookup. A zero or non-numeric prefix, or an empty box, opens the account search
    ''' instead.
    ''' </summary>
    Private Sub txtCCOnta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCConta.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim VarAux As Int32 = 0
                If Not txtCConta.Text.Trim = "" Then
                    Try
                        If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0 Then
                            VarAux = Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            RelacaoContas(VarAux)
                        Else
                            If Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) <= 0 Then
                                ChamaFormPesquisaContas()
                            Else
                                frmModalGlobal = New MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", MetroMessageBoxIcon.Exclamation, MetroMessageBoxButtons.OK, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()
                            End If
                        End If
                    Catch ex As Exception
                        frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, MetroMessageBoxIcon.Error, MetroMessageBoxButtons.OK, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                Else
                    ChamaFormPesquisaContas()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Disposes the shown image and clears code, so CreateImage draws a new random text.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PictureBox2.Image.Dispose()
        code = ""
        TextBox1.Focus()
        CreateImage()
    End Sub
    ''' <summary>
    ''' Leaving and hovering over the calculator icon switch it between its red and green images.
    ''' </summary>
    Private Sub picCalc1_MouseLeave(sender As Object, e As EventArgs) Handles picCalc1.MouseLeave
        picCalc1.Image = My.Resources.calculadora128Vermelho
    End Sub
    Private Sub picCalc1_MouseHover(sender As Object, e As EventArgs) Handles picCalc1.MouseHover
        picCalc1.Image = My.Resources.calculadora128Verde
    End Sub
    Private Sub picCalc1_Click(sender As Object, e As EventArgs) Handles picCalc1.Click
        ' Starts the Windows calculator minimized with focus and does not wait for it to close.
        Shell("calc.exe", AppWinStyle.MinimizedFocus, False)
    End Sub
    ''' <summary>
    ''' One-shot timer: it disables itself on the first tick, after which focus goes to the
    ''' verification box.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' The form receives this key only when it has focus itself or KeyPreview is enabled.
    ''' </summary>
    Private Sub frmAbrirCaixa_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F7 Then
            btnCancelarItem.PerformClick()  ' GRAVAR
        End If
    End Sub
    ''' <summary>
    ''' Enter in the verification box moves focus to the save button, so a second Enter presses it.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnCancelarItem.Focus() ' GRAVAR
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Writes 1 or 0 to key 630 to match the tick, reloads dtConfigGeral and updates the
    ''' historical-balance flag. If the key update fails, an exception is thrown before the flag
    ''' changes.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        Dim _oAlterarValorKey_SysBo As AlterarValorKey_SysBo
        _oAlterarValorKey_SysBo = New AlterarValorKey_SysBo
        Dim retorno As Boolean = _oAlterarValorKey_SysBo.AlterarValorKey_Sys(If(CheckBox1.Checked, 1, 0), "630")
        If retorno = False Then
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        End If
        Dim _DadosChave As New ObterValorChaveConfigBo
        dtConfigGeral = New DataTable
        dtConfigGeral = _DadosChave.ObterDadosChave("", "")
        _DadosChave = Nothing
        _oAlterarValorKey_SysBo = Nothing
        GC.Collect()
        If CheckBox1.Checked Then
            usarSaldoHistoricodeCaixa = True
        Else
            usarSaldoHistoricodeCaixa = False
        End If
    End Sub
End Class
