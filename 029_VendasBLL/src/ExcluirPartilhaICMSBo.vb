' Deletes through ExcluirPartilhaICMSDao by ufOrigem, ufDestino and tipo_pessoa, passed in that
' order. Success returns True.
Imports Vendas.DAL

Public Class ExcluirPartilhaICMSBo

    Dim _Excluir As ExcluirPartilhaICMSDao

    Function ExcluirPartilhaICMS(ByVal ufOrigem As String, ByVal ufDestino As String, ByVal tipo_pessoa As String) As Boolean

        Try
            _Excluir = New ExcluirPartilhaICMSDao

            Dim ret As Boolean

            ret = _Excluir.ExcluirPartilhaICMS(ufOrigem, ufDestino, tipo_pessoa)

            If ret = False Then
                ' Failures surface as ObterRelacaoGenericExceptions, so callers that catch by type
                ' must catch that class here.
                Throw New ObterRelacaoGenericExceptions
            Else
                Return ret
            End If

        Catch ex As Exception
            Throw New ObterRelacaoGenericExceptions(ex.Message)
        Finally
            _Excluir = Nothing
            GC.Collect()
        End Try

    End Function

End Class
