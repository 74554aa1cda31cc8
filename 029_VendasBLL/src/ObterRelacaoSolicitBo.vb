' Lists records by optional date range, message type, search parameter, search kind and status
' through a new DAO and returns its table. When the DAO yields Nothing or fails,
' ObterStatusSolicitExceptions is raised.
Imports Vendas.DAL
Public Class ObterRelacaoSolicitBo
    Private _ObterRelacaoSolicit As ObterRelacaoSolicitDao
    Private relacaoSolicit As New DataTable
    Function ObterRelacaoSolicit(Optional ByVal dInicio As Nullable(Of DateTime) = Nothing, Optional ByVal dTFim As Nullable(Of DateTime) = Nothing, Optional ByVal TipoRecado As String = "", Optional ByVal parametro As String = "", Optional ByVal TipodeBusca As String = "", Optional ByVal status As String = "") As DataTable

        Try
            _ObterRelacaoSolicit = New ObterRelacaoSolicitDao
            relacaoSolicit = _ObterRelacaoSolicit.ObterRelacaoSolicit(dInicio, dTFim, TipoRecado, parametro, TipodeBusca, status)
            ' Both this exception and any DAO error reach the caller as
            ' ObterStatusSolicitExceptions.
            If relacaoSolicit Is Nothing Then
                Throw New ObterStatusSolicitExceptions
            End If

            Return relacaoSolicit
        Catch ex As Exception
            Throw New ObterStatusSolicitExceptions(ex.Message)
        Finally
            _ObterRelacaoSolicit = Nothing
            GC.Collect()
        End Try
    End Function
End Class
