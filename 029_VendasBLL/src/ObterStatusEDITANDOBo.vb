' Asks a new DAO for the status rows of a document in a given table, which defaults to VENDA, and
' returns them. Nothing or an error raises ObterRelacaoCTeExceptions.
Imports Vendas.DAL
Public Class ObterStatusEDITANDOBo
    Private _ObterStatusEDITANDO As ObterStatusEDITANDODao
    Private relacao As New DataTable
    Function ObterStatusEDITANDOBo(ByVal Doc As String, Optional ByVal TABELA As String = "VENDA") As DataTable
        Try

            _ObterStatusEDITANDO = New ObterStatusEDITANDODao
            relacao = _ObterStatusEDITANDO.ObterStatusEDITANDO(Doc, TABELA)
            If relacao Is Nothing Then
                Throw New ObterRelacaoCTeExceptions
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterRelacaoCTeExceptions(ex.Message)
        Finally
            _ObterStatusEDITANDO = Nothing
            GC.Collect()
        End Try
    End Function
End Class
