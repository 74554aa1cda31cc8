' Returns the last correction-letter number for a document and exposes the DAO's accompanying
' table in Dt. It retries while the DAO reports a closed connection.
Imports Vendas.DAL
Public Class ObterUltimaCartaDeCorrecaoDocumentoBo
    Private _UltimoControle As ObterUltimaCartaDeCorrecaoDocumentoDao
    Private ultimoControle As Integer = 0
    Public Dt As DataTable

    Function ObterUltimaCartaDeCorrecaoDocumento(ByVal Doc As String) As Integer

        Do
            Try
                _UltimoControle = New ObterUltimaCartaDeCorrecaoDocumentoDao
                ultimoControle = _UltimoControle.ObterUltimaCartaDeCorrecaoDocumento(Doc)
                Dt = _UltimoControle.Dt

                Return ultimoControle
            Catch ex As Exception
                ' Only that closed-connection message triggers another pass, and Finally still
                ' runs first. Any other error ends the loop as
                ' ObterUltimaCartaDeCorrecaoDocumentoExceptions, so the loop exits only by
                ' returning or throwing.
                If ex.Message.Trim.Contains("Operação inválida. A conexão está fechada.") = True Then

                    Continue Do
                Else
                    Throw New ObterUltimaCartaDeCorrecaoDocumentoExceptions(ex.Message)
                End If


            Finally
                _UltimoControle = Nothing
                GC.Collect()
            End Try
        Loop

    End Function
End Class
