' Fetches records by CHP and NHP through ObterRelacaoHPDao. The call is retried in a loop while
' the error is a closed-connection message or a specific HResult.
Imports Cadastro.DAL

Public Class ObterRelacaoHPBo
    Private _Obter As ObterRelacaoHPDao
    Dim Obter As New DataTable

    Public Function ObterRelacaoHP(Optional CHP As Integer = 0, Optional NHP As String = "") As DataTable
        ' There is no attempt limit. The loop ends only on success or on an error that matches
        ' neither retry test.
        Do
            Try
                _Obter = New ObterRelacaoHPDao
                Obter = _Obter.ObterRelacaoHP(CHP, NHP)
                If Obter Is Nothing Then
                    Throw New ObterLocalClienteExceptions
                End If
                Return Obter
            Catch ex As Exception
                ' Matches the Portuguese "invalid operation, connection is closed" text. Finally
                ' still runs, so each retry starts with a new DAO.
                If ex.Message.Trim.Contains("Operação inválida. A conexão está fechada.") Then
                    Continue Do
                End If
                If ex.HResult = -2146233049 Then
                    Continue Do
                End If
                ' Any other error, including the Nothing-result exception above, ends the loop as
                ' ObterLocalClienteExceptions.
                Throw New ObterLocalClienteExceptions(ex.Message)
            Finally
                _Obter = Nothing
                GC.Collect()
            End Try
        Loop
    End Function

End Class
