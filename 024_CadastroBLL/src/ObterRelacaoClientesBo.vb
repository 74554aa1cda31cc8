' Queries clients through a new ObterRelacaoClientesDao, passing query and diaMes along with the
' four public entity fields. Callers set _Pessoa, _Cliente, _Funcionario and _Fornecedor before
' calling, and the DAO is given them again on every call. A Nothing table or any error becomes
' ObterRelacaoClientesExceptions.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterRelacaoClientesBo

    Public _Pessoa As Pessoa
    Public _Cliente As Cliente
    Public _Funcionario As Funcionario
    Public _Fornecedor As Fornecedor
    Private _RelacaoCLientes As ObterRelacaoClientesDao
    Private relacaoCLientes As New DataTable

    Public Function ObterRelacaoClientes(Optional ByVal query As String = "",
                                         Optional ByVal habil As Boolean? = Nothing,
                                         Optional ByVal diaMes As String = "") As DataTable

        Try
            _RelacaoCLientes = New ObterRelacaoClientesDao()

            ' Only a non-null habil is written, into both NHabil and NHabil1 of _Pessoa, so
            ' _Pessoa must be set whenever habil is given. Otherwise the values already in _Pessoa
            ' are kept.
            If habil.HasValue Then
                _Pessoa.NHabil = habil
                _Pessoa.NHabil1 = habil
            End If

            _RelacaoCLientes._Pessoa = _Pessoa
            _RelacaoCLientes._Cliente = _Cliente
            _RelacaoCLientes._Funcionario = _Funcionario
            _RelacaoCLientes._Fornecedor = _Fornecedor

            relacaoCLientes = _RelacaoCLientes.ObterRelacaoClientes(query, diaMes)
            If relacaoCLientes Is Nothing Then
                Throw New ObterRelacaoClientesExceptions
            End If
            Return relacaoCLientes

        Catch ex As Exception
            Throw New ObterRelacaoClientesExceptions(ex.Message)
        Finally
            _RelacaoCLientes = Nothing
            GC.Collect()
        End Try
    End Function

End Class
