' Filters by motivo through ObterMotivoDesligamentoDao and returns its DataTable, creating the DAO
' per call and releasing it in Finally.
Imports Key.Entidades
Imports Cadastro.DAL


Public Class ObterMotivoDesligamentoBo
    Private _Relacao As ObterMotivoDesligamentoDao
    Dim relacao As New DataTable
    Public Function ObterMotivoDesligamento(Optional ByVal motivo As String = "") As DataTable
        Try
            _Relacao = New ObterMotivoDesligamentoDao
            relacao = _Relacao.ObterMotivoDesligamento(motivo)
            If relacao Is Nothing Then
                Throw New ObterFormasDeParcelamentoExceptions
            End If
            Return relacao
        Catch ex As Exception
            ' Nothing results and DAO errors both surface as ObterFormasDeParcelamentoExceptions
            ' with the message.
            Throw New ObterFormasDeParcelamentoExceptions(ex.Message)
        Finally
            _Relacao = Nothing
            GC.Collect()
        End Try
    End Function
End Class
