' Records the amount of an overpayment as a new entry in the fund chosen in cboFiltrarTipo: bank,
' cash, safe or cheques. btnGravar_Click calls BaixarDiferenca. BaixarDiferenca builds the
' entities for the chosen fund and passes each one to the AdicionarMovimento functions. Each of
' those functions hands its entity to a BLL object, shows an error box on failure, writes a log
' line on success, and clears the shared entity and BLL fields. The caller must set the public
' fields (oClifor, txtAgrup, usuario, idCliforPadrao, nomePessoaPadrao, contaPadraoCX_VENDA,
' _pathApp, DadosEmpresaLogada) before the form loads, because the methods read them directly.
Imports Key.BLL
Imports Key.Entidades
Imports Key.LOG
Imports Financeiro.BLL
Imports Loguin.Entidades
Imports Solar.Core
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Compras.BLL
Imports GENERIC.BLL
Public Class frmTrocoAp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holder reused for every message box this form shows; each use replaces it with a new
    ''' MetroMessageBox and shows it modally.
    ''' </summary>
    Dim frmModalGlobal As System.Windows.Forms.Form = New System.Windows.Forms.Form
    Dim SomaColunaValor As String = ""
    Dim SomaColunaSaldo As String = ""
    Dim SomaColunaValorVencemHoje As String = ""
    Dim SomaColunaValorVencido As String = ""
    Dim SomaColunaValorVenceAmanha As String = ""
    ''' <summary>
    ''' Document or grouping code of the overpaid operation; it is trimmed into Origem, Doc and
    ''' Venda on every entry and written into each log line.
    ''' </summary>
    Public txtAgrup As String
    ''' <summary>
    ''' Code of the person the difference belongs to; it becomes CCliFor and CDestino on the cash
    ''' entries and is the key DadosPessoa looks up.
    ''' </summary>
    Public oClifor As Integer
    Public idCliforPadrao As Integer
    Public nomePessoaPadrao As String
    Public contaPadraoCX_VENDA As String
    Dim msgLog As String

    Private _Pessoa As Pessoa
    Private _Cliente As Cliente
    Private _Funcionario As Funcionario
    Private _Fornecedor As Fornecedor
    Private _CX_CAIXA As CX_CAIXA
    Private _CX_BANCO As CX_BANCO
    Private _CX_CHEQUE As CX_CHEQUE
    Private _CX_COFRE As CX_COFRE
    Private _log As KeyLog
    Private _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Private _AdicionarCX_BancoBO As AdicionarCX_BancoBO
    Private _AdicionarCX_CAIXA As AdicionarCX_CAIXABo
    Private _AdicionarCX_COFRE As AdicionarCX_COFREBo
    Private _AdicionarCX_Cheque As AdicionarCX_CHEQUEBo
    ''' <summary>
    ''' Filled by DadosPessoa; the Banco, Cofre and Cheques branches read column values from its
    ''' first row.
    ''' </summary>
    Dim dtPessoa As DataTable = New DataTable

    Public executavelUninfe As String
    ''' <summary>
    ''' Shared, so every instance of this form sees the same table.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable
    Public _pathApp As String 'aqui é o path geral do APP.
    Public LinhaConexao As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public DadosEmpresaLogada As Key_Empresa
    Public usuario As Key_Usuario
    Public permissaoUsuario As DataTable
    Public dtConfigGeral As DataTable

    ''' <summary>
    ''' Set while a mouse button is held on the picture, title label or menu bar, so MouseMove can
    ''' tell a drag from a plain hover.
    ''' </summary>
    Private drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's top-left corner so the grab point stays under
        ' the cursor; e.g. Left 100 and cursor X 150 give mousex 50, and a later cursor X of 200
        ' moves Left to 150.
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the picture box, repeated so the label can also be used to move the
    ''' borderless form.
    ''' </summary>
    Private Sub NsLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseUp
        drag = False
    End Sub
    Private Sub NsLabel1_MouseMove(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub NsLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles NsLabel1.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Same drag logic, repeated for the menu bar.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub
    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = MousePosition.X - mousex
            Me.Top = MousePosition.Y - mousey
        End If
    End Sub
    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = MousePosition.X - Me.Left
        mousey = MousePosition.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Loads the relation row for one person into dtPessoa. The person code goes on a Pessoa
    ''' entity, and the four empty entities are attached to the BLL object before
    ''' ObterRelacaoClientes runs. Errors are shown to the user and not rethrown, so a caller only
    ''' sees them through dtPessoa keeping its previous content.
    ''' </summary>
    Public Sub DadosPessoa(CClifor As Int32)
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            With _Pessoa
                .IdClifor = CClifor
            End With
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            ' The filter arguments are empty or Nothing, so the lookup is driven by the entities
            ' attached above.
            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
        Catch erro As AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", erro.Message, MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on success and failure alike, dropping the BLL object and entities and forcing
            ' a collection; the result survives only in dtPessoa.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Centres on the primary screen's full bounds; e.g. a 1920x1080 screen and an 800x600 form
    ''' give Left 560 and Top 240.
    ''' </summary>
    Public Sub CentralizaForm()
        Dim y As Integer = Screen.PrimaryScreen.Bounds.Height
        Dim x As Integer = Screen.PrimaryScreen.Bounds.Width

        Me.Top = CInt((y - Me.Height) / 2)
        Me.Left = CInt((x - Me.Width) / 2)
    End Sub
    ''' <summary>
    ''' Opacity is set to 0, 0.5 and 1.0 with a 2 ms pause after each step; the next value, 1.5,
    ''' passes the 1.1 limit and ends the loop, so the form finishes fully opaque.
    ''' </summary>
    Sub fade_in()
        Dim i As Double = 0.0
        Do
            Me.Opacity = i
            Me.Refresh()
            System.Threading.Thread.Sleep(2)
            i = i + 0.5
        Loop Until i > 1.1
    End Sub

    ''' <summary>
    ''' Chooses the fund by the trimmed combo text, and each case must match exactly. Text that
    ''' matches none of the four cases writes nothing and raises no error. Every case posts a
    ''' cash-ledger entry with Status "CONCILIAÇÃO" through AdicionarMovimentoCaixa, so the
    ''' difference becomes available for reconciliation.
    ''' </summary>
    Private Sub BaixarDiferenca()
        Try
            Select Case cboFiltrarTipo.Text.Trim
                Case "Banco"
                    ' The bank entity gathers the values for this operation; the cash entry below
                    ' copies Valor, OBS and the dates from it.
                    Dim _obaixarTrocoBanco As New CX_BANCO
                    ' Inner Try, so a failure in this branch is reported here with its own message
                    ' and does not reach the outer handler.
                    Try
                        ' Only this branch refreshes dtPessoa before reading it, and the row-0
                        ' read below needs at least one returned row.
                        DadosPessoa(oClifor)
                        With _obaixarTrocoBanco
                            .Origem = txtAgrup.Trim
                            .DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            .DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            .DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            ' Credit on the bank side, while the matching cash entry below is
                            ' posted as a debit ("D").
                            .Natu = "C"
                            .Debito = 0
                            ' FormatNumber rounds to two decimals under the regional settings,
                            ' e.g. "12.5" becomes "12.50"; the same string feeds Credito and
                            ' Valor.
                            .Credito = FormatNumber(txtDif.Text.Trim, 2)
                            .Valor = FormatNumber(txtDif.Text.Trim, 2)
                            ' Source is the default person set by the caller, and destination is
                            ' the operation's person, whose name comes from dtPessoa.
                            .COrigem = idCliforPadrao
                            .NOrigem = nomePessoaPadrao
                            .CDestino = oClifor
                            .NDestino = dtPessoa.Rows(0).Item("NCLifor").ToString
                            .OBS = "Este registro é derivado de um lançamento a maior."
                            .Desab = False
                        End With
                        ' A new CX_CAIXA is created for each case because AdicionarMovimentoCaixa
                        ' sets _CX_CAIXA to Nothing in its Finally block.
                        _CX_CAIXA = New CX_CAIXA
                        With _CX_CAIXA
                            .Origem1 = txtAgrup.Trim
                            .CCliFor = oClifor
                            .Doc = txtAgrup.Trim
                            .DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            .Natu = "D"
                            .Debito = FormatNumber(_obaixarTrocoBanco.Valor, 2)
                            .Credito = 0
                            .Valor = FormatNumber(_obaixarTrocoBanco.Valor, 2)
                            .OBS = _obaixarTrocoBanco.OBS
                            .Desab = False
                            .SaldoDisponivelEncerramento = 0
                            .SaldoTotalEncerramento = 0
                            .SaldoAbertura = 0
                            ' Reads the value back from the bank entity through .Value, so the
                            ' dates are taken as set above.
                            .DComp = FormatDateTime(_obaixarTrocoBanco.DMov.Value, DateFormat.ShortDate)
                            .CUsuario = usuario.CUsuario
                            .Status = "CONCILIAÇÃO"
                            .Forma = "TRANSFERÊNCIA BANCÁRIA"
                            .Tipo = "BANCO"
                            .CDestino = oClifor
                            ' The cash register code comes from the logged-in user's person code,
                            ' not from the operation's person.
                            .CCx = usuario.CCLifor
                            .HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                            .DMOv = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            .DVenc = FormatDateTime(_obaixarTrocoBanco.DVenc.Value, DateFormat.ShortDate)
                            ' Every cash entry is posted to the account passed in
                            ' contaPadraoCX_VENDA.
                            .CCOnta = contaPadraoCX_VENDA
                        End With
                        AdicionarMovimentoCaixa(_CX_CAIXA)
                    Catch ex As Exception
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                    End Try
                ' Cash-only case: a single debit entry with Forma "DINHEIRO" and Tipo "CAIXA", and
                ' no separate fund record.
                Case "Caixa"
                    _CX_CAIXA = New CX_CAIXA
                    With _CX_CAIXA
                        .Origem1 = txtAgrup.Trim
                        .CCliFor = oClifor
                        .Doc = txtAgrup.Trim
                        .DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .Natu = "D"
                        .Debito = FormatNumber(txtDif.Text.Trim, 2)
                        .Credito = 0
                        .Valor = FormatNumber(txtDif.Text.Trim, 2)
                        .OBS = "Este registro é derivado de um lançamento a maior."
                        .Desab = False
                        .SaldoDisponivelEncerramento = 0
                        .SaldoTotalEncerramento = 0
                        .SaldoAbertura = 0
                        .DComp = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .CUsuario = usuario.CUsuario
                        .Status = "CONCILIAÇÃO"
                        .Forma = "DINHEIRO"
                        .Tipo = "CAIXA"
                        .CDestino = oClifor
                        .CCx = usuario.CCLifor
                        .HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                        .DMOv = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .CCOnta = contaPadraoCX_VENDA
                    End With
                    AdicionarMovimentoCaixa(_CX_CAIXA)
                ' Safe case: first a safe movement, then a cash entry tagged Tipo "COFRE".
                Case "Cofre"
                    Dim _ObaixarTrocoCofre As New CX_COFRE
                    With _ObaixarTrocoCofre
                        .Origem1 = txtAgrup.Trim
                        .CCLifor = oClifor
                        .Origem2 = txtAgrup.Trim
                        .DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .DC = "D"
                        .Valor = FormatNumber(txtDif.Text.Trim, 2)
                        .OBS = "Este registro é derivado de um lançamento a maior."
                        .fechado = False
                        ' Reads dtPessoa without calling DadosPessoa, so it relies on rows loaded
                        ' earlier; on an empty table Rows(0) throws and the outer Catch shows the
                        ' message.
                        .NClifor = dtPessoa.Rows(0).Item("NClifor").ToString
                    End With
                    ' The returned flag is not checked, so the cash entry below is attempted
                    ' whatever the result of the safe entry.
                    AdicionarMovimentoCofre(_ObaixarTrocoCofre)

                    _CX_CAIXA = New CX_CAIXA
                    With _CX_CAIXA
                        .Origem1 = txtAgrup.Trim
                        .CCliFor = oClifor
                        .Doc = txtAgrup.Trim
                        .DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .Natu = "D"
                        .Debito = FormatNumber(txtDif.Text.Trim, 2)
                        .Credito = 0
                        .Valor = FormatNumber(txtDif.Text.Trim, 2)
                        .OBS = "Este registro é derivado de um lançamento a maior."
                        .Desab = False
                        .SaldoDisponivelEncerramento = 0
                        .SaldoTotalEncerramento = 0
                        .SaldoAbertura = 0
                        .DComp = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .CUsuario = usuario.CUsuario
                        .Status = "CONCILIAÇÃO"
                        .Forma = "DINHEIRO"
                        .Tipo = "COFRE"
                        .CDestino = oClifor
                        .CCx = usuario.CCLifor
                        .HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                        .DMOv = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .CCOnta = contaPadraoCX_VENDA
                    End With
                    AdicionarMovimentoCaixa(_CX_CAIXA)
                ' Cheque case: a cheque movement first, then a cash entry with Forma and Tipo
                ' "CHEQUE".
                Case "Cheques"
                    Dim _RegistrarMovimentoCheque As New CX_CHEQUE
                    With _RegistrarMovimentoCheque
                        .Venda = txtAgrup.Trim
                        .Doc = txtAgrup.Trim
                        .DMov = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .Valor = FormatNumber(txtDif.Text.Trim, 2)
                        .CPort = 0
                        .NPort = "TODO: Pegar o nome do CPort e pôr aqu1."
                        .CEmit = 0
                        .NEmit = "TODO: Pegar o nome do CEmit e pôr aqu1."
                        ' Destination code and name come from dtPessoa's first row, so that table
                        ' must already hold the person's row.
                        .CDest = dtPessoa.Rows(0).Item("CCLifor").ToString
                        .NDest = dtPessoa.Rows(0).Item("NCLifor").ToString
                        .OBS = "Este registro é derivado de um lançamento a maior."
                        .Desab = False
                    End With
                    ' As with the safe, the result is ignored and the cash entry follows in any
                    ' case.
                    AdicionarMovimentoCheque(_RegistrarMovimentoCheque)

                    _CX_CAIXA = New CX_CAIXA
                    With _CX_CAIXA
                        .Origem1 = txtAgrup.Trim
                        .CCliFor = oClifor
                        .Doc = txtAgrup.Trim
                        .DEmis = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .Natu = "D"
                        .Debito = FormatNumber(txtDif.Text.Trim, 2)
                        .Credito = 0
                        .Valor = FormatNumber(txtDif.Text.Trim, 2)
                        .OBS = "Este registro é derivado de um lançamento a maior."
                        .Desab = False
                        .SaldoDisponivelEncerramento = 0
                        .SaldoTotalEncerramento = 0
                        .SaldoAbertura = 0
                        .DComp = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .CUsuario = usuario.CUsuario
                        .Status = "CONCILIAÇÃO"
                        .Forma = "CHEQUE"
                        .Tipo = "CHEQUE"
                        .CDestino = oClifor
                        .CCx = usuario.CCLifor
                        .HMOv = FormatDateTime(Date.Now, DateFormat.LongTime)
                        .DMOv = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .DVenc = FormatDateTime(Date.Now, DateFormat.ShortDate)
                        .CCOnta = contaPadraoCX_VENDA
                    End With
                    AdicionarMovimentoCaixa(_CX_CAIXA)
            End Select
        Catch erro As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", erro.Message, MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Persists one cheque movement and returns whether the BLL reported it as included. Incluido
    ''' starts False, so an exception leaves it False and no log is written.
    ''' </summary>
    Public Function AdicionarMovimentoCheque(_mCX_CHEQUE As CX_CHEQUE) As Boolean
        Dim Incluido As Boolean = False
        Try
            _AdicionarCX_Cheque = New AdicionarCX_CHEQUEBo
            _CX_CHEQUE = _mCX_CHEQUE
            ' The BLL object reads the entity from its public field, so it must be assigned before
            ' AdicionarCX_CHEQUE is called.
            _AdicionarCX_Cheque._CX_CHEQUE = _CX_CHEQUE
            Incluido = _AdicionarCX_Cheque.AdicionarCX_CHEQUE
            If Not Incluido Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento em Cheques para o Documento :  " & _mCX_CHEQUE.Doc & " para esta operação.", MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch erro As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", erro.Message, MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Logs only on success. The message has the form "text Origem :
            ' <txtAgrup>|<code>-<name>|<Windows user>|<date time>", and it is written under
            ' _pathApp\LOG\.
            If Incluido Then
                _log = New KeyLog
                Dim informArray As String = ""
                ' Second log argument: user code, user name and today's short date run through
                ' PreparaStringNFe, joined with hyphens.
                informArray = (usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                msgLog = "Incluiu Cheque pelo pagamento  a maior com Origem : " & txtAgrup & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, informArray)
                _log = Nothing
            End If
            ' Clearing these shared fields on every exit means no later call can reuse a stale
            ' entity or BLL object.
            _AdicionarCX_Cheque = Nothing
            _CX_CHEQUE = Nothing
            GC.Collect()

        End Try
        Return Incluido
    End Function
    ''' <summary>
    ''' Same pattern as the cheque function, for safe movements; on failure the message cites the
    ''' entity's Origem2 as the document.
    ''' </summary>
    Public Function AdicionarMovimentoCofre(_oCX_COFRE As CX_COFRE) As Boolean
        Dim Incluido As Boolean = False
        Try
            _AdicionarCX_COFRE = New AdicionarCX_COFREBo
            _CX_COFRE = _oCX_COFRE
            _AdicionarCX_COFRE._CX_COFRE = _CX_COFRE
            Incluido = _AdicionarCX_COFRE.AdicionarCX_COFRE
            If Not Incluido Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Cofre no Documento :  " & _CX_COFRE.Origem2 & " para esta operação.", MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch erro As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", erro.Message, MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If Incluido Then
                _log = New KeyLog
                Dim informArray As String = ""
                informArray = (usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                msgLog = "Incluiu Cofre Venda pela pagamento a maior com Origem : " & txtAgrup & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, informArray)
                _log = Nothing
            End If
            _AdicionarCX_COFRE = Nothing
            _CX_COFRE = Nothing
            GC.Collect()
        End Try
        Return Incluido
    End Function
    ''' <summary>
    ''' Same pattern for cash-ledger entries, and the function every case of BaixarDiferenca ends
    ''' with. It clears _CX_CAIXA afterwards, which is why callers build a new entity each time.
    ''' </summary>
    Public Function AdicionarMovimentoCaixa(_oCX_CAIXA As CX_CAIXA) As Boolean
        Dim Incluido As Boolean = False
        Try
            _AdicionarCX_CAIXA = New AdicionarCX_CAIXABo
            _CX_CAIXA = _oCX_CAIXA
            _AdicionarCX_CAIXA._CX_CAIXA = _CX_CAIXA
            Incluido = _AdicionarCX_CAIXA.AdicionarCX_CAIXA
            If Not Incluido Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Caixa no Documento :  " & _CX_CAIXA.Doc & " para esta operação.", MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch erro As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", erro.Message, MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If Incluido Then
                _log = New KeyLog
                Dim informArray As String = ""
                informArray = (usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                ' The line continuation joins the two parts into a single message in the same
                ' pipe-separated layout as the other log lines.
                msgLog = "Incluiu Caixa pelo pagamento a maior com Origem : " & txtAgrup & " " &
                            "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, informArray)
                _log = Nothing
            End If
            _AdicionarCX_CAIXA = Nothing
            _CX_CAIXA = Nothing
            GC.Collect()
        End Try
        Return Incluido
    End Function
    ''' <summary>
    ''' Same pattern for bank movements; on failure the message cites the entity's Origem as the
    ''' document.
    ''' </summary>
    Public Function AdicionarMovimentoBanco(_mCX_BANCO As CX_BANCO) As Boolean
        Dim Incluido As Boolean = False
        Try
            _AdicionarCX_BancoBO = New AdicionarCX_BancoBO
            _CX_BANCO = _mCX_BANCO
            _AdicionarCX_BancoBO._CX_BANCO = _CX_BANCO
            Incluido = _AdicionarCX_BancoBO.AdicionarCX_BANCO
            If Not Incluido Then
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", "Não conseguimos incluir o lançamento no Banco no Documento :  " & _mCX_BANCO.Origem & " para esta operação.", MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        Catch erro As AdicionarCX_CAIXAExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", erro.Message, MetroMessageBox.TipodeMensagem.Erro, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            If Incluido Then
                _log = New KeyLog
                Dim informArray As String = ""
                informArray = (usuario.CUsuario & "-" & usuario.NUsuario & "-" & PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString, True, True))
                msgLog = "Incluiu Movimento Bancário pelo pagamento a maior com origem  : " & txtAgrup & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Date.Now, DateFormat.GeneralDate)
                _log.Log(_pathApp & "\LOG\", msgLog, informArray)
                _log = Nothing
            End If
            _AdicionarCX_BancoBO = Nothing
            _CX_BANCO = Nothing
            GC.Collect()

        End Try
        Return Incluido
    End Function

    ''' <summary>
    ''' One-shot: it disables itself, then focuses the fund combo. Load enables it after fade_in, so
    ''' focus moves once the form has appeared.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        cboFiltrarTipo.Focus()
    End Sub

    ''' <summary>
    ''' One-shot timer that disposes the form through the base class when it fires.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        MyBase.Dispose()
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Shows the success box naming the chosen fund whatever happened inside BaixarDiferenca,
    ''' because that method reports errors itself and returns no result; the form then closes.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        BaixarDiferenca()
        frmModalGlobal = New Solar.Core.MetroMessageBox("Tudo parace Bem !!!.", "Saldo gerado em " & cboFiltrarTipo.Text.Trim & ", disponível para conciliação.", MetroMessageBox.TipodeMensagem.Sucesso, 0, "", "", False, False, "")
        frmModalGlobal.ShowDialog()
        Me.Close()
    End Sub

    Private Sub frmTroco_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Runs outside the Try, so usuario must be set before the form loads. The user's name is
        ' appended to whatever text the label already has.
        lblUsuario.Text += usuario.NUsuario.ToString
        Try
            Dim AssemblyInfor As Version = My.Application.Info.Version
            ' Version label plus the logged company's CGC and Fant; if reading the company data
            ' fails, the Catch falls back to the version alone.
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString & " - CONECTADO : " & DadosEmpresaLogada.CGC & "-" & DadosEmpresaLogada.Fant
            AssemblyInfor = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Try


        ' Fades in before the focus timer starts, so the combo gets focus only after the form is
        ' fully opaque.
        fade_in()
        tm1.Enabled = True
    End Sub

End Class
