' Loads the requisition form's settings from a configuration view, resolves the default customer,
' seller, internal operation and cost centre, and looks up products either by code or reference or
' through a search dialog. CarregaConfiguracoes points the shared DataView dv at one key after
' another with a "CHAVE = n" filter and copies the first matching row's Dados into form fields,
' creating some keys with default values when they are missing. DadosDoProduto fills dtProduto and
' is called by ChamaFormPesquisaProduto after the user picks a product. VerificaRestricoes_1
' checks the form's current state before an operation can go ahead.
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Key.BLL
Imports Vendas.BLL
Imports VIew.Cadastros

Partial Public Class FrmRequisicao
    Inherits System.Windows.Forms.Form

#Region "DECLARAÇÕES"

#End Region

    ''' <summary>
    ''' Every lookup reuses dv and overwrites its RowFilter, so when this method returns the view is
    ''' still filtered on the last key it applied. A field whose key is missing usually keeps the
    ''' value it already had. Each read goes through ToString, so a numeric conversion throws if
    ''' Dados is empty or not a number.
    ''' </summary>
    Public Sub CarregaConfiguracoes()


        ' Dados = 1 gives coluna 1, any other value gives 0, and a missing key also gives 1.
        filtro = "CHAVE = 62"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                coluna = 1
            Else
                coluna = 0
            End If
        Else
            coluna = 1
        End If

        filtro = "CHAVE = 380"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            cliPadraoCx_Venda = CInt(dv.Item(0).Row.Item("Dados").ToString)
        End If

        ' The inner Count check repeats the outer condition. A missing key or a DBNull value
        ' resets idCoiPadrao to 0 and skips RelacaoCOI.
        filtro = "CHAVE = 539"
        dv.RowFilter = filtro
        If dv.Count > 0 AndAlso IsDBNull(dv.Item(0).Row.Item("Dados")) = False Then
            If dv.Count > 0 Then
                idCoiPadrao = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If

            Me.RelacaoCOI(Me.idCoiPadrao)
        Else
            idCoiPadrao = 0
        End If
        filtro = "CHAVE = 573"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            idCClifor = CInt(dv.Item(0).Row.Item("Dados").ToString)
            Me.RelacaoPessoa(idCClifor, "")
        End If

        ' When key 485 is missing, ForcarVendaConsumidor keeps its earlier value, and that value
        ' still decides the branch below.
        filtro = "CHAVE = 485"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                ForcarVendaConsumidor = True
            Else
                ForcarVendaConsumidor = False
            End If
        End If
        ' Looks for the customer by the name "CONSUMIDOR" first. If no row comes back, it falls
        ' back to the code from key 573, so dtPessoa ends up holding whichever lookup ran last.
        If ForcarVendaConsumidor Then
            RelacaoPessoa(0, "CONSUMIDOR")
            If dtPessoa.Rows.Count = 0 Then
                RelacaoPessoa(idCClifor, "")
            End If

        Else
            RelacaoPessoa(idCClifor, "")
        End If


        ' Fills aPessoa only when it is blank, so a customer already chosen is kept. Code 12 and
        ' name ANA give the zero-filled code, two spaces, then the name.
        If dtPessoa.Rows.Count > 0 Then
            If aPessoa.Trim = "" Then
                aPessoa = dtPessoa.Rows(0).Item("CClifor").ToString.ZeroFill(5) + "  " + dtPessoa.Rows(0).Item("NClifor").ToString
            End If
        End If

        filtro = "CHAVE = 440"

        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Any positive value turns the flag on, but nothing here turns it off, so an earlier 1
            ' survives a later load that finds 0.
            If CDbl(dv.Item(0).Row.Item("Dados").ToString) > 0 Then
                UsarBloqueioDeEstoqueNegativo = 1
            End If
        End If

        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If
        End If

        filtro = "CHAVE = 567"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                manterMarcadoUltimosValores = True
            Else
                manterMarcadoUltimosValores = False
            End If
        End If


        filtro = "CHAVE = 160"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CDbl(dv.Item(0).Row.Item("Dados").ToString) > 0 Then
                bloquearVendasquandooValorforSueriorA = CDbl(dv.Item(0).Row.Item("Dados").ToString)
            End If
        End If

        ' Values 1 to 4 are copied through unchanged and any other value becomes 0. For example,
        ' Dados 7 gives 0.
        filtro = "CHAVE = 563"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                TravarMargemMinimaPromocao = 1
            ElseIf CInt(dv.Item(0).Row.Item("Dados").ToString) = 2 Then
                TravarMargemMinimaPromocao = 2

            ElseIf CInt(dv.Item(0).Row.Item("Dados").ToString) = 3 Then
                TravarMargemMinimaPromocao = 3
            ElseIf CInt(dv.Item(0).Row.Item("Dados").ToString) = 4 Then
                TravarMargemMinimaPromocao = 4
            Else
                TravarMargemMinimaPromocao = 0

            End If

        End If

        Dim ItemRepetido As Boolean = False

        ' Resets the quantity to 1 on every configuration load.
        txtQuant = 1

        filtro = "CHAVE = 487"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                If ItemRepetido Then
                    SaltarproximoItem = True
                Else
                    SaltarproximoItem = False
                End If

            Else
                SaltarproximoItem = False
            End If
        Else
            SaltarproximoItem = False
        End If

        ' Dados 1 lets the user edit the emission date, and any other value locks the date picker.
        ' A missing key leaves the control as it was.
        filtro = "CHAVE = 47"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                dtEmissao.Enabled = True
            Else
                dtEmissao.Enabled = False
            End If
        End If

        filtro = "CHAVE = 492"

        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If
        End If

        ' Keys 207 to 210 are parsed with CDbl into dblMAV, dblMAP, dblMin and dblMPromo. Each
        ' field keeps its previous value if its key is missing.
        filtro = "CHAVE = 207"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAV = CDbl(dv.Item(0).Row.Item("Dados").ToString)
        End If


        filtro = "CHAVE = 208"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAP = CDbl(dv.Item(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 209"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMin = CDbl(dv.Item(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 210"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMPromo = CDbl(dv.Item(0).Row.Item("Dados").ToString)
        End If

        ' Val gives 0 for a blank or non-numeric code, which sends the seller setup to
        ' DadosDOVendedorConfig. That method also handles a user code with no matching seller and
        ' any exception from the lookup.
        If Val(usuario.CCLifor) > 0 Then
            Try
                Me.RelacaoVendedor(usuario.CCLifor)
                If dtVendedor.Rows.Count > 0 Then
                    ' CInt drops the zeros that ZeroFill adds, so the seller text starts with the
                    ' bare number. Code 00012 with name JOAO gives "12  JOAO", and oVendedor gets
                    ' the same text.
                    Me.txtCVend.Text = CInt(dtVendedor.Rows(0).Item("CClifor").ToString.ZeroFill(5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                    oVendedor = CInt(dtVendedor.Rows(0).Item("CClifor").ToString.ZeroFill(5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                Else
                    Me.txtCVend.Text = ""
                    txtCVend.Enabled = True
                    DadosDOVendedorConfig()
                End If
            Catch ex As Exception
                DadosDOVendedorConfig()
            End Try
        Else
            DadosDOVendedorConfig()
        End If

        filtro = "CHAVE = 589"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' The key's value goes through CInt and is stored in contaPadraoCX_VENDA, which is
            ' handled as text below.
            contaPadraoCX_VENDA = CInt(dv.Item(0).Row.Item("Dados").ToString)
        End If


        ' A blank account code makes the method insert key 589 with the default "0". On success
        ' the field becomes "0"; a failure shows a dialog and leaves the field blank.
        If contaPadraoCX_VENDA.Trim = "" Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                If _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", "0", False) = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589",
                                                         "CONTA GERENCIAL PADRAO VENDA CAIXA" + vbNewLine +
                                                         "INCLUA MANUALMENTE.", 6,
                                                         0, "", "", False, 0,
                                                         "")
                    frmModalGlobal.ShowDialog()
                Else
                    contaPadraoCX_VENDA = "0"
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2,
                                                         0, "", "", False, 0,
                                                         "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        filtro = "CHAVE = 597"
        dv.RowFilter = filtro

        If dv.Count > 0 Then
            ' With the option set to 1, blTermica comes from the first row of the selected
            ' company's data. Any error there is swallowed and blTermica keeps its old value.
            If Val(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                Try
                    blTermica = CBool(dt_uninfeEmpresaSelecionada.Rows(0).Item("TermicaNFCe"))
                Catch ex As Exception
                End Try
            End If
        Else
            ' A missing key 597 is only inserted with the default "0". On success no field changes
            ' here.
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                If _IncluirKey_SysBo.IncluirKey_SysBo(597, "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA", "0", False) = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 597",
                                                         "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA" + vbNewLine +
                                                         "INCLUA MANUALMENTE.", 6,
                                                         0, "", "", False, 0,
                                                         "")
                    frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2,
                                                         0, "", "", False, 0,
                                                         "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        filtro = "CHAVE = 71"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            Me.idFormaParcelamentoPadrao = CInt(dv.Item(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 590"
        dv.RowFilter = filtro
        ' 9999 is treated as the "not loaded yet" value: the missing key is then created with "0"
        ' and the field is set to 0. When the key exists, its Dados is parsed with CInt instead.
        If dv.Count = 0 Then
            If BloquearClienteQueEstiverVencidoAMaisDe = 9999 Then
                Try
                    _IncluirKey_SysBo = New IncluirKey_SysBo
                    If _IncluirKey_SysBo.IncluirKey_SysBo(590, "BLOQUEAR AUTOMATICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS",
                                            "0", False) = False Then
                        frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 590",
                                                             "BLOQUEAR AUTOMARICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS" + vbNewLine +
                                                             "INCLUA MANUALMENTE.", 6,
                                                             0, "", "", False, 0,
                                                             "")
                        frmModalGlobal.ShowDialog()
                    Else
                        BloquearClienteQueEstiverVencidoAMaisDe = 0
                    End If
                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2,
                                                             0, "", "", False, 0,
                                                             "")
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
            Else
                BloquearClienteQueEstiverVencidoAMaisDe = CInt(dv.Item(0).Row.Item("Dados").ToString)
            End If
        Else
            BloquearClienteQueEstiverVencidoAMaisDe = CInt(dv.Item(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 592"
        dv.RowFilter = filtro
        ' Only a positive Dados is taken, so a zero or missing key leaves formuladePreco at its
        ' earlier value.
        If dv.Count > 0 AndAlso CInt(dv.Item(0).Row.Item("Dados").ToString) > 0 Then
            formuladePreco = CInt(dv.Item(0).Row.Item("Dados").ToString)
        End If


        ' When formuladePreco is still 0, key 592 is inserted with "1", but the field is set to 0
        ' after a successful insert.
        If formuladePreco = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                If _IncluirKey_SysBo.IncluirKey_SysBo(592, "USAR PARA CALCULO DE CUSTO 1-SYRILIO 2-FENVEVIK 3-NORLEREL", "1", False) = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592",
                                                         "USAR PARA CALCULO DE CUSTO 1-SYRILIO 2-FENVEVIK 3-NORLEREL" + vbNewLine +
                                                         "INCLUA MANUALMENTE.", 6,
                                                         0, "", "", False, 0,
                                                         "")
                    frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2,
                                                         0, "", "", False, 0,
                                                         "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' 99 works as the "not loaded" marker for forcarEnviodeEmail. Key 591 is only created here
        ' and never read through dv in this method.
        If forcarEnviodeEmail = 99 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                If _IncluirKey_SysBo.IncluirKey_SysBo(591, "FORÇAR ENVIO DE EMAIL", "0", False) = False Then
                    frmModalGlobal = New Solar.Core.MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 591",
                                                         "FORÇAR ENVIO DE EMAIL" + vbNewLine +
                                                         "INCLUA MANUALMENTE.", 6,
                                                         0, "", "", False, 0,
                                                         "")
                    frmModalGlobal.ShowDialog()
                Else
                    forcarEnviodeEmail = 0
                End If
            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2,
                                                         0, "", "", False, 0,
                                                         "")
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' The cost-centre combo is filled before key 215 is applied, because FindString can only
        ' match items that are already in the list.
        Me.RelacaoCentroDecustos(indexX)

        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' FindString returns -1 when no item starts with the zero-filled code. Setting
            ' SelectedIndex to -1 then clears the selection.
            indexX = Me.cboCCusto.FindString(dv.Item(0).Row.Item("Dados").ToString.ZeroFill(5))
            Me.cboCCusto.SelectedIndex = indexX
        End If

        ' With key 572 set to 1, the seller box is disabled when the first five characters of
        ' txtCVend hold a different seller code from the user's own, and enabled when they match.
        ' Val ignores the blanks, so "12  J" reads as 12.
        If Val(usuario.CCLifor) > 0 Then 'Trava o vendedor
            filtro = "CHAVE = 572"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If CInt(dv.Item(0).Row.Item("Dados").ToString) = 1 Then
                    If Val(usuario.CCLifor) <> Val(Me.txtCVend.Text.Trim.Left(5)) Then
                        txtCVend.Enabled = False
                    Else
                        txtCVend.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets dtProductA and returns at once when neither a code nor a reference is given.
    ''' Otherwise it fills dtProduto from a query on the code or reference and then loads the
    ''' grouped product view for the first row's CProd.
    ''' </summary>
    Public Sub DadosDoProduto(Optional ByVal CProd As Integer = 0, Optional mostrarErro As Boolean = True, Optional ByVal ref As String = "")
        Dim msgErro As String = "Erro Inesperado !!!"
        Try
            Me.dtProdutoA = Nothing

            If CProd = 0 AndAlso ref.Trim = "" Then
                Exit Sub
            End If

            Dim bllRel As New ObterRelacaoProdutos_2Bo
            Me.dtProduto = bllRel.ObterRelacaoProdutos(LinhaConexao, "", CInt(Val(CProd)), "", ref, "", "", "", 0, 0, 0, False, "", "", "",
                                                       Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)
            bllRel = Nothing
            GC.Collect()
            ' An empty result throws only when mostrarErro is set, so the catch block shows the
            ' "not found" message. With mostrarErro off, dtProduto simply stays empty and nothing
            ' is shown.
            If dtProduto.Rows.Count = 0 Then
                If mostrarErro = True Then
                    msgErro = "Não encotnramos o produto que procura em sua base de dados."
                    Throw New Exception("Produto não encontrado.")
                End If

            Else
                Me.RelacaoViewProdutosAgrupadosSemCamadas(Val(dtProduto.Rows(0).Item("CProd").ToString))
            End If
        Catch ex As Exception
            ' Other exceptions keep the generic default text in msgErro as the title and show
            ' ex.Message as the body, again only when mostrarErro is set.
            If mostrarErro Then
                frmModalGlobal = New Solar.Core.MetroMessageBox(msgErro, ex.Message, 2, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub

    Public Sub ChamaFormPesquisaProduto(Optional TonoCprod As Boolean = True, Optional ByVal CarregarProdutoTela As Boolean = True,
                                        Optional ByVal ref As String = "")

        ' Clears the list kept by the previous search form. The first time through oFormProduto
        ' may not exist yet, and that error is ignored.
        Try
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)

        Catch ex As Exception

        End Try
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            ' A new search form is built on every call and is handed the configuration, user,
            ' company data and connection string before it is shown.
            oFormProduto = New frmConsultaProdutos()
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao
            ' The wait message is closed before the modal dialog opens. The Finally block closes
            ' it again, so it is also closed when form setup throws.
            Wait.BLL.Wait.Close()

            oFormProduto.ShowDialog()
            ' A product code greater than 0 means the user picked a product, and that product is
            ' loaded through DadosDoProduto with the error dialog enabled.
            If CarregarProdutoTela = True Then
                If Val(oFormProduto._CProd) > 0 Then
                    Me.DadosDoProduto(CInt(oFormProduto._CProd.ToString), True, ref)
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

#Region "ROTINAS DIVERSAS"

    ''' <summary>
    ''' Replaces produtoIDEs with the IDs for one product in the current document (txtDoc). DEmis is
    ''' used as both the start and the end date, so the search covers that single day. If DEmis
    ''' cannot be parsed by CDate, the error dialog is shown and produtoIDEs stays as the new empty
    ''' table.
    ''' </summary>
    Public Sub ObterIDparaLinha(ByVal CProd As Integer, ByVal DEmis As String, Optional ByVal sID As Integer = 0)
        produtoIDEs = Nothing
        Try
            produtoIDEs = New DataTable
            _ObterIDES_ProdutoItemSelecionado = New ObterIDES_ProdutoItemSelecionadoBo
            produtoIDEs = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(CDate(DEmis), CDate(DEmis), Me.txtDoc.Text.Trim, CProd, sID)
        Catch ex As Exception
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, 0, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterIDES_ProdutoItemSelecionado = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the grid, the customer and the internal operation in that order. At the first failure
    ''' it stores the reason in MotivoBloqueio and returns False. Because the result starts as True,
    ''' an exception shows a dialog and sets MotivoBloqueio but the function still returns True.
    ''' </summary>
    Private Function VerificaRestricoes_1() As Boolean
        VerificaRestricoes_1 = True
        Try

            If dgvProdutos.RowCount = 0 Then
                MotivoBloqueio = "Não Existem produtos na sua Operação."
                Return False
            End If

            Pb.Value = 0
            Me.Pb.Visible = False

            If dtPessoa.Rows.Count = 0 Then
                ' The progress bar is reset before each early Return, because a Return skips the
                ' reset at the end of the method.
                Pb.Value = 0
                Me.Pb.Visible = False
                MotivoBloqueio = "Você ainda não escolheu para QUEM VAI fazer esta operação."
                Return False
            End If

            If dtCOI.Rows.Count = 0 Then
                Pb.Value = 0
                Me.Pb.Visible = False
                MotivoBloqueio = "Você primeiro precisa escolher uma operação interna para prosseguir."
                Return False
            End If


            ' The customer's UF is the default. A farm location marked with Tag "a" takes
            ' precedence over a billing address marked with Tag "a", and the farm case applies
            ' only when a location row exists.
            Dim ufPessoa As String = dtPessoa.Rows(0).Item("uf").TRIM

            If picFazendaCliente.Tag = "a" Then
                If dtLocalCliente.Rows.Count > 0 Then
                    ufPessoa = dtLocalCliente.Rows(0).Item("CLI_LOCAL.UF").TRIM
                End If

            ElseIf picEnderecoCobranca.Tag = "a" Then
                ufPessoa = dtPessoa.Rows(0).Item("UFCob").TRIM
            End If

        Catch ex As Exception
            Pb.Value = 0
            Me.Pb.Visible = False
            frmModalGlobal = New Solar.Core.MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            MotivoBloqueio = ex.Message
            frmModalGlobal.ShowDialog()
        End Try
        Pb.Value = 0
        Me.Pb.Visible = False

    End Function

#End Region

End Class
