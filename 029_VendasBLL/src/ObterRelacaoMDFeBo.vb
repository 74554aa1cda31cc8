' Fetches MDF-e records for an optional date range, document and key through a new DAO and returns
' the table unchanged. Nothing results and errors are reported as ObterRelacaoCTeExceptions.
Imports Vendas.DAL
Public Class ObterRelacaoMDFeBo
    Private _ObterRelacaoMDFe As ObterRelacaoMDFeDao
    Private relacaoMDFe As New DataTable
    Function ObterRelacaoMDFe(Optional ByVal dInicio As Nullable(Of DateTime) = Nothing, Optional ByVal dTFim As Nullable(Of DateTime) = Nothing, Optional ByVal Doc As String = "", Optional ByVal Chave As String = "") As DataTable
        Try
            _ObterRelacaoMDFe = New ObterRelacaoMDFeDao
            relacaoMDFe = _ObterRelacaoMDFe.ObterRelacaoMDFe(dInicio, dTFim, Doc, Chave)
            ' Because of this check, callers always get a table whenever no exception is raised.
            If relacaoMDFe Is Nothing Then
                Throw New ObterRelacaoCTeExceptions
            End If

            Return relacaoMDFe
        Catch ex As Exception
            Throw New ObterRelacaoCTeExceptions(ex.Message)
        Finally
            _ObterRelacaoMDFe = Nothing
            GC.Collect()
        End Try
    End Function
End Class
