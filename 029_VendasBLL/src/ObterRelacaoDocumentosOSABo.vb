' Returns the document list that a new ObterRelacaoDocumentosOSADao produces for the given type,
' conversion flag, date range, search text and cancelled-view option. A Nothing result or an error
' raises ObterRelacaoDocumentosExceptions.
Imports Vendas.DAL
Public Class ObterRelacaoDocumentosOSABo
    Private _ObterRelacaoDocumentos As ObterRelacaoDocumentosOSADao
    Private relacaoDocumentos As New DataTable
    Function ObterRelacaoDocumentos(Optional ByVal Tipo As String = "", Optional ByVal Convertido As String = "", Optional ByVal dInicio As Nullable(Of DateTime) = Nothing, Optional ByVal dTFim As Nullable(Of DateTime) = Nothing, Optional ByVal sParametro As String = "", Optional ByVal Vercanceladas As String = "") As DataTable
        Try
            _ObterRelacaoDocumentos = New ObterRelacaoDocumentosOSADao
            relacaoDocumentos = _ObterRelacaoDocumentos.ObterRelacaoDocumentos(Tipo, Convertido, dInicio, dTFim, sParametro, Vercanceladas)
            If relacaoDocumentos Is Nothing Then
                Throw New ObterRelacaoDocumentosExceptions
            End If

            Return relacaoDocumentos
        Catch ex As Exception
            Throw New ObterRelacaoDocumentosExceptions(ex.Message)
        Finally
            ' Runs on success and on failure alike, so each call starts with a new DAO and leaves
            ' this field cleared.
            _ObterRelacaoDocumentos = Nothing
            GC.Collect()
        End Try
    End Function
   
End Class
