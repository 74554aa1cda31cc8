' Deletes an employee described by the public _pessoa entity. The caller sets the field before
' calling ExcluirFuncionario, which hands the entity to a new DAO.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirFuncionarioBo
    Public _pessoa As Pessoa
    Dim _ExcluirFuncionario As ExcluirFuncionarioDao
    Function ExcluirFuncionario() As Boolean

        Try
            _ExcluirFuncionario = New ExcluirFuncionarioDao
            _ExcluirFuncionario._pessoa = _pessoa

            Dim retorno As Boolean = _ExcluirFuncionario.ExcluirFuncionario()

            ' A False result is thrown here, then caught and rethrown by the Catch below with its
            ' message.
            If retorno = False Then
                Throw New ExcluirFuncionarioExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirFuncionarioExceptions(ex.Message)
        Finally
            _ExcluirFuncionario = Nothing
            GC.Collect()
        End Try
    End Function
End Class
