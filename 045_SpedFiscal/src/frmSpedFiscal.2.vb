' Gives the borderless form its window behaviour: minimize, close, and dragging by its header
' controls. It runs a licence check that compares the decrypted CNPJ in the registration key with
' the logged-in company, and it ends the program once the key's validity date has passed. It also
' fills the product and person tables and builds DataViews over them. DadosChaveLocal has to run
' before Vencimentos, because it sets the validoAte field that Vencimentos parses. Error paths
' report through the reused frmModalGlobal dialog, and Finally blocks close the wait screen. The
' long run of string fields and line counters at the end holds per-record values and counts, with
' empty, "0", "N" or "0,00" defaults.
Imports Extencoes_Solar.Solar.Extencao
Partial Public Class frmSpedFiscal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every instance of the form, and any code that uses the class name, sees one and
    ''' the same DataTable.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
#Region "Pré_Definição Bloco 0"


#End Region


#Region "Eventos de formulário"

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub btnParcelamento_Click(sender As Object, e As EventArgs) Handles btnParcelamento.Click
        EnviarEmail()

    End Sub


    ''' <summary>
    ''' Opens whatever path or address is in txtEFD through the shell's default handler. Any
    ''' failure, including an empty box, is swallowed, so the click then does nothing visible.
    ''' </summary>
    Private Sub SolarUIButtonRodape1_Click(sender As Object, e As EventArgs) Handles SolarUIButtonRodape1.Click
        Try
            Process.Start(txtEFD.Text.Trim)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub optInventS_CheckedChanged(sender As Object, e As EventArgs) Handles optInventS.CheckedChanged

    End Sub

#End Region

#Region "construture"
    Public Sub New()

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitializeComponent().

    End Sub
#End Region
#Region "Variáveis Globais"
    ''' <summary>
    ''' Reused for every message box the form shows. Each error path replaces it with a new dialog
    ''' and shows that dialog modally, so the field only refers to the last one shown.
    ''' </summary>
    Dim frmModalGlobal As New Form
    Dim LinhaDeConexao As New StringDeConecao.LinhaDeConexao
    Dim _cusuario As Integer = 0
    Dim codigoContador As Integer = 0
    Dim contaC100 As Integer = 0
    Dim crccontador As String = ""
    Dim cprContador As String = ""
    Dim emailContador As String = ""
    ''' <summary>
    ''' cgc receives the logged company's CGC after PreparaStringNFe in DadosChaveLocal, where it is
    ''' compared with the CNPJ taken from the key.
    ''' </summary>
    Dim cgc As String = "" : Dim caminhoEFD As String = ""
    Private filtroOut As String = "" : Dim valorUltimaApuracao As Double = 0 : Dim valorApuracaoaTransportar As Double = 0
    Dim somaValorC100 As Double = 0
    Dim listaProdutos200 As New List(Of String) : Dim listaUN As New List(Of String)

    Dim informacoesUsuario As New DataTable

    ''' <summary>
    ''' Public and separate from dtPessoas below, which is the table CarregaPessoas fills.
    ''' </summary>
    Public dtPessoa As New DataTable

#End Region


#Region "Instaciar Objetos e Variáveis"
    ''' <summary>
    ''' The loaders replace these tables instead of refilling them, so a DataView built earlier
    ''' would keep pointing at the old table. That is why each loader rebuilds its view right after
    ''' loading.
    ''' </summary>
    Dim dtPessoas As New DataTable
    Dim dtContador As New DataTable
    Dim dtProdutos As New DataTable
    Dim dtEntradas As New DataTable
    Dim dtEntradasInvent As New DataTable
    Dim dtSaidas As New DataTable
    Dim dtCOI As New DataTable
    Dim dtProdutosES As New DataTable
    Dim dtProdutosESInvent As New DataTable

    Dim dtProdutosESV As New DataTable
    Dim dtProdutosESC As New DataTable

    Dim dtProdutosESVInvent As New DataTable
    Dim dtProdutosESCInvent As New DataTable
    Dim dv As New DataView
    Dim dvProdutos As New DataView
    Dim dvPessoas As New DataView
    Dim dvEntradas As New DataView
    Dim dvEntradasInventario As New DataView
    Dim dvSaidasInventario As New DataView
    Dim dvSaidas As New DataView
    Dim dvProdutosES As New DataView
    Dim dvProdutosESCInvent As New DataView
    Dim dvProdutosESVInvent As New DataView
    Dim dvProdutosESC As New DataView
    Dim dvProdutosESV As New DataView
    Dim dsGeneric As New DataSet
    Dim dsGenericInventario As New DataSet
#End Region

#Region "Funções e Procedimentos"

#End Region
    ''' <summary>
    ''' Shared by the drag handlers of PictureBox1, NsLabel1 and SolarBarraMenu. MouseDown sets it,
    ''' MouseUp clears it, and MouseMove moves the form only while it is set.
    ''' </summary>
    Dim drag As Boolean = False


#Region "Movimento"

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves the form so the grab offset stays constant. For example, if MouseDown happened with
    ''' the cursor at X 500 and Left 300, mousex is 200; moving the cursor to X 650 then sets Left
    ''' to 450.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = Cursor.Position.X - mousex
            Me.Top = Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records how far the cursor sits from the form's top-left corner, which the MouseMove
    ''' handlers subtract from the cursor position.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic as the PictureBox1 handlers, so the title label can also be used to move the
    ''' window.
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
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' Same drag logic again, for the menu bar panel.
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
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


#End Region


    ''' <summary>
    ''' Both are filled from the decrypted key in Vencimento and DadosChaveLocal. Vencimentos parses
    ''' validoAte, so validoAte must hold a date string before Vencimentos is called.
    ''' </summary>
    Dim validoAte As String = ""
    Dim criacaochave As String = ""


    ''' <summary>
    ''' Decrypts both key dates into the fields and rewrites validoAte as a short date. It exits
    ''' early when the key has no DCad_Vencimento. A decryption or CDate failure is swallowed, and
    ''' the fields keep whatever was assigned before that failure.
    ''' </summary>
    Private Sub Vencimento()

        Try

            If chaveLocal.DCad_Vencimento Is Nothing Then Exit Sub
            While chaveLocal Is Nothing
                Application.DoEvents()
                Application.DoEvents()
            End While

            ' criacaochave comes from DCad_Vencimento and validoAte from DVenc_Cadastro, the same
            ' pairing DadosChaveLocal uses in its second decryption.
            criacaochave = ExtencaoSolar.DecryptINI(chaveLocal.DCad_Vencimento.ToString.Trim, "SamplePassword")
            validoAte = ExtencaoSolar.DecryptINI(chaveLocal.DVenc_Cadastro.ToString.Trim, "SamplePassword")
            validoAte = FormatDateTime(CDate(validoAte), DateFormat.ShortDate)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the local registration key, checks that the CNPJ it carries matches the logged-in
    ''' company, and then checks expiry through Vencimentos. Every Finally closes the wait screen,
    ''' including after an early Exit Sub.
    ''' </summary>
    Public Sub DadosChaveLocal()
        Dim cnpjBase As String = ""

        Try

            ' The UsuarDto created here is replaced by whatever ObterDadosChave returns. A Nothing
            ' result becomes ObterDadosChaveExceptions, and the outer Catch handles that by
            ' minimizing the form without any message.
            chaveLocal = New Key.Entidades.UsuarDto
            _ObterChaveLocal = New Key.BLL.ObterDadosChaveBo
            chaveLocal = _ObterChaveLocal.ObterDadosChave()

            If chaveLocal Is Nothing Then
                Throw New Key.BLL.ObterDadosChaveExceptions

            End If

            ' The key's CNPJ is first decrypted with DecryptINI. It is decoded again with
            ' DeCriptSenha only when Senha_GUI does not end in "nw" and the first result is
            ' neither a valid CNPJ nor a valid CPF.
            cnpjBase = ExtencaoSolar.DecryptINI(chaveLocal._001_CNPJ.Trim, "SamplePassword")
            If ExtencaoSolar.Right(chaveLocal.Senha_GUI.Trim, 2) <> "nw" Then

                If Not Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ValidaCNPJ(cnpjBase) Then
                    If Not ExtencaoSolar.validaCPF(cnpjBase) Then
                        cnpjBase = ExtencaoSolar.DeCriptSenha(chaveLocal._001_CNPJ.Trim)
                        ' These Dim lines shadow the class fields of the same names. The dates
                        ' computed in this branch therefore stay local and never reach
                        ' Vencimentos.
                        Dim criacaochave As String = ""
                        Dim validoAte As String = ""
                        Dim DiasRestantes As String = ""

                        validoAte = ExtencaoSolar.DecryptINI(chaveLocal.DCad_Vencimento.ToString.Trim, "SamplePassword")
                        ' An unparsable expiry becomes today, and an unparsable creation date
                        ' becomes today plus 30 days. If both fail, DiasRestantes is the day
                        ' difference between them, so it holds 30 as text.
                        If Not (IsDate(validoAte)) Then
                            validoAte = FormatDateTime(Now(), DateFormat.ShortDate)
                        End If
                        criacaochave = ExtencaoSolar.DecryptINI(chaveLocal.DVenc_Cadastro.ToString.Trim, "SamplePassword")
                        If Not (IsDate(criacaochave)) Then
                            criacaochave = FormatDateTime(DateAdd("d", 30, Now()), DateFormat.ShortDate)
                        End If

                        DiasRestantes = DateDiff("d", validoAte, criacaochave)

                    End If
                End If
            End If


            Try

                DadosEmpresaLogada = New Key.Entidades.Key_Empresa
                ObterDadosEmpresaLogada = New Key.EmpresaBLL.ObtemDadosEmpresaLogadaBo
                ' A Nothing result falls into the Else branch. That branch throws a generic
                ' exception, whose message the last Catch of this inner Try then shows.
                DadosEmpresaLogada = ObterDadosEmpresaLogada.ObtemDadosEmpresaLogada("")

                If Not DadosEmpresaLogada Is Nothing Then
                    ' The company's CGC goes through PreparaStringNFe and both sides are trimmed,
                    ' so the check below is an exact string comparison.
                    cgc = ExtencaoSolar.PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True)

                    ' On a mismatch the user sees the error and the method exits before
                    ' Vencimentos. The enclosing Finally blocks still close the wait screen.
                    If Not cgc.Trim = cnpjBase.Trim Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", "O CNPJ DE SUA CHAVE DE REGISTRO NÃO CONFERE COM O CNPJ BASE DA EMPRESA LOGADA." & vbCrLf & "Contacte o suporte e informe o problema.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Sub
                    End If
                    Try

                    Catch ex As Exception
                        Wait.BLL.Wait.Close()
                    Finally
                        Wait.BLL.Wait.Close()

                    End Try

                    ' A key without DCad_Vencimento skips the expiry check entirely.
                    If chaveLocal.DCad_Vencimento Is Nothing Then Exit Sub
                    While chaveLocal Is Nothing
                        Application.DoEvents()
                        Application.DoEvents()
                    End While

                    ' Unlike the locals above, these assign the class fields. validoAte is left as
                    ' decrypted text and is not reformatted; Vencimentos converts it itself.
                    criacaochave = ExtencaoSolar.DecryptINI(chaveLocal.DCad_Vencimento.ToString.Trim, "SamplePassword")
                    validoAte = ExtencaoSolar.DecryptINI(chaveLocal.DVenc_Cadastro.ToString.Trim, "SamplePassword")

                    Vencimentos()

                Else

                    Throw New System.Exception("O CNPJ DE SUA CHAVE DE REGISTRO NÃO CONFERE COM O CNPJ BASE DA EMPRESA LOGADA." & vbCrLf & "Contacte o suporte e informe o problema.")
                End If
            Catch ex As Key.EmpresaBLL.ObterDadosEmpresaConectadaExceptions
                ' Reached when the company lookup raises its own exception type, which this code
                ' reports as the company row not being found.
                frmModalGlobal = New Solar.Core.MetroMessageBox("ERRO KEY_EMPRESA", "Não foi possível encontrar dados de sua empresa na tabela correspondente.", 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Catch ex As Exception
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            Finally
                Wait.BLL.Wait.Close()
            End Try

        Catch ex As Key.BLL.ObterDadosChaveExceptions
            ' A missing key only minimizes the form, with no message shown.
            Me.WindowState = FormWindowState.Minimized

        Catch ex As System.Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro!", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Compares today with validoAte by date only. Earlier or equal does nothing; later ends the
    ''' whole process through End. If validoAte is empty or not a date, Convert.ToDateTime throws
    ''' and the Catch also ends the process. For example, a validoAte one day before today makes
    ''' Compare return a positive value, and the program stops.
    ''' </summary>
    Public Sub Vencimentos()
        Try
            If DateTime.Compare(DateValue(CStr(Date.Now)), DateValue(Convert.ToDateTime(validoAte.Trim))) < 0 Then
            ElseIf DateTime.Compare(DateValue(CStr(Date.Now)), DateValue(Convert.ToDateTime(validoAte.Trim))) > 0 Then
                End
            End If

        Catch ex As Exception
            End

        End Try
    End Sub

#Region "Classes usadas na Geração do SPEDFISCAL"

    ''' <summary>
    ''' Fetches the product list in one positional call, with empty, zero, False or Nothing
    ''' arguments apart from a single True flag, and wraps the result in dvProdutos. On failure the
    ''' error is shown and both fields keep their previous contents. The business object is released
    ''' either way.
    ''' </summary>
    Public Sub CarregarProdutos()

        Try

            _ObterRelacaoProdutos = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            ' The arguments are matched by position only, so their order must follow the parameter
            ' order of ObterRelacaoProdutos exactly.
            dtProdutos = _ObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", 0, "", "", "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            dvProdutos = New DataView(dtProdutos)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProdutos = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Attaches fresh Pessoa, Cliente, Funcionario and Fornecedor entities to the business object
    ''' before ObterRelacaoClientes runs. The result replaces dtPessoas, and dvPessoas is rebuilt
    ''' over it. Each known exception type gets its own message.
    ''' </summary>
    Public Sub CarregaPessoas()

        Try

            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo

            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor

            dtPessoas = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            dvPessoas = New DataView(dtPessoas)


        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf & "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs whether or not the load succeeded: every helper reference is dropped and a full
            ' garbage collection is forced on the calling thread.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The string literal is converted to a Date when the form is constructed, using Visual Basic's
    ''' implicit conversion rules.
    ''' </summary>
    Dim DataFinal_Invent As Date = "31/12/2017"

    Dim Em_CNPJ As String = ""
    Dim Em_InsEstadual As String = ""
    Dim Em_RazaoSocial As String = ""
    Dim Em_Cidade As String = ""
    Dim Em_UF As String = ""
    Dim Em_CodMunicipio As String = ""
    Dim Em_InsMunicipal As String = ""
    Dim Em_InsSuframa As String = ""
    Dim Cod_Final_Arquivo As String = ""
    Dim Indic_Atividade As String = ""
    Dim Indicador_Movimento As String = ""
    Dim Em_NomeFantasia As String = ""
    Dim Em_CEP As String = ""
    Dim Em_Endereco As String = ""
    Dim Em_Numero As String = ""
    Dim Em_Comple As String = ""
    Dim Em_Bairro As String = ""
    Dim Em_Telefone As String = ""
    Dim Em_Fax As String = ""
    Dim Em_Email As String = ""
    ''' <summary>
    ''' Defaults to "PB"; UF_Apur_IMCS_ST and UF_Apur_Fund_Comb start with the same text.
    ''' </summary>
    Dim UF_ST As String = "PB"
    Dim IE_ST As String = ""

    Dim Cod_Participante As String = ""
    Dim Nome_Participante As String = ""
    Dim CodPais_Participante As String = ""
    Dim CNPJ_Participante As String = ""
    Dim CPF_Participante As String = ""
    Dim InsEstd_Participante As String = ""
    Dim Cod_Munic_Participante As String = ""
    Dim Suframa_Participante As String = ""
    Dim Endereco_Participante As String = ""
    Dim Numero_Participante As String = ""
    Dim Compl_Participante As String = ""
    Dim Bairro_Participante As String = ""

    Dim Cod_UND_Medida As String = ""
    Dim Descricao_Medida As String = ""

    Dim Cod_Item_Produto As String = ""
    Dim Descricao_Produto As String = ""
    Dim CodBarra_Produto As String = ""
    Dim Cod_Ant_Item_Produto As String = ""
    Dim Und_Medida_Produto As String = ""
    Dim Tipo_Item_Produto As String = ""
    Dim NCM_Produto As String = ""
    Dim EX_IPI_Produto As String = ""
    Dim COD_GEN_Produto As String = ""
    Dim COD_LST_Produto As String = ""
    Dim Aliq_ICMS_Produto As String = ""
    Dim CEST_Produto As String = ""
    Dim CFOP_Produto As String = ""

    Dim Codigo_Natureza_Oper As String = ""
    Dim Descricao_Natureza_Oper As String = ""


    Dim Codigo_Inf_Complem As String = ""
    Dim TextLivre_Inf_Complem As String = ""

    ''' <summary>
    ''' Line counters per block or record, starting at zero. As instance fields they keep their
    ''' values for the life of the form unless code resets them.
    ''' </summary>
    Dim Qtd_Linha_Bloco_O As Integer = 0
    Dim Qtd_Linha_Bloco_O150 As Integer = 0
    Dim Qtd_Linha_Bloco_O190 As Integer = 0
    Dim Qtd_Linha_Bloco_O200 As Integer = 0
    Dim Qtd_Linha_Bloco_O400 As Integer = 0
    Dim Qtd_Linha_Bloco_O450 As Integer = 0
    Dim Qtd_Linha_Bloco_0206 As Integer = 0
    Dim Qtd_Linha_Bloco_C112 As Integer = 0
    Dim Qtd_Linha_Bloco_C140 As Integer = 0
    Dim Qtd_Linha_Bloco_C141 As Integer = 0


    ''' <summary>
    ''' Document header values are kept as strings, so any amounts stored here carry their
    ''' formatting as text rather than as numbers.
    ''' </summary>
    Dim IND_OPER As String = ""
    Dim IND_EMIT As String = ""
    Dim COD_PART As String = ""
    Dim COD_MOD As String = ""
    Dim COD_SIT As String = ""
    Dim SER As String = ""
    Dim NUM_DOC As String = ""
    Dim CHV_NFE As String = ""
    Dim DT_DOC As String = ""
    Dim DT_E_S As String = ""
    Dim VL_DOC As String = ""
    Dim IND_PGTO As String = ""
    Dim VL_DESC As String = ""
    Dim VL_ABAT_NT As String = ""
    Dim VL_MERC As String = ""
    Dim IND_FRT As String = ""
    Dim VL_FRT As String = ""
    Dim VL_SEG As String = ""
    Dim VL_OUT_DA As String = ""
    Dim VL_BC_ICMS As String = ""
    Dim VL_ICMS As String = ""
    Dim VL_BC_ICMS_ST As String = ""
    Dim VL_ICMS_ST As String = ""
    Dim VL_IPI As String = ""
    Dim VL_PIS As String = ""
    Dim VL_COFINS As String = ""
    Dim VL_PIS_ST As String = ""
    Dim VL_COFINS_ST As String = ""
    Dim VL_OUTROS As String = ""

    Dim Ind_Operacao As String = ""
    Dim Ind_Emitente As String = ""
    Dim Cod_Parti As String = ""
    Dim Cod_Modelo As String = ""
    Dim Cod_Situacao As String = ""
    Dim Serie As String = ""
    Dim Numero_Documt As String = ""
    Dim Chave_NFe As String = ""
    Dim Data_Document As String = ""
    Dim Data_Emissao As String = ""
    Dim Vlr_Document As String = ""
    Dim Ind_Pagto As String = ""
    Dim Vlr_Tot_Descont As String = ""
    Dim Vlr_Abat_NT As String = ""
    Dim Vlr_Tot_Merc As String = ""
    Dim Ind_Frete As String = ""
    Dim Vlr_Tot_Frete As String = ""
    Dim Vlr_Tot_Seguro As String = ""
    Dim Vlr_Tot_OutrDesp As String = ""
    Dim Vlr_Base_ICMS As String = ""
    Dim Vlr_ICMS As String = ""
    Dim Vlr_Base_ICMS_ST As String = ""
    Dim VLr_ICMS_ST As String = ""
    Dim Vlr_Tot_IPI As String = ""
    Dim Vlr_Tot_PIS As String = ""
    Dim Vlr_Tot_COFINS As String = ""
    Dim Vlr_Tot_PIS_ST As String = ""
    Dim Vlr_Tot_COFINS_ST As String = ""

    Dim Cod_Inf_Compl_NFe_NFCe As String = ""
    Dim Text_Compl_Inf_NFe_NFCe As String = ""

    ''' <summary>
    ''' Unlike the other item fields, the item sequence number is an Integer, so it can be
    ''' incremented directly.
    ''' </summary>
    Dim Num_Seq_Item_Doc As Integer = 0
    Dim Cod_Item_Doc As String = ""
    Dim Desc_Item_Doc As String = ""
    Dim Qntd_Item_Doc As String = ""
    Dim UnD_Item_Doc As String = ""
    Dim Vlr_Item_Doc As String = ""
    Dim Vlr_Des_Item_Doc As String = ""
    Dim IND_MOV_Fisico As String = ""
    Dim CST_ICMS_Item_Doc As String = ""
    Dim CFOP_Item_Doc As String = ""
    Dim Cod_Natur_Item_Doc As String = ""
    Dim Vlr_BC_ICMS_Item_Doc As String = ""
    Dim Aliq_ICMS_Item_Doc As String = ""
    Dim Vlr_ICMS_Item_Doc As String = ""
    Dim Vlr_BC_ICMS_ST_Item_Doc As String = ""
    Dim Aliq_ST_Item_Doc As String = ""
    Dim Vlr_ICMS_ST_Item_Doc As String = ""
    Dim Ind_Apur_Item_Doc As String = ""
    Dim CST_IPI_Item_Doc As String = ""
    Dim Cod_Enq_Item_Doc As String = ""
    Dim Vlr_BC_IPI_Item_Doc As String = ""
    Dim Aliq_IPI_Item_Doc As String = ""
    Dim Vlr_IPI_Item_Doc As String = ""
    Dim CST_PIS_Item_Doc As String = ""
    Dim Vlr_BC_PIS_Item_Doc As String = ""
    Dim Aliq_PIS_Perc_Item_Doc As String = ""
    Dim Qtd_BC_PIS_Item_Doc As String = ""
    Dim Aliq_PIS_Real_Item_Doc As String = ""
    Dim Vlr_PIS_Item_Doc As String = ""
    Dim CST_COFINS_Item_Doc As String = ""
    Dim Vlr_BC_COFINS_Item_Doc As String = ""
    Dim Aliq_COFINS_Perc_Item_Doc As String = ""
    Dim Qtd_BC_COFINS_Item_Doc As String = ""
    Dim Aliq_COFINS_Real_Item_Doc As String = ""
    Dim Vlr_COFINS_Item_Doc As String = ""
    Dim COD_CTA_Item_Doc As String = ""
    Dim VL_ABAT_NT_Iten_Doc As String = ""
    Dim IND_ARM As String = ""
    Dim Num_ARM As String = ""
    Dim Desc_Compl As String = ""

    Dim CST_ICMS_Analt_Doc As String = ""
    Dim CFOP_Analt_Doc As String = ""
    Dim Aliq_ICMS_Analt_Doc As String = ""
    Dim Vlr_BC_ICMS_Analt_Doc As String = ""
    Dim Vlr_ICMS_Analt_Doc As String = ""
    Dim Vlr_BC_ICMS_ST_Analt_Doc As String = ""
    Dim Vlr_ICMS_ST_Analt_Doc As String = ""
    Dim Vlr_Red_BC_Analt_Doc As String = ""
    Dim Vlr_IPI_Analt_Doc As String = ""
    Dim Cod_OBS_Analt_Doc As String = ""
    ''' <summary>
    ''' Separate CST and CFOP holders suffixed 102, 400 and 500, alongside the general analytic
    ''' fields above.
    ''' </summary>
    Dim CST_ICMS_102 As String = ""
    Dim CST_ICMS_400 As String = ""
    Dim CST_ICMS_500 As String = ""
    Dim CFOP_Analt_102 As String = ""
    Dim CFOP_Analt_400 As String = ""
    Dim CFOP_Analt_500 As String = ""

    Dim Qtd_Linha_Bloco_B As Integer = 0
    Dim Qtd_Linha_Bloco_B001 As Integer = 0
    Dim Qtd_Linha_Bloco_B990 As Integer = 0
    Dim Qtd_Linha_Bloco_C As Integer = 0

    Dim Qtd_Linha_Bloco_C100 As Integer = 0
    Dim Qtd_Linha_Bloco_C110 As Integer = 0
    Dim Qtd_Linha_Bloco_C170 As Integer = 0
    Dim Qtd_Linha_Bloco_C190 As Integer = 0
    Dim Qtd_Linha_Bloco_D001 As Integer = 0
    Dim Qtd_Linha_Bloco_D100 As Integer = 0
    Dim Qtd_Linha_Bloco_D190 As Integer = 0
    Dim Qtd_Linha_Bloco_D500 As Integer = 0
    Dim Qtd_Linha_Bloco_D590 As Integer = 0
    ''' <summary>
    ''' The service movement indicator is an Integer starting at 1, while Ind_Mov_Bloco_E is the
    ''' text "0". These indicator fields do not share one type.
    ''' </summary>
    Dim Ind_Mov_Prest_Servic As Integer = 1
    Dim Qtd_Linha_Bloco_D As Integer = 0
    Dim Ind_Mov_Bloco_E As String = "0"

    Dim Data_Inic_Apur_ICMS As String = ""
    Dim Data_Final_Apur_ICMS As String = ""
    ''' <summary>
    ''' This group of amounts starts as the text "0,00", using a comma as the decimal separator. The
    ''' ST, DIFAL and FCP groups below start as empty strings instead.
    ''' </summary>
    Dim Vlr_Tot_Debitos As String = "0,00"
    Dim Vlr_Aj_Debitos As String = "0,00"
    Dim Vlr_Tot_Aj_Debitos As String = "0,00"
    Dim Vlr_Estornos_Cred As String = "0,00"
    Dim Vlr_Tot_Creditos As String = "0,00"
    Dim Vlr_Aj_Creditos As String = "0,00"
    Dim Vlr_Tot_Aj_Creditos As String = "0,00"
    Dim Vlr_Estornos_Deb As String = "0,00"
    Dim Vlr_SLD_Credor_ANT As String = "0,00"
    Dim Vlr_SLD_Apurado As String = "0,00"
    Dim Vlr_Tot_Deb As String = "0,00"
    Dim Vlr_ICMS_Recolher As String = "0,00"
    Dim Vlr_SLD_Cred_Transp As String = "0,00"
    Dim Deb_Esp As String = "0,00"

    Dim UF_Apur_IMCS_ST As String = "PB"
    Dim Data_Inici_Apur_IMCS_ST As String = ""
    Dim Data_Final_Apur_IMCS_ST As String = ""

    ''' <summary>
    ''' Empty defaults, so any code writing these values must fill them before use or accept empty
    ''' fields.
    ''' </summary>
    Dim Ind_Mov_ST As String = ""
    Dim VL_SLD_CRED_ANT_ST As String = ""
    Dim VL_DEVOL_ST As String = ""
    Dim VL_RESSARC_ST As String = ""
    Dim VL_OUT_CRED_ST As String = ""
    Dim VL_AJ_CREDITOS_ST As String = ""
    Dim VL_RETENÇAO_ST As String = ""
    Dim VL_OUT_DEB_ST As String = ""
    Dim VL_AJ_DEBITOS_ST As String = ""
    Dim VL_SLD_DEV_ANT_ST As String = ""
    Dim VL_DEDUÇÕES_ST As String = ""
    Dim VL_ICMS_RECOL_ST As String = ""
    Dim VL_SLD_CRED_ST_TRANSPORTAR As String = ""
    Dim DEB_ESP_ST As String = ""

    Dim UF_Apur_Fund_Comb As String = "PB"
    Dim Data_Inic_Fund_Comb As String = ""
    Dim Data_Final_Fund_Comb As String = ""

    Dim IND_MOV_FCP_DIFAL As String = ""
    Dim VL_SLD_CRED_ANT_DIFAL As String = ""
    Dim VL_TOT_DEBITOS_DIFAL As String = ""
    Dim VL_OUT_DEB_DIFAL As String = ""
    Dim VL_TOT_CREDITOS_DIFAL As String = ""
    Dim VL_OUT_CRED_DIFAL As String = ""
    Dim VL_SLD_DEV_ANT_DIFAL As String = ""
    Dim VL_DEDUÇÕES_DIFAL As String = ""
    Dim VL_RECOL_DIFAL As String = ""
    Dim VL_SLD_CRED_TRANSPORTAR_DIFAL As String = ""
    Dim DEB_ESP_DIFAL As String = ""


    Dim VL_SLD_CRED_ANT_FCP As String = ""
    Dim VL_TOT_DEB_FCP As String = ""
    Dim VL_OUT_DEB_FCP As String = ""
    Dim VL_TOT_CRED_FCP As String = ""
    Dim VL_OUT_CRED_FCP As String = ""
    Dim VL_SLD_DEV_ANT_FCP As String = ""
    Dim VL_DEDUÇÕES_FCP As String = ""
    Dim VL_RECOL_FCP As String = ""
    Dim VL_SLD_CRED_TRANSPORTAR_FCP As String = ""
    Dim DEB_ESP_FCP As String = ""

    Dim Qtd_Linha_Bloco_E As Integer = 0
    ''' <summary>
    ''' Stored as an Integer starting at 1, unlike Ind_Mov_Bloco_E, which is a string.
    ''' </summary>
    Dim Ind_Mov_BlocoG As Integer = 1
    Dim Qtd_Linha_Bloco_G As Integer = 0

    Dim Ind_Movi_Inventario As String = ""
    Dim Data_Final_Inventario As String = ""
    Dim Vlr_Total_Inventario As String = ""
    Dim Movimento_Inventario As String = ""
    Dim COD_ITEM_Inventario As String = ""
    Dim UND_ITEM_Inventario As String = ""
    Dim QTD_ITEM_Inventario As String = ""
    Dim VLR_UNIT_Inventario As String = ""
    Dim VLR_TOTAL_ITEM_Inventario As String = ""
    ''' <summary>
    ''' Declared as String but initialized from the number 0, so it starts as the text "0".
    ''' Ind_Mov_Blobo_K, Ind_Mov_Blobo_1 and Ind_Mov_Bloco_9 follow the same pattern with their own
    ''' numbers.
    ''' </summary>
    Dim IND_PROP_Inventario As String = 0
    Dim COD_PART_Inventario As String = ""
    Dim TXT_COMPL_Inventario As String = ""
    Dim COD_CTA_Inventario As String = ""
    ''' <summary>
    ''' Starts with a fixed numeric text instead of an empty string, unlike the other inventory
    ''' fields.
    ''' </summary>
    Dim VLR_ITEM_IR_Inventario As String = "3101"

    Dim Qtd_Linha_Bloco_H As Integer = 0
    Dim Qtd_Linha_Bloco_H010 As Integer = 0

    Dim Ind_Mov_Blobo_K As String = 1
    Dim Qtd_Linha_Bloco_k As Integer = 0

    Dim Ind_Mov_Blobo_1 As String = 0
    ''' <summary>
    ''' Yes/no indicators held as the single-letter text "N" by default.
    ''' </summary>
    Dim IND_EXP As String = "N"
    Dim IND_CCRF As String = "N"
    Dim IND_COMB As String = "N"
    Dim IND_USINA As String = "N"
    Dim IND_VA As String = "N"
    Dim IND_EE As String = "N"
    Dim IND_CART As String = "N"
    Dim IND_FORM As String = "N"
    Dim IND_AER As String = "N"
    Dim IND_GIAF1 As String = "N"
    Dim IND_GIAF3 As String = "N"
    Dim IND_GIAF4 As String = "N"
    Dim Qtd_Linha_Bloco_1 As Integer = 0

    Dim Ind_Mov_Bloco_9 As String = 0
    ''' <summary>
    ''' Holds a record name and its count as text, both starting empty.
    ''' </summary>
    Dim REG_BLC As String = ""
    Dim QTD_REG_BLC As String = ""
    Dim Qtd_Linha_Bloco_9 As Integer = 0

    ''' <summary>
    ''' Overall line counter, starting at zero and separate from the per-block counters above.
    ''' </summary>
    Dim Qtd_Linha_ArquivoDigital As Integer = 0

End Class
