' Finds the party of the loaded NFe in the registry and stores its id, registering it first when
' it is not found. The search key depends on the note type: for outgoing notes it is the emitter's
' CNPJ, else CPF, else name, and for other notes the recipient's CNPJ, else name. Any exception is
' shown in a modal message box.
Imports Cadastro.BLL.CadastroBO
Imports Cadastro.BLL
Imports Key.LOG
Imports Key.Entidades
Imports System.Windows.Forms
Imports NFe.Classes
Imports NFe.Classes.Informacoes.Identificacao.Tipos
Imports NFe.Classes.Informacoes.Emitente
Imports NFe.Classes.Informacoes.Identificacao
Imports Solar.Core

Partial Public Class frmProdutosImportadosNFe
    Inherits Form

    Public Sub BuscaPessoa()

        Try
            ' The loop repeats only after CadastrarPessoa sets retorno to True, so the newly
            ' registered party is looked up again and its id read.
            Do

                ' Fresh filter objects are made on each pass, so a key set on an earlier pass
                ' never carries over.
                _ObterRelacaoPessoas = New ObterRelacaoClientesBo
                _Pessoa = New Pessoa
                _Cliente = New Cliente
                _Funcionario = New Funcionario
                _Fornecedor = New Fornecedor

                If _NFe.infNFe.ide.tpNF = TipoNFe.tnSaida Then
                    If _NFe.infNFe.emit.CNPJ Is Nothing Then
                        If _NFe.infNFe.emit.CPF IsNot Nothing Then
                            _Cliente.Cpf = _NFe.infNFe.emit.CPF.ToString.Trim
                        Else
                            _Pessoa.NCliFor = _NFe.infNFe.emit.xNome.ToString.Trim
                        End If
                    Else
                        _Cliente.Cgc = _NFe.infNFe.emit.CNPJ.ToString.Trim
                    End If
                Else
                    If _NFe.infNFe.dest.CNPJ Is Nothing Then
                        _Pessoa.NCliFor = _NFe.infNFe.dest.xNome.ToString.Trim
                    Else
                        _Cliente.Cgc = _NFe.infNFe.dest.CNPJ.ToString.Trim
                    End If
                End If

                _ObterRelacaoPessoas._Pessoa = _Pessoa
                _ObterRelacaoPessoas._Cliente = _Cliente
                _ObterRelacaoPessoas._Funcionario = _Funcionario
                _ObterRelacaoPessoas._Fornecedor = _Fornecedor

                dtPessoa = _ObterRelacaoPessoas.ObterRelacaoClientes("", Nothing, "")

                If Not dtPessoa Is Nothing Then
                    If dtPessoa.Rows.Count > 0 Then
                        ' Only the first matching row's CCLifor is used. When dtPessoa is Nothing,
                        ' idPessoa keeps its earlier value.
                        idPessoa = CInt(dtPessoa.Rows(0).Item("CCLifor").ToString)
                    Else
                        CadastrarPessoa()
                        If retorno = True Then
                            Continue Do
                        End If
                    End If
                End If

                Exit Do

            Loop
        Catch ex As Exception
            frmModalGlobal = New MetroMessageBox("Erro Inesperado.", ex.Message, MetroColorStyle.Red, MetroMessageBoxIcon.Error, "", "", False, False, "")
            frmModalGlobal.ShowDialog()
        Finally
            ' Finally runs on both success and error, clearing the shared fields once the search
            ' ends.
            _ObterRelacaoPessoas = Nothing
            _Pessoa = Nothing
            _Cliente = Nothing
            _Funcionario = Nothing
            _Fornecedor = Nothing
        End Try

    End Sub

End Class
