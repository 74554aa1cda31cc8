' Deletes a document through ExcluirDocumentoDao, forwarding Doc and eleven optional arguments
' unchanged and in the same order. The call returns True on success; a False result or any
' exception reaches the caller as ExcluirDocumentoNFeExceptions.
Imports Vendas.DAL


Public Class ExcluirDocumentoBo


    Dim _ExcluirDocumento As ExcluirDocumentoDao


    ''' <summary>
    ''' StatusCancel is the only Boolean option that defaults to True, so callers that omit it pass
    ''' True to the DAO.
    ''' </summary>
    Function ExcluirDocumento(ByVal Doc As String, Optional caixaERecebidas As Boolean = False, Optional StatusCancel As Boolean = True, Optional StatusCancelProtNFe As String = "", Optional nNProt As String = "", Optional entrada As Boolean = False, Optional nentrada As String = "", Optional cclifor As Integer = 0, Optional ccoi As Integer = 0, Optional serie As Integer = 0, Optional OSA As Boolean = False, Optional obsexcluiu As String = "") As Boolean

        Try

            _ExcluirDocumento = New ExcluirDocumentoDao

            Dim excluido As System.Boolean

            excluido = _ExcluirDocumento.ExcluirDocumento(Doc, caixaERecebidas, StatusCancel, StatusCancelProtNFe, nNProt, entrada, nentrada, cclifor, ccoi, serie, OSA, obsexcluiu)

            If excluido = False Then
                Throw New ExcluirDocumentoNFeExceptions

            Else
                Return excluido

            End If

        Catch ex As Exception
            Throw New ExcluirDocumentoNFeExceptions(ex.Message)
        Finally
            _ExcluirDocumento = Nothing
            GC.Collect()
        End Try

    End Function
End Class
