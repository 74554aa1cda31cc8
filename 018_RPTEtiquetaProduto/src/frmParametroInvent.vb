' Collects filters and options for a stock inventory report, fills its typed tables and opens
' frmPrinterInvent to print them. btnImprimir stores the FISCAL or FISICO column name in qEstoque
' and calls relaciona. relaciona can roll stock back to the date in dtIni using sales and purchase
' items loaded by CarregaProdutosparaInventário, then loads the filtered products with
' CarregarProdutos. It also reads the accountant's code, CRC and CPF from dtConfigGeral, asking
' for and saving any missing value. The group, subgroup and section boxes hold a five-character
' code and a name, filled by DadodoGSS or the ChamaFormPesquisaGSS picker.
Imports Extencoes_Solar.Solar.Extencao
Imports Extencoes_Solar.Solar.Extencao.ExtencaoSolar

Public Class frmParametroInvent

#Region "Variáveis Form"
    ''' <summary>
    ''' True between a mouse-down and a mouse-up on the title picture, label or menu bar; while it
    ''' is set, mouse moves drag the whole form.
    ''' </summary>
    Private drag As Boolean = False
    ''' <summary>
    ''' Cursor offset from the form's left and top edges, taken at mouse-down, so the form keeps the
    ''' same grip point while it is dragged.
    ''' </summary>
    Private mousex As Integer
    Private mousey As Integer
    ''' <summary>
    ''' One holder reused for every message box this form shows; each new message replaces the
    ''' previous instance.
    ''' </summary>
    Private frmModalGlobal As New Form
    Private oFormPessoa As VIew.Cadastros.frmConsultaPessoas
    Private oFrmGGS As VIew.Cadastros.frmConsultaGSS

#End Region

#Region "Variaveis Globais"
    ''' <summary>
    ''' Person code picked in ChamaFormPesquisaPessoa; it keeps its last value when the picker
    ''' returns no code, and relaciona reads it to load the accountant.
    ''' </summary>
    Private oCCLifor As Integer = 0
    ''' <summary>
    ''' Row filter of the form 'CProd = n', applied in turn to the sales and purchase item views for
    ''' each product in relaciona.
    ''' </summary>
    Private filtroOut As String = ""
    ''' <summary>
    ''' Name of the stock column that relaciona reads as the starting quantity, FISCAL or FISICO.
    ''' btnImprimir sets it just before relaciona runs, and the other name becomes the comparison
    ''' column.
    ''' </summary>
    Private qEstoque As String = ""
    ''' <summary>
    ''' Scratch view over dtConfigGeral, rebuilt with a CHAVE filter for each configuration row that
    ''' is read.
    ''' </summary>
    Dim dv As New DataView
    ''' <summary>
    ''' Chooses which catalogue level a lookup targets; the same value picks the search mode, the
    ''' result columns and the target text box.
    ''' </summary>
    Public Enum GSS
        GRUPO
        SUBGRUPO
        SECAO
    End Enum

    ''' <summary>
    ''' Purchase entries dated after dtIni, one row per document; each row's CClifor and DOC are
    ''' used to fetch that document's items.
    ''' </summary>
    Dim dtEntradasInvent As New DataTable
    ''' <summary>
    ''' Collects the purchase-document items merged from every entry; its view supplies the
    ''' quantities subtracted from stock.
    ''' </summary>
    Dim dtProdutosESCInvent As New DataTable
    Dim dtProdutos As New DataTable
    Dim dtPessoa As New DataTable
    ''' <summary>
    ''' Typed report tables, created again at each relaciona run. A DataTable can belong to only one
    ''' DataSet, and all four are added to ds at the end.
    ''' </summary>
    Dim dtEmpresa As dsDadosI.dtEmpresaDataTable
    Dim dtParametros As dsDadosI.dtParametrosDataTable
    Dim dtProdutosInvent As dsDadosI.dtProdutosDataTable
    Dim dtContador As dsDadosI.dtContadorDataTable
    ''' <summary>
    ''' View over sales items dated after dtIni; its quantities are added back to stock.
    ''' </summary>
    Dim dvProdutosESVInvent As New DataView
    Dim dvProdutosESCInvent As New DataView
    Dim dvProdutos As New DataView
    Dim ds As New DataSet
    Dim dsGenericInventario As New DataSet
    ''' <summary>
    ''' Business objects created when a method needs them and set to Nothing in that method's
    ''' Finally.
    ''' </summary>
    Dim _ObterEntradas As Compras.BLL.ObterRelacaoComprasBo
    Dim _ObterPessoaDocumento As Vendas.BLL.ObterDadosDocumentoBo
    Dim _ObterRelacaoProdutos As Cadastro.BLL.ObterRelacaoProdutos_2Bo
    Dim _ObterRelacaoPessoas As Cadastro.BLL.ObterRelacaoClientesBo
    Dim _ObterRelacaoGSS As Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoBo
    Dim Filtro As String = String.Empty
    ''' <summary>
    ''' Filter entities filled by DadosPessoaRapido and DadodoGSS and handed to the matching
    ''' business object.
    ''' </summary>
    Dim _Pessoa As Key.Entidades.Pessoa
    Dim _Cliente As Key.Entidades.Cliente
    Dim _Funcionario As Key.Entidades.Funcionario
    Dim _Fornecedor As Key.Entidades.Fornecedor
    Dim _GRUSUBSEC As Key.Entidades.GRUSUBSEC
    ''' <summary>
    ''' The caller must set this before the form loads. relaciona reads its rows with CHAVE 68, 69
    ''' and 72, and replaces it with a freshly loaded table after saving any of them.
    ''' </summary>
    Public dtConfigGeral As DataTable
    Public _pathApp As String
    Public LinhaConexao As String
    ''' <summary>
    ''' Load reads usuario.NUsuario, so this must be set before the form is shown; relaciona also
    ''' reads DadosEmpresaLogada for the company row.
    ''' </summary>
    Public usuario As Loguin.Entidades.Key_Usuario
    Public DadosEmpresaLogada As Key.Entidades.Key_Empresa
    Public permissaoUsuario As DataTable
    Public Shared dt_uninfeEmpresaSelecionada As New DataTable
    Public executavelUninfe As String
    Public pastaUninfedaEmpresaSelecionada As String
    ''' <summary>
    ''' Opens the group/subgroup/section search dialog. When the dialog returns a positive code, it
    ''' writes ZeroFill(code, 5), two spaces and the name into the box for the requested level, then
    ''' selects and focuses that box.
    ''' </summary>
    Public Sub ChamaFormPesquisaGSS(ByVal otipo As GSS)
        Try
            ' The wait window is closed before ShowDialog so the picker opens without it, and
            ' again in Finally so it also closes if building the dialog throws.
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFrmGGS = New VIew.Cadastros.frmConsultaGSS
            oFrmGGS.dtConfigGeral = dtConfigGeral
            oFrmGGS.usuario = usuario
            oFrmGGS.DadosEmpresaLogada = DadosEmpresaLogada

            Select Case otipo
                Case frmParametroInvent.GSS.GRUPO
                    ' oqueBuscar is a Shared member of the dialog class, so it is set on the type
                    ' rather than on oFrmGGS. The result also comes back through the Shared _idGSS
                    ' and _nomeGSS.
                    VIew.Cadastros.frmConsultaGSS.oqueBuscar = "GRUPO"
                Case frmParametroInvent.GSS.SUBGRUPO
                    VIew.Cadastros.frmConsultaGSS.oqueBuscar = "SUBGRUPO"
                Case frmParametroInvent.GSS.SECAO
                    VIew.Cadastros.frmConsultaGSS.oqueBuscar = "SECAO"
            End Select

            Wait.BLL.Wait.Close()
            oFrmGGS.ShowDialog()
            ' Val turns the returned code into a number; zero or non-numeric text leaves the boxes
            ' unchanged.
            If Val(VIew.Cadastros.frmConsultaGSS._idGSS) > 0 Then
                Select Case otipo
                    Case frmParametroInvent.GSS.GRUPO
                        ' CarregarProdutos and the KeyDown handlers later read the first five
                        ' characters of this text back as the code, so the padded width of 5 must
                        ' stay in step with them.
                        txtCGru.Text = ZeroFill(VIew.Cadastros.frmConsultaGSS._idGSS.ToString(), 5) + "  " + VIew.Cadastros.frmConsultaGSS._nomeGSS.ToString()
                        txtCGru.SelectAll()
                        txtCGru.Focus()
                    Case frmParametroInvent.GSS.SECAO
                        txtCSec.Text = ZeroFill(VIew.Cadastros.frmConsultaGSS._idGSS.ToString(), 5) + "  " + VIew.Cadastros.frmConsultaGSS._nomeGSS.ToString()
                        txtCSec.SelectAll()
                        txtCSec.Focus()
                    Case frmParametroInvent.GSS.SUBGRUPO
                        txtCSub.Text = ZeroFill(VIew.Cadastros.frmConsultaGSS._idGSS.ToString(), 5) + "  " + VIew.Cadastros.frmConsultaGSS._nomeGSS.ToString()
                        txtCSub.SelectAll()
                        txtCSub.Focus()
                End Select
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up one group, subgroup or section by id and writes its code and name into the matching
    ''' box. An empty or missing result raises the business exception, which is shown as a message
    ''' asking the user to contact support.
    ''' </summary>
    Public Sub DadodoGSS(ByVal bytOque As GSS, ByVal idGSS As Integer)
        Try
            Dim pStr As String
            Dim bytGSSec As Integer
            Dim strCodigo As String
            Dim strNome As String
            Dim strLabelOq As String
            ' Picks the result column names for the level: CGRU/NGRU, CSUB/NSUB or CSEC/NSEC. Any
            ' value other than GRUPO or SUBGRUPO is treated as a section.
            If bytOque = GSS.GRUPO Then
                pStr = " do GRUPO selecionado "
                bytGSSec = 0
                strLabelOq = "Grupo Código :"
                strCodigo = "CGRU"
                strNome = "NGRU"
            ElseIf bytOque = GSS.SUBGRUPO Then
                pStr = " do SUBGRUPO selecionado"
                bytGSSec = 1
                strLabelOq = "SubGrupo Código :"
                strCodigo = "CSUB"
                strNome = "NSUB"
            Else
                pStr = " da SEÇÃO selecionada"
                bytGSSec = 2
                strLabelOq = "Seção Código :"
                strCodigo = "CSEC"
                strNome = "NSEC"
            End If

            _ObterRelacaoGSS = New Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoBo()
            Dim dtTable As New DataTable
            _GRUSUBSEC = New Key.Entidades.GRUSUBSEC
            ' Only the id is set as the filter; nOme is left empty.
            _GRUSUBSEC.Id = idGSS
            _GRUSUBSEC.nOme = ""
            _ObterRelacaoGSS._GRUSUBSEC = _GRUSUBSEC
            dtTable = _ObterRelacaoGSS.ObterRelacaoGrupoSubGrupoSecao(bytOque)
            If dtTable Is Nothing OrElse dtTable.Rows.Count = 0 Then
                Throw New Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoExceptions()
            Else
                Select Case bytOque
                    Case frmParametroInvent.GSS.GRUPO
                        txtCGru.Text = ZeroFill(dtTable.Rows(0)(strCodigo).ToString(), 5) + "  " + dtTable.Rows(0)(strNome).ToString()
                    Case frmParametroInvent.GSS.SUBGRUPO
                        txtCSub.Text = ZeroFill(dtTable.Rows(0)(strCodigo).ToString(), 5) + "  " + dtTable.Rows(0)(strNome).ToString()
                    Case frmParametroInvent.GSS.SECAO
                        txtCSec.Text = ZeroFill(dtTable.Rows(0)(strCodigo).ToString(), 5) + "  " + dtTable.Rows(0)(strNome).ToString()
                End Select

            End If

        Catch ex As Cadastro.BLL.ObterRelacaoGrupoSubGrupoSecaoExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Cadastros", "Ocorreu um problema ao tentar coletar os registros dos cadastros de Grupo/SubGrupo e Seção em sua base de dados." & vbNewLine & _
                    "Informe o problema ao Suporte.", Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Releases the business object whether or not the lookup succeeded.
            _ObterRelacaoGSS = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Raises Opacity from 0 in steps of 0.5, with a repaint and a 2 ms pause each time. The values
    ''' 0, 0.5 and 1.0 are shown; then 1.5 passes 1.1 and the loop stops, so the form ends fully
    ''' opaque after three steps.
    ''' </summary>
    Public Sub fade_in()
        Dim opacidade As Double = 0 'Initialize variable to hold opacity value
        Do
            Me.Opacity = opacidade 'Set opacity 
            Me.Refresh() 'Refresh form so the fade in shows correctly 
            System.Threading.Thread.Sleep(2) 'Pause for 2 milliseconds - changing this speeds up or slows down the process 
            opacidade = opacidade + 0.5 'Increment opacity by 50% 
        Loop While opacidade <= 1.1

    End Sub

    ''' <summary>
    ''' Loads the people matching the given filters into dtPessoa. Only a non-zero code and
    ''' non-blank name, trade name, CNPJ and IE are copied into the filter entities; blank ones stay
    ''' unset. On an exception dtPessoa keeps what it held before the call, and relaciona then tests
    ''' its row count.
    ''' </summary>
    Public Sub DadosPessoaRapido(Optional ByVal CClifor As Integer = 0, _
                                 Optional ByVal NPessoa As String = "", Optional ByVal nFant As String = "", _
                                 Optional ByVal sCNPJ As String = "", Optional ByVal mIE As String = "")
        Try
            _ObterRelacaoPessoas = New Cadastro.BLL.ObterRelacaoClientesBo

            _Pessoa = New Key.Entidades.Pessoa
            _Cliente = New Key.Entidades.Cliente
            _Funcionario = New Key.Entidades.Funcionario
            _Fornecedor = New Key.Entidades.Fornecedor

            If CClifor > 0 Then _Pessoa.IdClifor = CClifor
            If NPessoa.Trim <> "" Then _Pessoa.NCliFor = NPessoa
            If nFant.Trim <> "" Then _Pessoa.Fant = nFant
            ' CNPJ and IE are trimmed before they are stored; the two names are stored as given.
            If sCNPJ.Trim <> "" Then _Cliente.Cgc = sCNPJ.Trim
            If mIE.Trim <> "" Then _Cliente.IE = mIE.Trim

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor


            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
        Catch ex As Cadastro.BLL.AlterarClienteExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Cadastro.BLL.ObterRelacaoClientesExceptions
            frmModalGlobal = New Solar.Core.MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine & _
                    "Informe o problema ao Suporte.", Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            ' The filter entities and the business object are cleared in every outcome, so these
            ' fields hold values only during a call.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()

        End Try
    End Sub
    Public Sub ChamaFormPesquisaPessoa()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New VIew.Cadastros.frmConsultaPessoas
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            oFormPessoa.bloquarVisaoClientesBloqueados = FiltrosVw.Todos
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()
            If Val(oFormPessoa.CClifor) > 0 Then
                oCCLifor = ZeroFill(oFormPessoa.CClifor.ToString(), 5)
            End If

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the four report tables and opens the print preview. The order matters: the stock
    ''' adjustments must load before the product loop, and the company and accountant rows must
    ''' exist before ds is assembled. Any exception, including the one for an empty report, lands in
    ''' the Catch and shows its message, and Finally hides the progress bar.
    ''' </summary>
    Public Sub relaciona()

        dtEmpresa = New dsDadosI.dtEmpresaDataTable()
        dtParametros = New dsDadosI.dtParametrosDataTable()
        dtProdutosInvent = New dsDadosI.dtProdutosDataTable()
        dtContador = New dsDadosI.dtContadorDataTable()
        ' totPagaDiv makes the omit question in optAmbos mode appear once per run; bytcancelar
        ' keeps the answer for every later row.
        Dim totPagaDiv As Boolean = False
        Dim bytcancelar As Boolean = False

        Try
            Pb.Visible = True
            ' A blank dtIni (CustomFormat ' ') fails IsDate, so no rollback is loaded and stock is
            ' taken as it stands.
            If IsDate(dtIni.Text) Then
                CarregaProdutosparaInventário()
            End If

            ' RadioButton5 orders the product list by reference and, in the loop below, also
            ' switches the row key from CProd to ref.
            CarregarProdutos(Nothing, RadioButton5.Checked)
            Pb.Minimum = 0
            Pb.Value = 0
            Pb.Step = 1

            ' The bar counts products; it wraps back to zero if it reaches its maximum before the
            ' loop ends.
            Pb.Maximum = dtProdutos.Rows.Count
            Pb.DisplayFormat = "{0}% Relacionando Produtos"

            Dim nDr As DataRow
            nDr = dtEmpresa.NewRow
            nDr.Item("NEmpr") = DadosEmpresaLogada.NEmpr.ToString.Trim()
            nDr.Item("Fant") = DadosEmpresaLogada.Fant.ToString.Trim()
            nDr.Item("End") = DadosEmpresaLogada.End.ToString.Trim()
            nDr.Item("Bair") = DadosEmpresaLogada.Bair.ToString.Trim()
            nDr.Item("Cid") = DadosEmpresaLogada.Cid.ToString.Trim()
            nDr.Item("UF") = DadosEmpresaLogada.UF.ToString.Trim()
            nDr.Item("Cep") = FormataCEP(DadosEmpresaLogada.Cep.ToString.Trim())
            nDr.Item("Fone") = DadosEmpresaLogada.Fone.ToString.Trim()
            nDr.Item("Email") = DadosEmpresaLogada.email.ToString.Trim()
            ' The company document is formatted as a CNPJ when it validates as one after
            ' PreparaStringNFe, otherwise as a CPF.
            If ValidaCNPJ(PreparaStringNFe(DadosEmpresaLogada.CGC.ToString.Trim(), True, True)) = True Then
                nDr.Item("CGC") = FormataCNPJ(DadosEmpresaLogada.CGC.ToString.Trim())
            Else
                nDr.Item("CGC") = FormataCPF(DadosEmpresaLogada.CGC.ToString.Trim())
            End If
            nDr.Item("IE") = DadosEmpresaLogada.IE.ToString.Trim()
            dtEmpresa.Rows.Add(nDr)
            dtEmpresa.AcceptChanges()

            ' oi counts failed attempts for each of the three accountant settings; it is reset to
            ' 0 before the CRC and CPF sections.
            Dim oi As Integer = 0
contadorCod:
            Dim Cod2 = 0
            ' The configuration row with CHAVE 68 holds the accountant's person code in Dados; Val
            ' turns blank or non-numeric text into 0.
            Dim Filtro3 = "CHAVE = 68"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = Filtro3
            If dv.Count > 0 Then
                Cod2 = Val(dv(0).Row("Dados").ToString)
            End If
            ' With no stored code, the user is told and asked to pick a person. Once a person is
            ' found, the code is saved as key 68, the table is reloaded and the jump back to
            ' contadorCod reads it again. Once oi exceeds 3 at contadorCod, the code goes to
            ' Prosseguir.
            If Cod2 = 0 Then
                If oi > 3 Then GoTo Prosseguir
PegarContador:
                frmModalGlobal = New Solar.Core.MetroMessageBox("Precisamos do Código do Contador no Cadastrado no Sistema.", "Escolha o Cadastro do Contador." & vbNewLine & _
                "Caso não tenha terá de faze-lo para prosseguir.", Solar.Core.MetroMessageBoxButtons.OkCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                ChamaFormPesquisaPessoa()

                If oCCLifor > 0 Then
                    DadosPessoaRapido(oCCLifor)
                    If dtPessoa.Rows.Count = 0 Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Parece que não escolheu um Contador Cadastrado.", "Vamos tentar NOVAMENTE.", Solar.Core.MetroMessageBoxButtons.OkCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                        oi = oi + 1
                        GoTo PegarContador
                    End If

                Else
                    oi = oi + 1
                    GoTo contadorCod

                End If
                Dim _alterarValorKey_Sys As New Key.BLL.AlterarValorKey_SysBo
                ' Saving and then reloading dtConfigGeral keeps the table in memory in step with
                ' what was stored, so the re-read at contadorCod sees the new value.
                Dim ok As Boolean = _alterarValorKey_Sys.AlterarValorKey_Sys(oCCLifor, "68")
                If Not ok Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim _obterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo
                dtConfigGeral = New DataTable
                dtConfigGeral = _obterValorChaveConfigBo.ObterDadosChave("", "")
                _obterValorChaveConfigBo = Nothing
                _alterarValorKey_Sys = Nothing
                GC.Collect()
                GoTo contadorCod

Prosseguir:
                frmModalGlobal = New Solar.Core.MetroMessageBox("Parece que não tem um Contador Cadastrado.", "NÃO IREMOS prosseguir.", Solar.Core.MetroMessageBoxButtons.OkCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                MyBase.Dispose()
            Else
                DadosPessoaRapido(oCCLifor)
                If dtPessoa.Rows.Count = 0 Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Parece que não escolheu um Contador Cadastrado.", "Vamos tentar NOVAMENTE.", Solar.Core.MetroMessageBoxButtons.OkCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                    oi = oi + 1
                    GoTo PegarContador
                End If

            End If
            ' The accountant row reuses the company column layout: NEmpr and Fant both get the
            ' person's name. CGC holds the formatted CNPJ when one is present, otherwise the
            ' formatted CPF column.
            nDr = dtContador.NewRow
            nDr.Item("NEmpr") = dtPessoa.Rows(0)("NClifor").ToString.Trim()
            nDr.Item("Fant") = dtPessoa.Rows(0)("NClifor").ToString.Trim()
            nDr.Item("End") = dtPessoa.Rows(0)("End").ToString.Trim()
            nDr.Item("Bair") = dtPessoa.Rows(0)("Bair").ToString.Trim()
            nDr.Item("Cid") = dtPessoa.Rows(0)("Cid").ToString.Trim()
            nDr.Item("UF") = dtPessoa.Rows(0)("UF").ToString.Trim()
            nDr.Item("Cep") = FormataCEP(dtPessoa.Rows(0)("CEP").ToString.Trim())
            nDr.Item("Fone") = dtPessoa.Rows(0)("FONE1").ToString.Trim()
            nDr.Item("Email") = dtPessoa.Rows(0)("Email").ToString.Trim()
            nDr.Item("CGC") = If(dtPessoa.Rows(0)("CGC").ToString.Trim() <> "", FormataCNPJ(dtPessoa.Rows(0)("CGC").ToString.Trim()), FormataCPF(dtPessoa.Rows(0)("CPF").ToString.Trim()))
            nDr.Item("IE") = dtPessoa.Rows(0)("IE").ToString.Trim()

            oi = 0
contadorCRC:
            Dim crcString = ""
            ' The row with CHAVE 69 holds the accountant's CRC as free text; only a non-blank
            ' value is accepted.
            Dim Filtro_ = "CHAVE = 69"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = Filtro_
            If dv.Count > 0 Then
                crcString = dv(0).Row("Dados").ToString.Trim
            End If
            If crcString = "" Then
                If oi > 3 Then GoTo ProsseguirCrc
PegarContadorCRC:
                frmModalGlobal = New Solar.Core.MetroMessageBox("Precisamos do Código do CRC Contador no Cadastrado no Sistema.", _
                    "Informe o CRC Contador para prosseguir.", Solar.Core.MetroMessageBoxButtons.OkCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Dim Janela3 As New Form
                ' The input box's Text is read after it closes as the typed value; blank input
                ' counts as a failed attempt and the prompt repeats.
                Janela3 = New Solar.Core.MetroImputBox("Informe o CRC ", " de seu CONTADOR.", "", "")
                Janela3.ShowDialog()
                If Janela3.Text.Trim <> "" Then
                    crcString = Janela3.Text.Trim
                End If

                If crcString = "" Then
                    oi = oi + 1
                    GoTo PegarContadorCRC
                End If


                Dim _alterarValorKey_Sys As New Key.BLL.AlterarValorKey_SysBo
                Dim ok As Boolean = _alterarValorKey_Sys.AlterarValorKey_Sys(crcString, "69")

                If Not ok Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim _obterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo

                dtConfigGeral = New DataTable
                dtConfigGeral = _obterValorChaveConfigBo.ObterDadosChave("", "")
                _obterValorChaveConfigBo = Nothing
                _alterarValorKey_Sys = Nothing
                GC.Collect()
                GoTo contadorCRC

ProsseguirCrc:
                frmModalGlobal = New Solar.Core.MetroMessageBox("Parece que não tem o CRC de seu Contador em mãos.", "NÃO IREMOS prosseguir.", Solar.Core.MetroMessageBoxButtons.OkCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                MyBase.Dispose()

            End If
            ' After a save, crcString holds the value read again from the reloaded dtConfigGeral
            ' rather than the typed text itself.
            nDr.Item("CRC") = crcString

            oi = 0
contadorCPF:
            Dim PegarContadorCPF = ""
            ' The row with CHAVE 72 holds the accountant's CPF. The stored text goes through
            ' PegaNUmerodeumaString and must pass validaCPF, otherwise the user is prompted.
            Dim Filtro3_ = "CHAVE = 72"
            dv = New DataView(dtConfigGeral)
            dv.RowFilter = Filtro3_
            If dv.Count > 0 Then

                PegarContadorCPF = PegaNUmerodeumaString(dv(0).Row("Dados").ToString.Trim)

            End If
            If PegarContadorCPF = "" OrElse Not validaCPF(PegarContadorCPF) Then
                If oi > 3 Then GoTo ProsseguirCPF
PegarContadorCPF:
                frmModalGlobal = New Solar.Core.MetroMessageBox("Precisamos do CPF Contador no Cadastrado no Sistema.", _
                    "Informe o CPF Contador para prosseguir.", Solar.Core.MetroMessageBoxButtons.OkCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
                Dim Janela3 As New Form
                Janela3 = New Solar.Core.MetroImputBox("Informe o CPF ", " de seu CONTADOR.", "", "")
                Janela3.ShowDialog()
                If Janela3.Text.Trim <> "" Then
                    PegarContadorCPF = Janela3.Text.Trim
                End If

                ' A typed CPF is kept only if validaCPF accepts it; otherwise oi grows and the
                ' prompt repeats.
                If PegarContadorCPF = "" OrElse Not validaCPF(PegarContadorCPF) Then
                    oi = oi + 1
                    GoTo PegarContadorCPF
                End If


                Dim _alterarValorKey_Sys As New Key.BLL.AlterarValorKey_SysBo
                Dim ok As Boolean = _alterarValorKey_Sys.AlterarValorKey_Sys(PegarContadorCPF, "72")

                If Not ok Then Throw New Exception("Não conseguimos altear o valor da chave de configuração.")
                Dim _obterValorChaveConfigBo As New Key.BLL.ObterValorChaveConfigBo

                dtConfigGeral = New DataTable
                dtConfigGeral = _obterValorChaveConfigBo.ObterDadosChave("", "")
                _obterValorChaveConfigBo = Nothing
                _alterarValorKey_Sys = Nothing
                GC.Collect()
                GoTo contadorCPF

ProsseguirCPF:
                frmModalGlobal = New Solar.Core.MetroMessageBox("Parece que não tem o CRC de seu Contador em mãos.", "NÃO IREMOS prosseguir.", Solar.Core.MetroMessageBoxButtons.OkCancel, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                MyBase.Dispose()

            End If
            nDr.Item("CPF") = PegarContadorCPF

            ' The accountant row is added only after the name, CRC and CPF columns are filled.
            dtContador.Rows.Add(nDr)
            dtContador.AcceptChanges()

            ' For each product, Final = stock column + quantity sold after dtIni - quantity bought
            ' after dtIni, which rolls the current stock back to the chosen date. For example,
            ' FISCAL 50 with sales of 8 and purchases of 5 gives 50 + 8 - 5 = 53.
            For Each dr As DataRow In dtProdutos.Rows

                Dim eSQuantV As Double = 0
                Dim eSQuantC As Double = 0
                Dim eSQuantI As Double = 0

                ' Val on the product code gives a numeric filter such as 'CProd = 123'; each
                ' view's filter is cleared again after its sum.
                filtroOut = "CProd = " & Val(dr("CProd").ToString.ToUpper)
                dvProdutosESVInvent.RowFilter = filtroOut
                Dim dt As New DataTable
                If dvProdutosESVInvent.Count > 0 Then
                    dt = dvProdutosESVInvent.ToTable
                    ' SUM is computed over a filtered copy of the view, and isNumero turns the
                    ' result text into a number.
                    eSQuantI = isNumero(dt.Compute("SUM(Quant)", Nothing).ToString)
                End If
                dvProdutosESVInvent.RowFilter = ""
                ' dt is cleared before it is reused; if the purchase view has no match, eSQuantC
                ' stays 0.
                dt.Clear()
                dvProdutosESCInvent.RowFilter = filtroOut
                If dvProdutosESCInvent.Count > 0 Then
                    dt = dvProdutosESCInvent.ToTable
                    eSQuantC = isNumero(dt.Compute("SUM(Quant)", Nothing).ToString)
                End If
                dvProdutosESCInvent.RowFilter = ""

                Dim Final As Double = isNumero(dr(qEstoque).ToString)

                Final = Final + eSQuantI
                Final = Final - eSQuantC

                ' dosParaoutro names the opposite stock column, which is reported as outerQuant
                ' for comparison.
                Dim dosParaoutro As String = ""
                If qEstoque.Trim = "FISCAL" Then
                    dosParaoutro = "FISICO"
                Else
                    dosParaoutro = "FISCAL"
                End If

                ' With optAmbos, every type M product is reported whatever its Final is, except
                ' that rows where both Final and the opposite column are zero or less are dropped
                ' when bytcancelar is set. Otherwise only type M products with Final above zero
                ' are reported. Products of other types are not reported in either mode.
                If optAmbos.Checked Then
                    If dr("Tipo").ToString.Trim = "M" Then
                        If Not totPagaDiv Then
                            frmModalGlobal = New Solar.Core.MetroMessageBox("A Escolha é sua.", "Se o resultado para o Estoque Físico e Fiscal forem menor ou iguais a ZERO omitir ?", Solar.Core.MetroMessageBoxButtons.YesNo, Solar.Core.MetroMessageBoxIcon.Error, "SIM OMITIR", "MOSTRAR TAMBÉM", False, False, "")
                            frmModalGlobal.ShowDialog()
                            ' Only the No button sets bytcancelar; Yes leaves it False.
                            Select Case frmModalGlobal.DialogResult
                                Case Windows.Forms.DialogResult.Yes

                                Case Windows.Forms.DialogResult.No
                                    bytcancelar = True

                            End Select
                            totPagaDiv = True
                        End If
                        If bytcancelar Then
                            If Final <= 0 AndAlso isNumero(dr(dosParaoutro).ToString.Trim) <= 0 Then
                                Continue For
                            End If
                        End If
                        ' Jumps into the row-building block so both modes share the same code.
                        GoTo PassarAdiante
                    End If
                Else
                    If Final > 0 AndAlso dr("Tipo").ToString.Trim = "M" Then
PassarAdiante:
                        nDr = dtProdutosInvent.NewRow
                        If RadioButton5.Checked Then
                            nDr.Item("CProd") = 0
                            nDr.Item("ref") = dr("ref").ToString.Trim()
                        Else
                            nDr.Item("CProd") = CInt(dr("CProd").ToString.Trim())
                            nDr.Item("ref") = "WWW"
                        End If
                        nDr.Item("local") = dr("local").ToString.Trim()
                        nDr.Item("NProd") = dr("NProd").ToString.Trim()
                        nDr.Item("UN") = dr("UN").ToString.Trim()

                        If Not optOmitirValor.Checked Then
                            ' The unit value comes from Fabrica when optFabrica is checked, else
                            ' from Venda, formatted to two decimals; with optOmitirValor both the
                            ' unit value and the total are 0.
                            nDr.Item("VUN") = If(optFabrica.Checked, FormatNumber(isNumero(dr("Fabrica").ToString.Trim), 2), FormatNumber(isNumero(dr("Venda").ToString.Trim), 2))
                        Else
                            nDr.Item("VUN") = FormatNumber(0, 2)
                        End If

                        nDr.Item("Quant") = FormatNumber(Final, 2)
                        If Not optOmitirValor.Checked Then
                            ' The total is Final times the formatted unit value; for example, 53
                            ' units at 2.50 give 132.50.
                            nDr.Item("VTot") = FormatNumber(Final * isNumero(nDr.Item("VUN").ToString), 2)
                        Else
                            nDr.Item("VTot") = FormatNumber(0, 2)
                        End If
                        nDr.Item("outerQuant") = FormatNumber(dr(dosParaoutro).ToString.Trim, 2)
                        dtProdutosInvent.Rows.Add(nDr)
                        dtProdutosInvent.AcceptChanges()


                    End If
                End If

                If Pb.Value = Pb.Maximum Then
                    Pb.Value = 0
                End If
                Pb.PerformStep()

            Next
            Pb.Value = 0
            nDr = dtParametros.NewRow
            ' The heading uses the 'up to date' wording only when RadioButton2 is checked and a
            ' date is set; otherwise it shows the current date and time.
            If RadioButton2.Checked Then
                If IsDate(dtIni.Text) Then
                    nDr.Item("periodo") = "INVENTÁRIO DE ESTOQUE ATÉ A DATA : " + FormatDateTime(dtIni.Value, DateFormat.ShortDate)
                Else
                    nDr.Item("periodo") = "INVENTÁRIO EXISTENTE NA DATA : " + FormatDateTime(Now(), DateFormat.GeneralDate).ToUpper
                End If
            Else
                nDr.Item("periodo") = "INVENTÁRIO EXISTENTE NA DATA : " + FormatDateTime(Now(), DateFormat.GeneralDate).ToUpper
            End If

            ' folhaFim holds the number of products loaded, not the number of rows reported.
            nDr.Item("folhaFim") = dtProdutos.Rows.Count
            dtParametros.Rows.Add(nDr)
            dtParametros.AcceptChanges()

            ' An empty report stops here; the Catch shows the message and no preview opens.
            If dtProdutosInvent.Rows.Count = 0 Then
                Throw New Exception("Não Existem produtos para prosseguir.")
            End If
            ds = Nothing
            ds = New DataSet()
            Wait.BLL.Wait.Close()
            ds.Tables.Add(dtEmpresa)
            ds.Tables.Add(dtContador)
            ds.Tables.Add(dtParametros)
            ds.Tables.Add(dtProdutosInvent)
            ds.AcceptChanges()

            ' totalPagina follows optAmbos and folhaInv follows optLocalS; both are passed to the
            ' preview.
            Dim totalPagina As Boolean = False
            If optAmbos.Checked Then totalPagina = True

            Dim folhaInv As Boolean = False
            If optLocalS.Checked Then folhaInv = True

            Dim oPrinter As New frmPrinterInvent
            oPrinter.executavelUninfe = executavelUninfe
            ' The preview receives ds, the current dtConfigGeral (which may have been reloaded
            ' above) and the optVerS flag. It gets ImprimirTermoAberturaEncerramento.Sim only when
            ' dtIni holds a date.
            oPrinter = New frmPrinterInvent(_pathApp, usuario, DadosEmpresaLogada, LinhaConexao, "Inventário de ", _
                                            "(Estoque). ", "Inventário de (Estoque)", IIf(optVerS.Checked = True, True, False), "Inventário de Estoque", Nothing, dtConfigGeral, _
                                            ds, If(IsDate(dtIni.Text), ImprimirTermoAberturaEncerramento.Sim, ImprimirTermoAberturaEncerramento.Nao), totalPagina, folhaInv)
            oPrinter.Show()


            ' The parameter form is minimized once the preview is shown.
            Me.WindowState = FormWindowState.Minimized

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Pb.Value = 0
            Pb.Visible = False
        End Try



    End Sub
    ''' <summary>
    ''' Loads the products into dtProdutos, filtered by the group, subgroup and section codes and by
    ''' both location boxes. Each code is the first five characters of its box, or 0 when blank or
    ''' non-numeric. trazer is passed only when trazerzerado is True; False and Nothing both pass
    ''' Nothing. On an exception dtProdutos keeps its previous contents.
    ''' </summary>
    Public Sub CarregarProdutos(Optional ByVal trazerzerado As Nullable(Of Boolean) = Nothing, _
                                Optional ByVal ordemReferencia As Boolean = False)
        Try
            Dim trazer As Nullable(Of Boolean) = Nothing
            If trazerzerado = True Then

                trazer = trazerzerado
            End If

            _ObterRelacaoProdutos = New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            dtProdutos = _ObterRelacaoProdutos.ObterRelacaoProdutos(LinhaConexao, "", 0, "", _
                                                       "", "", "", "", CInt(Val(ExtencaoSolar.Left(txtCGru.Text.Trim, 5))), CInt(Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5))), CInt(Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5))), New Boolean, txtLocal.Text.Trim, "", "", Nothing, Nothing, True, 0, "", trazer, txtLocal2.Text.Trim, ordemReferencia, Nothing, Nothing, 0)

            ' dvProdutos is rebuilt over the new table on each load.
            dvProdutos = New DataView(dtProdutos)

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoProdutos = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads purchase entries into dtEntradasInvent, from the day after dtIni up to
    ''' UltimoDiaAno(Now()). For example, with day D chosen the window starts at D + 1, so movements
    ''' on D itself count as part of the stock being rolled back to.
    ''' </summary>
    Public Sub CarregaEntradasInventario()
        Try
            Dim di As Date = FormatDateTime(DateAdd("d", 1, dtIni.Value), DateFormat.ShortDate)
            Dim df As Date = FormatDateTime(UltimoDiaAno(Now()), DateFormat.ShortDate)


            _ObterEntradas = New Compras.BLL.ObterRelacaoComprasBo
            dtEntradasInvent = _ObterEntradas.ObterRelacaoCompras(New Nullable(Of DateTime)(di), _
                                                                  New Nullable(Of DateTime)(df), _
                                                                  Compras.BLL.ObterRelacaoComprasBo.oQueBuscar.Todos, _
                                                                  "", 0, True, 0, "", 0.0, "", "", "", 0, "", "", "DMov", "")

        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally

            _ObterEntradas = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Fills the two adjustment views. It first loads the purchase entries and returns at once when
    ''' there are none, so sales are loaded only when at least one entry exists. Sales items come
    ''' from one VENDA query over the same window; purchase items are fetched per entry by its DOC
    ''' and CClifor and merged into dtProdutosESCInvent.
    ''' </summary>
    Public Sub CarregaProdutosparaInventário()
        CarregaEntradasInventario()
        If dtEntradasInvent.Rows.Count = 0 Then Exit Sub
        Dim dtProd As New DataTable
        ' Uses the same window as CarregaEntradasInventario, starting the day after dtIni.
        Dim di As Date = FormatDateTime(DateAdd("d", 1, dtIni.Value), DateFormat.ShortDate)
        Dim df As Date = FormatDateTime(UltimoDiaAno(Now()), DateFormat.ShortDate)
        Try
            _ObterPessoaDocumento = New Vendas.BLL.ObterDadosDocumentoBo
            dsGenericInventario = _ObterPessoaDocumento.ObterDadosDocumento(New Nullable(Of DateTime)(di), _
                                                            New Nullable(Of DateTime)(df), "", _
                                                            "", "VENDA", _
                                                            "", True, 0, True, True, _
                                                            0, _
                                                            "DEmis", True, True, _
                                                            0, "", "", "", "", "", _
                                                            0.0, "", "", Nothing, Nothing, Nothing, "", "", "", _
                                                            Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.VENDA, Nothing, txtLocal.Text.Trim, txtLocal2.Text.Trim, Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)
            dtProd = dsGenericInventario.Tables("ES_PRODUTOS")
            ' The sales view is replaced only when the query returns items.
            If dtProd.Rows.Count > 0 Then
                dvProdutosESVInvent = New DataView(dtProd)
            End If


            Pb.Minimum = 0
            Pb.Value = 0
            Pb.Step = 1

            Pb.Maximum = dtEntradasInvent.Rows.Count

            Pb.DisplayFormat = "{0}% Ajustando Itens do Inventário"
            Dim Cclifor As Integer
            Dim docmento As String
            For Each dr As DataRow In dtEntradasInvent.Rows
                ' Each entry's document number and supplier code narrow the COMPRAS query to that
                ' document's items.
                Cclifor = dr("CClifor")
                docmento = dr("DOC").ToString.Trim()
                dsGenericInventario = _ObterPessoaDocumento.ObterDadosDocumento(New Nullable(Of DateTime)(di), _
                                                            New Nullable(Of DateTime)(df), docmento, _
                                                            "", "COMPRAS", _
                                                            "", True, Cclifor, True, True, _
                                                            0, "DMov", True, True, _
                                                            0, "", "", "", "", "", _
                                                            0.0, "", "", Nothing, Nothing, Nothing, "", "", "", _
                                                            Vendas.BLL.ObterDadosDocumentoBo.TipoDoc.VENDA, Nothing, txtLocal.Text.Trim, txtLocal2.Text.Trim, Vendas.BLL.ObterDadosDocumentoBo.TipoVenda.Todos, 0)

                dtProd = dsGenericInventario.Tables("ES_PRODUTOS")
                If dtProd.Rows.Count > 0 Then
                    dtProdutosESCInvent.Merge(dtProd)
                End If
                If Pb.Value = Pb.Maximum Then
                    Pb.Value = 0
                End If
                Pb.PerformStep()
            Next
            Pb.Value = 0
            ' The purchase view is rebuilt only when at least one item was merged.
            If dtProdutosESCInvent.Rows.Count > 0 Then
                dvProdutosESCInvent = New DataView(dtProdutosESCInvent)
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Finally
            _ObterPessoaDocumento = Nothing
        End Try
    End Sub

#End Region

#Region "Movimentações dos Objetos Form"

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' While dragging, the form is kept at the cursor position minus the offset taken at
    ''' mouse-down.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    ''' <summary>
    ''' Records the cursor's offset from the form's corner. For example, form Left 100 and cursor X
    ''' 130 give mousex 30, so moving the cursor to X 200 places Left at 170.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    ''' <summary>
    ''' The label and the menu bar repeat the picture's handlers, so any of the three can drag the
    ''' form.
    ''' </summary>
    Private Sub lblRotulo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseUp
        drag = False
    End Sub

    Private Sub lblRotulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub lblRotulo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblRotulo.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub SolarPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseUp
        drag = False
    End Sub

    Private Sub SolarPanel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseMove
        If drag = True Then
            Me.Left = System.Windows.Forms.Cursor.Position.X - mousex
            Me.Top = System.Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub SolarPanel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SolarBarraMenu.MouseDown
        drag = True
        mousex = System.Windows.Forms.Cursor.Position.X - Me.Left
        mousey = System.Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

#End Region

    ''' <summary>
    ''' Setting CustomFormat to a single space blanks the picker's text, so IsDate(dtIni.Text) fails
    ''' and relaciona runs without a cutoff date.
    ''' </summary>
    Private Sub SolarUIButtonRodape3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SolarUIButtonRodape3.Click
        dtIni.CustomFormat = " "
    End Sub

    ''' <summary>
    ''' Starts the worker, appends the user's name, shows the version and the connected company,
    ''' clears the date, fades the form in and starts tm1 so focus moves to the print button.
    ''' </summary>
    Private Sub frmParametrosN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        BackgroundWorker1.RunWorkerAsync()
        lblUsuario.Text += usuario.NUsuario.ToString()

        Try
            Dim Minha_Versao As Version
            Minha_Versao = My.Application.Info.Version
            ' If DadosEmpresaLogada is Nothing, this concatenation throws and the Catch shows only
            ' the version.
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString() + " - CONECTADO : " + DadosEmpresaLogada.CGC + "-" + DadosEmpresaLogada.Fant
        Catch ex As Exception
            lblVersao.Text = "Versão:  " + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Try
        SolarUIButtonRodape3_Click(Nothing, Nothing)
        fade_in()
        dv = New DataView(dtConfigGeral)
        dtIni.CustomFormat = " "
        tm1.Enabled = True


    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim oPr As New frmPrinterInvent

    End Sub

    ''' <summary>
    ''' Disposes the form directly instead of going through Close.
    ''' </summary>
    Private Sub btnDesistir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesistir.Click
        MyBase.Dispose()
    End Sub

    Private Sub tm1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm1.Tick
        ' The timer disables itself first, so focus moves to btnImprimir only once.
        tm1.Enabled = False
        btnImprimir.Focus()
    End Sub


    Private Sub NsControlButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton1.Click
        Me.Close()
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        ' qEstoque must be set before relaciona, which reads that column for each product.
        If optFiscal.Checked Then
            qEstoque = "FISCAL"
        Else
            qEstoque = "FISICO"
        End If

        relaciona()

    End Sub

    Private Sub NsControlButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NsControlButton2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Entering the picker restores a visible format and resets the value to today, replacing any
    ''' earlier choice.
    ''' </summary>
    Private Sub dtIni_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtIni.Enter
        dtIni.CustomFormat = "dd/MM/yyyy"
        dtIni.Value = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub

    ''' <summary>
    ''' Enter with a positive leading code looks it up directly; blank text or a code of 0 opens the
    ''' search dialog instead. For example, '00012  X' gives the first five characters '00012' and
    ''' Val 12.
    ''' </summary>
    Private Sub txtCGru_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCGru.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim bytCodigo As Integer = 0
            If txtCGru.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCGru.Text.Trim, 5)) > 0 Then
                        bytCodigo = Val(ExtencaoSolar.Left(txtCGru.Text.Trim, 5))
                        DadodoGSS(frmParametroInvent.GSS.GRUPO, bytCodigo)
                    Else
                        ChamaFormPesquisaGSS(frmParametroInvent.GSS.GRUPO)
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(frmParametroInvent.GSS.GRUPO)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow as txtCGru_KeyDown, applied to the subgroup box.
    ''' </summary>
    Private Sub txtCSub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCSub.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim bytCodigo As Integer = 0
            If txtCSub.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5)) > 0 Then
                        bytCodigo = Val(ExtencaoSolar.Left(txtCSub.Text.Trim, 5))

                        DadodoGSS(frmParametroInvent.GSS.SUBGRUPO, bytCodigo)
                    Else
                        ChamaFormPesquisaGSS(frmParametroInvent.GSS.SUBGRUPO)
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(frmParametroInvent.GSS.SUBGRUPO)
            End If

        End If
    End Sub


    Private Sub txtCGru_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCGru.TextChanged

    End Sub

    ''' <summary>
    ''' Same flow as txtCGru_KeyDown, applied to the section box.
    ''' </summary>
    Private Sub txtCSec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCSec.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim bytCodigo As Integer = 0
            If txtCSec.Text.Trim <> "" Then
                Try
                    If Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5)) > 0 Then
                        bytCodigo = Val(ExtencaoSolar.Left(txtCSec.Text.Trim, 5))
                        DadodoGSS(frmParametroInvent.GSS.SECAO, bytCodigo)
                    Else
                        ChamaFormPesquisaGSS(frmParametroInvent.GSS.SECAO)
                    End If
                Catch ex As Exception
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, Solar.Core.MetroMessageBoxButtons.Ok, Solar.Core.MetroMessageBoxIcon.Error, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                End Try
            Else
                ChamaFormPesquisaGSS(frmParametroInvent.GSS.SECAO)
            End If

        End If
    End Sub

End Class
