' Collects sales-report parameters, reads sale headers or document lines through the Vendas,
' Cadastro and Financeiro business objects, reshapes them into typed dsRVendas tables and hands a
' DataSet plus a numeric report code to frmPrinterVD. The print button runs three steps in a fixed
' order. Relaciona reads the controls, picks tiporpt and fills dtVendas, dtProdutosX and dtEstepe.
' PreparaImpressao recomputes tiporpt and the title from the same controls, builds the company and
' parameter rows and assembles ds. ProcessarRelatorio opens frmPrinterVD with ds and tiporpt. The
' steps share state only through form fields, so calling one alone reuses whatever an earlier run
' left, while lookup helpers fill txtFavorecido, the box every filter option reads.
Imports Key.Entidades
Imports Vendas.BLL
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar
Imports Solar
Imports Financeiro.BLL
Imports Solar.Core
Imports VIew.Cadastros

Public Class frmParametros
    ''' <summary>
    ''' Document kinds passed as oTipo to ObterRelacaoFatura and ObterDadosDocumento; Relaciona
    ''' picks one from the cboFiltrar index, and the explicit numbers are the values those calls
    ''' receive.
    ''' </summary>
    Public Enum TipoDoc
        NFe = 0
        NFCe = 1
        Ambos = 2
        Qualquer = 3
        NaoFiscal = 4
        NFeNFCe = 5
        Pedido = 6
        OS = 7
        ORCAMENTO = 8
        PedidoEOS = 9
        Requisição = 10
        PCompra = 11
    End Enum
    ''' <summary>
    ''' Selects which catalogue ChamaFormPesquisaGSS asks frmConsultaGSS to search; each member maps
    ''' to the string GRUPO, SUBGRUPO or SECAO.
    ''' </summary>
    Public Enum GSS
        GRUPO = 0
        SUBGRUPO = 1
        SECAO = 2
    End Enum
    ''' <summary>
    ''' Relaciona sets Sim when option item 7 of CheckedListOpcao is checked and Nao otherwise, and
    ''' passes the value to ObterRelacaoFatura.
    ''' </summary>
    Public Enum Canceladas
        Sim
        Nao
        Todos
    End Enum

    ''' <summary>
    ''' Tells ObterRelacaoFatura which field oBuscar is matched against; Relaciona picks it from the
    ''' checked filter item, and when no filter sets it the variable keeps its default, NCLifor,
    ''' with an empty oBuscar.
    ''' </summary>
    Public Enum oQueBuscar
        NCLifor
        CCLifor
        Doc
        Origem
        Valor
        Status
        CCOi
        CVEND
        NCOI
        OBS
    End Enum
    ''' <summary>
    ''' Relaciona maps cboApenas indexes 0 to 3 onto Venda, Diverso, Transferencia and Devolucao,
    ''' and any other index, including -1, onto Qualquer.
    ''' </summary>
    Public Enum TipoVenda
        Venda
        Diverso
        Transferencia
        Devolucao
        Qualquer
    End Enum

    ''' <summary>
    ''' Drag state shared by the PictureBox1, lblRotulo and SolarBarraMenu mouse handlers; mousex
    ''' and mousey hold the cursor's offset from the form's top-left corner, taken at MouseDown.
    ''' </summary>
    Dim drag As Boolean = False
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Holds the message box currently shown; each use replaces it with a new MetroMessageBox shown
    ''' modally, so its DialogResult can be read right after ShowDialog.
    ''' </summary>
    Dim frmModalGlobal As Form = New Form
    Dim oFormContas As VIew.Cadastros.frmConsultaContaGerencial
    Dim oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Dim oFormGSS As frmConsultaGSS
    Dim oFormCoi As frmCOnsultaCOI
    Dim dtAPagar As System.Data.DataTable = New DataTable
    Dim dtSacado As System.Data.DataTable = New DataTable
    Dim dtCentroDecustos As System.Data.DataTable = New DataTable
    Dim dtContas As System.Data.DataTable = New DataTable
    Dim dv As DataView = New DataView
    ''' <summary>
    ''' Main result table: Relaciona fills it with sale headers or, on the product path, replaces it
    ''' with a copy of dtProdutosX; PreparaImpressao copies its rows into dtVendasX and
    ''' ProcessarRelatorio returns early when it has no rows.
    ''' </summary>
    Dim dtVendas As System.Data.DataTable = New DataTable
    Dim dtVendasClone As System.Data.DataTable = New DataTable
    Dim dtProdutos As System.Data.DataTable = New DataTable
    Dim dtPessoa As System.Data.DataTable = New DataTable
    Dim Filtro As String = String.Empty
    Dim nomeDoRelatorio As String = ""
    ''' <summary>
    ''' tiporpt is the numeric report code frmPrinterVD receives and the one value every branch
    ''' below turns on; qmeses is the month window for the unsold-stock report, 3 until the user
    ''' enters another positive number.
    ''' </summary>
    Dim tiporpt As Byte = 0
    Dim qmeses As Integer = 3
    ''' <summary>
    ''' Product-level filters: Relaciona resets and fills them on each run, and PreparaImpressao
    ''' reads them afterwards to redirect the report code and title.
    ''' </summary>
    Dim oCprod As Integer = 0, oCFOP As Integer = 0, aCST As Integer = 0
    Dim nPRod As String = "", nCFOP As String = ""
    Dim vProd As Double = 0
    Dim refprod As String = ""
    ''' <summary>
    ''' Rebuilt by PreparaImpressao from the company, sales and parameter tables plus at most one
    ''' detail table, then passed to frmPrinterVD.
    ''' </summary>
    Public ds As System.Data.DataSet = New DataSet
    Dim dsTudo As DataSet = New DataSet
    ''' <summary>
    ''' Assigned in frmParametros_Load from the initial date pickers and used for the frmPrinterVD
    ''' title; the local dini in Relaciona shadows this field and leaves it unchanged.
    ''' </summary>
    Public dini As Date, dtfim As Date
    ''' <summary>
    ''' PreparaImpressao recreates dtEmpresa, dtParametros and dtVendasX on each call; dtProdutosX
    ''' starts as Nothing and is filled by Relaciona on the product path.
    ''' </summary>
    Dim dtEmpresa As dsRVendas.dtEmpresaDataTable
    Dim dtParametros As dsRVendas.dtParametrosDataTable
    Dim dtVendasX As dsRVendas.dtVendasDataTable
    Dim dtProdutosX As dsRVendas.dtProdutosVendasDataTable
    ''' <summary>
    ''' Holds the quantity ranking for reports 14 and 15; Relaciona empties it at the start of each
    ''' run and PreparaImpressao adds it to ds instead of dtProdutosX whenever it has rows.
    ''' </summary>
    Dim dtEstepe As DataTable = New DataTable
#Region "Relação de Pessoa"
    ''' <summary>
    ''' Looks up one person by code through ObterRelacaoClientesBo and writes code and name into
    ''' txtFavorecido; a zero code returns at once. The code travels on the Pessoa entity, while new
    ''' empty Cliente, Funcionario and Fornecedor entities are handed to the business object
    ''' alongside it.
    ''' </summary>
    Public Sub RelacaoPessoa(Optional CClifor As Integer = 0)
        If CClifor = 0 Then Exit Sub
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


            ' A Nothing result is turned into ObterRelacaoClientesExceptions so the matching catch
            ' shows its specific text; an empty table is not treated as an error and leaves
            ' txtFavorecido unchanged.
            If dtPessoa Is Nothing Then Throw New ObterRelacaoClientesExceptions
            If dtPessoa.Rows.Count > 0 Then
                ' The code is passed through ZeroFill with width 5 and followed by two spaces and
                ' the name, which is the layout txtFavorecido_KeyDown reads back by taking Val of
                ' the first five characters.
                txtFavorecido.Text = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) + "  " + dtPessoa.Rows(0)("NClifor").ToString
            End If


        Catch ex As AlterarClienteExceptions
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Catch ex As ObterRelacaoClientesExceptions
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." + vbCrLf + "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            ' The business object and entities are released and a collection forced whether or not
            ' the lookup failed, so the next lookup starts from new objects.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region
#Region "Efeito do formulario"
    ''' <summary>
    ''' Traced: Opacity becomes 0, then 0.5, then 1.0, each followed by a refresh and a 2 ms sleep;
    ''' op then reaches 1.5, which ends the loop, so the form finishes fully opaque after three
    ''' frames.
    ''' </summary>
    Public Sub fade_in()
        Dim op As Double = 0 'Declaro uma variável "op" e a deixo com o valor 0
        Do 'Iniciando o meu ciclo
            Opacity = op 'Declaro o Formulario.Opacity com o valor de "op"
            Me.Refresh() 'Atualizo o Formulario
            Threading.Thread.Sleep(2) 'Para a contagem de tempo
            op += 0.5 'A cada loop e adicionado +0.5 no valor da variável "op"
        Loop Until op > 1.1 'Quando o valor da variável op passar de 1.1, encerra o ciclo "Loop"
    End Sub
#End Region
    ''' <summary>
    ''' Configuration table the caller supplies; it is forwarded to each search form and to
    ''' frmPrinterVD, and frmParametros_Load wraps it in the field dv.
    ''' </summary>
    Public dtConfigGeral As System.Data.DataTable
    Dim _ObterRelacaoPessoas As ObterRelacaoClientesBo
    Dim _ObterRelacaoCentroDecustos As ObterRelacaoCentroDeCustosBo
    Dim _ObterRelacaoContas As ObterRelacaoContaGerencialBo
    Dim _ObterRelacaoVendas As ObterRelacaoFaturaBo
    Dim _Pessoa As Pessoa
    Dim _Cliente As Cliente
    Dim _Funcionario As Funcionario
    Dim _Fornecedor As Fornecedor
    ''' <summary>
    ''' Context the caller sets before showing the form; _pathApp, LinhaConexao, usuario and
    ''' DadosEmpresaLogada are forwarded to frmPrinterVD, and LinhaConexao also reaches the
    ''' catalogue query for report 31.
    ''' </summary>
    Public _pathApp As String
    Public LinhaConexao As String
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key_Empresa
    Public permissaoUsuario As DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    Public Shared dt_uninfeEmpresaSelecionada As DataTable = New DataTable

    ''' <summary>
    ''' Ends dragging; the MouseMove handlers of all three controls ignore movement until the next
    ''' MouseDown.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Position comes from the screen cursor rather than from e, so the result does not depend on
    ''' the control, which moves along with the form.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Example: cursor X 500 with Left 300 stores 200, so moving the cursor to 650 places Left at
    ''' 450 and the grab point stays under the pointer.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub lblRotulo_MouseUp(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub lblRotulo_MouseMove(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Same drag logic as PictureBox1, sharing the drag, mousex and mousey fields, so a drag begun
    ''' on one control keeps working over another.
    ''' </summary>
    Private Sub lblRotulo_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' These three handlers are wired to SolarBarraMenu through their Handles clauses despite their
    ''' method names.
    ''' </summary>
    Private Sub SolarPanel1_MouseUp(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(sender As Object, e As MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#Region "Dados do Sacado"
    ''' <summary>
    ''' Loads the person with the given code into dtSacado, or calls the lookup without setting
    ''' IdClifor when the code is not positive. The business objects are built and released exactly
    ''' as in RelacaoPessoa.
    ''' </summary>
    Public Sub DadosDoSacaco(CClifor As Integer)
        Try
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            If Val(CClifor) > 0 Then _Pessoa.IdClifor = CClifor
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtSacado = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            ' Zero rows are raised as ObterRelacaoClientesExceptions with their own text, which
            ' the catch blocks below show; dtSacado keeps the empty table.
            If dtSacado.Rows.Count = 0 Then
                Throw New ObterRelacaoClientesExceptions("Não conseguimos obter do Cliente." + vbCrLf + "Contacte o Suporte e informe o problema.")
            End If
        Catch ex As ObterRelacaoContasAReceberExceptions
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao carregar Pessoa", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub
#End Region

#Region "Processar Abrir a Lista de Pessoas"
    ''' <summary>
    ''' Opens the person search modally with the logged user, company and configuration, then, when
    ''' a positive CClifor comes back, fills txtFavorecido through RelacaoPessoa.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = 0
            ' The wait window is closed before ShowDialog so it doesn't stay over the modal
            ' search; the Finally closes it again in case an exception struck before this line.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            If oFormPessoa.CClifor > 0 Then

                RelacaoPessoa(oFormPessoa.CClifor)
            End If
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region

#Region "Processar Abrir a Lista de Contas Gerenciais"
    ''' <summary>
    ''' Opens frmConsultaContaGerencial modally with cboClass and cboTipo cleared and _bancos False;
    ''' nothing is read back here, so any selection stays in oFormContas.
    ''' </summary>
    Public Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            oFormContas.cboClass.Text = ""
            oFormContas.cboTipo.Text = ""
            oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for frmCOnsultaCOI: context passed in, both combo texts cleared, wait window
    ''' closed, then shown modally; the selection stays in oFormCoi.
    ''' </summary>
    Public Sub ChamaFormOperacaoInterna()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormCoi = New frmCOnsultaCOI
            oFormCoi.dtConfigGeral = dtConfigGeral
            oFormCoi.usuario = usuario
            oFormCoi.DadosEmpresaLogada = DadosEmpresaLogada
            oFormCoi.cboClass.Text = ""
            oFormCoi.cboTipo.Text = ""
            Wait.BLL.Wait.Close()
            oFormCoi.ShowDialog()
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region

#Region "Abre o  formulario GSS"
    ''' <summary>
    ''' Opens frmConsultaGSS for the catalogue named by otipo; the search string is written through
    ''' the type name frmConsultaGSS, not through the oFormGSS instance that is then shown.
    ''' </summary>
    Public Sub ChamaFormPesquisaGSS(otipo As GSS)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormGSS = New frmConsultaGSS
            oFormGSS.dtConfigGeral = dtConfigGeral
            oFormGSS.usuario = usuario
            oFormGSS.DadosEmpresaLogada = DadosEmpresaLogada
            Select Case otipo

                Case GSS.GRUPO
                    frmConsultaGSS.oqueBuscar = "GRUPO"
                Case GSS.SUBGRUPO
                    frmConsultaGSS.oqueBuscar = "SUBGRUPO"
                Case GSS.SECAO
                    frmConsultaGSS.oqueBuscar = "SECAO"
            End Select
            Wait.BLL.Wait.Close()
            oFormGSS.ShowDialog()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Last step of the print sequence: when dtVendas has rows it builds frmPrinterVD from the form
    ''' context, the report name, the optVerS choice, a title, dtConfigGeral, ds and tiporpt, shows
    ''' it without blocking and minimizes this form. An empty dtVendas ends the method with no
    ''' message.
    ''' </summary>
    Public Sub ProcessarRelatorio()
        Dim frm As frmPrinterVD = Nothing
        Try


            If dtVendas.Rows.Count = 0 Then Exit Sub
            ' Index 3 is also stopped in btnImprimir_Click and Relaciona; here the exception lands
            ' in the catch below and is shown as a message.
            If cboFiltrar.SelectedIndex = 3 Then Throw New Exception("Relatório em Contrução.!!!")
            Try
                frm = New frmPrinterVD
            Catch exx As Exception

            End Try
            frm.executavelUninfe = executavelUninfe
            ' The title is "Relatório de Vendas : " followed by dini, a hyphen and dtfim as CStr
            ' formats them; the IIf argument is True when optVerS is checked.
            frm = New frmPrinterVD(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, nomeDoRelatorio, "", nomeDoRelatorio, IIf(optVerS.Checked = True, True, False), "Relatório de Vendas : " & CStr(dini) + "-" + CStr(dtfim), Nothing, dtConfigGeral, dini, dtfim, ds, tiporpt)

            ' ShowInTaskbar keeps this form reachable from the taskbar while it sits minimized
            ' behind the non-modal frmPrinterVD.
            ShowInTaskbar = True
            frm.Show()
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        End Try
    End Sub
    ''' <summary>
    ''' Second step of the print sequence: writes one company row and one parameter row, recomputes
    ''' tiporpt and nomeDoRelatorio from cboAgrupar, the product filters Relaciona left,
    ''' CheckedListOpcao, cboApenas and cboFiltrar, copies dtVendas into dtVendasX for header-based
    ''' codes and rebuilds ds. With no rows in dtVendas it returns before touching ds.
    ''' </summary>
    Public Sub PreparaImpressao()
        Dim dr As DataRow
        Try

            If dtVendas.Rows.Count = 0 Then Exit Sub
            dtEmpresa = New dsRVendas.dtEmpresaDataTable
            dtParametros = New dsRVendas.dtParametrosDataTable
            dtVendasX = New dsRVendas.dtVendasDataTable
            Try

                ' dtProdutosX is kept when it already has rows from Relaciona; it is replaced when
                ' empty or, through the catch, when still Nothing, its state before any
                ' product-path run.
                If dtProdutosX.Rows.Count = 0 Then dtProdutosX = New dsRVendas.dtProdutosVendasDataTable
            Catch ex As Exception
                dtProdutosX = New dsRVendas.dtProdutosVendasDataTable
            End Try
            dr = dtEmpresa.NewRow
            dr("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim
            dr("Fant") = DadosEmpresaLogada.Fant.ToString.Trim
            dr("End") = DadosEmpresaLogada.End.ToString.Trim
            dr("Bair") = DadosEmpresaLogada.Bair.ToString.Trim
            dr("Cid") = DadosEmpresaLogada.Cid.ToString.Trim
            dr("UF") = DadosEmpresaLogada.UF.ToString.Trim
            dr("Cep") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim)
            dr("Fone") = DadosEmpresaLogada.Fone.ToString.Trim
            dr("Email") = DadosEmpresaLogada.email.ToString.Trim


            ' CGC may hold a company or a personal tax id: when ValidaCNPJ accepts the value after
            ' PreparaStringNFe it is formatted as a CNPJ, otherwise as a CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim, True, True)) = True Then
                dr("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim)
            Else
                dr("CGC") = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim)
            End If

            dr("IE") = DadosEmpresaLogada.IE.ToString.Trim
            dtEmpresa.Rows.Add(dr)
            dtEmpresa.AcceptChanges()

            dr = dtParametros.NewRow
            ' The dates are stored as short-date strings taken from the pickers as they stand now,
            ' which for report 31 are the values Relaciona rewrote.
            dr("dtIni") = FormatDateTime(dtIni.Value, DateFormat.ShortDate)
            dr("dtFim") = FormatDateTime(dtFin.Value, DateFormat.ShortDate)
            ' Same table as in Relaciona: indexes 7 and 8 share the "por Produto" title but give
            ' codes 8 and 9, and indexes 9 and 10 append " [Listagem]"; an index outside 0-10
            ' keeps the code Relaciona left.
            Select Case cboAgrupar.SelectedIndex

                Case 0
                    nomeDoRelatorio = "Relatório de Vendas "
                    tiporpt = 0
                Case 1
                    nomeDoRelatorio = "Relatório de Vendas por Emissão "
                    tiporpt = 1
                Case 2
                    nomeDoRelatorio = "Relatório de Vendas por Cliente "
                    tiporpt = 2

                Case 3
                    nomeDoRelatorio = "Relatório de Vendas por Vendedor "
                    tiporpt = 3

                Case 4
                    nomeDoRelatorio = "Relatório de Vendas por Operação Interna "
                    tiporpt = 4
                Case 5
                    nomeDoRelatorio = "Relatório de Vendas por Classificação "
                    tiporpt = 5
                Case 6
                    nomeDoRelatorio = "Relatório de Vendas por Forma de Recebimento "
                    tiporpt = 6
                Case 7
                    nomeDoRelatorio = "Relatório de Vendas por Produto "
                    tiporpt = 8
                Case 8
                    nomeDoRelatorio = "Relatório de Vendas por Produto "
                    tiporpt = 9
                Case 9
                    nomeDoRelatorio = "Relatório de Vendas por CFOP "
                    tiporpt = 10
                    nomeDoRelatorio += " [Listagem]"

                Case 10
                    nomeDoRelatorio = "Relatório de Vendas por CST "
                    tiporpt = 11
                    nomeDoRelatorio += " [Listagem]"

            End Select
            ' A product code or product value filter turns any code except 8, 9 and 10 into the
            ' product listing, code 7. Example: cboAgrupar index 2 (code 2) with product code 15
            ' in the filter becomes code 7 titled "por Produto".
            If tiporpt <> 8 AndAlso tiporpt <> 9 AndAlso tiporpt <> 10 Then
                If oCprod > 0 OrElse vProd > 0 Then
                    nomeDoRelatorio = "Relatório de Vendas por Produto "
                    tiporpt = 7
                End If
            End If
            ' A plain listing, code 0, is redirected further: a CFOP code, CFOP text or product
            ' reference makes it code 10, and a CST code, checked afterwards, wins with code 11
            ' when both are set.
            If tiporpt = 0 Then
                If oCFOP > 0 OrElse nCFOP.Trim <> "" OrElse refprod.Trim <> "" Then
                    nomeDoRelatorio = "Relatório de Vendas por CFOP "
                    tiporpt = 10
                    nomeDoRelatorio += " [Listagem]"

                End If
                If aCST > 0 Then
                    nomeDoRelatorio = "Relatório de Vendas por CST "
                    tiporpt = 11
                    nomeDoRelatorio += " [Listagem]"

                End If

            End If
            ' Options are read from index 1, so item 0, checked by default at load, leaves the
            ' code chosen above; a checked item here overwrites it, and this loop also handles
            ' items 2 and 3, which Relaciona's option loop does not.
            Dim tp%, ms%
            For tp = 1 To CheckedListOpcao.Items.Count - 1
                ms = CheckedListOpcao.GetItemChecked(tp)
                Select Case tp
                    Case 2
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 12
                            nomeDoRelatorio = "Relatório de Clientes que Mais Compram "
                        End If
                    Case 3
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 13
                            nomeDoRelatorio = "Relatório de Vendedores que Mais Vendem "
                        End If
                    Case 4
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 14
                            nomeDoRelatorio = "Relatório de Produtos que Mais Vendem "
                        End If
                    Case 5
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 15
                            nomeDoRelatorio = "Relatório de Produtos que Menos Vendem "
                            ' Item 5 asks for the detailed or reduced layout; a No result from the
                            ' box turns code 15 into 30.
                            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Formato Detalhado ou Reduzido ?", "Você pode escolher entre imprimir com detalhes ou Reduzido ?", 5, 0, "Reduzido", "Detalhes", False, False, "")
                            Me.frmModalGlobal.ShowDialog()
                            Select Case Me.frmModalGlobal.DialogResult
                                Case System.Windows.Forms.DialogResult.No
                                    tiporpt = 30
                            End Select
                        End If
                    Case 7
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 16
                            nomeDoRelatorio = "Relatório de Notas Fiscais CANCELADAS "
                        End If
                    Case 9
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 17
                            nomeDoRelatorio = "Relatório de Notas Fiscais Saída C.F.O.P "
                        End If
                    Case 10
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 18
                            nomeDoRelatorio = "Relatório de Saídas / Clientes "
                        End If
                    Case 11
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 19
                            nomeDoRelatorio = "Relatório de Saídas / Operações Internas "
                        End If
                    Case 12
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 20
                            nomeDoRelatorio = "Relatório de Saídas / Produtos "
                            ' Product output grouped with cboAgrupar index 7 uses code 21 instead
                            ' of 20.
                            If cboAgrupar.SelectedIndex = 7 Then tiporpt = 21
                        End If
                    Case 13
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 22
                            nomeDoRelatorio = "Relatório de Saídas / Serviços "
                        End If
                    Case 14
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 24
                            nomeDoRelatorio = "Relatório de Saídas / Produtos-Clientes "

                        End If
                    Case 15
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 25
                            nomeDoRelatorio = "Relatório de Saídas / Produtos-Monofázicos / tributados "

                        End If
                    Case 16
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 26
                            nomeDoRelatorio = "Relatório de Saídas / Serviços-Clientes "
                        End If
                    Case 17
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 27
                            nomeDoRelatorio = "Relatório de Saídas / Situação Tributária "
                        End If
                    Case 19
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 23
                            nomeDoRelatorio = "Relatório de Saídas por Grupo/SubGrupo e Seção "
                        End If
                    Case 20, 21
                        If CheckedListOpcao.GetItemChecked(tp) Then
                            tiporpt = 31
                            ' qmeses here is the value Relaciona has just read from the user,
                            ' because btnImprimir_Click runs Relaciona first.
                            nomeDoRelatorio = "Produtos em Estoque NÃO VENDIDOS nos ultimos (" & qmeses & ") Meses"

                        End If
                End Select
            Next


            ' The suffixes record the filters in the title. Example: cboAgrupar 2, cboApenas 1 and
            ' cboFiltrar 4 give "Relatório de Vendas por Cliente (Diversos) [NF-e]".
            Select Case cboApenas.SelectedIndex
                Case 1
                    nomeDoRelatorio += "(Diversos)"
                Case 2
                    nomeDoRelatorio += "(Transferências)"
                Case 3
                    nomeDoRelatorio += "(Devoluções)"
                Case Else
                    nomeDoRelatorio += "(Tudo)"
            End Select

            Select Case cboFiltrar.SelectedIndex
                Case 0
                    nomeDoRelatorio += " [Faturadas]"
                Case 1, 2
                    nomeDoRelatorio += " [Pedidos/O.S]"
                Case 3
                    nomeDoRelatorio += " [Orçamentos]"
                Case 4
                    nomeDoRelatorio += " [NF-e]"
                Case 5
                    nomeDoRelatorio += " [NFC-e]"
                Case 6
                    nomeDoRelatorio += " [NFS-e]"
                Case 7
                    nomeDoRelatorio += " [Listagem]"
                Case 8
                    nomeDoRelatorio += " [Pedido de Compras]"
            End Select


            ' dr still refers to the parameter row created before the option loops, so these two
            ' values complete that row before it is added.
            dr("tipo") = tiporpt
            dr("nomeDoRelatorio") = nomeDoRelatorio
            dtParametros.Rows.Add(dr)
            dtParametros.AcceptChanges()
            ' Rows reach dtVendasX only for the codes in this outer list. Of the inner list only
            ' code 12 is also in the outer one, so code 12 gets the top-N copy, codes 0-6, 13, 16,
            ' 18 and 19 get a full copy, and any other code leaves dtVendasX without rows.
            If tiporpt = 0 OrElse tiporpt = 1 OrElse tiporpt = 2 OrElse tiporpt = 3 OrElse tiporpt = 4 OrElse tiporpt = 5 OrElse tiporpt = 6 OrElse tiporpt = 12 OrElse tiporpt = 13 OrElse tiporpt = 16 OrElse tiporpt = 18 OrElse tiporpt = 19 Then
                If tiporpt = 12 OrElse tiporpt = 14 OrElse tiporpt = 15 OrElse tiporpt = 30 OrElse tiporpt = 31 OrElse tiporpt = 20 OrElse tiporpt = 21 OrElse tiporpt = 22 OrElse tiporpt = 23 OrElse tiporpt = 24 Then
                    If tiporpt = 12 Then
                        Dim dv As DataView = New DataView(dtVendas)
                        ' Sorting by VDoc descending makes the copy below take the largest
                        ' documents first. Example: with the default 10 the ten rows with the
                        ' highest VDoc are copied; an answer whose Val is zero or less becomes
                        ' 99999, which copies every row through the Else branch.
                        dv.Sort = "VDoc DESC"
                        dtVendas = dv.ToTable
                        Dim quantosp As Integer = 10
                        Dim frmp As Form = New Form
                        frmp = New Solar.Core.MetroImputBox("Quantos Clientes quer  ", " ANALISAR ? ", "", CStr(quantosp))
                        frmp.ShowDialog()
                        ' The answer is read from the input box's Text; a blank answer keeps 10.
                        If frmp.Text.Trim <> "" Then
                            quantosp = CInt(Val(frmp.Text.Trim))
                        End If
                        If quantosp <= 0 Then quantosp = 99999
                        If quantosp <> 99999 Then
                            Dim idex As Integer = 0
                            For Each linha As DataRow In dtVendas.Rows
                                dr = dtVendasX.NewRow
                                dr("CClifor") = linha("CCLifor").ToString.Trim
                                dr("NClifor") = linha("NClifor").ToString.Trim
                                dr("DEmis") = linha("DEmis").ToString.Trim
                                dr("DOc") = linha("DOc").ToString.Trim
                                dr("CVend") = linha("CVend").ToString.Trim
                                dr("NVEnd") = linha("NVEnd").ToString.Trim
                                dr("CCoi") = linha("CCoi").ToString.Trim
                                dr("NCOI") = linha("NCOI").ToString.Trim
                                dr("CCFOP") = 0
                                dr("NCFOP") = ""
                                dr("vDoc") = linha("vDoc").ToString.Trim
                                dr("Class") = linha("Class").ToString.Trim
                                dr("TRcbto") = linha("TRcbto").ToString.Trim
                                dtVendasX.Rows.Add(dr)
                                dtVendasX.AcceptChanges()

                                idex += 1
                                ' idex counts copied rows and the loop stops once it reaches
                                ' quantosp.
                                If idex >= quantosp Then
                                    Exit For
                                End If

                            Next

                        Else


                            For Each linha As DataRow In dtVendas.Rows

                                dr = dtVendasX.NewRow
                                dr("CClifor") = linha("CCLifor").ToString.Trim
                                dr("NClifor") = linha("NClifor").ToString.Trim
                                dr("DEmis") = linha("DEmis").ToString.Trim
                                dr("DOc") = linha("DOc").ToString.Trim
                                dr("CVend") = linha("CVend").ToString.Trim
                                dr("NVEnd") = linha("NVEnd").ToString.Trim
                                dr("CCoi") = linha("CCoi").ToString.Trim
                                dr("NCOI") = linha("NCOI").ToString.Trim
                                dr("CCFOP") = 0
                                dr("NCFOP") = ""
                                dr("vDoc") = linha("vDoc").ToString.Trim
                                dr("Class") = linha("Class").ToString.Trim
                                dr("TRcbto") = linha("TRcbto").ToString.Trim
                                dtVendasX.Rows.Add(dr)
                                dtVendasX.AcceptChanges()

                            Next
                        End If
                    End If
                Else
                    For Each linha As DataRow In dtVendas.Rows

                        dr = dtVendasX.NewRow
                        dr("CClifor") = linha("CCLifor").ToString.Trim
                        dr("NClifor") = linha("NClifor").ToString.Trim
                        dr("DEmis") = linha("DEmis").ToString.Trim
                        dr("DOc") = linha("DOc").ToString.Trim
                        dr("CVend") = linha("CVend").ToString.Trim
                        dr("NVEnd") = linha("NVEnd").ToString.Trim
                        dr("CCoi") = linha("CCoi").ToString.Trim
                        dr("NCOI") = linha("NCOI").ToString.Trim
                        dr("CCFOP") = 0
                        dr("NCFOP") = ""
                        dr("vDoc") = linha("vDoc").ToString.Trim
                        dr("Class") = linha("Class").ToString.Trim
                        dr("TRcbto") = linha("TRcbto").ToString.Trim
                        dtVendasX.Rows.Add(dr)
                        dtVendasX.AcceptChanges()

                    Next
                End If
            End If
            ' ds is rebuilt from scratch: the company, sales and parameter tables first, then at
            ' most one detail table.
            ds = Nothing
            ds = New DataSet
            Wait.BLL.Wait.Close()
            ds.Tables.Add(dtEmpresa)
            ds.Tables.Add(dtVendasX)
            ds.Tables.Add(dtParametros)
            ' The ranking in dtEstepe takes precedence over the product lines in dtProdutosX; with
            ' neither holding rows no detail table is added.
            If dtEstepe.Rows.Count = 0 Then
                If dtProdutosX.Rows.Count > 0 Then
                    ds.Tables.Add(dtProdutosX)
                End If
            Else
                If dtEstepe.Rows.Count > 0 Then
                    ds.Tables.Add(dtEstepe)
                End If
            End If
            ds.AcceptChanges()
        Catch ex As Exception
            Wait.BLL.Wait.Close()
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' First step of the print sequence and the only one of the three that queries data. It reads
    ''' the controls, sets tiporpt and the product filter fields, then either fetches sale headers
    ''' into dtVendas or, when a product filter or a product-based code is in play, fetches document
    ''' lines, joins each to its sale header in dtProdutosX and copies that into dtVendas. Reports
    ''' 14 and 15 also rank products in dtEstepe; report 31 lists catalogue products without sales
    ''' in the window.
    ''' </summary>
    Sub Relaciona()
        Dim prod As DataRow
        Dim oCGru As Integer?
        Dim oCSub As Integer?
        Dim oCSec As Integer?

        Try


            ' This title and code are provisional: the option loop and later overrides may replace
            ' them, and PreparaImpressao recomputes both.
            Select Case cboAgrupar.SelectedIndex

                Case 0
                    nomeDoRelatorio = "Relatório de Vendas "
                    tiporpt = 0
                Case 1
                    nomeDoRelatorio = "Relatório de Vendas por Emissão "
                    tiporpt = 1
                Case 2
                    nomeDoRelatorio = "Relatório de Vendas por Cliente "
                    tiporpt = 2

                Case 3
                    nomeDoRelatorio = "Relatório de Vendas por Vendedor "
                    tiporpt = 3

                Case 4
                    nomeDoRelatorio = "Relatório de Vendas por Operação Interna "
                    tiporpt = 4
                Case 5
                    nomeDoRelatorio = "Relatório de Vendas por Classificação "
                    tiporpt = 5
                Case 6
                    nomeDoRelatorio = "Relatório de Vendas por Forma de Recebimento "
                    tiporpt = 6
                Case 7
                    nomeDoRelatorio = "Relatório de Vendas por Produto "
                    tiporpt = 8
                Case 8
                    nomeDoRelatorio = "Relatório de Vendas por Produto "
                    tiporpt = 9
                Case 9
                    nomeDoRelatorio = "Relatório de Vendas por CFOP "
                    tiporpt = 10
                    nomeDoRelatorio += " [Listagem]"

                Case 10
                    nomeDoRelatorio = "Relatório de Vendas por CST "
                    tiporpt = 11
                    nomeDoRelatorio += " [Listagem]"

            End Select
            ' dtEstepe is emptied at the start of each run so a ranking from an earlier run is not
            ' added to ds; a failure while clearing is ignored and a new table is created anyway
            ' when it doesn't occur.
            Try
                dtEstepe.Clear()
                dtEstepe = Nothing
                dtEstepe = New DataTable
            Catch exa As Exception

            End Try
            Dim o As Integer = 0
            Dim ms As Integer
            Dim isCom As Boolean
            isCom = False
            ' Any checked filter item from index 1 on needs text in txtFavorecido, since each
            ' filter handled below reads its value there; with an empty box the run stops after
            ' the message.
            For o = 1 To CheckedListFiltro.Items.Count - 1
                ms = CheckedListFiltro.GetItemChecked(o)
                If ms = True Then isCom = True
            Next
            If isCom = True Then
                If txtFavorecido.Text.Trim = "" Then
                    Me.frmModalGlobal = New MetroMessageBox("Erro Esperado.", "Quando você escolhe relatórios por parâmetros DEVE existir um parâmetro informado.", 6, 0, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()
                    Exit Sub
                End If
            End If
            Dim oque As Integer = 7
            ' FiltrarFiscal is set for indexes 0, 4 and 5 and reaches ObterDadosDocumento on the
            ' product path; Tipo starts at 9 and only indexes 6 and 7 change it before it is
            ' passed on unchanged.
            oque = cboFiltrar.SelectedIndex
            Dim Tipo As Integer = 9
            Dim AbandonaImpressao As Boolean = False
            Dim FiltrarFiscal As Boolean = False
            Dim oTipo As TipoDoc
            Select Case oque
                Case 0
                    oTipo = TipoDoc.NFeNFCe 'Faturadas
                    FiltrarFiscal = True
                Case 1
                    oTipo = TipoDoc.PedidoEOS
                Case 2
                    oTipo = TipoDoc.ORCAMENTO
                Case 3
                    AbandonaImpressao = True
                    Throw New Exception("Relatório em Contrução.!!!")
                Case 4
                    oTipo = TipoDoc.NFe
                    FiltrarFiscal = True
                Case 5
                    oTipo = TipoDoc.NFCe
                    FiltrarFiscal = True
                Case 6 'NFS-e
                    oTipo = TipoDoc.Ambos
                    Tipo = 1
                Case 7 'Qualquer
                    oTipo = TipoDoc.Ambos
                    Tipo = 0
                Case 8
                    oTipo = TipoDoc.Requisição
                Case 9
                    oTipo = TipoDoc.PCompra
            End Select

            ' Index 8 also forces report 19 with a requisitions title here; PreparaImpressao does
            ' not repeat this override, so its own code for index 8 comes from cboAgrupar and the
            ' options.
            If cboFiltrar.SelectedIndex = 8 Then
                oTipo = TipoDoc.Requisição
                tiporpt = 19
                nomeDoRelatorio = "Relatório de Requisições / Operações Internas "
            End If

            Dim nOrderBy As String = ""
            Dim nOrderByProd As String = ""
            ' Indexes 0-5 and 12 set the header ordering in nOrderBy, and 6-11 set the line
            ' ordering in nOrderByProd while leaving nOrderBy empty; both strings are passed
            ' unchanged to ObterRelacaoFatura or ObterDadosDocumento.
            Select Case cboOrdenar.SelectedIndex
                Case 0
                    nOrderBy = "DEmis" 'Emissão
                Case 1
                    nOrderBy = "Venda.NCLifor"
                Case 2
                    nOrderBy = "NVend"
                Case 3
                    nOrderBy = "COI.NCoi"
                Case 4
                    nOrderBy = "COI.Class"
                Case 5
                    nOrderBy = "vDoc"
                Case 6
                    nOrderByProd = "es_produto.Cprod"
                Case 7
                    nOrderByProd = "es_produto.ref"
                Case 8
                    nOrderByProd = "es_produto.cst"
                Case 9
                    nOrderByProd = "es_produto.cCfop"
                Case 10
                    nOrderByProd = "es_produto.nprod"
                Case 11
                    nOrderByProd = "es_produto.vun1"
                Case 12
                    nOrderBy = "Venda.DOC ASC" 'Documento
            End Select

            Dim isCancel As Boolean = False
            Dim xCanceladas As Canceladas
            ' isCancel becomes True when option item 7 is checked, which later selects
            ' Canceladas.Sim for the header query.
            For o = 1 To CheckedListOpcao.Items.Count - 1
                ms = CheckedListOpcao.GetItemChecked(o)
                If o = 7 Then
                    If CheckedListOpcao.GetItemChecked(o) = True Then
                        isCancel = True

                    End If
                End If
            Next
            Dim TipoV As TipoVenda
            Dim ApenasV As Boolean = True
            Select Case cboApenas.SelectedIndex
                Case 0 'Vendas
                    TipoV = TipoVenda.Venda
                Case 1 'Diversos
                    TipoV = TipoVenda.Diverso
                Case 2 'Transferências
                    TipoV = TipoVenda.Transferencia
                Case 3 'Devoluções
                    TipoV = TipoVenda.Devolucao
                Case Else 'Qualquer
                    TipoV = TipoVenda.Qualquer
            End Select
            Dim oBuscar As String = ""

            Dim oBuscarO As oQueBuscar


            Dim oEstabP As String = ""
            ' The product filters are reset before the filter loop so a filter from the previous
            ' print does not carry into this query or into PreparaImpressao's title choice.
            oCprod = 0
            oCFOP = 0
            aCST = 0
            nPRod = ""
            nCFOP = ""
            vProd = 0
            refprod = ""
            Dim coi As Integer = 0
            Dim pessoa As Integer = 0
            ' Codes go through Val, so "00042  NAME" gives 42. Items 11 and 12 search by name
            ' unless the text starts with a positive number, in which case they switch to the code
            ' search: "ABC" under item 12 searches NCLifor, "15" searches CCLifor. Items 4, 6, 7,
            ' 8, 9, 16 and 17 set product filters instead of oBuscar, which sends the run down the
            ' product path.
            For o = 1 To CheckedListFiltro.Items.Count - 1
                ms = CheckedListFiltro.GetItemChecked(o)
                Select Case o
                    Case 2
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oBuscarO = oQueBuscar.CCOi
                            oBuscar = Val(txtFavorecido.Text.Trim)
                            coi = Val(oBuscar)
                        End If
                    Case 3
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oBuscarO = oQueBuscar.CCLifor
                            oBuscar = Val(txtFavorecido.Text.Trim)
                            pessoa = Val(oBuscar)
                            ' A client filter combined with cboAgrupar index 7 becomes report 24,
                            ' ordered by product code.
                            If cboAgrupar.SelectedIndex = 7 Then
                                tiporpt = 24
                                nOrderByProd = "es_produto.Cprod"
                            End If
                        End If
                    Case 4
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oCprod = Val(txtFavorecido.Text.Trim)
                        End If
                    Case 5
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oBuscarO = oQueBuscar.CVEND
                            oBuscar = Val(txtFavorecido.Text.Trim)
                        End If
                    Case 6
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oCFOP = Val(txtFavorecido.Text.Trim)
                        End If
                    Case 7
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            ' The CST text is padded by ZeroFill to width 3 before Val, and
                            ' ObterDadosDocumento later receives the number padded again to three
                            ' characters.
                            aCST = Val(ZeroFill((txtFavorecido.Text.Trim.ToString), 3))
                        End If

                    Case 8
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            nPRod = txtFavorecido.Text.Trim.ToString
                        End If

                    Case 9
                        If CheckedListFiltro.GetItemChecked(o) = True Then

                            nCFOP = txtFavorecido.Text.Trim.ToString
                        End If
                    Case 10
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oBuscarO = oQueBuscar.Doc
                            oBuscar = txtFavorecido.Text.Trim
                        End If
                    Case 11
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oBuscarO = oQueBuscar.NCOI
                            oBuscar = txtFavorecido.Text.Trim
                            If Val(oBuscar) > 0 Then oBuscarO = oQueBuscar.CCOi
                        End If
                    Case 12
                        If CheckedListFiltro.GetItemChecked(o) = True Then

                            oBuscarO = oQueBuscar.NCLifor
                            oBuscar = txtFavorecido.Text.Trim
                            If Val(oBuscar) > 0 Then oBuscarO = oQueBuscar.CCLifor

                        End If
                    Case 13
                        If CheckedListFiltro.GetItemChecked(o) = True Then

                            oEstabP = txtFavorecido.Text.Trim

                        End If
                    Case 14
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oBuscarO = oQueBuscar.OBS
                            oBuscar = txtFavorecido.Text.Trim
                        End If
                    Case 15
                        If CheckedListFiltro.GetItemChecked(o) = True Then
                            oBuscarO = oQueBuscar.Valor
                            oBuscar = isNumero(txtFavorecido.Text.Trim)

                        End If
                    Case 16
                        If CheckedListFiltro.GetItemChecked(o) = True Then

                            vProd = isNumero(txtFavorecido.Text.Trim)

                        End If

                    Case 17
                        If CheckedListFiltro.GetItemChecked(o) = True Then

                            refprod = txtFavorecido.Text.Trim

                        End If
                End Select
            Next

            ' Second option pass, overriding the code chosen from cboAgrupar and the filter loop.
            ' Item 9 also orders lines by CFOP and item 16 forces Ambos with Tipo 1; the titles
            ' set here are replaced by PreparaImpressao.
            For o = 1 To CheckedListOpcao.Items.Count - 1
                ms = CheckedListOpcao.GetItemChecked(o)
                Select Case o

                    Case 4
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 14
                            nomeDoRelatorio = "Relatório de Produtos que Mais Vendem "
                        End If
                    Case 5
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 15
                            nomeDoRelatorio = "Relatório de Produtos que Mais Vendem "
                        End If
                    Case 7
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 16
                            nomeDoRelatorio = "Relatório de Notas Fiscais CANCELADAS "
                        End If
                    Case 9
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 17
                            nomeDoRelatorio = "Relatório de Notas Fiscais Saída C.F.O.P "
                            nOrderByProd = "es_produto.cCfop"
                        End If
                    Case 10
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 18
                            nomeDoRelatorio = "Relatório de Saídas / Clientes "
                        End If
                    Case 11
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 19
                            nomeDoRelatorio = "Relatório de Saídas / Operações Internas "
                        End If
                    Case 12
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 20
                            nomeDoRelatorio = "Relatório de Saídas / Produtos "
                            If cboAgrupar.SelectedIndex = 7 Then tiporpt = 21
                        End If
                    Case 13
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 22
                            nomeDoRelatorio = "Relatório de Saídas / Serviços "
                        End If
                    Case 14
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 24
                            nomeDoRelatorio = "Relatório de Saídas / Produtos-Clientes "

                        End If
                    Case 15
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 25
                            nomeDoRelatorio = "Relatório de Saídas / Produtos-Monofázicos / tributados "

                        End If
                    Case 16
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 26
                            oTipo = TipoDoc.Ambos
                            Tipo = 1
                            nomeDoRelatorio = "Relatório de Saídas / Serviços-Clientes "
                        End If
                    Case 17
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 27
                            nomeDoRelatorio = "Relatório de Saídas / Situação Tributária "
                        End If
                    Case 19
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 23
                            nomeDoRelatorio = "Relatório de Saídas por Grupo/SubGrupo e Seção "
                        End If
                    Case 20, 21
                        If CheckedListOpcao.GetItemChecked(o) = True Then
                            tiporpt = 31
                            nomeDoRelatorio = "Produtos em Estoque NÃO VENDIDOS nos ultimos (" & qmeses & ") Meses - GRUPO/SUBGRUPO e SEÇÃO "

                        End If
                End Select
            Next
            ' Reports 23 and 31 ask for group, subgroup and section codes in turn; a blank answer
            ' leaves that code Nothing, which the rows of report 31 later print as GERAL.
            If tiporpt = 23 OrElse tiporpt = 31 Then
                Dim frmGRUPO As Form = New Form
                frmGRUPO = New Solar.Core.MetroImputBox("Informe qual Grupo  ", " de Estoque ? ", "", "")
                frmGRUPO.ShowDialog()
                If frmGRUPO.Text.Trim <> "" Then
                    oCGru = CInt(Val(frmGRUPO.Text.Trim))
                End If
                Dim frmSUBGRUPO As Form = New Form
                frmSUBGRUPO = New Solar.Core.MetroImputBox("Informe qual SubGrupo  ", " de Estoque ? ", "", "")
                frmSUBGRUPO.ShowDialog()
                If frmSUBGRUPO.Text.Trim <> "" Then
                    oCSub = CInt(Val(frmSUBGRUPO.Text.Trim))
                End If

                Dim frmSECAO As Form = New Form
                frmSECAO = New Solar.Core.MetroImputBox("Informe qual Seção  ", " de Estoque ? ", "", "")
                frmSECAO.ShowDialog()
                If frmSECAO.Text.Trim <> "" Then
                    oCSec = CInt(Val(frmSECAO.Text.Trim))
                End If

            End If

            ' Report 31 asks for the month window with the current qmeses as the default; a blank
            ' answer keeps it, and a result of zero or less falls back to 3 before the title is
            ' rewritten with the final number.
            If tiporpt = 31 Then

                Dim frmGRUPO As Form = New Form
                frmGRUPO = New Solar.Core.MetroImputBox("Quantos meses  ", " ANALISAR ? ", "", CStr(qmeses))
                frmGRUPO.ShowDialog()
                If frmGRUPO.Text.Trim <> "" Then
                    qmeses = CInt(Val(frmGRUPO.Text.Trim))
                End If
                If Val(qmeses) <= 0 Then qmeses = 3
                nomeDoRelatorio = "Produtos em Estoque NÃO VENDIDOS nos ultimos (" & qmeses & ") Meses - GRUPO/SUBGRUPO e SEÇÃO "


            End If

            If isCancel = True Then
                xCanceladas = Canceladas.Sim

            Else
                xCanceladas = Canceladas.Nao
            End If

            ' Sales path: taken only when no product-level filter is set and tiporpt is not a
            ' product-based code. Codes 9, 10 and 11 from cboAgrupar are not in this list, so
            ' without a product filter they still read sale headers.
            If oCprod = 0 AndAlso oCFOP = 0 AndAlso aCST = 0 AndAlso nPRod.Trim = "" AndAlso nCFOP.Trim = "" AndAlso vProd = 0 AndAlso refprod.Trim = "" AndAlso
                Not (tiporpt = 8 OrElse tiporpt = 14 OrElse tiporpt = 15 OrElse tiporpt = 30 OrElse tiporpt = 31 OrElse tiporpt = 17 OrElse tiporpt = 20 OrElse tiporpt = 21 OrElse tiporpt = 22 OrElse tiporpt = 23 OrElse tiporpt = 24 OrElse tiporpt = 25 OrElse tiporpt = 26 OrElse tiporpt = 27) Then

                ' Code 16 forces NF-e and NFC-e with fiscal filtering, whatever cboFiltrar chose.
                If tiporpt = 16 OrElse tiporpt = 17 Then
                    oTipo = TipoDoc.NFeNFCe
                    FiltrarFiscal = True

                End If

                If tiporpt = 18 Then
                    nOrderBy = "VENDA.NCLIFOR"
                End If

                _ObterRelacaoVendas = New ObterRelacaoFaturaBo

                ' Dates are cut to the day by formatting as a short date and parsing back, which
                ' drops the time part the pickers may carry.
                dtVendas = _ObterRelacaoVendas.ObterRelacaoFatura(
                    oTipo,
                    TipoV,
                    xCanceladas,
                    CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate)),
                    CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate)), oEstabP,
                    ObterRelacaoFaturaBo.Convertidas.Sim, oBuscarO,
                    oBuscar, "", Tipo, 0, Nothing, "", 0, "", True, 0, False, nOrderBy)

            Else
                ' Product path: document lines come from ObterDadosDocumento and are then joined
                ' to sale headers or, for report 31, compared with the product catalogue.
                Dim _ObterRelacaoProdutos As ObterDadosDocumentoBo = New ObterDadosDocumentoBo
                Dim xfiltroCoi As String
                xfiltroCoi = ""
                ' Report 22 passes a condition fragment limiting lines to products of Tipo 'S'; it
                ' ends in "and " and is handed over exactly as written.
                If tiporpt = 22 Then xfiltroCoi = "Produto.Tipo='S' and "
                Dim dtPproduto As DataTable = New DataTable
                ' The catalogue query takes plain integers, so missing group codes become 0 for
                ' that call; after the date change they return to Nothing, which
                ' ObterDadosDocumento receives and the stock rows print as GERAL.
                If tiporpt = 31 Then
                    If oCGru Is Nothing Then oCGru = 0
                    If oCSub Is Nothing Then oCSub = 0
                    If oCSec Is Nothing Then oCSec = 0
                    Dim _obterRelacaoProdutos_2 As ObterRelacaoProdutos_2Bo = New ObterRelacaoProdutos_2Bo
                    dtPproduto = _obterRelacaoProdutos_2.ObterRelacaoProdutos(LinhaConexao, "", 0, "", "", "", "", "M", oCGru.Value, oCSub.Value, oCSec.Value, False, "", "", "", Nothing, Nothing, True, 0, "", True, "", False, Nothing, Nothing, 0)
                    _obterRelacaoProdutos_2 = Nothing
                    GC.Collect()

                    ' This local dini shadows the form field of the same name. With qmeses 3 the
                    ' start becomes three months before today, the end picker is briefly set to
                    ' start plus three months and then restored to the end the user chose, so the
                    ' window runs from three months ago to that end.
                    Dim dini As Date = CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate))
                    Dim dtF As Date = CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate))
                    If Me.qmeses > 0 Then
                        dini = CDate(FormatDateTime(DateAdd("m", -Me.qmeses, FormatDateTime(Date.Now, DateFormat.ShortDate)), DateFormat.GeneralDate))
                        dtIni.Value = CDate(FormatDateTime(dini, DateFormat.ShortDate))
                        dtFin.Value = CDate(FormatDateTime(DateAdd("m", Me.qmeses, FormatDateTime(dtIni.Value, DateFormat.ShortDate)), DateFormat.GeneralDate))
                    End If
                    dtIni.Value = CDate(FormatDateTime(dini, DateFormat.ShortDate))
                    dtFin.Value = CDate(FormatDateTime(dtF, DateFormat.ShortDate))

                    If oCGru = 0 Then oCGru = Nothing
                    If oCSub = 0 Then oCSub = Nothing
                    If oCSec = 0 Then oCSec = Nothing

                End If

                dsTudo = _ObterRelacaoProdutos.ObterDadosDocumento(CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate)),
                                                                       CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate)),
                                                                       "", "", "VENDA", "", True, pessoa, True, FiltrarFiscal, 0, "DEmis", True, True,
                oCprod, nOrderByProd, CStr(oCFOP), ZeroFill(Me.aCST.ToString, 3), nPRod, nCFOP, vProd, refprod, xfiltroCoi, oCGru, oCSub, oCSec,
                "", "", "", oTipo, Nothing, "", "", ObterDadosDocumentoBo.TipoVenda.Qualquer, 0)
                ' ES_PRODUTOS holds the document lines used from here on; each row carries Doc,
                ' CClifor and CCOi for the join, plus the product, tax and stock columns copied
                ' below.
                dtProdutos = dsTudo.Tables("ES_PRODUTOS")

                ' Maximum is set to the number of document lines, and each row added below calls
                ' PerformStep once.
                Pb.Visible = True
                Pb.Minimum = 0
                Pb.Value = 0
                Pb.Step = 1
                Pb.Maximum = dtProdutos.Rows.Count
                Pb.DisplayFormat = "{0}% Aguarde... Juntando Informações..."

                If tiporpt <> 31 Then
                    If dtProdutos.Rows.Count > 0 Then
                        ' Headers use the same document kind, sale type, cancellation flag, dates
                        ' and establishment as the lines; the search column is 0 (NCLifor) unless
                        ' a client code was given, while oBuscar keeps whatever the filter loop
                        ' put there.
                        _ObterRelacaoVendas = New ObterRelacaoFaturaBo
                        Try
                            dtProdutosX = New dsRVendas.dtProdutosVendasDataTable
                        Catch ex As Exception

                        End Try

                        dtVendasClone.Clear()
                        dtVendasClone = Nothing
                        dtVendasClone = New DataTable
                        dtVendasClone.Merge(dtProdutosX)
                        Dim oBuscarOr As oQueBuscar = 0
                        If pessoa > 0 Then
                            oBuscarOr = oQueBuscar.CCLifor
                        End If
                        Dim dv As DataView = New DataView
                        dtVendas = _ObterRelacaoVendas.ObterRelacaoFatura(
                            oTipo,
                            TipoV,
                            xCanceladas,
                            CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate)),
                            CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate)), oEstabP,
                            ObterRelacaoFaturaBo.Convertidas.Sim, oBuscarOr,
                            oBuscar, "", Tipo, 0, Nothing, "", 0, "", True, 0, False, nOrderBy)

                        dv = New DataView(dtVendas)
                        ' A line is kept only when a header with the same CCOI, client and
                        ' document exists, so header-level filters such as sale type, cancellation
                        ' or search text also remove lines. Example filter: CCOI = 5 and CCLifor =
                        ' 42 and DOC ='123'.
                        For Each prod In dtProdutos.Rows
                            Dim doc As String = prod("Doc").ToString.Trim
                            Dim cliForX As Integer = prod("CClifor").ToString.Trim
                            Dim coiX As Integer = prod("CCOi").ToString.Trim
                            Filtro = "CCOI = " & coiX & " and CCLifor = " & cliForX & " and DOC ='" & doc & "'"
                            dv.RowFilter = Filtro
                            If dv.Count = 0 Then
                                Continue For
                            Else
                                ' Report 25 keeps a line only when its CSTPIS_P value is one of
                                ' the listed codes; any other value, including an empty one that
                                ' Val reads as 0, skips the line.
                                If tiporpt = 25 Then
                                    Dim st As Integer
                                    st = Val(prod("CSTPIS_P").ToString.Trim)
                                    Select Case st

                                        Case 4, 8, 7, 6, 8, 49, 9, 99

                                        Case Else
                                            Continue For
                                    End Select
                                End If

                                ' Report 26 keeps a line only when its TPMERC is S.
                                If tiporpt = 26 Then
                                    If prod("TPMERC").ToString.Trim <> "S" Then
                                        Continue For
                                    End If
                                End If

                                ' The row mixes header data from the matched header (client,
                                ' seller, operation, total, class, payment) with line data (date,
                                ' document, CFOP, product, tax, stock and group).
                                Dim drp As DataRow = dtProdutosX.NewRow
                                drp("CClifor") = dv(0).Row("CCLifor").ToString.Trim
                                drp("NClifor") = dv(0).Row("NClifor").ToString.Trim
                                drp("DEmis") = prod("DEmis").ToString.Trim
                                drp("DOc") = prod("DOc").ToString.Trim
                                drp("CVend") = dv(0).Row("CVend").ToString.Trim
                                drp("NVEnd") = dv(0).Row("NVEnd").ToString.Trim
                                drp("CCoi") = dv(0).Row("CCoi").ToString.Trim

                                drp("NCOI") = dv(0).Row("NCOI").ToString.Trim
                                drp("CCFOP") = prod("CCFOP").ToString.Trim
                                ' Each kept line with a CFOP code triggers its own
                                ' ObterRelacaoCFOP lookup; an empty code, or a code with no match,
                                ' gets the fixed text instead of a name.
                                If drp("CCFOP").ToString.Trim <> "" Then
                                    Dim _ObterRelacaoCFOP As ObterRelacaoCFOPBo = New ObterRelacaoCFOPBo
                                    Dim dtCFOP As DataTable = New DataTable
                                    dtCFOP = _ObterRelacaoCFOP.ObterRelacaoCFOP(drp("CCFOP").ToString.Trim, "", "")
                                    If dtCFOP.Rows.Count > 0 Then
                                        drp("NCFOP") = dtCFOP.Rows(0)("NCFOP").ToString.Trim
                                    Else
                                        drp("NCFOP") = "SEM CORRESPONDÊNCIA EM SUA BASE DE DADOS"
                                    End If
                                    _ObterRelacaoCFOP = Nothing
                                    dtCFOP.Clear()
                                Else
                                    drp("NCFOP") = "SEM CORRESPONDÊNCIA EM SUA BASE DE DADOS"
                                End If
                                drp("vDoc") = dv(0).Row("vDoc").ToString.Trim
                                drp("Class") = dv(0).Row("Class").ToString.Trim
                                drp("TRcbto") = dv(0).Row("TRcbto").ToString.Trim

                                drp("CProd") = prod("CProd").ToString.Trim
                                drp("Ref") = prod("ref").ToString.Trim
                                drp("LOCAL") = prod("LOCAL").ToString.Trim
                                drp("NProd") = prod("NProd").ToString.Trim
                                drp("vUn1") = prod("vUn1").ToString.Trim
                                drp("vTot") = prod("vTot").ToString.Trim
                                drp("Quant") = prod("Quant").ToString.Trim
                                drp("CST") = prod("CST").ToString.Trim
                                drp("BCICMS") = prod("BCICMS").ToString.Trim
                                drp("VICMS") = prod("VICMS").ToString.Trim
                                drp("AICMS") = prod("AICMS").ToString.Trim
                                drp("NCM") = prod("NCM").ToString.Trim
                                drp("CSTCOFINS") = prod("CSTPIS_P").ToString.Trim
                                drp("CSTPIS") = prod("CSTPIS_P").ToString.Trim
                                ' Non-numeric stock values and group, subgroup or section codes
                                ' become 0 with empty names, so these columns always receive a
                                ' number.
                                If IsNumeric(prod("EST_FISICO")) Then
                                    drp("FISICO") = prod("EST_FISICO").ToString.Trim
                                Else
                                    drp("FISICO") = 0

                                End If

                                If IsNumeric(prod("EST_FISCAL")) Then
                                    drp("FISCAL") = prod("EST_FISCAL").ToString.Trim

                                Else
                                    drp("FISCAL") = 0

                                End If

                                If IsNumeric(prod("CGRU")) Then
                                    drp("CGRU") = prod("CGRU").ToString.Trim
                                    drp("NGRU") = prod("NGRU").ToString.Trim
                                Else
                                    drp("CGRU") = 0
                                    drp("NGRU") = ""
                                End If
                                If IsNumeric(prod("CSUB")) Then
                                    drp("CSUB") = prod("CSUB").ToString.Trim
                                    drp("NSUB") = prod("NSUB").ToString.Trim

                                Else

                                    drp("CSUB") = 0
                                    drp("NSUB") = ""

                                End If


                                If IsNumeric(prod("CSEC")) Then
                                    drp("CSEC") = prod("CSEC").ToString.Trim
                                    drp("NSEC") = prod("NSEC").ToString.Trim

                                Else

                                    drp("CSEC") = 0
                                    drp("NSEC") = ""

                                End If

                                dtProdutosX.Rows.Add(drp)
                                dtProdutosX.AcceptChanges()
                                ' Value is put back to 0 when it equals Maximum, before the step,
                                ' so PerformStep keeps cycling instead of passing Maximum.
                                If Pb.Value = Pb.Maximum Then
                                    Pb.Value = 0
                                End If
                                ' The filter is cleared after each kept line; skipped lines leave
                                ' it set, and the next pass assigns a new filter anyway.
                                dv.RowFilter = ""
                                Pb.PerformStep()
                            End If
                        Next
                        Pb.Value = 0
                        Pb.Visible = False
                        ' When lines survive, dtVendas becomes a copy of dtProdutosX, so the row
                        ' check in ProcessarRelatorio and the copy in PreparaImpressao work on
                        ' line rows; otherwise dtVendas keeps the headers fetched above.
                        If dtProdutosX.Rows.Count > 0 Then
                            dtVendas = dtProdutosX.Clone
                            dtVendas.Merge(dtProdutosX)
                            ' Reports 14 and 15 rank products by total quantity into dtEstepe,
                            ' descending for 14 and ascending for 15, and PreparaImpressao then
                            ' prefers dtEstepe over dtProdutosX.
                            If tiporpt = 14 Then
                                Dim dtp As dsRVendas.dtProdutosVendasDataTable
                                dtp = AgruparDataTable("CProd", "Quant", dtProdutosX)
                                Dim dv1 As DataView = New DataView(dtp)
                                dv1.Sort = "Quant DESC"
                                dtEstepe = dv1.ToTable
                            End If
                            If tiporpt = 15 Then
                                Dim dtp As dsRVendas.dtProdutosVendasDataTable
                                dtp = AgruparDataTable("CProd", "Quant", dtProdutosX)
                                Dim dv1 As DataView = New DataView(dtp)
                                dv1.Sort = "Quant ASC"
                                dtEstepe = dv1.ToTable
                            End If

                        End If

                        _ObterRelacaoProdutos = Nothing

                    End If

                Else
                    Try
                        dtProdutosX = New dsRVendas.dtProdutosVendasDataTable
                    Catch ex As Exception

                    End Try

                    dtVendasClone.Clear()
                    dtVendasClone = Nothing
                    dtVendasClone = New DataTable
                    dtVendasClone.Merge(dtProdutosX)
                    Dim drd As DataView = New DataView(dtProdutos)
                    ' Report 31: each catalogue product is looked up among the window's lines by
                    ' CPROD, and only products with no line get a row, with Quant and FISICO from
                    ' its Fisico stock and blank sale fields. Example: catalogue 10, 11 and 12
                    ' with sales of 11 gives rows for 10 and 12.
                    For Each prod In dtPproduto.Rows
                        Dim Filtrop As String = "CPROD = " & Val(prod("CProd"))
                        drd.RowFilter = Filtrop
                        If drd.Count = 0 Then
                            Dim drp As DataRow = dtProdutosX.NewRow
                            drp("CClifor") = 0
                            drp("NClifor") = ""
                            drp("DEmis") = FormatDateTime(Date.Now, DateFormat.ShortDate)
                            drp("DOc") = ""
                            drp("CVend") = 0
                            drp("NVEnd") = ""
                            drp("CCoi") = 0
                            drp("NCOI") = ""
                            drp("CCFOP") = 0
                            drp("NCFOP") = ""
                            drp("vDoc") = 0
                            drp("Class") = ""
                            drp("TRcbto") = ""

                            drp("CProd") = prod("CProd").ToString.Trim
                            drp("Ref") = prod("Ref").ToString.Trim
                            drp("LOCAL") = prod("LOCAL").ToString.Trim
                            drp("NProd") = prod("NProd").ToString.Trim
                            drp("vUn1") = 0
                            drp("vTot") = 0
                            drp("Quant") = prod("Fisico").ToString.Trim
                            drp("CST") = ""
                            drp("BCICMS") = 0
                            drp("VICMS") = 0
                            drp("AICMS") = 0
                            drp("NCM") = prod("NCM").ToString.Trim
                            drp("CSTCOFINS") = ""
                            drp("CSTPIS") = ""
                            drp("FISICO") = prod("Fisico").ToString.Trim
                            drp("FISCAL") = 0
                            ' A level the user left blank is printed as code 1 named GERAL;
                            ' otherwise the entered code and the product's own name are used.
                            If oCGru Is Nothing Then
                                drp("CGRU") = 1
                                drp("NGRU") = "GERAL"
                            Else

                                drp("CGRU") = oCGru
                                drp("NGRU") = prod("NGRU").ToString.Trim
                            End If
                            If oCSub Is Nothing Then
                                drp("CSUB") = 1
                                drp("NSUB") = "GERAL"
                            Else

                                drp("CSUB") = oCSub
                                drp("NSUB") = prod("NSUB").ToString.Trim
                            End If

                            If oCSec Is Nothing Then
                                drp("CSEC") = 1
                                drp("NSEC") = "GERAL"
                            Else

                                drp("CSEC") = oCSec
                                drp("NSEC") = prod("NSEC").ToString.Trim
                            End If

                            dtProdutosX.Rows.Add(drp)
                            dtProdutosX.AcceptChanges()
                            If Pb.Value = Pb.Maximum Then
                                Pb.Value = 0
                            End If
                            Pb.PerformStep()
                        End If
                        drd.RowFilter = ""
                    Next
                    Pb.Visible = False
                    If dtProdutosX.Rows.Count > 0 Then
                        dtVendas = dtProdutosX.Clone
                        dtVendas.Merge(dtProdutosX)
                        If tiporpt = 14 Then
                            Dim dtp As dsRVendas.dtProdutosVendasDataTable
                            dtp = AgruparDataTable("CProd", "Quant", dtProdutosX)
                            Dim dv1 As DataView = New DataView(dtp)
                            dv1.Sort = "Quant DESC"
                            dtEstepe = dv1.ToTable
                        End If
                        If tiporpt = 15 Then
                            Dim dtp As dsRVendas.dtProdutosVendasDataTable
                            dtp = AgruparDataTable("CProd", "Quant", dtProdutosX)
                            Dim dv1 As DataView = New DataView(dtp)
                            dv1.Sort = "Quant ASC"
                            dtEstepe = dv1.ToTable
                        End If

                    End If

                    _ObterRelacaoProdutos = Nothing

                End If

            End If


        Catch ex As Exception
            ' The counter is reset and hidden before the message so a failed run leaves no partial
            ' count on screen; the Finally repeats the reset for successful runs.
            Pb.Value = 0
            Pb.Visible = False
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

        Finally
            Pb.Value = 0
            Pb.Visible = False
            ' The header business object is released whether the run succeeded or failed.
            _ObterRelacaoVendas = Nothing

        End Try

    End Sub
    ''' <summary>
    ''' Groups the source rows by the distinct values of i_sGroupByColumn and sums
    ''' i_sAggregateColumn per group into a new table shaped like the source. The descriptive fields
    ''' (CProd, NProd, ref, client code padded to five and name) come from the first row whose CProd
    ''' equals the group value, since the row filter is written on CProd, while the sum uses the
    ''' named column in a quoted Compute condition. Example: lines (CProd 7, Quant 2), (7, 3) and
    ''' (9, 1) give two rows, 7 with 5 and 9 with 1.
    ''' </summary>
    Function AgruparDataTable(i_sGroupByColumn As String,
ByVal i_sAggregateColumn As String,
ByVal i_dSourceTable As DataTable
) As dsRVendas.dtProdutosVendasDataTable
        Dim dv As New DataView(i_dSourceTable)
        Dim dt As DataTable =
      dv.ToTable(True, i_sGroupByColumn)
        ' Count holds the sum for each distinct value before it is copied into Quant.
        dt.Columns.Add("Count",
      GetType(Double))
        Dim dds As New dsRVendas.dtProdutosVendasDataTable
        ' The clone gives dds the source's columns and no rows.
        dds = i_dSourceTable.Clone
        Dim Filtrop As String = ""
        For Each dr1 As DataRow In dt.Rows
            Filtrop = "CProd = " & dr1("Cprod")

            dv.RowFilter = Filtrop
            If dv.Count > 0 Then
                Dim drp As DataRow = dds.NewRow
                drp("CProd") = dv(0).Row("CProd").ToString.Trim
                drp("NProd") = dv(0).Row("NProd").ToString.Trim
                drp("ref") = dv(0).Row("ref").ToString.Trim
                dr1("Count") =
                i_dSourceTable.Compute(
                "SUM(" & i_sAggregateColumn &
                ")",
                i_sGroupByColumn & " = '" & dr1(
                i_sGroupByColumn) & "'"
                )
                drp("Quant") = dr1("Count")
                drp("CClifor") = ZeroFill(dv(0).Row("CCLifor").ToString.Trim, 5)
                drp("NClifor") = dv(0).Row("NClifor").ToString.Trim
                dds.Rows.Add(drp)
                dds.AcceptChanges()
            End If
            dv.RowFilter = ""
        Next
        Return dds
    End Function
    ''' <summary>
    ''' Runs on the worker thread started by frmParametros_Load; it constructs a frmPrinterVD there
    ''' and drops it, sharing nothing with the instance ProcessarRelatorio creates.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim frm As frmPrinterVD = New frmPrinterVD

    End Sub

    Private Sub btnDesistir_Click(sender As Object, e As EventArgs) Handles btnDesistir.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs once: the timer switches itself off and moves focus to the start date after the load
    ''' handler has finished.
    ''' </summary>
    Private Sub tm1_Tick(sender As Object, e As EventArgs) Handles tm1.Tick
        tm1.Enabled = False
        dtIni.Focus()

    End Sub

    ''' <summary>
    ''' Runs the three steps in dependency order: Relaciona queries and fills the tables,
    ''' PreparaImpressao builds ds and the title from them, ProcessarRelatorio opens frmPrinterVD;
    ''' cboFiltrar index 3 is stopped before any query.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If cboFiltrar.SelectedIndex = 3 Then
            Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Ops", "Relatório em Contrução !!!", 5, 0, "", "", False, False, "")
            Me.frmModalGlobal.ShowDialog()

            Exit Sub
        End If
        Relaciona()

        PreparaImpressao()
        ProcessarRelatorio()

    End Sub

    ''' <summary>
    ''' Expects usuario, DadosEmpresaLogada and dtConfigGeral to be set before the form is shown;
    ''' usuario is read without a check, while a failure building the version label falls back to
    ''' the text without the company.
    ''' </summary>
    Private Sub frmParametros_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CheckForIllegalCrossThreadCalls = False

        Me.BackgroundWorker1.RunWorkerAsync()
        lblUsuario.Text += usuario.NUsuario.ToString

        Try
            Dim _version = My.Application.Info.Version
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant

            _version = Nothing
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Try
        fade_in()
        dv = New DataView(dtConfigGeral)

        ' Defaults: any document (index 7), plain listing, ordered by issue date, sales only, over
        ' the current month from its first to its last day.
        cboFiltrar.SelectedIndex = 7 'Qualquer
        cboAgrupar.SelectedIndex = 0 'Listagem
        cboOrdenar.SelectedIndex = 0 'Emissão
        cboApenas.SelectedIndex = 0 'Vendas

        dtIni.Value = FormatDateTime(CDate(PrimeiroDiaMes(Date.Now)), DateFormat.ShortDate)
        dtFin.Value = FormatDateTime(UltimoDiaMes(Date.Now), DateFormat.ShortDate)

        Timer1.Enabled = True

        ' dini and dtfim capture the initial range for the frmPrinterVD title; later changes to
        ' the pickers do not update them.
        dtfim = CDate(FormatDateTime(dtFin.Value, DateFormat.ShortDate))
        dini = CDate(FormatDateTime(dtIni.Value, DateFormat.ShortDate))
        Dim i As Integer
        ' Item 0 of each list ends checked, and the loops in Relaciona and PreparaImpressao skip
        ' it by starting at index 1, so it stands for no filter and no option.
        For i = 0 To CheckedListFiltro.Items.Count - 1
            CheckedListFiltro.SetItemCheckState(i, CheckState.Unchecked)
        Next
        For i = 0 To CheckedListFiltro.Items.Count - 1
            CheckedListFiltro.SetItemCheckState(i, CheckState.Unchecked)
        Next
        CheckedListFiltro.SetItemCheckState(0, CheckState.Checked)
        CheckedListOpcao.SetItemCheckState(0, CheckState.Checked)
        tm1.Enabled = True
    End Sub

    ''' <summary>
    ''' Keeps the filter list to one choice: each item other than the selected one is unchecked, and
    ''' so is any item whose text contains "...", even when selected. Focus then moves to
    ''' txtFavorecido with its text selected, ready for the value the chosen filter reads.
    ''' </summary>
    Private Sub CheckedListFiltro_Click(sender As Object, e As EventArgs) Handles CheckedListFiltro.Click
        Dim sel As Integer = CheckedListFiltro.SelectedIndex
        Dim i As Integer
        For i = 0 To CheckedListFiltro.Items.Count - 1
            If CheckedListFiltro.Items(i).ToString.Contains("...") Then

                CheckedListFiltro.SetItemCheckState(i, CheckState.Unchecked)
            End If
            If i <> sel Then

                CheckedListFiltro.SetItemCheckState(i, CheckState.Unchecked)
            End If
        Next
        txtFavorecido.Focus()
        txtFavorecido.SelectAll()
    End Sub

    ''' <summary>
    ''' Same single-choice rule for the option list, without moving focus.
    ''' </summary>
    Private Sub CheckedListOpcao_Click(sender As Object, e As EventArgs) Handles CheckedListOpcao.Click
        Dim sel As Integer = CheckedListOpcao.SelectedIndex
        Dim i As Integer
        For i = 0 To CheckedListOpcao.Items.Count - 1
            If CheckedListOpcao.Items(i).ToString.Contains("...") Then

                CheckedListOpcao.SetItemCheckState(i, CheckState.Unchecked)
            End If
            If i <> sel Then

                CheckedListOpcao.SetItemCheckState(i, CheckState.Unchecked)
            End If
        Next
    End Sub

    Private Sub NsControlButton1_Click(sender As Object, e As EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub txtFavorecido_TextChanged(sender As Object, e As EventArgs) Handles txtFavorecido.TextChanged

    End Sub

    Private Sub NsControlButton2_Click(sender As Object, e As EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Enter with filter item 3 checked resolves a person: a positive number in the first five
    ''' characters fills the box through RelacaoPessoa, otherwise the person search opens. Example:
    ''' "00042  NAME" loads person 42, while "NAME" opens the search.
    ''' </summary>
    Private Sub txtFavorecido_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFavorecido.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim isCom As Boolean
            isCom = False
            Dim o As Integer
            For o = 1 To CheckedListFiltro.Items.Count - 1
                Select Case o

                    Case 3
                        If CheckedListFiltro.GetItemChecked(o) Then isCom = True

                End Select
            Next
            Dim cclifor As Integer = 0
            If isCom = True Then
                Try
                    If Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5)) > 0 Then
                        cclifor = Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5))
                        RelacaoPessoa(cclifor)
                    Else
                        If Val(ExtencaoSolar.Left(txtFavorecido.Text.Trim, 5)) = 0 Then
                            ChamaFormPesquisaPessoa()
                        End If
                    End If
                Catch ex As Exception
                    Me.frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
                    Me.frmModalGlobal.ShowDialog()

                End Try
            End If
        End If

    End Sub

End Class
