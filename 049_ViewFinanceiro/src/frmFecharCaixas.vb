' Windows form for closing a cashier's pending cash sessions and for recording cash withdrawals
' (sangria) and supplies (suprimento) against the session in codigoCaixa. On load it reads
' configuration keys 630, 574 and 589 through a DataView over dtConfigGeral. When 574 or 589 is
' missing or zero, it asks the user to pick a person or a management account and writes the choice
' back. CarregaCaixaas then fills dgFecha, and clicking a row sets qRowSelecionada, dMovim and the
' amount boxes that the action buttons read later. Each action button checks the typed
' verification text against code, then a permission column, then asks for confirmation, and builds
' a CX_CAIXA entity for AdicionarMovimentoCaixa (and, for vault transfers, a CX_COFRE for
' AdicionarMovimentoCofre). The caller must set usuario, dtConfigGeral, permissaoUsuario,
' DadosEmpresaLogada, codigoCaixa and _pathApp before showing the form, because Load and the
' handlers read them.
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Financeiro.BLL
Imports Cadastro.BLL

Public Class frmFecharCaixas
    ''' <summary>
    ''' Drag state shared by the three MouseDown/MouseMove/MouseUp pairs below, so the picture box,
    ''' the title label and the menu bar all move the borderless form the same way.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Single message-box slot reused for every prompt; handlers read its DialogResult right after
    ''' ShowDialog, so each prompt must be shown before the next one replaces it.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim oFormContas As View.Cadastros.frmConsultaContaGerencial
    Dim frmModalGlobalImput As New Form
    Dim oFormPessoa As View.Cadastros.frmConsultaPessoas
    ''' <summary>
    ''' Default management account from key 589; it is declared Integer, so zero-filled strings such
    ''' as "00012" assigned to it become 12.
    ''' </summary>
    Dim contaPadraoCX_VENDA As Integer = 0
    ''' <summary>
    ''' Default person code from key 574, written as CCliFor and CDestino on every cash entry this
    ''' form creates; zero means not yet configured.
    ''' </summary>
    Dim codCliforPadraoCX_VENDA As Integer = 0
    ''' <summary>
    ''' 999999 is the "no row chosen" sentinel; a grid cell click sets it to the row index, and
    ''' entering txtFecharCX or dtDMov resets it, which decides between single-row and all-rows
    ''' closing in btnCancelarItem_Click_1.
    ''' </summary>
    Dim qRowSelecionada As Integer = 999999
    ''' <summary>
    ''' Mirrors key 630 ("1" = True); while True the close button refuses to run.
    ''' </summary>
    Dim usarSaldoHistoricodeCaixa As Boolean = False

    ''' <summary>
    ''' Scratch RowFilter expression for dv, overwritten for each configuration key read.
    ''' </summary>
    Dim filtro As String = String.Empty
    ''' <summary>
    ''' Movement date as a short-date string; empty means IncluirSangria falls back to today. It is
    ''' set from a clicked row, from dtDMov on leave, or from _aDTMov at load.
    ''' </summary>
    Dim dMovim As String = String.Empty
    ''' <summary>
    ''' View over dtConfigGeral that is filtered by CHAVE to read one configuration row at a time
    ''' through dv.Item(0).
    ''' </summary>
    Dim dv As New DataView
    Dim dtContas As New DataTable

    Private _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    Private _IncluirKey_SysBo As IncluirKey_SysBo
    Private _AlterarChaveKeySys As AlterarValorKey_SysBo
    Private _UltimoCaixaFechadoUsuario As UltimoCaixaFechadoUsuarioBo
    Private _AlterarCX_CAIXA As AlterarCX_VENDABo
    Private _VerificaCaixasAbertoUsuario As VerificaCaixasAbertoUsuarioBo
    Private _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Private _CX_CAIXA As Key.Entidades.CX_CAIXA
    Private _CX_COFRE As Key.Entidades.CX_COFRE


    'Relacao da Conta do Pagamento
    Private _Pessoao As New Pessoa
    Private _Cliente As New Cliente
    Private _Funcionario As New Funcionario
    Private _Fornecedor As New Fornecedor
    Private _Pessoa As New Pessoa

    Private _ObtemSaldoAtualCofre As ObtemSaldoAtualCofreBo

    Dim _DadosChave As ObterValorChaveConfigBo
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo

    Dim _log As KeyLog
    Public dtPessoa As New DataTable

#Region "PROPRIEDADES"
    Private msgLog As String = String.Empty
    ''' <summary>
    ''' Optional movement date given by the caller; when it has a value, Load copies it into dMovim
    ''' before setting the date picker.
    ''' </summary>
    Public _aDTMov As Nullable(Of DateTime) = Nothing
    ''' <summary>
    ''' Cash session code used to load pending sessions and stamped as CCx on each entry.
    ''' </summary>
    Public codigoCaixa As Integer = 0
    Public codigoPDV As Integer = 0
    Public temDados As Boolean = False
    Public toPesquisando As Boolean = False
    ''' <summary>Executavel Para emissão de NFe</summary>
    Public executavelUninfe As String
#End Region

#Region "FUNCOES E METODOS"
    ''' <summary>
    ''' Base folder for log files; every log call writes under _pathApp &amp; "\LOG\".
    ''' </summary>
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    ''' <summary>
    ''' User permission row; only row 0 is read, with Permis04 guarding closing and Permis02
    ''' guarding withdrawal and supply.
    ''' </summary>
    Public permissaoUsuario As Data.DataTable
    Public dtConfigGeral As Data.DataTable

    ''' <summary>
    ''' Filter flag passed on to the pending-session query each time the grid is reloaded.
    ''' </summary>
    Public deHoje As Nullable(Of Boolean) = Nothing

    ''' <summary>
    ''' Current verification text; GetRandomText only generates a new one while this is empty, so it
    ''' stays the same until Button3 clears it.
    ''' </summary>
    Private code As String
    Private rand As New Random()

    Public Shared dt_uninfeEmpresaSelecionada As New Data.DataTable

    ''' <summary>
    ''' Releasing the mouse ends the drag so later mouse moves no longer reposition the form.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the form only while a drag is active, keeping the grab offset taken on MouseDown.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner, e.g. Left 100 and cursor X 150
    ''' give mousex 50; a later cursor X of 300 then puts Left at 250, so the grabbed point stays
    ''' under the pointer.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling as the picture box, for the title label.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub

    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag handling again, for the menu bar; the handler names differ from the control they
    ''' handle.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Returns two points, the first with coordinates in 10..149 and the second in 10..99
    ''' (Random.Next excludes the upper bound), so DrawLines draws one short segment.
    ''' </summary>
    Private Function GetRandomPoints() As Point()
        Dim points As Point() = {New Point(rand.Next(10, 150), rand.Next(10, 150)), New Point(rand.Next(10, 100), rand.Next(10, 100))}
        Return points
    End Function

    ''' <summary>
    ''' Renders the verification text onto a 200x50 bitmap with noise lines, saves it as a .bmp in
    ''' the temp folder and shows it in PictureBox2 by loading it back from disk.
    ''' </summary>
    Private Sub CreateImage()
        Dim texto As String = GetRandomText()
        Dim bitmap As New Bitmap(200, 50, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(bitmap)
        Dim pen As New Pen(Color.Yellow)
        Dim rect As New Rectangle(0, 0, 200, 50)
        Dim fundo As New SolidBrush(Color.White)
        Dim letra As New SolidBrush(Color.Black)
        Dim counter As Integer = 0

        g.DrawRectangle(pen, rect)
        g.FillRectangle(fundo, rect)

        Dim caminho As String
        Dim nomeArquivo As String

        ' Each character is placed 20 px to the right of the previous one, starting at x=10, with
        ' font size 10 plus 14..17, so 24 to 27 points; six characters span x=10 to x=110.
        For i As Integer = 0 To texto.Length - 1
            g.DrawString(texto(i).ToString(), New Font("Georgia", 10 + rand.Next(14, 18)), letra, New PointF(10 + counter, 10))
            counter += 20
        Next

        ' Twenty random green segments drawn over the text after the characters, so they cross the
        ' glyphs.
        DrawRandomLines(g)

        ' Windows file APIs accept forward slashes, so the converted temp path still works with
        ' File.Exists, Delete and Save.
        caminho = System.IO.Path.GetTempPath()
        caminho = caminho.Replace("\", "/")

        ' Disposing the previous image releases the lock Image.FromFile holds on its file; on the
        ' first call there is no image yet, and the empty Catch swallows that failure.
        Try
            PictureBox2.Image.Dispose()
            PictureBox2.Image = Nothing
            PictureBox2.Image = My.Resources.search_in_folder_16
        Catch ex As Exception

        End Try

        ' File name derived through PegaNUmerodeumaString from the user's IntCClifor code, user
        ' code and current time, so regenerations at different seconds get different files.
        nomeArquivo = PegaNUmerodeumaString((CStr(CType(usuario, Loguin.Entidades.IntCClifor).CCLifor) & CStr(usuario.CUsuario) & Strings.FormatDateTime(Date.Now, DateFormat.LongTime)).ToString())

        ' An existing file with the same name is deleted before saving; a failure there is shown
        ' to the user and the bitmap is not saved.
        If System.IO.File.Exists(caminho & nomeArquivo & ".bmp") Then
            Try
                System.IO.File.Delete(caminho & nomeArquivo & ".bmp")
                bitmap.Save(caminho & nomeArquivo & ".bmp")
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End Try
        Else
            ' File.Delete does not throw when the file does not exist, so this branch effectively
            ' just saves.
            System.IO.File.Delete(caminho & nomeArquivo & ".bmp")
            bitmap.Save(caminho & nomeArquivo & ".bmp")
        End If

        ' Graphics and bitmap are disposed before loading from disk; the displayed image comes
        ' from the saved file, not the in-memory bitmap.
        g.Dispose()
        bitmap.Dispose()

        PictureBox2.Image = Image.FromFile(caminho & nomeArquivo & ".bmp")
    End Sub

    ''' <summary>
    ''' Returns the cached code when one exists; otherwise builds six characters drawn from 26
    ''' lowercase letters and ten digits and caches them.
    ''' </summary>
    Private Function GetRandomText() As String
        Dim randomText As New System.Text.StringBuilder()

        If String.IsNullOrEmpty(code) Then
            Dim alphabets As String = "abcdefghijklmnopqrstuvwxyz1234567890"
            ' A fresh Random seeded from the clock is used here rather than the rand field.
            Dim r As New Random()
            For j As Integer = 0 To 5
                randomText.Append(alphabets(r.Next(alphabets.Length)))
            Next
            code = randomText.ToString()
        End If

        Return code
    End Function

    ''' <summary>
    ''' Twenty two-point segments with a 2 px green pen; the Pen objects are created per line and
    ''' not disposed here.
    ''' </summary>
    Private Sub DrawRandomLines(ByVal g As Graphics)
        Dim green As New SolidBrush(Color.Green)
        For i As Integer = 0 To 19
            g.DrawLines(New Pen(green, 2), GetRandomPoints())
        Next
    End Sub

    ''' <summary>
    ''' Opens the person search modally; when a person with code above zero is chosen, DadosPessoa
    ''' resolves it into codCliforPadraoCX_VENDA, which Load's REFAZER loop checks afterwards.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()

        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormPessoa = New View.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada

            ' The wait dialog is closed before the modal search opens so it does not stay over it;
            ' the Finally closes it again in case an exception came before this line.
            Wait.BLL.Wait.Close()

            oFormPessoa.ShowDialog()

            If (Val(oFormPessoa.CClifor) > 0) Then

                DadosPessoa(oFormPessoa.CClifor)

            End If


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally

            Wait.BLL.Wait.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Looks up one person by code and, when found, sets codCliforPadraoCX_VENDA from the row's
    ''' CCLifor; when nothing is found the field keeps its previous value.
    ''' </summary>
    Public Sub DadosPessoa(ByVal CClifor As Integer)
        Try

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo

            ' Fresh entity objects are built each call; only Pessoa.IdClifor is set, and the four
            ' objects are handed to the lookup object before the query.
            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            _Pessoa.IdClifor = CClifor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("")

            If (dtPessoa.Rows.Count > 0) Then

                ' ZeroFill gives e.g. "00042" for 42, which converts back to 42 in the Integer
                ' field, so the padding is lost.
                codCliforPadraoCX_VENDA = ZeroFill(dtPessoa.Rows(0)("CCLifor").ToString(), 5)

            End If

        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally
            ' The shared person fields are cleared after every lookup; IncluirSangria recreates
            ' them before its own use.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Styles dgFecha's headers, fonts and alternating rows; with AutoGenerateColumns off, only
    ''' designer-defined columns show, and the handlers rely on columns named CCx, DMov and
    ''' Saldo_Fechar.
    ''' </summary>
    Private Sub PFormataGridViewP()

        Dim dgConsulta As DataGridView = dgFecha

        dgConsulta.AutoGenerateColumns = False

        With dgConsulta.ColumnHeadersDefaultCellStyle

            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = Color.SteelBlue
            .ForeColor = Color.White
            .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

        End With

        ' GridColor is set again to Silver further down, and that later value is the one kept.
        dgConsulta.GridColor = Color.Blue

        dgConsulta.DefaultCellStyle.Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)
        dgConsulta.DefaultCellStyle.ForeColor = Color.Black


        dgConsulta.RowsDefaultCellStyle.BackColor = Color.White
        dgConsulta.AlternatingRowsDefaultCellStyle.BackColor = SystemColors.GradientInactiveCaption
        dgConsulta.GridColor = Color.Silver

        With dgConsulta.RowHeadersDefaultCellStyle

            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Color.White
            .ForeColor = Color.MediumBlue
            .Font = New Font("Segoe UI Semibold", 10, FontStyle.Bold)

        End With

        dgConsulta = Nothing
    End Sub

    ''' <summary>
    ''' Rebinds dgFecha to the pending sessions for codigoCaixa; the parameter shadows the deHoje
    ''' field, and callers pass the field explicitly.
    ''' </summary>
    Public Sub CarregaCaixaas(Optional ByVal deHoje As Nullable(Of Boolean) = Nothing)

        Try

            _VerificaCaixasAbertoUsuario = New VerificaCaixasAbertoUsuarioBo
            Dim Dados As DataTable = _VerificaCaixasAbertoUsuario.VerificaCaixasAbertoUsuarioBo(codigoCaixa, deHoje)

            dgFecha.DataSource = Dados

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally
            ' Runs in Finally so the empty-grid label is updated even when the query fails.
            VerificaGrid()

        End Try

    End Sub

    ''' <summary>
    ''' Shows lblMensagem only when the grid has no rows.
    ''' </summary>
    Public Sub VerificaGrid()
        If (dgFecha.Rows.Count = 0) Then
            lblMensagem.Visible = True
        Else
            lblMensagem.Visible = False
        End If
    End Sub

    ''' <param name="_oCX_COFRE">JÁ PREENCHIDO</param>
    ''' <param name="Doc">NOTAN</param>
    Public Function AdicionarMovimentoCofre(ByVal _oCX_COFRE As Key.Entidades.CX_COFRE, ByVal Doc As String) As Boolean

        Dim Result As Boolean = False

        Dim _AdicionarCX_COFRE As New AdicionarCX_COFREBo

        Try
            ' The entity is kept in _CX_COFRE while the insert runs and cleared in Finally.
            _CX_COFRE = _oCX_COFRE

            _AdicionarCX_COFRE._CX_COFRE = _CX_COFRE

            Result = _AdicionarCX_COFRE.AdicionarCX_COFRE

            If Result = False Then

                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Cofre no Documento :  " & _CX_COFRE.Origem2 & " para esta operação.", 2)
                frmModalGlobal.ShowDialog()

            End If


        Catch ex As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally

            'Registra Log
            If Result = True Then

                _log = New KeyLog
                ' Log code is user code, user name and today's short date passed through
                ' PreparaStringNFe, so entries are grouped per user per day.
                Dim CodigoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(Strings.FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Cofre Venda pela Operação Documento : " & Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & Strings.FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, CodigoLog)

                _log = Nothing

            Else

                _log = New KeyLog
                Dim CodigoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(Strings.FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "NÃO FOI GERADO MOVIMENTO no Cofre Venda pela Operação Documento : " & Doc & "| porque já existia dados semelhantes no banco de dados" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & Strings.FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, CodigoLog)

                _log = Nothing

            End If

            _AdicionarCX_COFRE = Nothing
            _CX_COFRE = Nothing

            GC.Collect()

        End Try

        Return Result

    End Function


    ''' <summary>
    ''' Empty creditar records a withdrawal (Natu "D", amount in Debito) and optionally moves it to
    ''' the vault; any other value, as Button2 passes "C", records a supply (Natu "C", amount in
    ''' Credito).
    ''' </summary>
    Public Sub IncluirSangria(Optional ByVal creditar As String = "")

        'Creditar em Cofre o Valor da Sangria do Caixa, para dar entrada ao valor no Cofre
        Dim CreditarEmCofre As Boolean = False

        Dim CofreSangria As New Key.Entidades.CX_COFRE

        Try
            ' isNumero is used both to test and to read the amount; zero or a non-positive result
            ' ends at the "Sem Valor" message with nothing recorded.
            If isNumero(txtValor.Text.Trim) > 0 Then
                _CX_CAIXA = New Key.Entidades.CX_CAIXA

                _CX_CAIXA.CCliFor = codCliforPadraoCX_VENDA
                ' Each entry gets a fresh document number from ObtemCodigoDoc; an empty string
                ' comes back if generation failed.
                _CX_CAIXA.Doc = ObtemCodigoDoc()

                Dim Observacao As String = ""

                If creditar.Trim = "" Then

                    _CX_CAIXA.Origem1 = "SANGRIA"
                    _CX_CAIXA.Debito = isNumero(txtValor.Text.Trim)
                    _CX_CAIXA.Valor = isNumero(txtValor.Text.Trim)
                    _CX_CAIXA.Credito = 0
                    _CX_CAIXA.Natu = "D"
                    _CX_CAIXA.OBS = "RETIRADA DE CAIXA " & lblCodigoCaixa.Text

                    _CX_CAIXA.Forma = "RETIRADA DE CAIXA"

                    _CX_CAIXA.CDestino = codCliforPadraoCX_VENDA

                    ' Only a Yes answer sends the withdrawal to the vault; any other result
                    ' records just the cash withdrawal.
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Deseja que o Valor da Sangria seja Encaminhado para o Cofre ?", 5, 1)
                    frmModalGlobal.ShowDialog()
                    Select Case frmModalGlobal.DialogResult
                        Case DialogResult.Yes
                            CreditarEmCofre = True
                    End Select

                    'Se evoluir entra para lançar um valor e origem cofre
                    If CreditarEmCofre = True Then

                        _CX_COFRE = New Key.Entidades.CX_COFRE

                        _CX_COFRE.Origem1 = _CX_CAIXA.Origem1
                        _CX_COFRE.CCLifor = codCliforPadraoCX_VENDA
                        ' The vault entry gets its own document number, and
                        ' LancoCreditoDaSangriaParaCofre later copies it onto the cash entry's
                        ' Doc.
                        _CX_COFRE.Origem2 = ObtemCodigoDoc()
                        _CX_COFRE.DMov = CDate(Strings.FormatDateTime(Date.Now, DateFormat.ShortDate))

                        ' Stays 0 when the balance lookup throws, because that exception is
                        ' swallowed, so Saldo_ant would then be 0.
                        Dim ValorSaldoAtual As Double = 0
                        _ObtemSaldoAtualCofre = New ObtemSaldoAtualCofreBo
                        Try

                            _ObtemSaldoAtualCofre.ObtemSaldoAtualCofre(True)
                            ValorSaldoAtual = _ObtemSaldoAtualCofre.VALORRESOULDADO
                            _ObtemSaldoAtualCofre = Nothing

                        Catch ex As Exception

                        Finally
                            _ObtemSaldoAtualCofre = Nothing
                            GC.Collect()

                        End Try

                        _CX_COFRE.Saldo_ant = ValorSaldoAtual
                        _CX_COFRE.DC = "C"
                        ' New vault balance is the previous balance plus the amount rounded to two
                        ' places, e.g. 500.00 + 120.5 gives Saldo_ant 500 and Saldo_Atu 620.5 with
                        ' DC "C".
                        _CX_COFRE.Saldo_Atu = ValorSaldoAtual + FormatNumber(_CX_CAIXA.Valor, 2)
                        _CX_COFRE.Valor = FormatNumber(_CX_CAIXA.Valor, 2)
                        ' The same suffix is added to both the vault and cash observations so the
                        ' two entries read as a pair.
                        _CX_COFRE.OBS = _CX_CAIXA.OBS & " PARA SUPRIMENTO DO COFRE."
                        Observacao = " PARA SUPRIMENTO DO COFRE."
                        _CX_CAIXA.OBS &= Observacao
                        _CX_COFRE.fechado = False

                        'Relacao da Conta do Pagamento
                        _ObterRelacaoPessoas = New ObterRelacaoClientesBo

                        _Pessoa = New Key.Entidades.Pessoa
                        _Cliente = New Key.Entidades.Cliente
                        _Funcionario = New Key.Entidades.Funcionario
                        _Fornecedor = New Key.Entidades.Fornecedor

                        ' The person lookup here reuses the default person code to fill the vault
                        ' entry's NClifor, with a fallback text naming the code when no person is
                        ' found.
                        _Pessoa.IdClifor = _CX_CAIXA.CCliFor

                        _ObterRelacaoPessoas._Pessoa = _Pessoa
                        _ObterRelacaoPessoas._Cliente = _Cliente
                        _ObterRelacaoPessoas._Funcionario = _Funcionario
                        _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                        dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("")

                        If (dtPessoa.Rows.Count > 0) Then

                            _CX_COFRE.NClifor = dtPessoa.Rows(0)("NClifor").ToString.Trim

                        Else

                            _CX_COFRE.NClifor = "CADASTRO NÃO ENCONTRADO PARA O CÓDIGO DE PESSOA : " & _CX_CAIXA.CCliFor

                        End If

                        CofreSangria = _CX_COFRE

                        ' The Boolean result is not checked here; AdicionarMovimentoCofre already
                        ' reports a failure itself.
                        Dim preencher As Boolean = AdicionarMovimentoCofre(_CX_COFRE, _CX_CAIXA.Doc)

                    End If
                Else

                    _CX_CAIXA.Origem1 = "SUPRIMENTO"
                    _CX_CAIXA.Debito = 0
                    _CX_CAIXA.Credito = isNumero(txtValor.Text.Trim)
                    _CX_CAIXA.Valor = isNumero(txtValor.Text.Trim)
                    _CX_CAIXA.Natu = "C"
                    _CX_CAIXA.OBS = "SUPRIMENTO PARA O CAIXA " & lblCodigoCaixa.Text

                    _CX_CAIXA.Forma = "SUPRIMENTO PARA O CAIXA"

                    _CX_CAIXA.CDestino = codCliforPadraoCX_VENDA

                End If

                ' Fields common to withdrawal and supply: zeroed balances, status "CONCILIAÇÃO",
                ' the session code and the current time.
                _CX_CAIXA.Desab = False
                _CX_CAIXA.SaldoDisponivelEncerramento = 0
                _CX_CAIXA.SaldoTotalEncerramento = 0
                _CX_CAIXA.SaldoAbertura = 0

                _CX_CAIXA.Status = "CONCILIAÇÃO"
                _CX_CAIXA.CUsuario = usuario.CUsuario
                _CX_CAIXA.Tipo = "CAIXA"
                _CX_CAIXA.CCx = codigoCaixa
                _CX_CAIXA.HMOv = Strings.FormatDateTime(Date.Now, DateFormat.LongTime)

                ' Every date field uses dMovim when one was chosen, from a grid click or the date
                ' picker, otherwise today's date.
                If (dMovim.Trim <> "") Then
                    _CX_CAIXA.DMOv = Strings.FormatDateTime(CDate(dMovim), DateFormat.ShortDate)
                    _CX_CAIXA.DComp = Strings.FormatDateTime(CDate(dMovim), DateFormat.ShortDate)
                    _CX_CAIXA.DVenc = Strings.FormatDateTime(CDate(dMovim), DateFormat.ShortDate)
                    _CX_CAIXA.DEmis = Strings.FormatDateTime(CDate(dMovim), DateFormat.ShortDate)
                Else
                    _CX_CAIXA.DMOv = Strings.FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DComp = Strings.FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DVenc = Strings.FormatDateTime(Date.Now, DateFormat.ShortDate)
                    _CX_CAIXA.DEmis = Strings.FormatDateTime(Date.Now, DateFormat.ShortDate)
                End If

                _CX_CAIXA.CCOnta = 0

                Dim DadosReg As New Key.Entidades.CX_CAIXA
                DadosReg = _CX_CAIXA

                Dim DadosRegSangria As New Key.Entidades.CX_CAIXA

                ' In the vault case two cash entries result: LancoCreditoDaSangriaParaCofre
                ' records the debit silently, then the data is re-stamped as a Tipo "COFRE" credit
                ' and recorded again by AdicionarMovimentoCaixa below.
                If CreditarEmCofre = True Then

                    DadosRegSangria = DadosReg
                    LancoCreditoDaSangriaParaCofre(DadosReg, CofreSangria, False, False)

                    DadosRegSangria.Natu = "C"
                    DadosRegSangria.Debito = 0
                    DadosRegSangria.Credito = DadosRegSangria.Valor
                    DadosRegSangria.Tipo = "COFRE"
                    DadosRegSangria.OBS = "SUPRIMENTO PARA O COFRE POR SANGRIA DO CAIXA : " & lblCodigoCaixa.Text

                    DadosReg = DadosRegSangria
                    CofreSangria = Nothing
                    _CX_COFRE = Nothing
                    GC.Collect()

                End If
                ' Records the final cash entry (the withdrawal, the supply, or the vault credit)
                ' and shows its own success or failure message.
                AdicionarMovimentoCaixa(DadosReg)

                DadosReg = Nothing
                DadosRegSangria = Nothing

                GC.Collect()

                ' Reloads the grid so the new movement is reflected in the pending list.
                CarregaCaixaas(deHoje)
            Else
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Esperado.", "Sem Valor mesmo ??? ", 2)
                frmModalGlobal.ShowDialog()
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Opens the management-account search preset to debit analytic accounts; a chosen code above
    ''' zero becomes contaPadraoCX_VENDA and is shown in txtCConta as "code-name".
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()

        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            oFormContas = New View.Cadastros.frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada

            oFormContas.cboClass.Text = "DÉBITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False

            Wait.BLL.Wait.Close()

            ' TopMost keeps the search above this form while it is modal.
            oFormContas.TopMost = True
            oFormContas.ShowDialog()

            If (Val(oFormContas.CCOnta) > 0) Then

                contaPadraoCX_VENDA = ZeroFill(oFormContas.CCOnta.ToString().Trim, 5)
                txtCConta.Text = ZeroFill(oFormContas.CCOnta.Trim.ToString, 5) & "-" & oFormContas.NCOnta.Trim.ToString()

                ' RelacaoContas re-reads the account so txtCConta shows the stored name rather
                ' than the one returned by the search form.
                RelacaoContas(Val(oFormContas.CCOnta.ToString().Trim))

            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally

            Wait.BLL.Wait.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Shows account CConta in txtCConta as a five-digit code and name taken from the first
    ''' matching row; a code of zero or less, or no match, leaves the text as it is.
    ''' </summary>
    Public Sub RelacaoContas(ByVal CConta As Integer)

        Try

            ' Exit Sub inside the Try still runs the Finally below.
            If (Val(CConta) <= 0) Then Exit Sub

            _ObterRelacaoContas = New ObterRelacaoContaGerencialBo

            dtContas = _ObterRelacaoContas.ObterRelacaoContaGerencial(0, CConta, "", "", "", "", "", "", "A", "", Nothing, "")

            If (dtContas.Rows.Count > 0) Then

                txtCConta.Text = ZeroFill(dtContas.Rows(0)("CCOnta").ToString(), 5) & "-" & dtContas.Rows(0)("NConta").ToString()


            End If


        Catch ex As Cadastro.BLL.ObterRelacaoContaGerencialExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Contas Gerenciais.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2)
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally

            _ObterRelacaoContas = Nothing
            GC.Collect()

        End Try

    End Sub

#Region "RODAPÉ DO CONTAS A PAGAR"

    ''' <summary>
    ''' Loop values are 0, 0.5 and 1.0 (1.5 is past 1.1), so the form reaches full opacity in three
    ''' steps about 2 ms apart.
    ''' </summary>
    Public Sub fade_in()
        For i As Double = 0 To 1.1 Step 0.5
            Me.Opacity = i
            Me.Refresh()
            Threading.Thread.Sleep(2)
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Records the cash side of a withdrawal sent to the vault: it rewrites the observation, takes
    ''' Doc from the vault entry's Origem2 and moves Valor into Debito before inserting.
    ''' </summary>
    Public Sub LancoCreditoDaSangriaParaCofre(ByVal _oCX_CAIXA As Key.Entidades.CX_CAIXA, ByVal _oCX_COFRE As Key.Entidades.CX_COFRE, Optional ByVal mostrarMensagem As Boolean = True, Optional ByVal preencher As Boolean = True)

        Dim Result As Boolean = False

        Try

            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo

            If preencher Then
            End If


            _oCX_CAIXA.OBS = "SUPRIMENTO DE CAIXA PARA O COFRE POR SANGRIA DO CAIXA : " & lblCodigoCaixa.Text
            _oCX_CAIXA.Doc = _oCX_COFRE.Origem2

            _oCX_CAIXA.Credito = 0
            ' Debit equals the full value and credit is zero, so a withdrawal of 120.50 is
            ' recorded as Debito 120.50 and Credito 0.
            _oCX_CAIXA.Debito = _oCX_CAIXA.Valor

            _CX_CAIXA = _oCX_CAIXA

            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA

            Result = _AdicionarCX_CAIXA.AdicionarCX_CAIXA

            If Result = False Then
                ' IncluirSangria passes mostrarMensagem False, so from there a failed or
                ' successful insert shows nothing and only the log reveals it.
                If mostrarMensagem Then

                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2)
                    frmModalGlobal.ShowDialog()

                End If
            Else

                If mostrarMensagem Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbCrLf & "Você já pode voltar ao Trabalho.", 0)
                    frmModalGlobal.ShowDialog()

                End If
            End If


        Catch ex As AdicionarCX_CAIXAExceptions

            If mostrarMensagem Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()

            End If

        Finally

            'Registra Log
            If Result = True Then

                _log = New KeyLog
                Dim CodigoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(Strings.FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                msgLog = "Incluiu Caixa Venda pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & Strings.FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, CodigoLog)

                _log = Nothing

            End If

            ' Clears _CX_CAIXA, so code that reads that field after this call finds Nothing.
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing

            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Inserts one cash movement, always shows a success or failure message, logs on success and
    ''' clears the shared entity fields.
    ''' </summary>
    Public Sub AdicionarMovimentoCaixa(ByVal _oCX_CAIXA As Key.Entidades.CX_CAIXA)

        Dim Result As Boolean = False

        Try

            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo

            _CX_CAIXA = _oCX_CAIXA

            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            Result = _AdicionarCX_CAIXA.AdicionarCX_CAIXA

            If Result = False Then

                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", 2)
                frmModalGlobal.ShowDialog()

            Else

                frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parece bem!!!.", "Caixa Iniciado com Sucesso !!!" & vbCrLf & "Você já pode voltar ao Trabalho.", 0)
                frmModalGlobal.ShowDialog()

            End If

        Catch ex As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally

            'Registra Log
            If Result = True Then
                'Gravando Log
                _log = New KeyLog
                Dim CodigoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(Strings.FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
                ' The log line reads _CX_CAIXA.Doc before the Finally clears the field.
                msgLog = "Incluiu Caixa Venda pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & Strings.FormatDateTime(Date.Now, DateFormat.GeneralDate)

                _log.Log(_pathApp & "\LOG\", msgLog, CodigoLog)

                _log = Nothing

            End If

            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing

            GC.Collect()

        End Try

    End Sub

    ''' <summary>
    ''' Asks the business layer for a random document number for table CX_CAIXA; on an exception it
    ''' shows the error and returns an empty string.
    ''' </summary>
    Public Function ObtemCodigoDoc() As String

        Dim NumGerado As String = String.Empty
        Dim _VerificarSeoNumeroOrigemEstaUsado As New VerificarSeoNumeroOrigemEstaUsadoBo

        Try

            Dim valorRet As String = ""
            valorRet = _VerificarSeoNumeroOrigemEstaUsado.ObterNumeroRandonico("CX_CAIXA")
            NumGerado = valorRet

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally

            _VerificarSeoNumeroOrigemEstaUsado = Nothing

        End Try

        Return NumGerado

    End Function

    ''' <summary>
    ''' Same as ObtemCodigoDoc but for table CX_COFRE.
    ''' </summary>
    Public Function ObtemCodigoDocCO() As String

        Dim NumGerado As String = String.Empty
        Dim _VerificarSeoNumeroOrigemEstaUsado As New VerificarSeoNumeroOrigemEstaUsadoBo

        Try

            Dim valorRet As String = ""
            valorRet = _VerificarSeoNumeroOrigemEstaUsado.ObterNumeroRandonico("CX_COFRE")
            NumGerado = valorRet

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()

        Finally

            _VerificarSeoNumeroOrigemEstaUsado = Nothing

        End Try

        Return NumGerado

    End Function


#End Region

#Region "FORM"
    ''' <summary>
    ''' Close button for the borderless form.
    ''' </summary>
    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Load order matters: configuration keys are resolved first, then the grid is styled and
    ''' filled, then the date and verification image are set.
    ''' </summary>
    Private Sub frmFecharCaixas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Turns off WinForms cross-thread access checks for all controls in the process, not only
        ' this form.
        Control.CheckForIllegalCrossThreadCalls = False

        ' The view is built over the caller's dtConfigGeral, which must have CHAVE and Dados
        ' columns for the filters below.
        dv = New DataView(dtConfigGeral)

        fade_in()

        lblUsuario.Text &= usuario.NUsuario.ToString()
        lblCodigoCaixa.Text = "Código do Caixa : " & codigoCaixa

        Try
            Dim currentVersion As Version = My.Application.Info.Version

            ' If DadosEmpresaLogada is not set this line throws, and the Catch shows the version
            ' only.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant

            currentVersion = Nothing

        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()

        End Try

        ' Setting Checked from code raises CheckedChanged but not Click, so the key-writing Click
        ' handler does not run during load.
        CheckBox1.Checked = False

        filtro = "CHAVE = 630"
        dv.RowFilter = filtro

        ' Key 630 value "1" turns on historical-balance mode and ticks the box; any other value
        ' leaves it off.
        If (dv.Count > 0) Then
            If (dv.Item(0).Row.Item("Dados").ToString() = "1") Then
                usarSaldoHistoricodeCaixa = True
                CheckBox1.Checked = True
            Else
                usarSaldoHistoricodeCaixa = False
            End If

        Else
            ' A missing key 630 is created with value "0", and the form continues with historical
            ' mode off whether or not the insert worked.
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim resulIncluir As Boolean

                resulIncluir = _IncluirKey_SysBo.IncluirKey_SysBo(630, "NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO", "0", False)

                If resulIncluir = False Then

                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 630", "NÃO USAR ABERTURA E FECHAMENTO DE CAIXA, UTILIZAR SALDO HISTÓRICO" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()

                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()

            End Try
            usarSaldoHistoricodeCaixa = False
        End If


' Re-entry point for the default-person loop: while no person code above zero is found, the person
' search opens again until one is chosen.
REFAZER:
        filtro = "CHAVE = 574"
        dv.RowFilter = filtro

        If (dv.Count > 0) Then
            ' The Dados text converts implicitly into the Integer field.
            codCliforPadraoCX_VENDA = dv.Item(0).Row.Item("Dados").ToString()
        End If

        If (Val(codCliforPadraoCX_VENDA) <= 0) Then

            ChamaFormPesquisaPessoa()

            If (Val(codCliforPadraoCX_VENDA) > 0) Then
                'Atualiza Chave
                _AlterarChaveKeySys = New AlterarValorKey_SysBo

                ' The chosen person is saved into key 574; on failure the form is disposed after
                ' the message.
                Dim resulAlterar As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(codCliforPadraoCX_VENDA, 574)

                If resulAlterar = False Then

                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 574", "CÓDIGO DA SUA EMPRESA NO BANCO DE DADOS" & vbCrLf & "ALTERE MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                    MyBase.Dispose()

                End If

            Else
                ' dv is not re-read before jumping back, so the check repeats on the value already
                ' held in codCliforPadraoCX_VENDA.
                GoTo REFAZER

            End If

        End If

        'PRECISO PEGAR O CÓDIGO DA CONTA PADRAO PARA AS VENDAS EM CAIXA
        filtro = "CHAVE = 589"
        dv.RowFilter = filtro
        Dim inserir As Boolean = False

        If (dv.Count > 0) Then

            ' CInt then CStr normalises the stored text, e.g. "00012" becomes "12", before the
            ' implicit conversion back to Integer.
            contaPadraoCX_VENDA = CStr(CInt(dv.Item(0).Row.Item("Dados").ToString()))
        Else
            ' inserir records that key 589 does not exist yet, so the account chosen below is
            ' inserted rather than updated.
            inserir = True
            GoTo FORADEvv

        End If

        If (Val(contaPadraoCX_VENDA) = 0) Then
FORADEvv:
            frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Você precisa informar uma conta Gerencial para prosseguir...", 6)
            frmModalGlobal.ShowDialog()

            Try

                ' Keeps reopening the account search until a code above zero is chosen; closing
                ' the search without a choice only shows another warning.
                While True
                    ChamaFormPesquisaContas()
                    If (Val(contaPadraoCX_VENDA) > 0) Then
                        Exit While
                    End If
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Atenção !!!.", "Você precisa mesmo informar uma conta Gerencial para prosseguir...", 6)
                    frmModalGlobal.ShowDialog()
                End While

                If (inserir) Then
                    'inserir chave
                    _IncluirKey_SysBo = New IncluirKey_SysBo
                    Dim resulIncluir As Boolean

                    resulIncluir = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", contaPadraoCX_VENDA, False)

                    If resulIncluir = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "INCLUA MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        ' On a failed insert the account falls back to 0, and RelacaoContas below
                        ' then leaves txtCConta unchanged.
                        contaPadraoCX_VENDA = 0
                    End If

                Else

                    _AlterarChaveKeySys = New AlterarValorKey_SysBo

                    Dim resulAlterar As Boolean = _AlterarChaveKeySys.AlterarValorKey_Sys(contaPadraoCX_VENDA, 589)

                    If resulAlterar = False Then

                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Alterar a Chave de Configuração 589", "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & "ALTERE MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                        contaPadraoCX_VENDA = 0

                    End If
                End If

            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()

            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()

            End Try

        End If

        ' Shows the default account's code and name in txtCConta.
        RelacaoContas(contaPadraoCX_VENDA)

        PFormataGridViewP()

        '############################### Lendo caixas pendentes ################################'

        Try

            ' Config is read again from the database so dtConfigGeral and dv include any keys
            ' inserted or changed above.
            Dim _dadosChave2 As ObterValorChaveConfigBo = New ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            dtConfigGeral = _dadosChave2.ObterDadosChave()
            _dadosChave2 = Nothing
            GC.Collect()
            dv = New DataView(dtConfigGeral)

        Catch ex As Exception

        Finally
            _UltimoCaixaFechadoUsuario = Nothing
            GC.Collect()
            ' Runs in Finally so the pending sessions load even if the configuration reload fails.
            CarregaCaixaas(deHoje)
        End Try

        VerificaGrid()

        '############################### Lendo caixas pendentes ################################'

        '############################### Inserindo Valores Padrao ################################'

        If (_aDTMov.HasValue = True) Then
            ' The caller's date takes priority over any dMovim value already present.
            dMovim = _aDTMov
        End If

        If (IsDate(dMovim)) Then
            dtDMov.Value = dMovim
        Else
            dtDMov.Value = Strings.FormatDateTime(Date.Now, DateFormat.ShortDate)

        End If

        ' dMovim is normalised from the picker so later code always sees a short-date string.
        dMovim = Strings.FormatDateTime(dtDMov.Value, DateFormat.ShortDate)
        '############################### Lendo caixas pendentes ################################'

        CreateImage()
        ' Timer1 fires once after load to move focus to the verification box.
        Timer1.Enabled = True
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' F8 action: closes either the clicked session with the typed amount and date, or every listed
    ''' session using each row's own balance and date.
    ''' </summary>
    Private Sub btnCancelarItem_Click_1(sender As Object, e As EventArgs) Handles btnCancelarItem.Click
        If (usarSaldoHistoricodeCaixa) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Seu sistema está configurado para NÃO utilizar abertura e Fechamento de CAIXA !!!", 6)
            frmModalGlobal.ShowDialog()
            Exit Sub
        End If

        ' Verification compares trimmed, upper-cased text on both sides, so case does not matter
        ' here.
        If (TextBox1.Text.Trim.ToUpper <> code.ToString.Trim.ToUpper) Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Os dados não estão Corretos.", "A Verificação das LETRAS não estão CORRETAS !!!", 6)
            frmModalGlobal.ShowDialog()
            TextBox1.SelectAll()
            TextBox1.Focus()
            Exit Sub
        Else
            'Autenticação Do Usuário 
            If (CType(permissaoUsuario.Rows(0)("Permis04"), Boolean) = False) Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If

        Dim Resultado As Integer = 1

        ' An empty grid only produces a notice; the flow still goes on to the confirmation.
        If dgFecha.Rows.Count = 0 Then

            frmModalGlobal = New Solar.Core.MetroMessageBox("Fechar ???.", "Não existem caixas pendentes para fechar com o código de caixa : " & codigoCaixa, 6)
            frmModalGlobal.ShowDialog()

        End If

        frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Confirma a inclusão deste Registro ?", 5)
        frmModalGlobal.ShowDialog()

        ' Only an explicit No cancels; any other dialog result continues.
        Select Case frmModalGlobal.DialogResult
            Case DialogResult.No
                Me.Select()
                Exit Sub
        End Select

        Dim Resul As Boolean = False

        ' Single-row branch, reached only after a grid click and before entering txtFecharCX or
        ' dtDMov; it uses txtFecharCX and dMovim, both filled by the click.
        If qRowSelecionada <> 999999 Then

            Try
                _CX_CAIXA = New Key.Entidades.CX_CAIXA
                _AlterarCX_CAIXA = New AlterarCX_VENDABo

                Dim ValorFC As Double = isNumero(txtFecharCX.Text.Trim)

                _CX_CAIXA.Origem1 = "FECHAMENTO"
                _CX_CAIXA.CCliFor = codCliforPadraoCX_VENDA
                _CX_CAIXA.Doc = ObtemCodigoDoc()

                _CX_CAIXA.DEmis = CDate(Strings.FormatDateTime(dMovim, DateFormat.ShortDate))

                ' Sign picks the nature: 0 or more is "C", negative is "D", e.g. -35.20 gives Natu
                ' "D" while Valor keeps -35.20.
                If ValorFC >= 0 Then
                    _CX_CAIXA.Natu = "C"
                Else
                    _CX_CAIXA.Natu = "D"
                End If

                _CX_CAIXA.Debito = 0
                _CX_CAIXA.Credito = 0

                _CX_CAIXA.Valor = ValorFC
                _CX_CAIXA.OBS = "FECHAMENTO DO CAIXA : " & codigoCaixa

                ' Closing entries are written with Desab True and status "CONCILIADO", and the
                ' closing balance is held in SaldoTotalEncerramento.
                _CX_CAIXA.Desab = True
                _CX_CAIXA.SaldoDisponivelEncerramento = 0
                _CX_CAIXA.SaldoTotalEncerramento = ValorFC
                _CX_CAIXA.SaldoAbertura = 0

                _CX_CAIXA.Status = "CONCILIADO"
                _CX_CAIXA.CUsuario = usuario.CUsuario
                _CX_CAIXA.Forma = "FECHAMENTO DE CAIXA"
                _CX_CAIXA.Tipo = "CAIXA"
                _CX_CAIXA.CDestino = codCliforPadraoCX_VENDA
                _CX_CAIXA.CCx = codigoCaixa
                _CX_CAIXA.HMOv = Strings.FormatDateTime(Date.Now, DateFormat.LongTime)
                _CX_CAIXA.DMOv = Strings.FormatDateTime(CDate(dMovim), DateFormat.ShortDate)
                _CX_CAIXA.DComp = Strings.FormatDateTime(CDate(dMovim), DateFormat.ShortDate)
                _CX_CAIXA.DVenc = Strings.FormatDateTime(CDate(dMovim), DateFormat.ShortDate)
                _CX_CAIXA.CCOnta = 0

                ' The closing movement is inserted first; AlterarCX_CAIXA then runs with a new
                ' entity carrying only the movement date and Desab True.
                AdicionarMovimentoCaixa(_CX_CAIXA)

                _CX_CAIXA = New Key.Entidades.CX_CAIXA
                _AlterarCX_CAIXA = New AlterarCX_VENDABo

                Dim Movimento As String = CDate(Strings.FormatDateTime(dMovim, DateFormat.ShortDate))

                _CX_CAIXA.DMOv = CDate(Movimento)
                _CX_CAIXA.Desab = True

                _AlterarCX_CAIXA._CX_CAIXA = _CX_CAIXA

                Resul = _AlterarCX_CAIXA.AlterarCX_CAIXA("CAIXA")

            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()

            End Try


        Else

            ' All-rows branch: each row is closed with its own Saldo_Fechar and DMov, and the OBS
            ' names the row's CCx while CCx itself is set to codigoCaixa.
            With dgFecha

                If dgFecha.Rows.Count > 0 Then
                    Dim x As Integer = 0
                    For x = 0 To .RowCount - 1

                        ' Each row has its own Try, so a failure is reported and the loop moves on
                        ' to the next row.
                        Try

                            If qRowSelecionada <> 999999 Then

                                If x <> qRowSelecionada Then
                                    Continue For
                                End If

                            End If

                            _CX_CAIXA = New Key.Entidades.CX_CAIXA
                            _AlterarCX_CAIXA = New AlterarCX_VENDABo

                            Dim ValorFC As Double = 0
                            ValorFC = isNumero(.Rows(x).Cells("Saldo_Fechar").Value.ToString)

                            _CX_CAIXA.Origem1 = "FECHAMENTO"
                            _CX_CAIXA.CCliFor = codCliforPadraoCX_VENDA
                            _CX_CAIXA.Doc = ObtemCodigoDoc()

                            _CX_CAIXA.DEmis = CDate(Strings.FormatDateTime(dMovim, DateFormat.ShortDate))

                            If ValorFC >= 0 Then
                                _CX_CAIXA.Natu = "C"
                            Else
                                _CX_CAIXA.Natu = "D"
                            End If

                            _CX_CAIXA.Debito = 0
                            _CX_CAIXA.Credito = 0

                            _CX_CAIXA.Valor = ValorFC
                            _CX_CAIXA.OBS = "FECHAMENTO DO CAIXA : " & .Rows(x).Cells("CCx").Value.ToString

                            _CX_CAIXA.Desab = True
                            _CX_CAIXA.SaldoDisponivelEncerramento = 0
                            _CX_CAIXA.SaldoTotalEncerramento = ValorFC
                            _CX_CAIXA.SaldoAbertura = 0

                            _CX_CAIXA.Status = "CONCILIADO"
                            _CX_CAIXA.CUsuario = usuario.CUsuario
                            _CX_CAIXA.Forma = "FECHAMENTO DE CAIXA"
                            _CX_CAIXA.Tipo = "CAIXA"
                            _CX_CAIXA.CDestino = codCliforPadraoCX_VENDA
                            _CX_CAIXA.CCx = codigoCaixa
                            _CX_CAIXA.HMOv = Strings.FormatDateTime(Date.Now, DateFormat.LongTime)
                            _CX_CAIXA.DMOv = CDate(Strings.FormatDateTime(.Rows(x).Cells("DMov").Value.ToString, DateFormat.ShortDate))
                            _CX_CAIXA.DComp = CDate(Strings.FormatDateTime(.Rows(x).Cells("DMov").Value.ToString, DateFormat.ShortDate))
                            _CX_CAIXA.DVenc = CDate(Strings.FormatDateTime(.Rows(x).Cells("DMov").Value.ToString, DateFormat.ShortDate))
                            _CX_CAIXA.CCOnta = 0

                            AdicionarMovimentoCaixa(_CX_CAIXA)

                            _CX_CAIXA = New Key.Entidades.CX_CAIXA
                            _AlterarCX_CAIXA = New AlterarCX_VENDABo

                            Dim Movimento As String = .Rows(x).Cells("DMov").Value.ToString
                            _CX_CAIXA.DMOv = CDate(Movimento)
                            _CX_CAIXA.Desab = True

                            _AlterarCX_CAIXA._CX_CAIXA = _CX_CAIXA

                            ' Resul keeps only the last row's update result, and that result alone
                            ' decides the log line and closing the form.
                            Resul = _AlterarCX_CAIXA.AlterarCX_CAIXA("CAIXA")

                        Catch ex As Exception
                            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                            frmModalGlobal.ShowDialog()

                        End Try

                    Next
                End If
            End With

        End If

        ' On success the form writes one log line and closes itself.
        If Resul Then

            'Gravando Log
            _log = New KeyLog
            Dim CodigoLog As String = usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(Strings.FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True)
            msgLog = "Fechou Caixa Venda pela Operação Documento : " & _CX_CAIXA.Doc & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & System.Environment.UserName & "|" & Strings.FormatDateTime(Date.Now, DateFormat.GeneralDate)

            _log.Log(_pathApp & "\LOG\", msgLog, CodigoLog)

            _log = Nothing

            Me.Close()

        End If

        _AlterarCX_CAIXA = Nothing
        _CX_CAIXA = Nothing

        GC.Collect()


    End Sub

    ''' <summary>
    ''' F9 action: records a withdrawal through IncluirSangria after the verification, permission,
    ''' amount and confirmation checks.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'Sangria
        If TextBox1.Text <> code.ToString.Trim.ToUpper Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Os dados não estão Corretos.", "A Verificação das LETRAS não estão CORRETAS !!!", 6)
            frmModalGlobal.ShowDialog()
            TextBox1.SelectAll()
            TextBox1.Focus()
            Exit Sub
        Else
            'Autenticação do Usuário da Sangria
            If (CType(permissaoUsuario.Rows(0)("Permis02"), Boolean) = False) Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If

        Dim Resultado As Integer = 1

        ' A zero or negative amount stops here, before IncluirSangria repeats the same check.
        If isNumero(txtValor.Text.Trim) <= 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos prosseguir.", "O Campo VALOR neste caso deverá ser preenchido.", 6)
            frmModalGlobal.ShowDialog()
            txtValor.Focus()
            Exit Sub
        Else

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Confirma a inclusão deste Registro ?", 5)
            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select

            IncluirSangria()

        End If

    End Sub

    ''' <summary>
    ''' On Enter, a numeric code in the first five characters of txtCConta is looked up; blank or
    ''' non-numeric text opens the account search. Only the search updates contaPadraoCX_VENDA; the
    ''' lookup only refreshes the text.
    ''' </summary>
    Private Sub txtCCOnta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCConta.KeyDown

        Try

            ' Key code 13 is Enter.
            If e.KeyCode = 13 Then   'enter
                Dim CCOnta As Integer = 0

                If txtCConta.Text.Trim <> "" Then
                    Try

                        If (Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) > 0) Then

                            CCOnta = Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5))
                            RelacaoContas(CCOnta)

                        Else
                            If (Val(ExtencaoSolar.Left(txtCConta.Text.Trim, 5)) <= 0) Then
                                ChamaFormPesquisaContas()
                            Else
                                frmModalGlobal = New Solar.Core.MetroMessageBox("Complete as informações.", "Selecione antes uma Conta Gerencial.", 6)
                                frmModalGlobal.ShowDialog()

                            End If
                        End If

                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2)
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
    ''' Maps F8, F9 and F10 (key codes 119, 120, 121) to the close, withdrawal and supply buttons
    ''' through PerformClick, so the same checks run as for a mouse click.
    ''' </summary>
    Private Sub frmAbrirCaixa_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = 119 Then   'F8
            btnCancelarItem.PerformClick()
        End If

        If e.KeyCode = 120 Then   'F9

            Button1.PerformClick()

        End If

        If e.KeyCode = 121 Then   'F10
            Button2.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Draws a 1-based row number in each row header, zero-padded to the digit count of the row
    ''' total; e.g. with 120 rows, row index 4 shows "005".
    ''' </summary>
    Private Sub dgFecha_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles dgFecha.RowPostPaint

        Try

            Dim row_number As String = (e.RowIndex + 1).ToString()

            While row_number.Length < dgFecha.RowCount.ToString().Length

                row_number = "0" + row_number

            End While

            Dim size As SizeF = e.Graphics.MeasureString(row_number, Font)

            ' The header width only grows, to the text width plus 20 px, so numbers are not
            ' clipped as the row count gains digits.
            If dgFecha.RowHeadersWidth < CInt((size.Width + 20)) Then

                dgFecha.RowHeadersWidth = CInt((size.Width + 20))

            End If

            Dim b As Brush = SystemBrushes.ControlText

            ' Text starts 15 px from the row's left edge and is centred vertically in the row.
            e.Graphics.DrawString(row_number, Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - size.Height) / 2))

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' F10 action: records a supply, with the same checks as the withdrawal button, then calls
    ''' IncluirSangria with "C" to choose the credit branch.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If TextBox1.Text <> code.ToString.Trim.ToUpper Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Os dados não estão Corretos.", "A Verificação das LETRAS não estão CORRETAS !!!", 6)
            frmModalGlobal.ShowDialog()
            TextBox1.SelectAll()
            TextBox1.Focus()
            Exit Sub
        Else
            'Autenticação do Usuário do Suprimento
            If (CType(permissaoUsuario.Rows(0)("Permis02"), Boolean) = False) Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Acesso não Autorizado.", "Usuário sem níveis de permissões para completar a autenticação !!!", 6)
                frmModalGlobal.ShowDialog()
                Exit Sub
            End If
        End If


        Dim Resultado As Integer = 1

        If isNumero(txtValor.Text.Trim) <= 0 Then
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não iremos prosseguir.", "O Campo VALOR neste caso deverá ser preenchido.", 6)
            frmModalGlobal.ShowDialog()
            txtValor.Focus()
            Exit Sub
        Else

            frmModalGlobal = New Solar.Core.MetroMessageBox("Tem Certeza?", "Confirma a inclusão deste Registro ?", 5)
            frmModalGlobal.ShowDialog()

            Select Case frmModalGlobal.DialogResult
                Case DialogResult.No
                    Me.Select()
                    Exit Sub
            End Select

            IncluirSangria("C")

        End If


    End Sub

    ''' <summary>
    ''' Regenerates the verification image: clearing code makes GetRandomText produce new text on
    ''' the next CreateImage.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PictureBox2.Image.Dispose()
        code = ""
        TextBox1.Focus()
        CreateImage()
    End Sub

    ''' <summary>
    ''' Ignores header clicks (row or column index -1) and the new-row placeholder; a real row sets
    ''' the selection, the movement date and both amount boxes.
    ''' </summary>
    Private Sub dgFecha_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFecha.CellClick
        If (e.RowIndex >= 0 AndAlso (Not dgFecha.Rows(e.RowIndex).IsNewRow)) AndAlso e.ColumnIndex >= 0 Then
            qRowSelecionada = e.RowIndex

            dMovim = dgFecha.Rows(e.RowIndex).Cells("DMov").Value.ToString()
            dtDMov.Value = CDate(Strings.FormatDateTime(CDate(dMovim), DateFormat.ShortDate))

            ' Saldo_Fechar is shown with two decimals in both txtValor and txtFecharCX, so
            ' withdrawal, supply and closing all start from the row balance.
            txtValor.Text = FormatNumber(isNumero(dgFecha.Rows(e.RowIndex).Cells("Saldo_Fechar").Value.ToString), 2)

            txtFecharCX.Text = FormatNumber(isNumero(dgFecha.Rows(e.RowIndex).Cells("Saldo_Fechar").Value.ToString), 2)


        End If
    End Sub

    ''' <summary>
    ''' Tag "R" and "P" record which image is shown, so hover and leave toggle between the green and
    ''' red icons.
    ''' </summary>
    Private Sub Button3_MouseHover(sender As Object, e As EventArgs) Handles Button3.MouseHover
        If Button3.Tag Is "R" Then
            Button3.Tag = "P"
            Button3.Image = My.Resources.atualizarverde32
        End If
    End Sub

    Private Sub Button3_MouseLeave(sender As Object, e As EventArgs) Handles Button3.MouseLeave
        If Button3.Tag Is "P" Then
            Button3.Tag = "R"
            Button3.Image = My.Resources.atualizarVermelho32
        End If
    End Sub

    Private Sub txtFecharCX_TextChanged(sender As Object, e As EventArgs) Handles txtFecharCX.TextChanged


    End Sub

    ''' <summary>
    ''' Copies the picker's date into dMovim on leaving it, so a changed date is used by
    ''' IncluirSangria and single-row closing.
    ''' </summary>
    Private Sub dtDMov_Leave(sender As Object, e As EventArgs) Handles dtDMov.Leave

        dMovim = Strings.FormatDateTime(dtDMov.Value, DateFormat.ShortDate)

    End Sub

    Private Sub dtDMov_ValueChanged(sender As Object, e As EventArgs) Handles dtDMov.ValueChanged

    End Sub

    ''' <summary>
    ''' Entering the amount box resets the row selection, so closing then uses the all-rows branch.
    ''' </summary>
    Private Sub txtFecharCX_Enter(sender As Object, e As EventArgs) Handles txtFecharCX.Enter
        qRowSelecionada = 999999
    End Sub

    Private Sub picCalc1_MouseLeave(sender As Object, e As EventArgs) Handles picCalc1.MouseLeave
        picCalc1.Image = My.Resources.calculadora128Vermelho
    End Sub

    Private Sub picCalc1_MouseHover(sender As Object, e As EventArgs) Handles picCalc1.MouseHover
        picCalc1.Image = My.Resources.calculadora128Verde
    End Sub

    ''' <summary>
    ''' Starts the Windows calculator through Shell.
    ''' </summary>
    Private Sub picCalc1_Click(sender As Object, e As EventArgs) Handles picCalc1.Click

        Shell("calc.exe")

    End Sub

    ''' <summary>
    ''' Disables itself on the first tick, so focus is set only once after load.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False
        TextBox1.Focus()

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Entering the date picker also resets the row selection.
    ''' </summary>
    Private Sub dtDMov_Enter(sender As Object, e As EventArgs) Handles dtDMov.Enter
        qRowSelecionada = 999999
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Enter in the verification box moves focus to the close button without clicking it.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = 13 Then
            btnCancelarItem.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Writes the toggled state to key 630 as 1 or 0; Click fires after Checked has changed, so the
    ''' new state is what gets stored.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        Dim _altera As New AlterarValorKey_SysBo
        Dim AltVal As Boolean

        AltVal = _altera.AlterarValorKey_Sys(If(CheckBox1.Checked, 1, 0), "630")
        If Not AltVal Then
            ' This exception is not caught inside the handler, so it leaves the click event.
            Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
        Else
            Dim _dadosChave2 As New ObterValorChaveConfigBo
            dtConfigGeral = New DataTable
            ' Config is reloaded into dtConfigGeral after a successful write;
            ' usarSaldoHistoricodeCaixa is then set from the checkbox, which controls whether
            ' closing is allowed.
            dtConfigGeral = _dadosChave2.ObterDadosChave()
            _dadosChave2 = Nothing
            _altera = Nothing
            GC.Collect()
            If CheckBox1.Checked Then
                usarSaldoHistoricodeCaixa = True
            Else
                usarSaldoHistoricodeCaixa = False
            End If
        End If
    End Sub

#End Region

End Class
