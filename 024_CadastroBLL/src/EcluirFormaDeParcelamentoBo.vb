' Deletes a parcelamento form by id through a DAO created for each call. A False result or any
' exception inside the Try reaches the caller as ExcluirFormaDeParcelamentoExceptions.
Imports Cadastro.DAL
Public Class EcluirFormaDeParcelamentoBo
    Dim _ExcluirFormaDeParcelamento As ExcluirFormaDeParcelamentoDao

    Function ExcluirFormaDeParcelamento(ByVal id As Integer) As Boolean

        Try
            _ExcluirFormaDeParcelamento = New ExcluirFormaDeParcelamentoDao

            Dim retorno As Boolean = _ExcluirFormaDeParcelamento.ExcluirFormaDeParcelamento(id)
            If retorno = False Then
                Throw New ExcluirFormaDeParcelamentoExceptions
            End If

            Return retorno

        Catch ex As Exception
            Throw New ExcluirFormaDeParcelamentoExceptions(ex.Message)
        Finally
            ' This runs on success and on failure: the DAO reference is dropped and a full garbage
            ' collection is forced.
            _ExcluirFormaDeParcelamento = Nothing
            GC.Collect()
        End Try
    End Function
End Class
