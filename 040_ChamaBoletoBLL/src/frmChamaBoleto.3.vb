' Helpers of the boleto form that load the payer (sacado) and their e-mails, read and store a
' bank's boleto sequence, fill the cost-centre combo and the bank grid, fade the form in and write
' a log entry. Each data method creates its BO object in a form field, calls it, and clears that
' field in Finally, so those fields hold nothing between calls. Results go to shared form fields
' such as dtSacado, dtEmails and dtCentroDecustos, or straight onto controls. The data methods
' don't rethrow: errors are shown in the MetroMessageBox kept in frmModalGlobal, and functions
' then return their default value. ObterUltimoBoletoBanco gives the next number to use, and
' AtualizaUltimoNumeroBoleto stores a number as the bank's seqLocal.
Option Explicit On
Imports Key.BLL
Imports Cadastro.BLL
Imports Financeiro.BLL

Imports Key.Entidades
Imports Key.LOG
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmChamaBoleto
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Metodo para carregar todos os dados da Pessoa
    ''' </summary>
    ''' <param name="CClifor">int</param>
    ''' <remarks></remarks>
    Public Sub DadosDoSacaco(ByVal CClifor As Integer)

        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' The person is looked up by IdClifor alone. Cliente, Funcionario and Fornecedor are
            ' attached as new empty objects, and the query below passes empty filters.
            _Pessoa.IdClifor = CClifor
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' An empty result is raised as an error, so the e-mail lookup below never reads a
            ' missing first row.
            If dtSacado.Rows.Count = 0 Then
                Throw New ObterRelacaoClientesExceptions("Não conseguimos obter do Sacado do Boleto." & vbNewLine & "Contacte o Suporte e informe o problema.")
            End If

            ' Only the first row is used. Its CClifor text is converted to Integer for
            ' RelacionaEmailsPessoa, which fills dtEmails.
            RelacionaEmailsPessoa(dtSacado.Rows.Item(0)("CClifor").ToString)

        Catch ex As ObterRelacaoContasAReceberExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Sacado / Pagador", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            ' The BO and entity fields are cleared on every exit, success or failure, so the next
            ' call starts from new objects.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()

        End Try
    End Sub

    ''' <summary>
    ''' Metodo para Obter os Emails da Pessoa
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RelacionaEmailsPessoa(ByVal CClifor As Integer)
        Try
            ' A code of zero or less skips the query. dtEmails then keeps whatever an earlier call
            ' left in it.
            If Val(CClifor) > 0 Then
                dtEmails = New DataTable
                _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo
                dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(Val(CClifor), "", "", "")

            End If
        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & CClifor, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try
    End Sub

    Public Function ObterUltimoBoletoBanco(ByVal codBco As Integer) As Integer
        ' This stays 0 if the BO call throws, so after the error box the caller receives 0 rather
        ' than a sequence number.
        Dim ultimoboleto As Integer
        Try


            '===================================================================
            'Inicia objeto BO para obter o ultimo boleto do banco
            '===================================================================
            _ObtemUltimoBoletoBancoSelecionadoBo = New ObtemUltimoBoletoBancoSelecionadoBo
            ultimoboleto = _ObtemUltimoBoletoBancoSelecionadoBo.ObtemUltimoBoletoBancoSelecionado(codBco, False)

            ' This turns the last issued number into the next one to use: 0, meaning none issued
            ' yet, gives 1, and 57 gives 58.
            If Val(ultimoboleto) = 0 Then
                ultimoboleto = 1
            Else
                ultimoboleto = ultimoboleto + 1
            End If

        Catch ex As ObtemUltimoBoletoBancoSelecionadoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Ultimo Boleto Emitido para o Banco : " & codBco, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObtemUltimoBoletoBancoSelecionadoBo = Nothing
            GC.Collect()
        End Try
        Return ultimoboleto
    End Function


    Public Function AtualizaUltimoNumeroBoleto(ByVal codBco As Integer, ultimo As Integer) As Boolean
        Dim res As Boolean
        Try
            _AlterarBcoBo = New AlterarBcoBo
            _Bco = New Bco
            _Bco.CBco = codBco
            ' The given number is stored exactly as passed. Any increment has to be done by the
            ' caller, for example with ObterUltimoBoletoBanco.
            _Bco.seqLocal = ultimo
            _AlterarBcoBo._Bco = _Bco
            res = _AlterarBcoBo.AlterarBco()

            ' A False result becomes the BO's own exception so it gets the bank-specific message.
            ' res stays False and is what the function returns.
            If res = False Then
                Throw New AlterarBcoExceptions("Não conseguimos atualizar o Boleto Boleto Emitido. " & vbNewLine & "Informe o problema ao Suporte.")
            End If

        Catch ex As AlterarBcoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Ultimo Boleto Emitido para o Banco : " & codBco, ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()


        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _AlterarBcoBo = Nothing
            _Bco = Nothing
            GC.Collect()

        End Try
        Return res
    End Function

    ''' <summary>
    ''' Metodo par Obter a relacao de Centro  de Custo
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RelacaoCentroDecustos(Optional ByVal ccusto As Integer = 0)

        ' Dados do Centro de Custo.
        '################################################################################
        cboCCusto.Items.Clear()

        ' The combo was cleared before this Try, so a failed load leaves it empty instead of
        ' showing the previous list.
        Try
            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo

            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")
            'Valida se retorno vazio
            If dtCentroDecustos Is Nothing Then
                ' Only a Nothing table counts as no data. An empty table just leaves the combo
                ' with no items.
                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If

            'Adiciona os itens da combo
            Dim drLinha As DataRow
            Dim campo1 As Integer
            Dim campo2 As String
            For Each drLinha In dtCentroDecustos.Rows
                '' implementa os campos
                campo1 = drLinha.Item("CCusto")
                campo2 = drLinha.Item("NCusto").ToString

                ' Each item is the code passed through ZeroFill(5), then a space, then the
                ' cost-centre name.
                cboCCusto.Items.Add(campo1.ToString.ZeroFill(5) & " " & campo2.ToString)
            Next

        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Não Existem dados para Exibição", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try

    End Sub


    Public Sub RelacaoBancos()
        Try
            ' The inner Try handles only the BO's own exception, by showing lblMensagem instead of
            ' a dialog. Any other exception passes to the outer Catch.
            Try

                ' The label is hidden first, so a successful reload clears a failure shown by an
                ' earlier call.
                lblMensagem.Visible = False
                _ObterRelacaobancos = New ObterRelacaobancosBo
                Dim dt As New DataTable

                dt = _ObterRelacaobancos.ObterRelacaobancos(0, "", "", "", "", True, 0, Nothing)
                If dt Is Nothing Then
                    _ObterRelacaobancos = Nothing
                    Throw New ObterRelacaobancosExceptions()
                End If
                ' The grid is bound even when the table is empty. The warning below only informs
                ' the user and does not abort the load.
                dgbancos.DataSource = dt

                If dt.Rows.Count = 0 Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Você precisa ter pelo menos um Banco HOMOLOGADO .", "Marque o banco que homologou como HOMOLOGADO em cadastro de Bancos e abra novamente este módulo para prosseguir.", 6, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End If


            Catch ex As ObterRelacaobancosExceptions
                lblMensagem.Visible = True
            Finally
                GC.Collect()
                _ObterRelacaobancos = Nothing
                ' This runs on every path through the inner Try: after success, after an empty
                ' result, after the label is shown, and before the outer Catch handles other
                ' errors.
                VerificaDadosDataGrid()

            End Try
        Catch ex As Exception

            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na tentativa de consultar a Relação de Bancos.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            _ObterRelacaobancos = Nothing
            GC.Collect()
        End Try

    End Sub

  
    Public Sub fade_in()
        Dim f As Double = 0

        Do
            Me.Opacity = f
            Me.Refresh()
            System.Threading.Thread.Sleep(2)

            ' Steps of 0.5 give opacities of 0, 0.5 and 1.0. At 1.5 the test against 1.1 fails, so
            ' there are three repaints, each followed by a 2 ms pause.
            f += 0.5
        Loop While (f <= 1.1)

    End Sub

    ''' <summary>
    ''' Metodo para consultar o log do Sistema Solar
    ''' <remarks>O metdo deve passar o modulo que deve criar a pasta LOG</remarks>
    ''' </summary>
    ''' 
    ''' <remarks>A criacao da pasta tambem sera criado automaticamente pela classe</remarks>
    Public Sub LogBoleto(ByVal Banco As String)
        'Intancia da Classe DAO
        '-------------------------------------------------------------------------------------------------------------------------------
        _log = New KeyLog
        'Popula Pojo
        '-------------------------------------------------------------------------------------------------------------------------------

        Dim Parametro As String

        ' Parametro joins the user code, the user name and today's short date passed through
        ' PreparaStringNFe. It is handed to KeyLog together with the message.
        Parametro = usuario.CUsuario & "-" & usuario.NUsuario & "-" & (PreparaStringNFe(FormatDateTime(DateTime.Now, DateFormat.ShortDate).ToString, True, True))
        ' _Doc must be set before this call because Trim is called on it. After the description,
        ' the fields are separated by pipes: application user, Windows user name, then date and
        ' time.
        msgLog = "Incluiu Boleto Bancário para o Banco : " & Banco & " , através do Documento : " & _Doc.Trim & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(DateTime.Now, DateFormat.GeneralDate)

        ' Entries go to the LOG folder under _pathApp. No Try surrounds this call, so a logging
        ' failure reaches the caller.
        _log.Log(_pathApp & "\LOG\", msgLog, Parametro)
        _log = Nothing
        GC.Collect()


    End Sub


End Class
