' Fetches a DataTable from ObterLocalClienteDao using up to six optional filters, each forwarded
' with its default of 0 or an empty string. When the connection is reported closed, the whole call
' is retried. Any other error, and a Nothing table, is raised as ObterLocalClienteExceptions.
Imports Cadastro.DAL
Imports Key.Entidades

Public Class ObterLocalClienteBo
    Private _ObterLocalCliente As ObterLocalClienteDao
    Private ObterLocalCliente As New DataTable

    Public Function ObterLocaisCliente(Optional ByVal CCLifor As Integer = 0,
                                       Optional ByVal NClifor As String = "",
                                       Optional ByVal Clocal As Integer = 0,
                                       Optional ByVal NLocal As String = "",
                                       Optional ByVal MatrCRI As String = "",
                                       Optional ByVal IE As String = "") As DataTable
Again:
        Try
            _ObterLocalCliente = New ObterLocalClienteDao
            ObterLocalCliente = _ObterLocalCliente.ObterLocaisCliente(CCLifor, NClifor, Clocal, NLocal, MatrCRI, IE)

            If ObterLocalCliente Is Nothing Then
                Throw New ObterLocalClienteExceptions
            End If

            Return ObterLocalCliente
        Catch ex As Exception
            ' Either the closed-connection message or this HResult jumps back to Again. Finally
            ' runs on leaving the Catch, so each retry starts with a new DAO. There is no retry
            ' limit, so the loop continues for as long as the same error recurs.
            If ex.Message.Trim.Contains("Operação inválida. A conexão está fechada.") Then
                GoTo Again
            ElseIf ex.HResult = -2146233049 Then
                GoTo Again
            Else
                Throw New ObterLocalClienteExceptions(ex.Message)
            End If
        Finally
            _ObterLocalCliente = Nothing
            GC.Collect()
        End Try
    End Function

End Class
