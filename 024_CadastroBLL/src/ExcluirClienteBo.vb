' Passes the caller-set _Pessoa to a new ExcluirClienteDao, runs its ExcluirCliente, and reports a
' False result or any exception as ExcluirClienteExceprions.
Imports Key.Entidades
Imports Cadastro.DAL

Public Class ExcluirClienteBo

    Public _Pessoa As Pessoa
    Private _ExcluirCliente As ExcluirClienteDao

    Public Function ExcluirCliente() As Boolean

        Try

            _ExcluirCliente = New ExcluirClienteDao

            _ExcluirCliente._Pessoa = _Pessoa

            Dim ok As Boolean

            ok = _ExcluirCliente.ExcluirCliente

            If ok = False Then Throw New ExcluirClienteExceprions

            Return ok

        Catch ex As Exception

            Throw New ExcluirClienteExceprions(ex.Message)

        Finally
            _ExcluirCliente = Nothing
            ' This runs on success too, so every call forces a garbage collection.
            GC.Collect()
        End Try

    End Function


End Class
