' Fetches the PR forecast table through a new ObterPrevisaoPRDao per call. When omitted, Tipo
' defaults to "AR", Doc to an empty string and CCLifor to 0. A Nothing result, or any error, is
' rethrown as ObterPrevisaoPRExceptions carrying only the message.
Imports Financeiro.DAL

Public Class ObterPrevisaoPRBo

    Private _ObterPrevisaoPR As ObterPrevisaoPRDao

    Dim relacaoDocumentos As New DataTable()

    Public Function ObterPrevisaoPR(Optional Tipo As String = "AR", Optional Doc As String = "", Optional CCLifor As Integer = 0) As DataTable

        Try

            _ObterPrevisaoPR = New ObterPrevisaoPRDao()
            relacaoDocumentos = _ObterPrevisaoPR.ObterPrevisaoPR(Tipo, Doc, CCLifor)

            If relacaoDocumentos Is Nothing Then
                Throw New ObterPrevisaoPRExceptions()
            End If

            Return relacaoDocumentos
        Catch ex As Exception
            Throw New ObterPrevisaoPRExceptions(ex.Message)
        Finally
            _ObterPrevisaoPR = Nothing
            GC.Collect()
        End Try

    End Function


End Class
