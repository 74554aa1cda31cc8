Imports Vendas.DAL
Public Class AtualizarStatusCTeBo
    Private _AtualizarStatusCTe As AtualizarStatusCTeDao
    ''' <summary>
    ''' Every argument goes to the DAO unchanged. A false result raises AtualizarStatusCTeExceptions,
    ''' so callers never see False.
    ''' </summary>
    Public Function AtualizarStatusCTe(ByVal StatusNFe As String, Optional ByVal NProt As String = "", Optional ByVal CaminProt As String = "", Optional ByVal Doc As String = "") As Boolean
        Try
            _AtualizarStatusCTe = New AtualizarStatusCTeDao
            Dim Retorno As Boolean = _AtualizarStatusCTe.AtualizarStatusCTe(StatusNFe, NProt, CaminProt, Doc)

            If Not Retorno Then
                Throw New AtualizarStatusCTeExceptions
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New AtualizarStatusCTeExceptions(ex.Message)
        Finally
            _AtualizarStatusCTe = Nothing
            GC.Collect()
        End Try
    End Function
End Class
