Imports Vendas.DAL
Public Class AlterarStatusEDITANDOBo
    Private _AlterarStatusEDITANDO As AlterarStatusEDITANDODao
    ''' <summary>
    ''' Sets STATUS on the document DOC of the table TABELA. A false result raises
    ''' ObterRelacaoGenericExceptions, so callers never see False.
    ''' </summary>
    Function AlterarStatusEDITANDOBo(ByVal DOC As String, ByVal TABELA As String, ByVal STATUS As String) As Boolean
        Try
            _AlterarStatusEDITANDO = New AlterarStatusEDITANDODao
            Dim Retorno As Boolean = _AlterarStatusEDITANDO.AlterarStatusEDITANDO(DOC, TABELA, STATUS)

            If Not Retorno Then
                Throw New ObterRelacaoGenericExceptions
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New ObterRelacaoGenericExceptions(ex.Message)
        Finally
            _AlterarStatusEDITANDO = Nothing
            GC.Collect()
        End Try
    End Function
End Class
