' Looks up ICMS sharing data for an origin state, a destination state and a person type through a
' new DAO, and returns the table as is.
Imports Vendas.DAL
Public Class ObterPartilhaICMSBo
    Private _ObterPartilhaICMS As ObterPartilhaICMSDao
    Private PartilhaICMS As New DataTable
    Function ObterPartilhaICMS(ByVal ufOrigem As String, ByVal ufDestino As String, ByVal tipo_pessoa As String) As DataTable

        Try
            _ObterPartilhaICMS = New ObterPartilhaICMSDao
            PartilhaICMS = _ObterPartilhaICMS.ObterPartilhaICMS(ufOrigem, ufDestino, tipo_pessoa)
            ' The exception raised here is caught just below and rethrown as a second
            ' ObterRelacaoGenericExceptions that holds its message.
            If PartilhaICMS Is Nothing Then
                Throw New ObterRelacaoGenericExceptions
            End If

            Return PartilhaICMS
        Catch ex As Exception
            Throw New ObterRelacaoGenericExceptions(ex.Message)
        Finally
            _ObterPartilhaICMS = Nothing
            GC.Collect()
        End Try
    End Function

End Class
