' Fetches a DataTable from ObterRelacaoDocumentosDao, passing every filter through as given. The
' caller never receives Nothing, because a missing table or any error becomes
' ObterRelacaoDocumentosExceptions.
Imports Vendas.DAL

Public Class ObterRelacaoDocumentosBo
    Private _ObterRelacaoDocumentos As ObterRelacaoDocumentosDao
    ''' <summary>
    ''' This holds the last result and is overwritten on each call. The empty table created here is
    ''' never returned, since a Nothing result is turned into an exception.
    ''' </summary>
    Private relacaoDocumentos As New DataTable

    Public Function ObterRelacaoDocumentos(Optional Tipo As String = "", Optional Convertido As String = "",
                                           Optional dInicio As DateTime? = Nothing, Optional dTFim As DateTime? = Nothing,
                                           Optional sParametro As String = "", Optional Vercanceladas As String = "",
                                           Optional fiscal As Boolean? = Nothing) As DataTable

        Try

            _ObterRelacaoDocumentos = New ObterRelacaoDocumentosDao
            relacaoDocumentos = _ObterRelacaoDocumentos.ObterRelacaoDocumentos(Tipo, Convertido, dInicio, dTFim, sParametro, Vercanceladas, fiscal)
            If relacaoDocumentos Is Nothing Then
                Throw New ObterRelacaoDocumentosExceptions
            Else
                Return relacaoDocumentos
            End If
        Catch ex As Exception
            Throw New ObterRelacaoDocumentosExceptions(ex.Message)
        Finally
            _ObterRelacaoDocumentos = Nothing
            GC.Collect()
        End Try
    End Function
End Class
