' Deletes a management account described by the public _CX_CONTA entity. The caller sets that
' field first; ExcluirContaGerencial then assigns it to a new DAO and runs the deletion.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirContaGerencialBo
    Public _CX_CONTA As CX_CONTA
    Dim _ExcluirContaGerencial As ExcluirContaGerencialDao
    Function ExcluirContaGerencial() As Boolean

        Try
            _ExcluirContaGerencial = New ExcluirContaGerencialDao
            _ExcluirContaGerencial._CX_CONTA = _CX_CONTA

            Dim retorno As Boolean = _ExcluirContaGerencial.ExcluirContaGerencial()

            ' A False result becomes ExcluirContaGerencialExceptions, which the Catch below
            ' rethrows with its message.
            If retorno = False Then
                Throw New ExcluirContaGerencialExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirContaGerencialExceptions(ex.Message)
        Finally
            _ExcluirContaGerencial = Nothing
            GC.Collect()
        End Try
    End Function
End Class
