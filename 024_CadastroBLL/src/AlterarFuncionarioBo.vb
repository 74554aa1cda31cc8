' Passes the Pessoa, Funcionario and Cliente entities from the public fields to a new
' AlterarFuncionarioDao and runs its update. A False result or any error reaches callers as
' AlterarFuncionarioExceptions carrying the message. All three fields must be assigned before
' AlterarFuncionario is called.
Imports System.Data.SqlClient


Imports Key.Entidades
Imports Cadastro.DAL

Public Class AlterarFuncionarioBo
    Dim _AlterarFuncionario As AlterarFuncionarioDao
    Public _Pessoa As Key.Entidades.Pessoa
    Public _Funcionario As Key.Entidades.Funcionario
    Public _Cliente As Key.Entidades.Cliente

    Function AlterarFuncionario() As Boolean
        Try
            _AlterarFuncionario = New AlterarFuncionarioDao()
            _AlterarFuncionario._Pessoa = _Pessoa
            _AlterarFuncionario._Funcionario = _Funcionario
            _AlterarFuncionario._Cliente = _Cliente
            Dim bln = _AlterarFuncionario.AlterarFuncionario()

            If bln = False Then Throw New AlterarFuncionarioExceptions()
            Return bln
        Catch ex As Exception
            Throw New AlterarFuncionarioExceptions(ex.Message)
        Finally
            _AlterarFuncionario = Nothing
            GC.Collect()
        End Try
    End Function
End Class
