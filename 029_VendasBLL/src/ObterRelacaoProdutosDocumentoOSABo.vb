' Retrieves rows for documents that match optional document, date, client, group, subgroup,
' section and product filters. All eleven arguments go, in order, to a new DAO. The table comes
' back unchanged, and a Nothing result or any failure is rethrown as
' ObterRelacaoProdutosDocumentoExceptions.
Imports Vendas.DAL
Public Class ObterRelacaoProdutosDocumentoOSABo
    Private _ObterRelacaoProdutosDocumento As ObterRelacaoProdutosDocumentoOSADao
    Private relacaoProdutosDocumento As New DataTable
    ''' <summary>
    ''' Integer codes default to 0 and texts to empty. The likes flag is passed through untouched
    ''' for the DAO to interpret.
    ''' </summary>
    Function ObterRelacaoProdutosDocumentos(Optional ByVal Documento As String = "", Optional ByVal dInicio As Nullable(Of DateTime) = Nothing, Optional ByVal dTFim As Nullable(Of DateTime) = Nothing, Optional ByVal CClifor As Integer = 0, Optional ByVal CGru As Integer = 0, Optional ByVal CSub As Integer = 0, Optional ByVal CSec As Integer = 0, Optional ByVal CProd As Integer = 0, Optional ByVal NProd As String = "", Optional ByVal nClifor As String = "", Optional ByVal likes As Boolean = False) As DataTable
        Try
            _ObterRelacaoProdutosDocumento = New ObterRelacaoProdutosDocumentoOSADao
            relacaoProdutosDocumento = _ObterRelacaoProdutosDocumento.ObterRelacaoProdutosDocumentos(Documento, dInicio, dTFim, CClifor, CGru, CSub, CSec, CProd, NProd, nClifor, likes)
            If relacaoProdutosDocumento Is Nothing Then
                Throw New ObterRelacaoProdutosDocumentoExceptions
            End If

            Return relacaoProdutosDocumento

        Catch ex As Exception
            Throw New ObterRelacaoProdutosDocumentoExceptions(ex.Message)
        Finally
            _ObterRelacaoProdutosDocumento = Nothing
            GC.Collect()
        End Try
    End Function

   
End Class
