' Part of the frmDespesasTalhao form that loads system configuration values and product data into
' the form's fields. CarregaConfiguracoes works through a DataView of configuration rows, setting
' RowFilter to one CHAVE at a time and reading the Dados column of the first match into form-level
' fields. For a few keys that are absent, it creates the entry through IncluirKey_SysBo and warns
' through MetroMessageBox when that fails. Because every lookup reuses the same dv and filtro, dv
' is left filtered on whichever key was read last. DadosDoProduto loads a product by code or
' reference into dtProduto; ChamaFormPesquisaProduto opens the product search dialog and passes
' its choice to DadosDoProduto; ObterIDparaLinha fills produtoIDEs for one product and issue date.
Imports Key.BLL
Imports Vendas.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared across every instance of the form. CarregaConfiguracoes reads only the TermicaNFCe
    ''' column of its first row, and a missing table or row is ignored there.
    ''' </summary>
    Public Shared dt_uninfeEmpresaSelecionada As DataTable

    ''' <summary>
    ''' Most keys missing from dv leave their field with whatever value it already held; the
    ''' exceptions are key 62, where coluna falls back to 1, and key 539, where idCoiPadrao falls
    ''' back to 0. Values are parsed with CInt or CDbl from the string form of Dados. A non-numeric
    ''' or empty entry therefore throws out of this method, which has no handler outside the
    ''' key-insertion blocks.
    ''' </summary>
    Sub CarregaConfiguracoes()
        filtro = "CHAVE = 62"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            ' Only the exact value 1 selects column 1; any other number, such as 0 or 2, selects
            ' 0.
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
            cliPadraoCx_Venda = CInt(dv(0).Row("Dados").ToString)
        End If


        filtro = "CHAVE = 539"
        dv.RowFilter = filtro
        ' A DBNull Dados is treated like a missing key, so RelacaoCOI is called only with a value
        ' that was actually read.
        If dv.Count > 0 AndAlso Not IsDBNull(dv(0).Row("Dados")) Then
            If dv.Count > 0 Then
                idCoiPadrao = CInt(dv(0).Row("Dados").ToString)
            End If

            RelacaoCOI(idCoiPadrao)
        Else
            idCoiPadrao = 0
        End If

        filtro = "CHAVE = 573"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            idCClifor = CInt(dv(0).Row("Dados").ToString)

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

        ' When the consumer sale is forced, the person named CONSUMIDOR is looked up first. The
        ' code from key 573 is used only if that lookup leaves dtPessoa empty. Otherwise the
        ' key-573 customer is loaded, a second time when the key exists. If key 573 is absent,
        ' idCClifor keeps its earlier value.
        If ForcarVendaConsumidor = True Then
            RelacaoPessoa(0, "CONSUMIDOR")

            If dtPessoa.Rows.Count = 0 Then
                RelacaoPessoa(idCClifor, "")
            End If
        Else
            RelacaoPessoa(idCClifor, "")
        End If

        If dtPessoa.Rows.Count > 0 Then
            ' aPessoa is filled only when it is blank, so a customer already chosen keeps
            ' precedence. The text is the first dtPessoa row's CClifor passed through ZeroFill
            ' with 5, then two spaces, then NClifor.
            If aPessoa.Trim = "" Then

                aPessoa = ZeroFill(dtPessoa.Rows(0)("CClifor").ToString, 5) & "  " & dtPessoa.Rows(0)("NClifor").ToString

            End If
        End If

        filtro = "CHAVE = 440"
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            ' Any positive value turns the flag on, but zero or a negative value does not reset
            ' it, so a 1 set earlier is kept.
            If CDbl(dv(0).Row("Dados").ToString) > 0 Then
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

            ' A zero or negative limit leaves the field unchanged.
            If CDbl(dv(0).Row("Dados").ToString) > 0 Then
                bloquearVendasquandooValorforSueriorA = CDbl(dv(0).Row("Dados").ToString)
            End If

        End If

        filtro = "CHAVE = 563"
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            ' Values 1 to 4 are copied as they are and any other number maps to 0; for example,
            ' Dados 7 gives 0. A missing key leaves the field as it was.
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

        Dim cAlteraQtde As Boolean = False

        txtQuant = 1

        filtro = "CHAVE = 487"
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            If CInt(dv(0).Row("Dados").ToString) = 1 Then

                If cAlteraQtde = True Then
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

        filtro = "CHAVE = 492"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) = 1 Then
                usarBloqueioEmVendas = True
            Else
                usarBloqueioEmVendas = False
            End If

        End If

        filtro = "CHAVE = 207"
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            dblMAV = CDbl(dv(0).Row("Dados").ToString)
        End If


        filtro = "CHAVE = 208"
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            dblMAP = CDbl(dv(0).Row("Dados").ToString)
        End If

        filtro = "CHAVE = 209"
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            dblMin = CDbl(dv(0).Row("Dados").ToString)
        End If

        filtro = "CHAVE = 210"
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            dblMPromo = CDbl(dv(0).Row("Dados").ToString)
        End If


        filtro = "CHAVE = 589" 'conta gerencial interna
        dv.RowFilter = filtro
        If dv.Count > 0 Then

            contaPadraoCX_VENDA = CInt(dv(0).Row("Dados").ToString)
        End If

        ' A blank account means key 589 was not found and nothing had set the field before. The
        ' key is then created with default "0", and the field is set to "0" only if the insert
        ' reports success.
        If contaPadraoCX_VENDA.Trim = "" Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _IncluirKey_Sys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(589, _
                                      "CONTA GERENCIAL PADRAO VENDA CAIXA", _
                                     "0")

                If _IncluirKey_Sys = False Then
                    ' On failure the field stays blank, so the next call of this method tries the
                    ' insert again.
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 589", _
                                                            "CONTA GERENCIAL PADRAO VENDA CAIXA" & vbCrLf & _
                                                            "INCLUA MANUALMENTE.", _
                                                            2 + 4)
                    frmModalGlobal.ShowDialog()
                Else
                    contaPadraoCX_VENDA = "0"
                End If


            Catch ex As IncluirKey_SysExceptions
                ' Only IncluirKey_SysExceptions is caught here; any other exception leaves the
                ' method after Finally has dropped the business object and forced a collection.
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        filtro = "CHAVE = 597" 'Parâmetros para impressão de danfe simplificado
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            '0 - A4
            '1 - TÉRMICA
            If Val(dv(0).Row("Dados").ToString) = 1 Then
                ' blTermica is taken from the selected company's TermicaNFCe column only when the
                ' key asks for value 1. Any failure reading it, such as no table or no row, is
                ' ignored and blTermica keeps its value. Val turns non-numeric text into 0 instead
                ' of throwing.
                Try
                    blTermica = dt_uninfeEmpresaSelecionada.Rows(0)("TermicaNFCe")
                Catch ex As Exception

                End Try

            End If



        Else
            ' When key 597 is absent it is created with default "0"; blTermica is not touched in
            ' this path.
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _IncluirKey_Sys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(597, _
                                     "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA", _
                                    "0")

                If _IncluirKey_Sys = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 597", _
                                                            "IMPRIMIR DANFE NFE MODELO SIMPLIFICADO NA IMPRESSORA TERMICA" & vbCrLf & _
                                                            "INCLUA MANUALMENTE.", _
                                                            2 + 4)
                    frmModalGlobal.ShowDialog()
                End If


            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try

        End If


        filtro = "CHAVE = 71"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            idFormaParcelamentoPadrao = CInt(dv(0).Row("Dados").ToString)
        End If

        filtro = "CHAVE = 590"
        dv.RowFilter = filtro
        If dv.Count = 0 Then

            ' 9999 acts as a marker on the field: only then is key 590 created with default "0",
            ' and the field is zeroed on success.
            If BloquearClienteQueEstiverVencidoAMaisDe = 9999 Then
                Try
                    _IncluirKey_SysBo = New IncluirKey_SysBo
                    Dim _IncluirKey_Sys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(590, _
                                          "BLOQUEAR AUTOMATICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS", _
                                         "0")

                    If _IncluirKey_Sys = False Then
                        frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 590", _
                                                                "BLOQUEAR AUTOMARICAMENTE CLIENTES QUE ESTEJA COM DÉBIDOS ATIVOS EM CONTAS A RECEBER VENCIDAS A MAIS DE ..: X DIAS" & vbCrLf & _
                                                                "INCLUA MANUALMENTE.", _
                                                                2 + 4)
                        frmModalGlobal.ShowDialog()
                    Else
                        BloquearClienteQueEstiverVencidoAMaisDe = 0
                    End If


                Catch ex As IncluirKey_SysExceptions
                    frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                    frmModalGlobal.ShowDialog()
                Finally
                    _IncluirKey_SysBo = Nothing
                    GC.Collect()
                End Try
            Else
                BloquearClienteQueEstiverVencidoAMaisDe = dv(0).Row("Dados").ToString
            End If


        Else
            ' The string from Dados is assigned directly, relying on implicit conversion to the
            ' field's type.
            BloquearClienteQueEstiverVencidoAMaisDe = dv(0).Row("Dados").ToString
        End If


        filtro = "CHAVE = 592" 'FORMULA DE PRECO
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            If CInt(dv(0).Row("Dados").ToString) > 0 Then
                formuladePreco = CInt(dv(0).Row("Dados").ToString)
            End If
        End If

        ' Reached when key 592 is absent or not positive and nothing earlier set formuladePreco.
        ' The key is inserted with default "1", while the field itself is left at 0.
        If formuladePreco = 0 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _IncluirKey_Sys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(592, _
                                      "USAR PARA CALCULO DE CUSTO 1-FORMULA A 2-FORMULA B 3-FORMULA C", _
                                     "1")

                If _IncluirKey_Sys = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 592", _
                                                            "USAR PARA CALCULO DE CUSTO 1-FORMULA A 2-FORMULA B 3-FORMULA C" & vbCrLf & _
                                                            "INCLUA MANUALMENTE.", _
                                                            2 + 4)
                    frmModalGlobal.ShowDialog()
                Else
                    formuladePreco = 0
                End If


            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        ' Key 591 is never read from dv here. The insert runs only when forcarEnviodeEmail holds
        ' the marker 99, and success resets it to 0.
        If forcarEnviodeEmail = 99 Then
            Try
                _IncluirKey_SysBo = New IncluirKey_SysBo
                Dim _IncluirKey_Sys As Boolean = _IncluirKey_SysBo.IncluirKey_SysBo(591, _
                                      "FORÇAR ENVIO DE EMAIL", _
                                     "0")

                If _IncluirKey_Sys = False Then
                    frmModalGlobal = New MetroMessageBox("Erro na Tentativa de Incluir a Chave de Configuração 591", _
                                                            "FORÇAR ENVIO DE EMAIL" & vbCrLf & _
                                                            "INCLUA MANUALMENTE.", _
                                                            2 + 4)
                    frmModalGlobal.ShowDialog()
                Else
                    forcarEnviodeEmail = 0
                End If


            Catch ex As IncluirKey_SysExceptions
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
                frmModalGlobal.ShowDialog()
            Finally
                _IncluirKey_SysBo = Nothing
                GC.Collect()
            End Try
        End If


        ' Called with indexX as it stands now; the value from key 215 read just below only affects
        ' later uses of indexX.
        RelacaoCentroDecustos(indexX)

        filtro = "CHAVE = 215"
        dv.RowFilter = filtro
        If dv.Count > 0 Then
            indexX = CInt(dv(0).Row("Dados").ToString)
        End If

        ' The lock on txtCTalhao applies only to a user linked to a customer code (Val above 0)
        ' when key 572 is 1. In that case the field stays editable only while the first five
        ' characters of its text, as returned by ExtencaoSolar.Left, give the same number. For
        ' example, user code 42 and text starting 00042 give Val 42 on both sides, so the field is
        ' enabled.
        If Val(usuario.CCLifor) > 0 Then

            filtro = "CHAVE = 572"
            dv.RowFilter = filtro
            If dv.Count > 0 Then
                If CInt(dv(0).Row("Dados").ToString) = 1 Then
                    If Not Val(usuario.CCLifor) = Val(ExtencaoSolar.Left(txtCTalhao.Text.Trim, 5)) Then
                        txtCTalhao.Enabled = False
                    Else
                        txtCTalhao.Enabled = True
                    End If

                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Either CProd or ref must be given. With both empty, the method returns at once and dtProduto
    ''' is left as it was.
    ''' </summary>
    Sub DadosDoProduto(Optional ByVal CProd As Integer = 0, Optional ByVal mostrarErro As Boolean = True, Optional ByVal ref As String = "")
        Dim msg As String = "Erro Inesperado !!!"

        Try

            If CProd = 0 AndAlso ref.Trim = "" Then
                Exit Sub
            End If

            Dim mt As New Cadastro.BLL.ObterRelacaoProdutos_2Bo
            ' CProd and ref are passed together. When a reference is used, the first returned row
            ' decides the product code used below.
            dtProduto = mt.ObterRelacaoProdutos(CStr(LinhaConexao), "", CInt(Val(CProd)), "", ref)
            mt = Nothing
            GC.Collect()

            ' Throwing here routes the not-found case through the same Catch, which shows msg as
            ' the title. When mostrarErro is False, an empty dtProduto is left silently.
            If dtProduto.Rows.Count = 0 Then
                If mostrarErro = True Then
                    msg = "Não encotnramos o produto que procura em sua base de dados."
                    Throw New Exception("Produto não encontrado.")
                End If
            Else
                RelacaoViewProdutosAgrupadosSemCamadas(CInt(Val(dtProduto.Rows(0)("CProd").ToString)))
            End If

        Catch ex As Exception
            ' Other failures keep the generic msg and are hidden entirely when mostrarErro is
            ' False.
            If mostrarErro = True Then
                frmModalGlobal = New MetroMessageBox(msg, ex.Message, 2)
                frmModalGlobal.ShowDialog()
            End If

        End Try

    End Sub
    Sub ChamaFormPesquisaProduto(Optional ByVal TonoCprod As Boolean = True, _
                                 Optional ByVal CarregarProdutoTela As Boolean = True, _
                                 Optional ByVal ref As String = "")

        ' Clears the list on the previous search form. On the first call oFormProduto may be
        ' Nothing, and the resulting error is ignored.
        Try
            oFormProduto.listaProdutosDoCaralho.Clear()
            oFormProduto.listaProdutosDoCaralho = New Generic.List(Of String)
        Catch ex As Exception

        End Try


        Try

            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")

            ' A new search form is built on every call and given the same configuration table,
            ' user, company data and connection string this form holds.
            oFormProduto = New View.Cadastros.frmConsultaProdutos

            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao

            ' The wait screen is closed before the modal dialog opens; Finally closes it again in
            ' case an exception occurs before this line.
            Wait.BLL.Wait.Close()

            oFormProduto.ShowDialog()

            If CarregarProdutoTela = True Then
                ' _CProd is converted from its string form into DadosDoProduto's Integer
                ' parameter, and ref is forwarded too. Nothing loads when the dialog returns no
                ' code above 0.
                If Val(oFormProduto._CProd) > 0 Then

                    DadosDoProduto(oFormProduto._CProd.ToString, True, ref)
                End If
            End If


        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()

        End Try


    End Sub
    Sub ObterIDparaLinha(ByVal CProd As Integer, ByVal DEmis As String, Optional ByVal sID As Integer = 0)
        ' produtoIDEs is reset first, so if the query throws, it is left as the new empty table
        ' rather than an older result.
        produtoIDEs = Nothing
        Try
            produtoIDEs = New DataTable
            _ObterIDES_ProdutoItemSelecionado = New ObterIDES_ProdutoItemSelecionadoBo
            ' The same issue date is sent as both the start and the end of the range, together
            ' with the document number from txtDoc. A DEmis that CDate cannot parse throws, and
            ' the Catch reports it.
            produtoIDEs = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(CDate(DEmis), CDate(DEmis), txtDoc.Text.Trim, CProd, sID)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2)
            frmModalGlobal.ShowDialog()
        Finally
            _ObterIDES_ProdutoItemSelecionado = Nothing
            GC.Collect()
        End Try
    End Sub
End Class
