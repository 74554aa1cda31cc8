' Loads the sales quote form's settings from configuration rows and fetches product and
' stock-entry data for the quote being edited. CarregaConfiguracoes sets a CHAVE filter on the
' shared view dv again and again, and reads the first matching row's Dados column into form
' fields. When some keys are missing, it creates them through IncluirKey_SysBo and shows a
' MetroMessageBox if that fails. ChamaFormPesquisaProduto opens a product search dialog and passes
' the chosen code to DadosDoProduto, which fills dtProduto and then loads grouped product data.
' ObterIDparaLinha queries entries for one product using the emission date and the document number
' typed in txtDoc.
Imports Extencoes_Solar.Solar.Extencao
Imports Solar.Core
Imports Key.Entidades
Imports Loguin.Entidades
Imports Loguin.BLL
Imports Vendas.BLL
Imports VIew.Cadastros
Imports View.Fiscal
Imports Cadastro.BLL
Imports Extencoes_Solar.Solar
Imports Key.BLL
Imports Financeiro.BLL
Imports ChamaBoleto.BLL
Partial Public Class frmOrcamentoDeVendas
    Inherits System.Windows.Forms.Form

#Region "Propriedades"

#End Region

#Region "Variaveis para mapeamento de colunas"



#End Region

#Region "Rotinas"

    ''' <summary>
    ''' Each setting is read by narrowing dv to one CHAVE value and using only row 0, so dv must
    ''' already hold the configuration rows. A field whose branch has no Else keeps its earlier
    ''' value when its key is absent. Order matters: the customer lookups further down use
    ''' idCClifor, which is read from key 573 before ForcarVendaConsumidor is applied.
    ''' </summary>
    Public Sub CarregaConfiguracoes()

        filtro = "CHAVE = 62"
        dv.RowFilter = filtro
        ' If key 62 is missing, coluna is 1, the same as when Dados is 1. Any other Dados value
        ' gives 0.
        If dv.Count > 0 Then
            If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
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
            cliPadraoCx_Venda = CInt(dv(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 539"
        dv.RowFilter = filtro

        ' A null Dados on key 539 is handled like a missing key. idCoiPadrao becomes 0 and
        ' RelacaoCOI is not called.
        If dv.Count > 0 AndAlso Not IsDBNull(dv(0).Row.Item("Dados")) Then
            If dv.Count > 0 Then
                idCoiPadrao = CInt(dv(0).Row.Item("Dados").ToString)
            End If
            RelacaoCOI(idCoiPadrao, "")
        Else
            idCoiPadrao = 0
        End If

        filtro = "CHAVE = 573"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' CInt throws if Dados is not numeric. This part of the method has no Try, so the
            ' exception goes up to the caller.
            idCClifor = CInt(dv(0).Row.Item("Dados").ToString)
            RelacaoPessoa(idCClifor, "")
        End If

        filtro = "CHAVE = 485"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                ForcarVendaConsumidor = True
            Else
                ForcarVendaConsumidor = False
            End If
        End If

        ' When forced, the customer is first looked up by the name CONSUMIDOR. If dtPessoa comes
        ' back empty, the code from key 573 is tried next. dtPessoa is checked after each call, so
        ' RelacaoPessoa is expected to refill it.
        If ForcarVendaConsumidor = True Then
            RelacaoPessoa(0, "CONSUMIDOR")
            If dtPessoa.Rows.Count = 0 Then
                RelacaoPessoa(idCClifor, "")
            End If
        Else
            RelacaoPessoa(idCClifor, "")
        End If

        If dtPessoa.Rows.Count > 0 Then
            ' aPessoa is filled only while it is still blank, so a customer that is already set is
            ' not replaced.
            If aPessoa.Trim = "" Then
                aPessoa = ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
            End If
        End If

        filtro = "CHAVE = 440"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Any positive Dados value, even 0.5, sets UsarBloqueioDeEstoqueNegativo to 1. Zero or
            ' a missing key leaves it unchanged.
            If CDbl(dv(0).Row.Item("Dados").ToString) > 0 Then
                UsarBloqueioDeEstoqueNegativo = 1
            End If
        End If

        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If
        End If

        filtro = "CHAVE = 567"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                manterMarcadoUltimosValores = True
            Else
                manterMarcadoUltimosValores = False
            End If
        End If

        filtro = "CHAVE = 160"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only a positive amount replaces bloquearVendasquandooValorforSueriorA. A value of 0
            ' or below keeps the previous limit.
            If CDbl(dv(0).Row.Item("Dados").ToString) > 0 Then
                bloquearVendasquandooValorforSueriorA = CDbl(dv(0).Row.Item("Dados").ToString)
            End If
        End If

        filtro = "CHAVE = 563"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Values 1 to 4 are copied as they are. Any other integer, such as 0 or 5, maps to 0.
            If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                TravarMargemMinimaPromocao = 1
            ElseIf CInt(dv(0).Row.Item("Dados").ToString) = 2 Then
                TravarMargemMinimaPromocao = 2
            ElseIf CInt(dv(0).Row.Item("Dados").ToString) = 3 Then
                TravarMargemMinimaPromocao = 3
            ElseIf CInt(dv(0).Row.Item("Dados").ToString) = 4 Then
                TravarMargemMinimaPromocao = 4
            Else
                TravarMargemMinimaPromocao = 0
            End If
        End If

        Dim TperUnit As Boolean = False
        ' txtQuant is reset to 1 on every call, whatever key 487 holds.
        txtQuant = 1
        filtro = "CHAVE = 487"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                If TperUnit Then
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

        filtro = "CHAVE = 47"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                ' Key 47 decides whether the emission date can be edited. If the key is missing,
                ' the control keeps its current Enabled state.
                dtEmissao.Enabled = True
            Else
                dtEmissao.Enabled = False
            End If
        End If

        DIASVALIDADORCA = ""
        filtro = "CHAVE = 471"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' A positive day count builds the validity sentence; for example, Dados 15 gives text
            ' containing 15 DIAS. Zero, a negative value or a missing key leaves DIASVALIDADORCA
            ' empty, because it is cleared just above.
            If CInt(dv(0).Row.Item("Dados").ToString) > 0 Then
                DIASVALIDADORCA = "ORÇAMENTO VÁLIDDO " & CInt(dv(0).Row.Item("Dados").ToString) & " DIAS DA DATA DE EMISSÃO DESTE DOCUMENTO."
            End If
        End If

        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If
        End If

        filtro = "CHAVE = 207"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Keys 207 to 210 fill dblMAV, dblMAP, dblMin and dblMPromo directly with CDbl. Unlike
            ' key 160, zero and negative values are accepted here.
            dblMAV = CDbl(dv(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 208"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAP = CDbl(dv(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 209"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMin = CDbl(dv(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 210"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMPromo = CDbl(dv(0).Row.Item("Dados").ToString)
        End If

        ' If the logged user is linked to a person code (Val greater than 0), that person is used
        ' as the salesperson. If the lookup returns no rows or throws, DadosDOVendedorConfig is
        ' used instead. If there is no link at all, it is used directly.
        If Val(usuario.CCLifor) > 0 Then
            Try
                RelacaoVendedor(usuario.CCLifor)
                If dtVendedor.Rows.Count > 0 Then
                    ' CInt removes any leading zeros that ZeroFill adds; for example, "00042"
                    ' becomes 42. So txtCVend shows "42  NAME" and not the padded code.
                    txtCVend.Text = CInt(ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                    oVendedor = CInt(ZeroFill(dtVendedor.Rows(0).Item("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                Else
                    txtCVend.Text = ""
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
            ' contaPadraoCX_VENDA holds the number as text. A value read here makes it non-blank,
            ' so key 589 is created below only when the key was not found and the field was still
            ' blank.
            contaPadraoCX_VENDA = CInt(dv(0).Row.Item("Dados").ToString)
        End If

        If contaPadraoCX_VENDA.Trim = "" Then
            Try
                Me._IncluirKey_SysBo = New IncluirKey_SysBo
                ' A False result means the insert failed, and the user is told to add the key by
                ' hand. On success the field takes the same default "0" that was just stored.
                Dim result As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589, "CONTA GERENCIAL PADRAO VENDA CAIXA", "0", False)
                If result = False Then

                    Me.frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589",
                         "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf &
                         "INCLUA MANUALMENTE.", MetroMessageBox.Icones.Erro, MetroMessageBox.Botoes.OK, )
                    Me.frmModalGlobal.ShowDialog()
                Else
                    contaPadraoCX_VENDA = "0"

                End If
            Catch ex As IncluirKey_SysExceptions
                Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                ex.Message, MetroMessageBox.Icones.Advertencia, MetroMessageBox.Botoes.OK, )
                Me.frmModalGlobal.ShowDialog()
            Finally
                ' Finally releases the business object even after an IncluirKey_SysExceptions is
                ' caught. Other exception types are not caught here and go up to the caller.
                Me._IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        filtro = "CHAVE = 597"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' When key 597 is 1, the thermal flag is read from the selected company row. Any error
            ' there, such as no row or no such column, is swallowed and blTermica keeps its
            ' earlier value.
            If Val(dv(0).Row.Item("Dados").ToString) = 1 Then
                Try
                    blTermica = dt_uninfeEmpresaSelecionada.Rows(0).Item("TermicaNFCe")
                Catch ex As Exception

                End Try

            End If
        Else
            Try
                ' A missing key 597 is created with default "0". blTermica is not changed in this
                ' case.
                Me._IncluirKey_SysBo = New IncluirKey_SysBo
                Dim result As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(597,
                                                                          "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA",
                                                                          "0", False)
                If result = False Then

                    Me.frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 597",
                         "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA" & vbCrLf &
                         "INCLUA MANUALMENTE.", MetroMessageBox.Icones.Erro, MetroMessageBox.Botoes.OK, )
                    Me.frmModalGlobal.ShowDialog()
                End If
            Catch ex As IncluirKey_SysExceptions
                Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                ex.Message, MetroMessageBox.Icones.Advertencia, MetroMessageBox.Botoes.OK, )
                Me.frmModalGlobal.ShowDialog()
            Finally
                Me._IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        filtro = "CHAVE = 71"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' idFormaParcelamentoPadrao keeps its earlier value when key 71 is absent.
            idFormaParcelamentoPadrao = CInt(dv(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 590"
        dv.RowFilter = filtro
        If dv.Count = 0 Then
            ' Key 590 is created only while BloquearClienteQueEstiverVencidoAMaisDe still equals
            ' 9999. A successful insert sets the field to 0.
            If BloquearClienteQueEstiverVencidoAMaisDe = 9999 Then
                Try
                    Me._IncluirKey_SysBo = New IncluirKey_SysBo
                    Dim result As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(590,
                                                                              "BLOQUEAR AUTOMATICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS" _
                                                                              , "0", False)
                    If result = False Then

                        Me.frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 590",
                             "BLOQUEAR AUTOMARICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS" &
                             vbCrLf &
                             "INCLUA MANUALMENTE.", MetroMessageBox.Icones.Erro, MetroMessageBox.Botoes.OK, )
                        Me.frmModalGlobal.ShowDialog()
                    Else
                        BloquearClienteQueEstiverVencidoAMaisDe = 0
                    End If
                Catch ex As IncluirKey_SysExceptions
                    Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                    ex.Message, MetroMessageBox.Icones.Advertencia, MetroMessageBox.Botoes.OK, )
                    Me.frmModalGlobal.ShowDialog()
                Finally
                    Me._IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
            Else
                BloquearClienteQueEstiverVencidoAMaisDe = CInt(dv(0).Row.Item("Dados").ToString)
            End If
        Else
            BloquearClienteQueEstiverVencidoAMaisDe = CInt(dv(0).Row.Item("Dados").ToString)
        End If

        filtro = "CHAVE = 592"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only a positive value is taken from key 592. If formuladePreco is still 0 after
            ' this, the key is created with default "1". On success the field is set to 0, not to
            ' the stored 1.
            If CInt(dv(0).Row.Item("Dados").ToString) > 0 Then
                formuladePreco = CInt(dv(0).Row.Item("Dados").ToString)
            End If
        End If

        If formuladePreco = 0 Then
            Try
                Me._IncluirKey_SysBo = New IncluirKey_SysBo
                Dim result As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(592,
                                                                          "USAR PARA CALCULO DE CUSTO 1-SYRILIO 2-CAMPO VERDE 3-NORLEREL" _
                                                                          , "1", False)
                If result = False Then

                    Me.frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592",
                         "USAR PARA CALCULO DE CUSTO 1-SYRILIO 2-CAMPO VERDE 3-NORLEREL" & vbCrLf &
                         "INCLUA MANUALMENTE.", MetroMessageBox.Icones.Erro, MetroMessageBox.Botoes.OK, )
                    Me.frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If
            Catch ex As IncluirKey_SysExceptions
                Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                ex.Message, MetroMessageBox.Icones.Advertencia, MetroMessageBox.Botoes.OK, )
                Me.frmModalGlobal.ShowDialog()
            Finally
                Me._IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' Key 591 is created only while forcarEnviodeEmail still equals 99. This method does not
        ' read key 591 from dv.
        If forcarEnviodeEmail = 99 Then
            Try
                Me._IncluirKey_SysBo = New IncluirKey_SysBo
                Dim result As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(591,
                                                                          "FORÇAR ENVIO DE EMAIL" _
                                                                          , "0", False)
                If result = False Then

                    Me.frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 591",
                         "FORÇAR ENVIO DE EMAIL" & vbCrLf &
                         "INCLUA MANUALMENTE.", MetroMessageBox.Icones.Erro, MetroMessageBox.Botoes.OK, )
                    Me.frmModalGlobal.ShowDialog()
                Else
                    forcarEnviodeEmail = 0

                End If
            Catch ex As IncluirKey_SysExceptions
                Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                ex.Message, MetroMessageBox.Icones.Advertencia, MetroMessageBox.Botoes.OK, )
                Me.frmModalGlobal.ShowDialog()
            Finally
                Me._IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        ' The cost-center list is loaded before key 215 is applied, because FindString searches
        ' the items already in cboCCusto. If no item starts with the padded code, FindString
        ' returns -1 and setting SelectedIndex to -1 clears the selection.
        RelacaoCentroDecustos(indexX)
        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            Me.indexX = cboCCusto.FindString(ZeroFill(dv(0).Row.Item("Dados").ToString, 5))
            cboCCusto.SelectedIndex = indexX
        End If

        If Val(usuario.CCLifor) > 0 Then
            filtro = "CHAVE = 572"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                ' When key 572 is 1, the salesperson box is locked if the user's code differs from
                ' the number at the start of txtCVend. For example, user 7 against "12  ANA": Left
                ' gives "12  A", Val reads 12, and since 12 differs from 7 the box is disabled.
                If CInt(dv(0).Row.Item("Dados").ToString) = 1 Then
                    If Not Val(usuario.CCLifor) = Val(ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) Then
                        txtCVend.Enabled = False
                    Else
                        txtCVend.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads one product, by code or by reference, into dtProduto. With both empty it returns at
    ''' once after clearing dtProdutoA. If the search finds nothing, an exception is thrown inside
    ''' the Try so that the catch shows msn. With mostrarErro False, nothing is shown and dtProduto
    ''' keeps the empty result.
    ''' </summary>
    Public Sub DadosDoProduto(Optional CProd As Integer = 0, Optional mostrarErro As Boolean = True, Optional ref As String = "")

        Dim msn As String = "Erro Inesperado !!!"

        Try
            Me.dtProdutoA = Nothing
            If CProd = 0 AndAlso ref.Trim = "" Then Return
            Dim oProd As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            Me.dtProduto = oProd.ObterRelacaoProdutos(LinhaConexao, "", Val(CProd), "", ref, "", "", "", 0, 0, 0, False, "", "", "", Nothing, Nothing, True, 0, "", Nothing, "", False, Nothing, Nothing, 0)

            oProd = Nothing
            GC.Collect()

            If Me.dtProduto.Rows.Count = 0 Then
                If mostrarErro Then
                    msn = "Não encotnramos o produto que procura em sua base de dados."

                    Throw New Exception("Produto não encontrado.")
                End If
            Else
                ' The grouped lookup uses the CProd of the row that was found. This matters when
                ' the search was made by reference only and CProd came in as 0.
                RelacaoViewProdutosAgrupadosSemCamadas(CInt(Val(Me.dtProduto.Rows(0).Item("CProd").ToString)))
            End If
        Catch ex As Exception
            If mostrarErro Then
                Me.frmModalGlobal = New MetroMessageBox(msn,
                    ex.Message,
                    MetroMessageBox.Icones.Advertencia,
                    MetroMessageBox.Botoes.OK,
                )
                Me.frmModalGlobal.ShowDialog()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds a new search dialog on every call and copies the configuration, user, company and
    ''' connection into it before showing it modally. The earlier instance's product list is cleared
    ''' first inside its own Try, and any error there, such as there being no earlier instance, is
    ''' ignored.
    ''' </summary>
    Sub ChamaFormPesquisaProduto(Optional TonoCprod As Boolean = True, Optional CarregarProdutoTela As Boolean = True, Optional ref As String = "")
        Try
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch ex As Exception

        End Try
        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao

            ' The wait window is closed before ShowDialog so it does not stay over the modal
            ' search. Finally closes it again in case building the form failed before this line.
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()
            If CarregarProdutoTela Then
                ' The chosen code is read from _CProd after the dialog closes. A code of 0 means
                ' nothing was loaded, and with CarregarProdutoTela set to False the product is not
                ' loaded either.
                If Val(oFormProduto._CProd) > 0 Then
                    DadosDoProduto(oFormProduto._CProd.ToString, True, ref)
                End If
            End If
        Catch w As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro.",
                    w.Message,
                    MetroMessageBox.Icones.Advertencia,
                    MetroMessageBox.Botoes.OK,
               )
            Me.frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Refills produtoIDEs for one product. DEmis is used as both the start and end date, together
    ''' with the document number in txtDoc. sID is passed through and is 0 when omitted.
    ''' </summary>
    Public Sub ObterIDparaLinha(CProd As Integer, DEmis As String, Optional sID As Integer = 0)

        produtoIDEs = Nothing

        Try
            produtoIDEs = New DataTable
            _ObterIDES_ProdutoItemSelecionado = New ObterIDES_ProdutoItemSelecionadoBo

            ' CDate throws if DEmis is not a date string it can read. In that case the message box
            ' is shown and produtoIDEs stays as the empty DataTable created above.
            produtoIDEs = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(CDate(DEmis), CDate(DEmis), txtDoc.Text.Trim, CProd, sID)

        Catch ex As Exception
            Me.frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
            ex.Message, MetroMessageBox.Icones.Advertencia, MetroMessageBox.Botoes.OK, )
            Me.frmModalGlobal.ShowDialog()
        Finally
            Me._ObterIDES_ProdutoItemSelecionado = Nothing
            GC.Collect()
        End Try


    End Sub

#End Region

End Class
