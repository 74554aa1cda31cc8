' Returns a DataTable by forwarding every filter unchanged to ObterRelacaoProdutosDocumentoDao. A
' Nothing result or any error is raised as ObterRelacaoProdutosDocumentoExceptions, so a call that
' returns at all always yields a table.
Imports Vendas.DAL

Public Class ObterRelacaoProdutosDocumentoBo
    Private _ObterRelacaoProdutosDocumento As ObterRelacaoProdutosDocumentoDao
    ''' <summary>
    ''' This is overwritten by each call, and its initial empty table is never what the method
    ''' returns.
    ''' </summary>
    Private relacaoProdutosDocumento As New DataTable

    ''' <summary>
    ''' Here likes defaults to False, unlike in ObterRelacaoFaturaBo where it defaults to True.
    ''' NotasRef stays a Nullable with no value unless the caller gives one.
    ''' </summary>
    Public Function ObterRelacaoProdutosDocumentos(Optional Documento As String = "",
                                               Optional dInicio As DateTime? = Nothing, Optional dTFim As DateTime? = Nothing,
                                               Optional CClifor As Integer = 0, Optional CGru As Integer = 0,
                                               Optional CSub As Integer = 0, Optional CSec As Integer = 0,
                                               Optional CProd As Integer = 0, Optional NProd As String = "", Optional nClifor As String = "",
                                               Optional likes As Boolean = False, Optional _tipoES As String = "", Optional NotasRef As Boolean? = Nothing) As DataTable
        Try
            _ObterRelacaoProdutosDocumento = New ObterRelacaoProdutosDocumentoDao
            relacaoProdutosDocumento = _ObterRelacaoProdutosDocumento.ObterRelacaoProdutosDocumentos(Documento, dInicio, dTFim, CClifor, CGru, CSub, CSec, CProd, NProd, nClifor, likes, _tipoES, NotasRef)
            If relacaoProdutosDocumento Is Nothing Then
                Throw New ObterRelacaoProdutosDocumentoExceptions
            Else
                Return relacaoProdutosDocumento
            End If
        Catch ex As Exception
            Throw New ObterRelacaoProdutosDocumentoExceptions(ex.Message)
        Finally
            _ObterRelacaoProdutosDocumento = Nothing
            GC.Collect()
        End Try
    End Function
End Class
