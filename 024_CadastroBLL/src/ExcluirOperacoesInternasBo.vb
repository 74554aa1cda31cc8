' Deletes an internal operation described by the public _COI entity. The caller sets _COI first;
' ExcluirOperacoesInternas assigns it to a new DAO and treats a False result as failure.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ExcluirOperacoesInternasBo
    Public _COI As COI
    Dim _ExcluirOperacoesInternas As ExcluirOperacoesInternasDao
    Function ExcluirOperacoesInternas() As Boolean

        Try
            _ExcluirOperacoesInternas = New ExcluirOperacoesInternasDao
            _ExcluirOperacoesInternas._COI = _COI

            Dim retorno As Boolean = _ExcluirOperacoesInternas.ExcluirOperacoesInternas()

            ' The exception thrown here is caught by the Catch below and rethrown as
            ' ExcluirOperacoesInternasExceptions with its message.
            If retorno = False Then
                Throw New ExcluirOperacoesInternasExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirOperacoesInternasExceptions(ex.Message)
        Finally
            _ExcluirOperacoesInternas = Nothing
            GC.Collect()
        End Try
    End Function
End Class
