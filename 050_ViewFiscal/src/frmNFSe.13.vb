' Saves an NFS-e service sale from this form. AdicionarVenda checks required fields, builds the
' sale detail as a one-row DataTable and the services as a multi-row DataTable, and can validate
' and transmit the NFS-e. It then adjusts the total or the installments to the net value that
' comes back. Last, it writes the sale, its services, installments, receivable, conversion and the
' client's last-sale date, in that order. ProdutosDaVenda and AlterarUltimaVendaCliente are two of
' those write steps; they read form-level tables such as dtCOI and dtPessoa, and each step sets
' and then clears shared fields like _VENDA, _ES_PRODUTO and retorno.
Imports Solar.Core.SolarTextBox_
Imports System.Net.Mail
Imports Loguin.Entidades
Imports Key.Entidades
Imports Solar.Core
Imports Key.BLL
Imports System.Xml
Imports ImportarNFe.BLL
Imports Key.LOG
Imports NFe.Classes
Imports Solar.Fiscal
Imports Solar.Fiscal.Dominio.NFSe
Imports Vendas.BLL
Imports Extencoes_Solar.Solar.Extencao
Imports Cadastro.BLL
Imports View.Financeiro
Imports Wait.BLL
Imports Extencoes_Solar

Partial Public Class frmNFSe
    Inherits System.Windows.Forms.Form

    'Novo------------------------------------------------------------------------------------
    'Fim Novo --------------------------------------------------------------------------------

    Sub ProdutosDaVenda()
        ' Writes one ES_PRODUTO row per service line in dgvProdutos. Header data comes from
        ' txtDOC, dtEmissao and the first row of dtCOI and of dtPessoa, so both tables need at
        ' least one row. A failed insert only shows a message and the loop goes on to the next
        ' line; exceptions are shown here and not rethrown to the caller.
        Try
            ' One business object serves the whole loop; only its _ES_PRODUTO field is swapped for
            ' each row.
            _AdicionarES_PRODUTO = New Vendas.BLL.AdicionarES_PRODUTOBo

            Dim i As Integer
            With dgvProdutos
                For i = 0 To .RowCount - 1
                    ' The scan stops at the first row whose product code is not a positive number,
                    ' so rows after it are ignored even if filled. For example, Val("12") gives 12
                    ' and the row is written, while Val("") gives 0 and ends the loop.
                    If Val(.Rows(i).Cells("CProd").Value.ToString) > 0 Then
                        _ES_PRODUTO = New Key.Entidades.ES_PRODUTO

                        _ES_PRODUTO.Doc = txtDOC.Text.Trim
                        _ES_PRODUTO.CCOI = dtCOI.Rows(0)("CCOi").ToString
                        _ES_PRODUTO.DEmis = FormatDateTime(dtEmissao.Text.Trim, DateFormat.ShortDate)
                        _ES_PRODUTO.CCliFor = dtPessoa.Rows(0)("CCLifor").ToString
                        _ES_PRODUTO.CProd = .Rows(i).Cells("CProd").Value.ToString
                        _ES_PRODUTO.NProd = .Rows(i).Cells("NProd").Value.ToString
                        ' Unit is fixed to "UN" and pack quantity to 1 for every service line.
                        _ES_PRODUTO.Un = "UN"
                        _ES_PRODUTO.QEmb = 1
                        _ES_PRODUTO.Quant = .Rows(i).Cells("qCOM").Value.ToString
                        _ES_PRODUTO.VUn1 = .Rows(i).Cells("vUnCom").Value.ToString
                        _ES_PRODUTO.VUn2 = .Rows(i).Cells("vUnCom").Value.ToString

                        _ES_PRODUTO.VTot = .Rows(i).Cells("subTotal").Value.ToString
                        _ES_PRODUTO.ADesc = .Rows(i).Cells("DescontoIncondicionado").Value.ToString
                        ' Stock and ICMS fields are zeroed, because these rows hold services.
                        _ES_PRODUTO.CUn = 0
                        _ES_PRODUTO.Espe = 0
                        _ES_PRODUTO.Obs = ""
                        _ES_PRODUTO.Desab = False
                        _ES_PRODUTO.BCICMS = 0
                        _ES_PRODUTO.VICMS = 0
                        _ES_PRODUTO.BCICMSST = 0
                        _ES_PRODUTO.VICMSST = 0
                        ' The grid's retention columns are stored in ES_PRODUTO fields with other
                        ' names: deductions in VUNTRIB, PIS in QTRIB, COFINS in MI, INSS in
                        ' VSEGURO, IR in VFRETE and CSLL in VOUTRO. Code that reads these rows
                        ' back has to use the same mapping.
                        _ES_PRODUTO.VUNTRIB = .Rows(i).Cells("ValorDeducoes").Value.ToString
                        _ES_PRODUTO.QTRIB = .Rows(i).Cells("ValorPis").Value.ToString
                        _ES_PRODUTO.MI = .Rows(i).Cells("ValorCofins").Value.ToString
                        _ES_PRODUTO.VSEGURO = .Rows(i).Cells("ValorInss").Value.ToString
                        _ES_PRODUTO.VFRETE = .Rows(i).Cells("ValorIr").Value.ToString
                        _ES_PRODUTO.VOUTRO = .Rows(i).Cells("ValorCsll").Value.ToString

                        ' CST is "900" only when OptantePeloSimplesNacional is exactly 1; any
                        ' other value, including 0, gives "090".
                        If OptantePeloSimplesNacional = 1 Then
                            _ES_PRODUTO.CST = "900"
                        Else
                            _ES_PRODUTO.CST = "090"
                        End If

                        ' CFOP depends on strUFNF against the logged company's trimmed UF. For
                        ' example, "MT" against "SP" gives 6933 and "SP" against "SP" gives 5933.
                        ' strUFNF itself is not trimmed, so "SP " against "SP" also gives 6933.
                        If strUFNF <> DadosEmpresaLogada.UF.Trim Then
                            _ES_PRODUTO.CCFOP = "6933"
                        Else
                            _ES_PRODUTO.CCFOP = "5933"
                        End If
                        _ES_PRODUTO.Status = "NORMAL"
                        _AdicionarES_PRODUTO._ES_PRODUTO = _ES_PRODUTO
                        Dim retornoProduto As Boolean = _AdicionarES_PRODUTO.AdicionarES_PRODUTO
                        ' A False here shows the message but does not stop the loop, so the
                        ' remaining lines are still written.
                        If retornoProduto = False Then
                            frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
                       "Não conseguimos adicionar o Serviço : " & _ES_PRODUTO.CProd & "-" & _ES_PRODUTO.NProd & vbNewLine & "Em sua relação de produtos da Operação na tabela ES_PRODUTO.", 2, 0, "", "", False, False, "")
                            frmModalGlobal.ShowDialog()
                        End If
                    Else
                        Exit For
                    End If
                Next
            End With

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.",
           ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Shared fields are cleared on every exit, so later steps never see this method's last
            ' row.
            _AdicionarES_PRODUTO = Nothing
            _ES_PRODUTO = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Stamps the client with today's date as last sale and clears NHabil and Lock. This runs only
    ''' when the first COI row is neither a return, a miscellaneous operation nor a transfer, and is
    ''' either receivable or cash. Errors, including a False from the update, are shown here and
    ''' never reach the caller.
    ''' </summary>
    Sub AlterarUltimaVendaCliente()
        Try
            If Not CBool(dtCOI.Rows(0).Item("Devol")) AndAlso Not CBool(dtCOI.Rows(0).Item("Diverso")) AndAlso Not CBool(dtCOI.Rows(0).Item("Transf")) Then
                If CBool(dtCOI.Rows(0).Item("Areceber")) OrElse CBool(dtCOI.Rows(0).Item("AVista")) Then
                    _AlterarDadosSeletivosPessoaBo = New Cadastro.BLL.AlterarDadosSeletivosPessoaBo
                    _Pessoa = New Key.Entidades.Pessoa
                    _Cliente = New Key.Entidades.Cliente
                    _Funcionario = New Key.Entidades.Funcionario
                    _Fornecedor = New Key.Entidades.Fornecedor
                    _Cliente.NHabil = False
                    _Cliente.Lock = False
                    _Cliente.DUVen = FormatDateTime(Now, DateFormat.ShortDate)
                    ' The person id is the first 5 characters of txtCClifor; for example, "00123 -
                    ' NOME" gives "00123".
                    _Pessoa.IdClifor = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.Left(txtCClifor.Text.Trim, 5)

                    _AlterarDadosSeletivosPessoaBo._Cliente = _Cliente
                    _AlterarDadosSeletivosPessoaBo._Pessoa = _Pessoa
                    ' Funcionario and Fornecedor are passed as new objects with nothing set; only
                    ' the client fields above carry values.
                    _AlterarDadosSeletivosPessoaBo._Funcionario = _Funcionario
                    _AlterarDadosSeletivosPessoaBo._Fornecedor = _Fornecedor
                    retorno = _AlterarDadosSeletivosPessoaBo.AlterarDadosSeletivosPessoa
                    If retorno = False Then
                        ' Thrown inside this method's own Try, so it ends up in the Catch below as
                        ' a message box.
                        Throw New Exception("Ocorreu um problema na tentativa de manipular o STATUS Do cadastro selecionado." & vbNewLine & "Contacte o Suporte, e informe o problema.")
                    End If
                End If
            End If
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado !!!.",
          ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarDadosSeletivosPessoaBo = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing

            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole sale save. The result is retorno: False for a missing required field, an
    ''' NFS-e failure or an exception raised before the detail save. retorno keeps the result of the
    ''' detail save, so a step that fails after a successful save still leaves it True.
    ''' </summary>
    Public Function AdicionarVenda() As Boolean

        retorno = False
        btnNovo.Enabled = False
        'FunçãoParcial 1---------------------------------------------------------->>
        'Montar Determinação daonde será enviado o check esta como obrigação.
        PraondeVaiOServico()
        '----------------------------------------------------------->>

        Try
            Try
                ' Only direct children of pnCadastros are checked. The first empty required box
                ' throws, a handler below shows the message, and the function returns False.
                For Each ctr As Control In pnCadastros.Controls
                    If TypeOf ctr Is SolarTextBox_ Then
                        Dim stb As SolarTextBox_ = ctr
                        If stb.MEUObrigatorio = Obrigatorio.SIM Then
                            If stb.Text.Trim = "" Then
                                Throw New AdicionarMonofasicosExceptions("Você precisa informar um valor para o campo marcado como OBRIGATÓRIO!.")
                            End If
                        End If
                    End If
                Next

                '=======================================================================================>
                '                                  DETALHES DA VENDA
                '=======================================================================================>
                Try
                    _VENDA = DetalhesDaVenda()
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.",
                    "Encontramos problemas na tentativa de gravar os dados do detalhe da operação.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Return False
                End Try

                'Extração da Tabela Virtual para Adicionar as Informações do DETALHE----------------------------------------->>

                Dim dtVenda = New DataTable
                ' The single sale goes into a list so that CreateDataTable can turn it into a
                ' one-row table, which ProcessarNFSe takes.
                Dim lista As New List(Of VENDA)
                lista.Add(_VENDA)
                dtVenda = lista.CreateDataTable

                '=======================================================================================>
                '                                 SERVIÇOS DA VENDA
                '=======================================================================================>

                Dim dtServicos = New DataTable
                Dim listaServicos As New List(Of ES_PRODUTO)
                Try
                    listaServicos = OSProdutosDaVenda()
                    dtServicos = listaServicos.CreateDataTable
                    ' The services table is also kept in dtServicosNota, a form-level field.
                    dtServicosNota = dtServicos
                Catch ex As Exception
                    frmModalGlobal = New MetroMessageBox("Ocorreu um erro Inesperado.",
                        "Encontramos problemas na tentativa de gravar os dados dos serviços da operação.", 2, 0, "", "", False, False, "")
                    frmModalGlobal.ShowDialog()
                    Return False
                End Try

                'Extração da Tabela Virtual para Adicionar as Informações dos SERVIÇOS----------------------------------------->>

                Do Until chkProcessar.Checked = False

                    'FUNÇÃO PARCIAL IMPORTARDOMINIO TNFe TMP-------------------------------------------------------------->
                    Wait.BLL.Wait.Show("Aguarde, enquanto tentamos validar sua NFS-e.")

                    ' The Do loop body runs only while chkProcessar is checked. When it is
                    ' unchecked, no NFS-e is validated or sent and the sale goes straight to
                    ' saving. The first call (True) validates and the second (False) transmits.
                    If Not ProcessarNFSe(True, dtPessoa, dtServicos, dtVenda) Then
                        Wait.BLL.Wait.Close()

                        ' An error containing "USED BY ANOTHER" restarts the loop and validates
                        ' again. There is no retry count, so this repeats until the message
                        ' changes or validation passes.
                        If _NFSeSollemex.erroRetorno.ToUpper.Contains("USED BY ANOTHER") Then
                            Continue Do
                        End If

                        frmModalGlobal = New MetroMessageBox("Seu Arquivo de NFSe não passou nos testes Básicos de Validação.",
                       _NFSeSollemex.erroRetorno.ToString & vbNewLine & "Verifique os erros, corrija e tente novamente.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        ' Exit Function skips every save step. Finally still runs, and the
                        ' function returns its default value, False.
                        Exit Function
                    End If
                    Wait.BLL.Wait.Close()
                    Wait.BLL.Wait.Show("Aguarde, enquanto tentamos transmitir sua NFS-e.")
                    If Not ProcessarNFSe(False, dtPessoa, dtServicos, dtVenda) Then
                        Wait.BLL.Wait.Close()
                        frmModalGlobal = New MetroMessageBox("Seu Arquivo de NFSe não passou nos testes Básicos de Validação.",
                       _NFSeSollemex.erroRetorno.ToString & vbNewLine & "Verifique os erros, corrija e tente novamente.", 6, 0, "", "", False, False, "")
                        frmModalGlobal.ShowDialog()
                        Exit Function
                    End If

                    Wait.BLL.Wait.Close()
                    Dim oListaNFe As New Dominio.NFSe.MT.XML.Sollemex.ListaNfse
                    Dim xmlRetorno As New Dominio.NFSe.MT.XML.Sollemex.EnviarLoteRpsSincronoResposta
                    ' The response file at CaminProt is parsed into _ListaNFe_TMP, which the value
                    ' check below uses.
                    oListaNFe = xmlRetorno.DadosparaImpressao(_NFSeSollemex.CaminProt)
                    Me._ListaNFe_TMP = oListaNFe
                    oListaNFe = Nothing
                    xmlRetorno = Nothing
                    GC.Collect()
                    '----------------------------------------------->
                    ' Lógica para retorno na mudança de valores 
                    '----------------------------------------------->
                    If Not Me._ListaNFe_TMP Is Nothing Then
                        ' Only the first CompNfse is examined, and only when its RPS number is not
                        ' blank.
                        If Me._ListaNFe_TMP.CompNfse(0).Nfse.InfNfse.DeclaracaoPrestacaoServico.InfDeclaracaoPrestacaoServico.Rps.IdentificacaoRps.Numero.Trim <> "" Then
                            ' Obtendo o Valor Final da NFSe 
                            Dim valNFSe As Double = FormatNumber(Me._ListaNFe_TMP.CompNfse(0).Nfse.InfNfse.ValoresNfse.ValorLiquidoNfse.ToString().ToDecimal, 2)

                            If valNFSe <> Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim) Then
                                Dim porcens As Double = 0
                                ' Share of the total lost to retentions. Example: total 1000 and
                                ' net 950 give porcens = 100 - (950/1000*100) = 5, and
                                ' txtTotalRetencoes becomes 50.
                                porcens = 100 - ((valNFSe / Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim)) * 100)
                                txtTotalRetencoes.Text = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(txtVTotal.Text.Trim) - valNFSe
                                If oFormParcelas.temDados = True Then
                                    With oFormParcelas.dgParcelas
                                        For jj = 0 To .RowCount - 1
                                            ' Only installment rows with a Documento are reduced.
                                            ' With porcens 5, a 500.00 installment becomes 475.00.
                                            If .Rows(jj).Cells("Documento").Value.ToString <> "" Then
                                                Dim valpp As Double = Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(.Rows(jj).Cells("Valor").Value.ToString)
                                                valpp = valpp - (Extencoes_Solar.Solar.Extencao.ExtencaoSolar.isNumero(.Rows(jj).Cells("Valor").Value.ToString) * porcens / 100)
                                                .Rows(jj).Cells("Valor").Value = FormatNumber(valpp, 2)
                                            End If
                                        Next
                                    End With
                                Else
                                    ' With no installment data, the net NFS-e value replaces the
                                    ' total.
                                    txtVTotal.Text = valNFSe
                                End If

                            End If
                        End If
                    End If

                    ' After a successful pass the loop always ends here; Continue Do is its only
                    ' way to repeat.
                    Exit Do
                Loop

                Wait.BLL.Wait.Close()

                '---------------------------------

                '=======================================================================================>
                '   LANÇAMENTO NO BANCO DE DADOS
                '=======================================================================================>
                'Alteração:01/03/2017---------------------------------------->>
                If btnNovo.Tag Is "sim" Then
                    'CRIAÇÃO DO DETALHE DA VENDA =(_VENDA)=
                    Try
                        ' _VENDA is built again here, after the total or installments may have
                        ' changed above, and this second build is the one that is saved.
                        _VENDA = DetalhesDaVenda()
                    Catch ex As Exception
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar os Detalhes da Venda para Gravar." & vbNewLine & ex.Message)
                    End Try

                    _AdicionarDetalhesVenda = New Vendas.BLL.AdicionarDetalhesVendaBo
                    _AdicionarDetalhesVenda._Venda = _VENDA
                    retorno = _AdicionarDetalhesVenda.AdicionarDetalhesVenda

                    'GRAVAR DETALHES DA OPERAÇÃO =(AdicionarDetalhesVenda)=
                    If retorno = True Then

                        ' Runs only after the detail is saved. The steps then run in a fixed
                        ' order: services, installments, receivable, conversion, last sale. Each
                        ' wrapper turns an escaping exception into
                        ' AdicionarDetalhesVendaExceptions that names the step, and that skips the
                        ' steps after it.
                        ExcluirUltimoNumeroUsadoNFSe()

                        'Produtos da Venda Real (Tabela de Produtos) 
                        Try
                            ' ProdutosDaVenda and AlterarUltimaVendaCliente catch every exception
                            ' themselves, so their wrappers here never receive those failures.
                            ProdutosDaVenda()
                        Catch ex As Exception
                            Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar os Serviços da Venda." & vbNewLine & ex.Message)
                        End Try

                        'Prepara à Receber
                        Try
                            ParcelasDaVenda()
                        Catch ex As Exception
                            Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em formar o Parcelamento da Venda." & vbNewLine & ex.Message)
                        End Try

                        'GERAR DOCUMENTO à RECEBER.
                        Try
                            AdicionarAReceber()
                        Catch ex As Exception
                            Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Problemas em Lançar Financeiro para a Venda." & vbNewLine & ex.Message)
                        End Try

                        'Chama função que altera COI
                        Try
                            TratarConversao()
                        Catch ex As Exception
                            Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Tivemos problema em Tratar a Conversão desta Venda." & vbNewLine & ex.Message)
                        End Try

                        'Alterar Data de Ultima Venda Cliente Global
                        Try
                            AlterarUltimaVendaCliente()
                        Catch ex As Exception
                            Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!." & vbNewLine & "Tivemos problema em Alterar a Ultima Venda do Cliente em seu Cadastro." & vbNewLine & ex.Message)
                        End Try
                    End If
                End If

                ' When btnNovo.Tag does not match "sim", nothing is saved, no error is raised and
                ' the result stays False.
                If retorno = False Then
                    If btnNovo.Tag Is "sim" Then
                        Throw New AdicionarDetalhesVendaExceptions("Não conseguimos completar a operação !!!.")
                    End If
                Else
                    'Log Operação.
                    _log = New KeyLog
                    ' The log title is user code, user name and the prepared short date; the
                    ' message adds document, client, Windows user and a full timestamp.
                    Dim msgTitle = usuario.CUsuario & "-" & usuario.NUsuario & "-" & Extencoes_Solar.Solar.Extencao.ExtencaoSolar.PreparaStringNFe(FormatDateTime(Now, DateFormat.ShortDate).ToString, True, True)
                    msgLog = "Incluiu Nova Nota Fiscal : " & txtDOC.Text.Trim & " para a pessoa : " & dtPessoa.Rows(0)("CCLifor").ToString & "-" & dtPessoa.Rows(0)("NCLifor").ToString & "|" & usuario.CUsuario & "-" & usuario.NUsuario & "|" & Environment.UserName & "|" & FormatDateTime(Now, DateFormat.GeneralDate)
                    'LOG
                    _log.Log(_pathApp & "\LOG\", msgLog, msgTitle)
                    _log = Nothing
                    GC.Collect()
                End If

            Catch ex As AdicionarDetalhesVendaExceptions
                ' Step failures are shown here with message type 6; other exceptions go to the
                ' outer handler with type 2.
                Wait.BLL.Wait.Close()
                frmModalGlobal = New MetroMessageBox("Erro Inesperado.",
              ex.Message, 6, 0, "", "", False, False, "")
                frmModalGlobal.ShowDialog()
            End Try

        Catch ex As Exception
            Wait.BLL.Wait.Close()
            frmModalGlobal = New MetroMessageBox("Erro.",
          ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Runs on every exit, including Return False and Exit Function, so the flag is reset
            ' and btnNovo is enabled again.
            toEmusoaindaAnimal = False
            Wait.BLL.Wait.Close()
            _AdicionarDetalhesVenda = Nothing
            GC.Collect()
            btnNovo.Enabled = True
        End Try

        Try
            ' Copies the NFS-e protocol path onto _VENDA; if it cannot be read, the path is set to
            ' an empty string.
            _VENDA.CaminProt = _NFSeSollemex.CaminProt.ToString
        Catch ex As Exception
            _VENDA.CaminProt = ""
        End Try

        Return retorno
    End Function


End Class
