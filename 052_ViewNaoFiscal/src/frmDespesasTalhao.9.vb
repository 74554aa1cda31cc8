' Looks up cost centers, people and employees through business-layer objects, writes the first
' match into the form's text boxes as a zero-padded code, two spaces and the name, and deletes the
' document named in txtDoc with a log line. ChamaFormPesquisaPessoa opens the person search dialog
' and passes the chosen code to RelacaoVendedor or RelacaoPessoa, which query again and can reopen
' the search when nothing is found. The query and entity fields are form-level, but each method
' creates them at its start and sets them to Nothing in its Finally block, so they hold nothing
' between calls. Results that outlive a call go into form fields such as dtPessoa, dtVendedor,
' dtEmails, indexX and retorno. Each method catches its own errors and shows them in a
' MetroMessageBox instead of passing them to the caller.
Imports Key.Entidades
Imports Cadastro.BLL
Imports System.Data.SqlClient
Imports Extencoes_Solar.Solar.Extencao
Imports Key.LOG
Imports VIew.Cadastros
Imports Vendas.BLL
Imports Solar.Core
Imports Loguin.Entidades

Partial Public Class frmDespesasTalhao
    Inherits System.Windows.Forms.Form

#Region "Declara Variáveis Acessíveis para todos os Métodos"

#End Region

    ''' <summary>
    ''' Queries cost centers, for every center when ccusto is 0. When the query returns rows, indexX
    ''' is left at the CCusto of the last row. With no rows it stays at the 0 set on the next line.
    ''' </summary>
    Public Sub RelacaoCentroDecustos(Optional ccusto As Integer = 0)
        indexX = 0
        Try
            _ObterRelacaoCentroDecustos = New ObterRelacaoCentroDeCustosBo()
            dtCentroDecustos = _ObterRelacaoCentroDecustos.ObterRelacaoCentroDeCustos(ccusto, "")
            ' A Nothing table becomes the specific exception, so the user sees the message about
            ' no cost centers instead of the generic error box. An empty table that is not Nothing
            ' does not throw.
            If dtCentroDecustos Is Nothing Then Throw New ObterRelacaoCentroDeCustosExceptions("Não existem dados a serem exibidos, pois não há centros de custos cadastrados para sua empresa.")

            For Each r As DataRow In dtCentroDecustos.Rows
                Dim coluna1 As Integer = CInt(r("CCusto"))
                Dim coluna2 As String = r("NCusto").ToString()
                ' Each row overwrites the previous value, so rows with CCusto 1, 3 and 7 leave
                ' indexX = 7.
                indexX = coluna1
            Next
        Catch ex As ObterRelacaoCentroDeCustosExceptions
            frmModalGlobal = New MetroMessageBox("Não Existem dados para Exibição", ex.Message, 6, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoCentroDecustos = Nothing
            GC.Collect()
        End Try
    End Sub

#Region "Métodos Para Relacionar Cadastros"

    ''' <summary>
    ''' Routes the picked code by quePessoa and op. Funcionario with op False fills txtCTalhao, and
    ''' Funcionario with op True fills txtOperador. Any other type fills txtCClifor. Each branch
    ''' then looks the record up again through RelacaoVendedor or RelacaoPessoa.
    ''' </summary>
    Public Sub ChamaFormPesquisaPessoa(Optional ByVal quePessoa As TipoPessoa = TipoPessoa.Todos, Optional ByVal op As Boolean = False)
        Try
            Wait.BLL.Wait.Show("Aguarde montando Formulário!!!")
            oFormPessoa = New frmConsultaPessoas()
            oFormPessoa.dtConfigGeral = dtConfigGeral
            oFormPessoa.usuario = usuario
            oFormPessoa.DadosEmpresaLogada = DadosEmpresaLogada
            ' The blocked-client restriction is passed to the search form only when it is 1.
            ' Otherwise the search form keeps its own value.
            If bloquarVisaoClientesBloqueados = 1 Then
                oFormPessoa.bloquarVisaoClientesBloqueados = 1
            End If

            ' The wait window is closed before ShowDialog so it does not stay over the modal
            ' search. The Finally block closes it again in case an exception happens before this
            ' line.
            Wait.BLL.Wait.Close()
            oFormPessoa.ShowDialog()

            If Val(oFormPessoa.CClifor) > 0 Then      ' lá no form de pesquisa existe 0 que significa que foi teclado ESC
                If quePessoa = TipoPessoa.Funcionario Then
                    If op = False Then
                        ' For example, code 42 and name JOAO give "00042  JOAO". Left(5) of the
                        ' trimmed text gives "00042", and CInt turns it back into 42. This round
                        ' trip depends on the code taking exactly the first five characters.
                        Me.txtCTalhao.Text = oFormPessoa.CClifor.ToString().ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString()
                        RelacaoVendedor(CInt((Me.txtCTalhao.Text.ToString().Trim()).Left(5)))
                    Else
                        Me.txtOperador.Text = oFormPessoa.CClifor.ToString().ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString()
                        RelacaoVendedor(CInt((Me.txtOperador.Text.ToString().Trim()).Left(5)), True)
                    End If

                Else
                    Me.txtCClifor.Text = oFormPessoa.CClifor.ToString().ZeroFill(5) & "  " & oFormPessoa.NClifor.ToString()
                    RelacaoPessoa(CInt((Me.txtCClifor.Text.ToString().Trim()).Left(5)))

                End If
            End If
            ' tm2 is re-enabled after every pass that finishes, whether or not a person was
            ' chosen. It stays as it was only when an exception is thrown.
            tm2.Enabled = True
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            Wait.BLL.Wait.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up an employee by code and writes it to txtCTalhao, or to txtOperador and oVendedor
    ''' when oq is True. A code of 0 or less does nothing.
    ''' </summary>
    Public Sub RelacaoVendedor(ByVal CClifor As Integer, Optional ByVal oq As Boolean = False)

        Try
            If Val(CClifor) > 0 Then
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor

                ' Only IdClifor is set. The other three entity objects are passed in just as they
                ' were created.
                _Pessoa.IdClifor = CClifor
                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                dtVendedor = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                If dtVendedor Is Nothing Then Throw New ObterRelacaoClientesExceptions()

                If dtVendedor.Rows.Count > 0 Then
                    If oq = False Then
                        Me.txtCTalhao.Text = dtVendedor.Rows(0)("CClifor").ToString().ZeroFill(5) & "  " & dtVendedor.Rows(0)("NClifor").ToString()
                    Else
                        Me.txtOperador.Text = dtVendedor.Rows(0)("CClifor").ToString().ZeroFill(5) & "  " & dtVendedor.Rows(0)("NClifor").ToString()
                        ' oVendedor is updated only in the operator case. The txtCTalhao branch
                        ' leaves it unchanged.
                        oVendedor = dtVendedor.Rows(0)("CClifor").ToString().ZeroFill(5) & "  " & dtVendedor.Rows(0)("NClifor").ToString()
                    End If
                Else
                    ' When nothing is found, the search reopens for employees only, with op left
                    ' False. The chosen person therefore goes to txtCTalhao even when this call
                    ' came with oq True. The two methods can alternate until a match is found or
                    ' the user leaves with code 0.
                    ChamaFormPesquisaPessoa(TipoPessoa.Funcionario)
                End If
            End If

        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Vendedor.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                                                                        "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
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

#End Region

#Region "Métodos para localizar/relacionar Pessoas"

    Public Sub RelacionaTelefonesPessoa()

        Try
            ' The code is read from the first row of dtPessoa, so dtPessoa must already hold at
            ' least one row. Otherwise Rows(0) throws and the generic error box is shown. Val
            ' turns a non-numeric value into 0, which skips the query.
            If Val(dtPessoa.Rows(0)("CClifor")) > 0 Then
                dtFones = New DataTable
                _ObterRelacaoFonesCliente = New ObterRelacaoTelefonesClienteBo
                ' The empty DataTable created above is replaced by whatever the query returns.
                dtFones = _ObterRelacaoFonesCliente.ObterRelacaoTelefonesCliente(CInt(Val(dtPessoa.Rows(0)("CClifor"))), "", "", "")

            End If
        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Telefone(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString(), ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoFonesCliente = Nothing
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the phone lookup but fills dtEmails. RelacaoPessoa calls it for
    ''' each found person whose name lacks CONSUMIDOR and who passes the blocking check.
    ''' </summary>
    Public Sub RelacionaEmailsPessoa()

        Try

            If Val(dtPessoa.Rows(0)("CClifor")) > 0 Then
                dtEmails = New DataTable
                _ObterRelacaoEmailsCliente = New ObterRelacaoEmailsClienteBo
                dtEmails = _ObterRelacaoEmailsCliente.ObterRelacaoEmailsCliente(CInt(Val(dtPessoa.Rows(0)("CClifor"))), "", "", "")

            End If
        Catch ex As ObterRelacaoEmailsClienteExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas ao retornar os dados do(s) Email(s) do Cadastro : " & dtPessoa.Rows(0)("NClifor").ToString(), ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()

        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ObterRelacaoEmailsCliente = Nothing
            GC.Collect()
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Looks up a person and shows the first returned row in txtCClifor. With a blank name and a
    ''' code of 0 or less, it only clears the box.
    ''' </summary>
    Public Sub RelacaoPessoa(Optional ByVal CClifor As Integer = 0, Optional ByVal NCLifor As String = "")
        Try
            If String.IsNullOrWhiteSpace(NCLifor.Trim()) Then
                If Val(CClifor) <= 0 Then
                    Me.txtCClifor.Text = ""
                    Exit Sub
                End If
            End If
            _ObterRelacaoPessoas = New ObterRelacaoClientesBo
            _Pessoa = New Pessoa
            _Cliente = New Cliente
            _Funcionario = New Funcionario
            _Fornecedor = New Fornecedor

            ' The name takes priority over the code. When both are given, only NCliFor is set on
            ' the search entity.
            If String.IsNullOrWhiteSpace(NCLifor.Trim()) Then
                _Pessoa.IdClifor = CClifor

            Else
                _Pessoa.NCliFor = NCLifor.Trim()
            End If

            _ObterRelacaoPessoas._Pessoa = _Pessoa
            _ObterRelacaoPessoas._Cliente = _Cliente
            _ObterRelacaoPessoas._Funcionario = _Funcionario
            _ObterRelacaoPessoas._Fornecedor = _Fornecedor


            dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

            If dtPessoa Is Nothing Then Throw New ObterRelacaoClientesExceptions
            ' With zero rows nothing else changes: txtCClifor keeps its previous text, and
            ' dtPessoa holds the empty table.
            If dtPessoa.Rows.Count > 0 Then
                ' Rows whose name contains CONSUMIDOR skip both the blocking check and the e-mail
                ' lookup, but they are still written to txtCClifor below. The match is
                ' case-sensitive.
                If Not dtPessoa.Rows(0)("NClifor").ToString().Contains("CONSUMIDOR") Then
                    If usarBloqueioEmVendas Then
                        If bloquarVisaoClientesBloqueados = 1 Then

                            ' The record is refused when Lock, NHabil or Desab is True. For
                            ' example, Lock False, NHabil True and Desab False make the AndAlso
                            ' False and its Not True, so the person is blocked.
                            If Not (CType(dtPessoa.Rows(0)("Lock"), Boolean) = False AndAlso CType(dtPessoa.Rows(0)("NHabil"), Boolean) = False) OrElse CType(dtPessoa.Rows(0)("Desab"), Boolean) = True Then

                                frmModalGlobal = New MetroMessageBox("Visão BLOQUEADA.", "O Sistema foi configurado para não permitir que Cadastros de Pessoas com Situação" & vbNewLine &
                                                                                         "Bloqueada ou Desabilitada fossem vistos no módulo de Fatura." & vbNewLine &
                                                                                         "Esta situação pode ser contornada pela Chave de Configuração 562.", 6, 0, "", "", False, False, "")
                                frmModalGlobal.ShowDialog()

                                Me.txtCClifor.Text = ""
                                ' dtPessoa is cleared so the refused record is not left for later
                                ' lookups that read Rows(0). The Finally block still runs after
                                ' Exit Sub.
                                dtPessoa = Nothing
                                Exit Sub
                            End If
                        End If
                    End If
                    RelacionaEmailsPessoa()
                End If
                Me.txtCClifor.Text = dtPessoa.Rows(0)("CClifor").ToString().ZeroFill(5) & "  " & dtPessoa.Rows(0)("NClifor").ToString()
                _Pessoa.IdClifor = CInt(Val(Me.txtCClifor.Text.Trim().Left(5)))
            End If

        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                                                                        "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarDadosSeletivosPessoaBo = Nothing
            _LocalCliente = Nothing
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same code lookup as RelacaoPessoa but returns the table without touching the form.
    ''' It does no CONSUMIDOR or blocking check and no e-mail lookup.
    ''' </summary>
    Public Function RelacaoPessoasoparaDT(Optional ByVal CClifor As Integer = 0) As DataTable
        Dim td As New DataTable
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

            ' If the query throws, td is still the empty table created above, so the caller gets
            ' an empty DataTable. A Nothing result is returned as Nothing.
            td = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")


        Catch ex As AlterarClienteExceptions
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As ObterRelacaoClientesExceptions
            frmModalGlobal = New MetroMessageBox("Problemas ao Coletar informações de Pessoas.", "Ocorreu um problema ao tentar coletar os registros dos cadastros em sua base de dados." & vbNewLine &
                                                                                                  "Informe o problema ao Suporte.", 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _AlterarDadosSeletivosPessoaBo = Nothing
            _LocalCliente = Nothing
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
            GC.Collect()
        End Try
        Return td
    End Function

#Region "Exclui Registro"

    ''' <summary>
    ''' Deletes the document whose number is in txtDoc, then runs Excluir_EX_PRODUTODoc and writes a
    ''' log line. retorno tells the caller whether the whole sequence finished.
    ''' </summary>
    Public Sub ExcluirRegistro()

        Try
            retorno = False
            _ExcluirDocumento = New ExcluirDocumentoBo
            retorno = _ExcluirDocumento.ExcluirDocumento(Me.txtDoc.Text.Trim(), False, True, "", "", False, "", 0, 0, 0, False, "")
            ' A False result becomes the specific exception, so the deletion message is shown and
            ' none of the later steps run.
            If retorno = False Then Throw New ExcluirDocumentoNFeExceptions
            Excluir_EX_PRODUTODoc(False, True)
            _log = New KeyLog()

            ' This is the third argument to the log call: user code, user name and today's short
            ' date, passed through PreparaStringNFe.
            Dim codigoMaquina As String = CStr(usuario.CUsuario) + " - " + usuario.NUsuario + " - " + FormatDateTime(Date.Now, DateFormat.ShortDate).ToString().PreparaStringNFe(True, True)

            ' The fields are pipe-separated: document number, user code and name, Windows login
            ' name, then full date and time.
            msgLog = "Excluiu Documento :  " & Me.txtDoc.Text.Trim() + "|" + CStr(usuario.CUsuario) + "-" + usuario.NUsuario + "|" + Environment.UserName + "|" + FormatDateTime((Date.Now), vbGeneralDate)
            _log.Log(_pathApp & "\LOG\", msgLog, codigoMaquina)
            _log = Nothing
            GC.Collect()
            ' retorno becomes True only here. An exception from Excluir_EX_PRODUTODoc or from the
            ' logging leaves it False even though the document call had already returned True.
            retorno = True
        Catch ex As ExcluirDocumentoNFeExceptions
            frmModalGlobal = New MetroMessageBox("Encontramos problemas na Tentativa de Excluir seu Documento.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, 2, 0, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            _ExcluirDocumento = Nothing
            GC.Collect()
        End Try

    End Sub


#End Region

End Class
