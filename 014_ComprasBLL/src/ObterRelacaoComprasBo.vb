''' <summary>
''' Hands the purchase-listing filters to ObterRelacaoComprasDao, converting this class's search
''' kind into the DAO's enum, and returns the table. Any failure reaches the caller as
''' ObterRelacaoComprasExceptions carrying only the message. A new DAO serves each call and is
''' cleared afterwards with a forced collection.
''' </summary>
Public Class ObterRelacaoComprasBo
    Private _Obter As DAL.ObterRelacaoComprasDao

    ''' <summary>
    ''' What sParametro is searched in. NCLifor and Doc are the DAO's own searches (supplier name,
    ''' entry document) and keep its values; NotaFiscal searches the document too. The others name
    ''' a listing that filters by the other arguments only, so sParametro adds no condition.
    ''' </summary>
    Public Enum oQueBuscar
        NCLifor = DAL.ObterRelacaoComprasDao.oQueBuscar.NCLifor
        Doc = DAL.ObterRelacaoComprasDao.oQueBuscar.Doc
        ''' <summary>
        ''' An alias with the same value as Doc, so a caller passing NotaFiscal reaches the DAO
        ''' exactly as Doc.
        ''' </summary>
        NotaFiscal = Doc
        Todos = 2
        ENTRADAS = 3
        PorData = 4
    End Enum

    Public Function ObterRelacaoCompras(Optional ByVal dInicio As Date? = Nothing,
                                        Optional ByVal dTFim As Date? = Nothing,
                                        Optional ByVal oQue As oQueBuscar = oQueBuscar.NCLifor,
                                        Optional ByVal sParametro As String = "",
                                        Optional ByVal CClifor As Integer = 0,
                                        Optional ByVal likes As Boolean = True,
                                        Optional ByVal _serie As Integer = 0,
                                        Optional ByVal _doc As String = "",
                                        Optional ByVal _valor As Double = 0,
                                        Optional ByVal _Chave As String = "",
                                        Optional ByVal _responsavel As String = "",
                                        Optional ByVal _origem As String = "",
                                        Optional ByVal _id As Integer = 0,
                                        Optional ByVal nomeFornecedor As String = "",
                                        Optional ByVal nomeOP As String = "",
                                        Optional ByVal porOndeas As String = "DEmis",
                                        Optional ByVal TipoNF As String = "") As DataTable
        Try
            _Obter = New DAL.ObterRelacaoComprasDao
            ' likes, porOndeas ("DEmis" by default) and the other filters pass through unchanged;
            ' only oQue is converted.
            Return _Obter.ObterRelacaoCompras(dInicio, dTFim, CType(oQue, DAL.ObterRelacaoComprasDao.oQueBuscar), sParametro, CClifor, likes, _serie, _doc,
                                              _valor, _Chave, _responsavel, _origem, _id, nomeFornecedor, nomeOP, porOndeas, TipoNF)
        Catch ex As Exception
            Throw New ObterRelacaoComprasExceptions(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function
End Class
