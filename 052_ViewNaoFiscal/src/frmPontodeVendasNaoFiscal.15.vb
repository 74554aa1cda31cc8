' Holds the helper routines of the non-fiscal point-of-sale form: reserving the next document
' number, opening product and managerial-account lookups, filling the cost-centre list, loading
' module permissions, resolving the seller and fetching tracking IDs for a product line. Each
' routine creates a business object, calls it, stores the result in a form-level field (ultimoDoc,
' dtCentroDecustos, permissaoUsuario, dtVendedor, produtoIDEs) and clears the object in Finally.
' Most failures are shown to the user through the MetroMessageBox held in frmModalGlobal instead
' of being rethrown. NovoCodigoDoc needs dtCoi to be loaded first, because the Class column of its
' first row picks both the numbering table and the document prefix.
Imports Loguin.Entidades
Imports Solar
Imports Cadastro.BLL
Imports Solar.Core
Imports Extencoes_Solar.Solar.Extencao
Imports System.Data.SqlClient
Imports System.Threading
Imports Key.Entidades
Imports Key.BLL
Imports Vendas.BLL
Imports Key.EmpresaBLL
Imports Wait.BLL

Partial Public Class frmPontodeVendasNaoFiscal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rotina para retornar o ultimo numerador de PROPOSTA disponível e caso exista. Neste momento, se o usuário cancelar uma PROPOSTA, não iremos retornar a coleta deste participante a pilha de numeradores. Ficando este para PROPOSTAS Impletadas no sistema. excluindo o registro perdido Caso depois VENHA A EXCISTIR registros de numeradores não utilizados.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub NovoCodigoDoc()
        Try
            ' A new business object is created on every call and released in Finally, so no
            ' numbering state carries over between calls except the form's ultimoDoc and
            ' blUsouNumero.
            _ObterUltimoDoc = New ObterUltimoDocBo

            ' With no document-type row there is no table to read, so the routine leaves txtDoc
            ' unchanged; Finally still closes the wait window.
            If dtCoi.Rows.Count = 0 Then
                Return
            End If

            ' A missing numbering table for this class is created and seeded; an existing one is
            ' searched for a free number in the Else branch.
            retorno = _ObterUltimoDoc.TabelaExiste(dtCoi.Rows(0)("Class").ToString())
            If retorno = False Then
                ' DefinirNumeroSequencia fills _ObterUltimoDoc.ultimoDoc with the starting number,
                ' which is copied before the table is created and then used as the first of 1000
                ' seeded numerators.
                retorno = _ObterUltimoDoc.DefinirNumeroSequencia()
                If retorno = True Then
                    ultimoDoc = _ObterUltimoDoc.ultimoDoc
                    retorno = _ObterUltimoDoc.CriarTabeloDoc(dtCoi.Rows(0)("Class").ToString())
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions()
                    End If
                    Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                    retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCoi.Rows(0)("Class").ToString())
                    blUsouNumero = False
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não conseguimos adicionar novas sequências em sua tabela")
                    End If
                Else
                    If retorno = False Then
                        Wait.BLL.Wait.Close()
                        Throw New ObterUltimaNFeExceptions("Não Conseguimos definir um número para ser a próxima sequência")
                    End If
                End If
            Else

                ' Existing-table path: every VENDA document of this class is loaded once, so each
                ' candidate number can be checked in memory against numbers already issued.
                Dim dtDoc As New DataTable
                Try
                    dtDoc = _ObterUltimoDoc.RelacionaTodosDocumentos(dtCoi.Rows(0)("Class").ToString, "VENDA")
                Catch ex As Exception
                    Wait.BLL.Wait.Close()
                    Throw New ObterUltimaNFeExceptions("Tivemos problemas em carregar sua relação de Documentos na memória para definir o ultimo numerador disponível para uso.")
                End Try
                Wait.BLL.Wait.Show("Aguarde localizando um número de NOTA disponível para uso.")
                ' Each pass asks for a candidate numerator. If a document already carries it, the
                ' numerator is deleted and the loop asks again. If not, it is marked with status 1
                ' and the loop exits. The loop also exits when no candidate is returned.
                Do
                    retorno = _ObterUltimoDoc.UltimoNumeradorDisponivel(dtCoi.Rows(0)("Class").ToString())

                    If retorno = True Then
                        ' A candidate of 1 or less is treated as unreliable: the user is warned, a
                        ' new sequence is defined and 1000 numerators are added starting one past
                        ' the defined value; the document check below still reads the business
                        ' object's ultimoDoc.
                        If _ObterUltimoDoc.ultimoDoc <= 0 OrElse _ObterUltimoDoc.ultimoDoc = 1 Then

                            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento ." & vbCrLf & _
                                "OU, Confirme que o NÚMERO a ser utilizado é de fato o número : " & _ObterUltimoDoc.ultimoDoc, _
                            "Caso contrário, Infome qual foi a sua ULTIMO documento do TIPO emitido para que possamos continuar a partir dele.!!!",
                                 Status.status_.Informacao, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()

                            retorno = _ObterUltimoDoc.DefinirNumeroSequencia()
                            If retorno = True Then
                                ultimoDoc = _ObterUltimoDoc.ultimoDoc + 1
                            Else
                                Wait.BLL.Wait.Close()
                                Throw New ObterUltimaNFeExceptions()
                            End If
                            Wait.BLL.Wait.Show("Aguarde isto pode demorar uns instantes.")
                            retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(1000, ultimoDoc, dtCoi.Rows(0)("Class").ToString())
                            blUsouNumero = False
                        End If
                        If dtDoc.Rows.Count > 0 Then

                            Dim Sm As String
                            ' Prefix rule: PROPOSTA gives OR, PEDIDO gives PD, and any other class
                            ' uses its own trimmed name. For PEDIDO and candidate 42, DocNumber is
                            ' PD followed by 42 zero-filled to seven characters.
                            Select Case dtCoi.Rows(0)("Class").ToString().Trim()
                                Case "PROPOSTA"
                                    Sm = "OR"
                                Case "PEDIDO"
                                    Sm = "PD"
                                Case Else
                                    Sm = dtCoi.Rows(0)("Class").ToString().Trim()
                            End Select
                            Dim DOcBuscar As New DataTable
                            Dim DocNumber As String = Sm & (_ObterUltimoDoc.ultimoDoc.ToString() & "").ZeroFill(7)
                            Try
                                ' CopyToDataTable throws when the query yields no rows; the Catch
                                ' swallows that, so DOcBuscar stays an empty table, and a
                                ' Rows.Count of 0 below means the number is free.
                                DOcBuscar = (From P In dtDoc
                                            Where P.Field(Of String)("Doc") = DocNumber).CopyToDataTable

                            Catch ex As Exception
                                Wait.BLL.Wait.Close()
                            End Try

                            If DOcBuscar.Rows.Count = 0 Then
                                ' Status 1 marks the numerator as reserved for this sale; a
                                ' failure here aborts with an exception instead of handing out an
                                ' unmarked number.
                                retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, dtCoi.Rows(0)("Class").ToString())
                                If retorno = False Then
                                    Wait.BLL.Wait.Close()
                                    Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                                End If
                                blUsouNumero = False
                                Exit Do
                            Else
                                ' The candidate already belongs to an issued document, so its
                                ' numerator is removed and the next pass fetches another one.
                                retorno = _ObterUltimoDoc.ExcluirUltimoNumeroNR(_ObterUltimoDoc.ultimoDoc.ToString(), dtCoi.Rows(0)("Class").ToString())
                                If retorno = False Then
                                    Wait.BLL.Wait.Close()
                                    Throw New ObterUltimaNFeExceptions("Não Conseguimos EXCLUIR a sequência utilizada para liberar espaços de números utilizados para emissão de Documentos Não Fiscais em sua Base de dados.")
                                End If
                            End If
                        Else
                            ' With no documents of this type yet, the first candidate cannot
                            ' collide and is reserved directly.
                            retorno = _ObterUltimoDoc.ModificoStatusUltimoNUmeroDOC(_ObterUltimoDoc.ultimoDoc.ToString, 1, dtCoi.Rows(0)("Class").ToString())
                            If retorno = False Then
                                Wait.BLL.Wait.Close()
                                Throw New ObterUltimaNFeExceptions("Não conseguimos alterar o Status Do Ultimo Numerador da tabela")
                            End If
                            blUsouNumero = False
                            Exit Do
                        End If
                    Else
                        'Marquei para avisar caso o sistema este chegando ao final da numeração sequencial...retorno = False is problema
                        Exit Do
                    End If
                Loop
            End If

            ' retorno is True here only when a number was reserved or a new table was seeded, so
            ' txtDoc is filled only in those cases.
            If retorno = True Then 'definimos a numeração para ser usada caso seja confirmada a venda
                ultimoDoc = _ObterUltimoDoc.ultimoDoc

                Dim Sm As String
                Select Case dtCoi.Rows(0)("Class").ToString().Trim()
                    Case "PROPOSTA"
                        Sm = "OR"
                    Case "PEDIDO"
                        Sm = "PD"
                    Case Else
                        Sm = dtCoi.Rows(0)("Class").ToString().Trim()
                End Select
                ' The displayed number uses the same prefix and seven-character zero fill as the
                ' collision check, so the text matches the Doc format of stored documents.
                txtDoc.Text = Sm & (ultimoDoc.ToString() & "").ZeroFill(7)

                ' Red text shows the number is reserved but not yet confirmed by a completed sale.
                txtDoc.ForeColor = Color.Red
                jaExecuteiele = False
                VerificaDadosDataGridProdutosVenda()
                ' After a number is taken, 10 more numerators starting from ultimoDoc are added so
                ' the table keeps free entries ahead of use.
                retorno = _ObterUltimoDoc.AdicionaNumeradoresAtabela(10, ultimoDoc, dtCoi.Rows(0)("Class").ToString())
            End If

        Catch ex As ObterUltimaNFCeExceptions
            ' For this exception type the user is told to contact support, and the screen is reset
            ' through btnLimpar_Click.
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Não conseguimos recuperar o Ultimo número disponível para seu novo Documento." & vbCrLf & _
                "Informe o problema ao Suporte.!!!", ex.Message, Status.status_.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
            btnLimpar_Click(Nothing, Nothing)
        Finally
            ' Runs on every exit path, including the early Return, so the wait window is closed
            ' and the business object released even after the Close calls made before each Throw.
            Wait.BLL.Wait.Close()
            _ObterUltimoDoc = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Carrega dados do formulário do pesquisa produtos e insere o mesmo em nossa busca.
    ''' </summary>
    ''' <param name="TonoCprod">Vari+avel passada por parametro para informar qual a origem da chamada </param>
    ''' <remarks></remarks>
    Public Sub ChamaFormPesquisaProduto(Optional ByVal TonoCprod As Boolean = True)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            ' The lookup form receives the configuration, user, company and connection before
            ' being shown modally; the wait window is closed first so it does not sit above the
            ' dialog.
            oFormProduto = New View.Cadastros.frmConsultaProdutos
            oFormProduto.dtConfigGeral = dtConfigGeral
            oFormProduto.usuario = usuario
            oFormProduto.DadosEmpresaLogada = DadosEmpresaLogada
            oFormProduto.LinhaConexao = LinhaConexao
            Wait.BLL.Wait.Close()
            oFormProduto.ShowDialog()

            ' Val gives 0 for an empty or non-numeric code, so a cancelled lookup leaves the
            ' search box as it was; otherwise the box gets the code followed directly by the
            ' product name.
            If Val(oFormProduto._CProd) > 0 Then
                Me.txtBuscaProdutos.Text = oFormProduto._CProd.ToString()
                Me.txtBuscaProdutos.Text += oFormProduto._NProd.ToString()
            End If
            ' Timer1 is re-enabled whether or not a product was chosen.
            Me.Timer1.Enabled = True

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Status.status_.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Relacionar Todos os Centros de Custos Ativo da Empresa Logada.
    ''' </summary>
    ''' <param name="ccusto">Atribuir o Centro de custois para carregar uma seleção padrão delee.</param>
    ''' <remarks></remarks>
    Public Sub RelacaoCentroDecustos(Optional ByVal ccusto As Integer = 0)
        cboCCusto.Items.Clear()
        Try
            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo
            ' The ccusto argument is passed to the query; a Nothing result is turned into the
            ' informational "no data" message instead of an error.
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")

            If (dtCentroDecustos Is Nothing) Then
                Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")
            End If

            For Each linha As DataRow In dtCentroDecustos.Rows
                Dim codCusto As Integer
                Dim NCusto As String
                codCusto = CInt(linha("CCusto"))
                NCusto = linha("NCusto").ToString()
                ' Each item is the code zero-filled to five characters, a space, then the name, so
                ' callers can read the code from the first five characters of the selected text.
                Me.cboCCusto.Items.Add(("" & codCusto.ToString()).ZeroFill(5) & " " & NCusto.ToString())
            Next
        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, Status.status_.Informacao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Status.status_.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' The business object is released even on error; dtCentroDecustos keeps whatever the
            ' query returned.
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Efeito para apresentar formumário.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub fade_in()
        ' Trace: opacity is set to 0, 0.5 and 1.0; i then becomes 1.5 and fails the 1.1 test, so
        ' the fade takes three frames about 2 ms apart.
        Dim i As Double = 0
        Do
            Me.Opacity = i
            Me.Refresh()
            Thread.Sleep(2)
            i += 0.5
        Loop While i <= 1.1 ' 1.1 is forced, because of a floating-point rounding error
        ' move in increments of .5 to 1.1
    End Sub

    ''' <summary>
    ''' Centraliza formulário na tela.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CentralizaForm()
        ' The division gives a Double that is converted on assignment to the Integer Top and Left,
        ' centring the form on the primary screen's full bounds, taskbar included.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Consulta Contas Gerenciasi da empresa logadas, .Para porder escolher qual será aa de financiamento.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ChamaFormPesquisaContas()
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormContas = New View.Cadastros.frmConsultaContaGerencial
            oFormContas.dtConfigGeral = dtConfigGeral
            oFormContas.usuario = usuario
            oFormContas.DadosEmpresaLogada = DadosEmpresaLogada
            ' The account lookup is preset to CRÉDITO and ANALÍTICA with _bancos False before it
            ' is shown.
            oFormContas.cboClass.Text = "CRÉDITO"
            oFormContas.cboTipo.Text = "ANALÍTICA"
            oFormContas._bancos = False
            Wait.BLL.Wait.Close()
            oFormContas.ShowDialog()

            If Val(oFormContas.CCOnta) > 0 Then
                ' A chosen account code is trimmed and zero-filled to five characters to become
                ' the default sale cash account; a cancelled lookup keeps the previous value.
                contaPadraoCX_VENDA = ("" & oFormContas.CCOnta.ToString().Trim()).ZeroFill(5)
            End If

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Status.status_.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deixar orm Mazimizador sobre os demais, sem propriedade atoplay. Torna-se tela Maximizada passando a ser o foco e removendo a barravisial do Windows Desktop.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Maximizar()
        ' The size comes from the working area of the monitor under the form's current position,
        ' the form moves to (0,0), and TopMost keeps it above other windows before focus goes to
        ' txtNProd.
        Dim Monitor As Screen = Screen.FromPoint(Me.Location)
        Me.Size = Monitor.WorkingArea.Size
        Me.Location = Point.Empty
        Me.TopMost = True
        Me.txtNProd.Focus()
    End Sub

    Public Function ChecarPermissaoUsuarioModulo() As DataTable
        ' Reset first, so the function returns Nothing when the permission query fails and the
        ' caller can tell failure from an empty result.
        permissaoUsuario = Nothing
        Try
            Try
                _ObterPermissaoUsuario = New ObterPermissaoUsuarioAoModuloBo
                permissaoUsuario = _ObterPermissaoUsuario.ObterPermissaoUsuarioAoModulo(usuario.CUsuario, "VENDAS", 0)
            Catch ex As ObterPermissaoUsuarioAoModuloExceptions
                ' The specific permission exception gets an informational message; any other error
                ' reaches the outer Catch and its generic message.
                frmModalGlobal = New MetroMessageBox("Falha na consulta", "Encontramos problemas ao retornar as permissões do usuário para o módulo selecionado.", Status.status_.Informacao, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Status.status_.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterPermissaoUsuario = Nothing
            GC.Collect()
        End Try
        Return permissaoUsuario
    End Function


    Public Sub RelacaoVendedor(CClifor As Integer)
        Try
            ' A code of zero or less exits at once, leaving dtVendedor, codigoCaixa and codigoPDV
            ' untouched.
            If Val(CClifor) <= 0 Then
                Exit Sub
            End If

            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor
            _Pessoa.IdClifor = CClifor
            ' Tipo FUN together with IdClifor narrows the person query to the employee record with
            ' that code; the empty Cliente, Funcionario and Fornecedor objects are attached only
            ' because the query object expects them.
            _Pessoa.Tipo = "FUN"
            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor
            dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
            If (dtVendedor Is Nothing) Then
                Throw New ObterRelacaoClientesExceptions()
            End If
            ' The first matching row supplies the cash code (CGru) and the PDV list code (CList).
            If dtVendedor.Rows.Count > 0 Then
                codigoCaixa = dtVendedor.Rows(0).Item("CGru").ToString
                codigoPDV = dtVendedor.Rows(0).Item("CList").ToString
            Else
                ' With no employee found, configuration key 572 in dv decides: when its Dados
                ' value is 1 the query is run again; when the key is absent the user must link the
                ' login to an employee.
                filtro = "CHAVE = 572"
                Me.dv.RowFilter = filtro
                If Me.dv.Count > 0 Then
                    'Pedir para definir para acessar o Modulo.
                    If CInt(Me.dv.Item(0).Row("Dados").ToString()) = 1 Then
                        dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")
                        If dtVendedor.Rows.Count > 0 Then
                            codigoCaixa = dtVendedor.Rows(0).Item("CGru").ToString
                            codigoPDV = dtVendedor.Rows(0).Item("CList").ToString
                        Else
                            ' The same message as the missing-key branch, telling the user to link
                            ' the login to an employee or set key 572.
                            Throw New Exception("Você precisa vincular o usuario : " & Me.usuario.NUsuario & ", à um cadastro de Funcionário no módulo Cadastro de Pessoas antes de prosseguir." & vbCrLf &
                            "Você também poderá definir uma chave de configuração para o vendedor padrão alterando a chave : 572")
                        End If
                    End If
                Else
                    Throw New Exception("Você precisa vincular o usuario : " & Me.usuario.NUsuario & ", à um cadastro de Funcionário no módulo Cadastro de Pessoas antes de prosseguir." & vbCrLf &
                            "Você também poderá definir uma chave de configuração para o vendedor padrão alterando a chave : 572")
                End If
            End If

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbCrLf &
                "Informe o problema ao Suporte.", Status.status_.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, Status.status_.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            _ObterRelacaoPessoas = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Rotina para validar ID de Linha Caso necessário,-usado parar controle de estoque que gera o ID de rastreio de produto
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ObterIDparaLinha(ByVal CProd As Integer, ByVal DEmis As String, Optional ByVal sID As Integer = 0)
        ' produtoIDEs is cleared and then set to an empty table, so if the query or the CDate
        ' conversion fails the caller sees an empty table rather than stale IDs.
        produtoIDEs = Nothing
        Try
            produtoIDEs = New DataTable
            _ObterIDES_ProdutoItemSelecionado = New ObterIDES_ProdutoItemSelecionadoBo
            ' DEmis is converted with CDate and used as both start and end date, so only IDs for
            ' that single issue date, the current txtDoc number, the product and the optional sID
            ' are returned.
            produtoIDEs = _ObterIDES_ProdutoItemSelecionado.ObterIDES_ProdutoItemSelecionado(CDate(DEmis), CDate(DEmis), txtDoc.Text.Trim(), CProd, sID)
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, Status.status_.Atencao, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterIDES_ProdutoItemSelecionado = Nothing
            GC.Collect()
        End Try

    End Sub


End Class
