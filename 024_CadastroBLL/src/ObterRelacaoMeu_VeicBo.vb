' Queries by cveic, nveic and placa through ObterRelacaoMeu_VeicDao and returns the DataTable.
' Failures and Nothing results become ObterVeiculosClienteExceptios.
Imports Cadastro.DAL

Public Class ObterRelacaoMeu_VeicBo
    Private _Relacao As ObterRelacaoMeu_VeicDao
    Dim relacao As New DataTable
    Public Function ObterRelacaoMeu_Veic(Optional ByVal cveic As Integer = 0,
                                     Optional ByVal nveic As String = "",
                                     Optional ByVal placa As String = "") As DataTable
        Try
            _Relacao = New ObterRelacaoMeu_VeicDao
            ' cveic = 0 and empty strings are forwarded unchanged to the DAO.
            relacao = _Relacao.ObterRelacaoMeu_Veic(cveic, nveic, placa)
            If relacao Is Nothing Then
                Throw New ObterVeiculosClienteExceptios
            End If
            Return relacao
        Catch ex As Exception
            Throw New ObterVeiculosClienteExceptios(ex.Message)
        Finally
            _Relacao = Nothing
            GC.Collect()
        End Try
    End Function

End Class
