' Holds the purchase-order form routines that delete the current document, load settings from the
' configuration view dv, load a product and fetch entry IDs for an item line. Each setting is read
' by setting dv.RowFilter to one CHAVE and taking the Dados column of the first matching row. Some
' keys that are missing are created through IncluirKey_SysBo with a default value.
' CarregaConfiguracoes fills form-level fields that are shared across the partial class.
' ChamaFormPesquisaProduto opens the product search dialog and passes the chosen code to
' DadosDoProduto, which queries the product and hands its CProd to
' RelacaoViewProdutosAgrupadosSemCamadas.
Imports Solar.Core

Partial Public Class frmPedidoDeCompras
    Inherits System.Windows.Forms.Form

#Region "Campos de Digitação"
#End Region

#Region "Botões"
#End Region

#Region "Colunas Datagrid"
#End Region

#Region "Variaveis Globais"
#Region "Objetos"
    ''' <summary>
    ''' Integer settings filled by CarregaConfiguracoes, where indexX also holds the selected
    ''' cost-centre index. They start at 0, so the key creation for 590 and 591 runs only if the
    ''' field already holds 9999 or 99 on entry. Assigning the string Dados values to them uses
    ''' implicit conversion, so a non-numeric value throws.
    ''' </summary>
    Dim idCoiPadrao, cliPadraoCx_Venda, idCClifor, _
        UsarBloqueioDeEstoqueNegativo, _
        TravarMargemMinimaPromocao, _
        idFormaParcelamentoPadrao, _
        BloquearClienteQueEstiverVencidoAMaisDe, _
        formuladePreco, forcarEnviodeEmail, indexX As Integer
#End Region
#End Region

#Region "Functions & Subs Principais do formulario"
    ''' <summary>
    ''' Deletes the document numbered in txtDoc through ExcluirDocumentoBo, then removes its product
    ''' movements and financial entries and appends a log line. A False result is raised as
    ''' ExcluirDocumentoNFeExceptions so it gets its own dialog title. Any other exception gets the
    ''' generic title.
    ''' </summary>
    Public Sub ExcluirRegistro()
        Try
            retorno = False
            _ExcluirDocumento = New Vendas.BLL.ExcluirDocumentoBo

            ' manter is True only when the emission date and today fall on the same calendar day.
            ' Formatting both as ShortDate drops the time, so an emission at 08:00 still matches a
            ' delete at 17:00 on the same day.
            Dim manter As Boolean = False
            If DateValue(FormatDateTime(dtEmissao.Value, DateFormat.ShortDate)) = DateValue(FormatDateTime(Date.Now, DateFormat.ShortDate)) Then
                manter = True
            Else
                ' On a different day the user is only warned. The deletion below still runs, with
                ' manter False.
                frmModalGlobal = New MetroMessageBox("Ops.", "Você está tentando excluir um documento que pode ter movimentado : " & vbNewLine & _
                                                    "Contas Pagas ou Contas Recebidas" & vbNewLine & _
                                                    " e Movimento de Caixa, Bancos, Cofre, Cheques, Cartão... etc..." & vbNewLine & _
                                                    "Enfim, o problema é que, o dia de HOJE não é o mesmo da Emissão do Documento que está tentando excluir." & vbNewLine & _
                                                    "Logo, caso tenha um controle de Caixa e ter sido o caso de ter movimentado ele nesta Data, presume-se que não deva modificar alguns fatos do passado, pois incorreria em efeitos negativos para as datas posteriores à este evento." & vbNewLine & _
                                                    "Neste caso, não iremos excluir nem : " & vbNewLine & _
                                                    "Contas Pagas, Recebidas e Movimento de Caixa." & vbNewLine & _
                                                    "Faça lançamentos de ajustando os saldos caso necessário.", 6)
                frmModalGlobal.ShowDialog()
            End If

            ' The trimmed document number, manter and True go to ExcluirDocumento. Its Boolean
            ' result decides whether cleanup and logging run.
            retorno = _ExcluirDocumento.ExcluirDocumento(txtDoc.Text.Trim, manter, True)
            If Not retorno Then
                Throw New Vendas.BLL.ExcluirDocumentoNFeExceptions()
            Else
                ' Product movements and financial records are removed only after the main delete
                ' reports success.
                Excluir_EX_PRODUTODoc(False, True)
                ExcluirFinanceiro()

                'Inserir Log
                _log = New Key.LOG.KeyLog
                ' The header is the user code, user name and today's short date passed through
                ' PreparaStringNFe. The message joins the document number, the user code-name, the
                ' Windows account and the full timestamp with pipe separators.
                Dim cabecalho As String = usuario.CUsuario & " - " & usuario.NUsuario & " - " & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Date.Now, DateFormat.ShortDate).ToString)
                msgLog = "Excluiu Documento :  " & txtDoc.Text.Trim & "|" & _
                       usuario.CUsuario & "-" & usuario.NUsuario & "|" & _
                       System.Environment.UserName & "|" & _
                       FormatDateTime(Date.Now, DateFormat.GeneralDate)

                ' The log is written under the LOG folder beneath _pathApp.
                _log.Log(_pathApp & "\LOG\", msgLog, cabecalho)
                _log = Nothing
            End If

            GC.Collect()
        Catch ex1 As Vendas.BLL.ExcluirDocumentoNFeExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex1.Message, 2)
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally releases the business object whether the delete succeeded or threw.
            _ExcluirDocumento = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Reads each setting by filtering dv on one CHAVE and reading Dados from row 0. dv keeps the
    ''' last filter after this returns, so later code that reads dv must set its own filter. When a
    ''' key is absent its field usually keeps its prior value; the exceptions are noted below.
    ''' </summary>
    Public Sub CarregaConfiguracoes()
        ' For key 62, Dados 1 or a missing key gives coluna 1, and any other number gives 0.
        filtro = "CHAVE = 62"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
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
            cliPadraoCx_Venda = dv(0).Row("Dados").ToString
        End If

        ' Key 539 is used only when it is present and not DBNull: RelacaoCOI loads that id.
        ' Otherwise idCoiPadrao becomes 0.
        filtro = "CHAVE = 539"
        dv.RowFilter = filtro
        If dv.Count > 0 AndAlso Not IsDBNull(dv(0).Row("Dados")) Then
            If dv.Count > 0 Then
                idCoiPadrao = dv(0).Row("Dados").ToString
            End If
            RelacaoCOI(idCoiPadrao)
        Else
            idCoiPadrao = 0
        End If

        filtro = "CHAVE = 573"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 573 stores the default client id and loads that person through RelacaoPessoa,
            ' which fills dtPessoa.
            idCClifor = dv(0).Row("Dados").ToString
            RelacaoPessoa(idCClifor, "")
        End If

        filtro = "CHAVE = 485"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                ForcarVendaConsumidor = True
            Else
                ForcarVendaConsumidor = False
            End If
        End If

        ' When key 485 forces consumer sales, the person named CONSUMIDOR is looked up first. If
        ' dtPessoa comes back empty, the jump falls back to loading idCClifor, the same as the
        ' non-forced path.
        If ForcarVendaConsumidor Then
            RelacaoPessoa(0, "CONSUMIDOR")
            If dtPessoa.Rows.Count = 0 Then
                GoTo LinhaSemDadosRetornados
            End If
        Else
LinhaSemDadosRetornados:
            RelacaoPessoa(idCClifor, "")
        End If

        ' aPessoa is filled only while blank: the CClifor passed through ZeroFill with width 5,
        ' two spaces, then NClifor.
        If dtPessoa.Rows.Count > 0 Then
            If aPessoa.Trim = "" Then
                aPessoa = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtPessoa.Rows(0).Item("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0).Item("NClifor").ToString
            End If
        End If

        filtro = "CHAVE = 440"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Any Dados above 0 sets the negative-stock block to 1. A 0 value leaves the field
            ' unchanged.
            If dv(0).Row("Dados").ToString > 0 Then
                UsarBloqueioDeEstoqueNegativo = 1
            End If
        End If

        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If
        End If

        'Manter Marcado Ultimos Valores 567
        filtro = "CHAVE = 567"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                manterMarcadoUltimosValores = True
            Else
                manterMarcadoUltimosValores = False
            End If
        End If

        filtro = "CHAVE = 160"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Key 160 sets the sale value ceiling only when Dados is above 0.
            If dv(0).Row("Dados").ToString > 0 Then
                bloquearVendasquandooValorforSueriorA = dv(0).Row("Dados").ToString
            End If
        End If


        'Travar Margem Muimo Promoção ou Linha do Produto 563
        filtro = "CHAVE = 563"
        dv.RowFilter = filtro
        ' For key 563, values 1 to 4 are copied as they are and any other number becomes 0.
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                TravarMargemMinimaPromocao = 1
            ElseIf CInt(dv(0).Row("Dados").ToString) = 2 Then
                TravarMargemMinimaPromocao = 2
            ElseIf CInt(dv(0).Row("Dados").ToString) = 3 Then
                TravarMargemMinimaPromocao = 3
            ElseIf CInt(dv(0).Row("Dados").ToString) = 4 Then
                TravarMargemMinimaPromocao = 4
            Else
                TravarMargemMinimaPromocao = 0
            End If
        End If

        Dim bRef As Boolean = False

        'Quantidade Inicial

        filtro = "CHAVE = 486"
        txtQuant = 1

        'Vender pelo Preco Promocional
        filtro = "CHAVE = 487"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                If bRef Then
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
            ' Key 47 equal to 1 lets the user edit the emission date, and other values lock it.
            ' Without the key the control keeps its current state.
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                dtEmissao.Enabled = True
            Else

                dtEmissao.Enabled = False
            End If
        End If


        'usarBloqueioEmVendas 492


        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If
        End If


        ' Keys 207 to 210 load dblMAV, dblMAP, dblMin and dblMPromo when present.
        filtro = "CHAVE = 207"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAV = dv(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 208"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMAP = dv(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 209"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMin = dv(0).Row("Dados").ToString
        End If
        filtro = "CHAVE = 210"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            dblMPromo = dv(0).Row("Dados").ToString
        End If


        ' When the logged user is linked to a code above 0, that code is loaded as the
        ' salesperson. CInt of the ZeroFill result drops leading zeros, so code 42 shows as "42  "
        ' followed by the name. An empty lookup or an exception hands over to
        ' DadosDOVendedorConfig instead.
        If Val(CType(usuario, Loguin.Entidades.IntCClifor).CCLifor) > 0 Then
            Try
                RelacaoVendedor(CType(usuario, Loguin.Entidades.IntCClifor).CCLifor)
                If dtVendedor.Rows.Count > 0 Then
                    txtCVend.Text = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtVendedor.Rows(0)("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                    oVendedor = CInt(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dtVendedor.Rows(0)("CClifor").ToString, 5)) & "  " & dtVendedor.Rows(0).Item("NClifor").ToString
                Else
                    txtCVend.Text = ""
                    txtCVend.Enabled = True
                    DadosDOVendedorConfig()
                End If
            Catch exVend As Exception
                DadosDOVendedorConfig()
            End Try
        Else
            DadosDOVendedorConfig()
        End If

        'Conta_Gerencial_Padrao_dos_Caixas
        filtro = "CHAVE = 589"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' contaPadraoCX_VENDA is compared as text after trimming. If it is still blank after
            ' the lookup, key 589 is treated as absent and is created.
            contaPadraoCX_VENDA = CInt(dv(0).Row("Dados").ToString)
        End If
        If contaPadraoCX_VENDA.Trim = "" Then
            Try
                'IncluirKey
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                ' When creation fails, the user is asked to add the key by hand. When it succeeds,
                ' the field takes the same default "0" that was stored.
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589, _
                                                                            "CONTA GERENCIAL PADRAO VENDA CAIXA", "0")

                If Not retorno Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", _
                                                         "CONTA GERENCIAL PADRAO VENDA CAIXA" & _
                                                         vbNewLine & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                Else
                    contaPadraoCX_VENDA = "0"
                End If
            Catch exIncluirKey As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exIncluirKey.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        filtro = "CHAVE = 597"
        dv.RowFilter = filtro
        ' When key 597 equals 1, TermicaNFCe is read from the selected company row into blTermica.
        ' A missing row or a conversion failure is swallowed, and blTermica keeps its value. When
        ' the key is missing it is created with default 0, and blTermica is not touched.
        If dv.Count > 0 Then
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                Try
                    blTermica = CType(dt_uninfeEmpresaSelecionada.Rows(0)("TermicaNFCe"), Boolean)
                Catch ex As Exception
                End Try
            End If
        Else
            Try
                'IncluirKey
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(597, _
                                                                            "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA", "0")

                If Not retorno Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 597", _
                                                         "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA" & _
                                                         vbNewLine & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                End If
            Catch exIncluirKey As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exIncluirKey.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        filtro = "CHAVE = 71"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            idFormaParcelamentoPadrao = dv(0).Row("Dados").ToString
        End If

        'BLOQUEAR_AUTOMATICAMENTE_CLIENTES_QUE_ESTEJA_COM_DÉBIDOS_ATIVOS_EM_CONTAS_A_RECEBER_VENCIDAS_A_MAIS_DE ..: X DIAS'
        filtro = "CHAVE = 590"
        dv.RowFilter = filtro
        ' When key 590 is missing and the field holds 9999, the key is created with default 0 and
        ' the field is reset to 0. Otherwise Dados is used.
        If dv.Count = 0 Then
            If BloquearClienteQueEstiverVencidoAMaisDe = 9999 Then
                Try
                    'IncluirKey
                    _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                    Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(590, _
                                                                                "BLOQUEAR AUTOMATICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS", "0")

                    If Not retorno Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 590", _
                                                             "BLOQUEAR AUTOMARICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS" & _
                                                             vbNewLine & "INCLUA MANUALMENTE.", 6)
                        frmModalGlobal.ShowDialog()
                    Else
                        BloquearClienteQueEstiverVencidoAMaisDe = 0
                    End If
                Catch exIncluirKey As Key.BLL.IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exIncluirKey.Message, 2)
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
            Else
                BloquearClienteQueEstiverVencidoAMaisDe = dv(0).Row("Dados").ToString
            End If
        Else
            BloquearClienteQueEstiverVencidoAMaisDe = dv(0).Row("Dados").ToString
        End If

        'FormulaDePreco
        filtro = "CHAVE = 592"
        dv.RowFilter = filtro
        ' Key 592 sets formuladePreco only for values above 0. If the field is still 0, the key is
        ' created with default 1, but on success the field stays 0 for the rest of this run.
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) > 0 Then
                formuladePreco = dv(0).Row("Dados").ToString
            End If
        End If

        If formuladePreco = 0 Then
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(592, _
                                                                            "USAR PARA CALCULO DE CUSTO 1-ALFAMAQ 2-VALE NOVO 3-TERRAMAQ", "1")

                If Not retorno Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592", _
                                                         "USAR PARA CALCULO DE CUSTO 1-ALFAMAQ 2-VALE NOVO 3-TERRAMAQ" & _
                                                         vbNewLine & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If
            Catch exIncluirKey As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exIncluirKey.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If

        '591 FORÇA ENVIO DO EMAIL
        If forcarEnviodeEmail = 99 Then
            ' When forcarEnviodeEmail holds 99, key 591 is created with default 0 and the field is
            ' reset to 0.
            Try
                _IncluirKey_SysBo = New Key.BLL.IncluirKey_SysBo
                Dim retorno As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(591, _
                                                                            "FORÇAR ENVIO DE EMAIL", "0")

                If Not retorno Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 591", _
                                                         "FORÇAR ENVIO DE EMAIL" & _
                                                         vbNewLine & "INCLUA MANUALMENTE.", 6)
                    frmModalGlobal.ShowDialog()
                Else
                    forcarEnviodeEmail = 0
                End If
            Catch exIncluirKey As Key.BLL.IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", exIncluirKey.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        ' The cost-centre combo is filled before key 215 is applied so FindString has items to
        ' search. FindString returns -1 when no item starts with the zero-filled code, and
        ' assigning -1 clears the selection.
        RelacaoCentroDecustos(indexX)

        'Centro_Custo_Padrao
        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            indexX = cboCCusto.FindString(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.ZeroFill(dv(0).Row("Dados").ToString, 5))
            cboCCusto.SelectedIndex = indexX
        End If


        '572-Bloquear o Vendedor de Alterar CFOP do Cliente ou Fornecedor(Sim / Nao)"
        If Val(CType(usuario, Loguin.Entidades.IntCClifor).CCLifor) > 0 Then
            ' With key 572 equal to 1, the vendor field stays editable only when the user's code
            ' matches the first five characters of txtCVend. For example, user 42 and the text "42
            ' ANY" give Left "42  A", Val gives 42, so the field stays enabled.
            filtro = "CHAVE = 572"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If CInt(dv(0).Row("Dados").ToString) = 1 Then
                    If Val(CType(usuario, Loguin.Entidades.IntCClifor).CCLifor) = Val(Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCVend.Text.Trim, 5)) Then
                        txtCVend.Enabled = True
                    Else
                        txtCVend.Enabled = False
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Queries one product by code or reference. When found, passes the first row's CProd to the
    ''' grouped product view. It returns at once when the code is 0 and the reference is blank. With
    ''' mostrarErro False, a not-found result and any exception are both ignored.
    ''' </summary>
    Public Sub DadosDoProduto(Optional ByVal CProd As Integer = 0, Optional ByVal mostrarErro As Boolean = True, Optional ByVal ref As String = "")
        Dim msg As String = "Erro Inesperado !!!"
        Try
            If CProd = 0 AndAlso ref.Trim = "" Then Exit Sub
            Dim oProduto As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            dtProduto = oProduto.ObterRelacaoProdutos(LinhaConexao,
                                                  "",
                                                  CType(Val(CProd), Integer),
                                                  "", ref, "", "", "", 0, 0, 0, False, "",
                                                  "",
                                                  "",
                                                  Nothing,
                                                  Nothing,
                                                  True)
            oProduto = Nothing
            GC.Collect()
            If dtProduto.Rows.Count = 0 Then
                If mostrarErro Then
                    msg = "Não encotnramos o produto que procura em sua base de dados."
                    ' Throwing routes the not-found case to the same catch. There, msg already
                    ' holds the not-found title.
                    Throw New System.Exception("Produto não encontrado.")
                End If
            Else
                Me.RelacaoViewProdutosAgrupadosSemCamadas(CType(Val(dtProduto.Rows(0)("CProd").ToString), Integer))
            End If
        Catch ex As Exception
            If mostrarErro Then
                frmModalGlobal = New MetroMessageBox(msg, ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds a fresh product search dialog that receives this form's configuration, user, company
    ''' and connection. After the dialog closes, a chosen code above 0 is loaded through
    ''' DadosDoProduto when CarregarProdutoTela is True.
    ''' </summary>
    Public Sub ChamaFormPesquisaProduto(Optional ByVal TonoCprod As Boolean = True, Optional ByVal CarregarProdutoTela As Boolean = True, Optional ByVal ref As String = "")
        ' The previous dialog's list is cleared inside an empty catch, so the call does not fail
        ' when oFormProduto has not been created yet.
        Try
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New List(Of String)
        Catch ex As Exception

        End Try


        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormProduto = New VIew.Cadastros.frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = Me.usuario
            oFormProduto.DadosEmpresaLogada = Me.DadosEmpresaLogada
            oFormProduto.LinhaConexao = Me.LinhaConexao
            ' The wait indicator is closed before the modal dialog opens. It is closed again in
            ' Finally in case the setup threw.
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()
            If CarregarProdutoTela Then
                If Val(oFormProduto._CProd) > 0 Then
                    Me.DadosDoProduto(CInt(oFormProduto._CProd.ToString), True, ref)
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills produtoIDEs with the rows returned for the current document, the product and the
    ''' optional sID. DEmis is used as both the start and end date, so it must convert with CDate.
    ''' On any error the message is shown, and produtoIDEs is left as the empty table, or Nothing if
    ''' creating it failed.
    ''' </summary>
    Public Sub ObterIDparaLinha(ByVal CProd As Integer, ByVal DEmis As String, Optional ByVal sID As Integer = 0)
        produtoIDEs = Nothing
        Try
            produtoIDEs = New DataTable
            _ObterIDES_ProdutoItemSelecionado = New Vendas.BLL.ObterIDES_ProdutoItemSelecionadoBo

            produtoIDEs = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(CDate(DEmis), _
                                                                                             CDate(DEmis), _
                                                                                             txtDoc.Text.Trim, CProd, sID)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterIDES_ProdutoItemSelecionado = Nothing
            GC.Collect()
        End Try
    End Sub

#End Region

End Class
