' Reads the status rows for one control value through a new DAO and returns them. A Nothing result
' or any DAO failure is rethrown as ObterStatusSolicitExceptions with the original message only.
Imports Vendas.DAL
Public Class ObterStatusSolicitBo
    Private _ObterStatusSolicit As ObterStatusSolicitDao
    Private statusSolicit As New DataTable
    Function ObterStatusSolicit(ByVal controle As String) As DataTable

        Try
            _ObterStatusSolicit = New ObterStatusSolicitDao
            statusSolicit = _ObterStatusSolicit.ObterStatusSolicit(controle)
            If statusSolicit Is Nothing Then
                Throw New ObterStatusSolicitExceptions
            End If

            Return statusSolicit
        Catch ex As Exception
            Throw New ObterStatusSolicitExceptions(ex.Message)
        Finally
            _ObterStatusSolicit = Nothing
            GC.Collect()
        End Try
    End Function

End Class
