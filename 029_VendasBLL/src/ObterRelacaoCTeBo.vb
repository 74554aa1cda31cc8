' Lists CT-e records that match optional filters by handing every argument to a new DAO and
' returning its table. A Nothing result or any error becomes ObterRelacaoCTeExceptions.
Imports Vendas.DAL
Public Class ObterRelacaoCTeBo
    Private _ObterRelacaoCTe As ObterRelacaoCTeDao
    Private relacaoCTE As New DataTable
    ''' <summary>
    ''' SituacaoCte and inutilizada have text defaults, so a call that omits them still sends those
    ''' two status labels to the DAO. Pass other values to change them.
    ''' </summary>
    Function ObterRelacaoCTe(Optional ByVal dInicio As Nullable(Of DateTime) = Nothing, Optional ByVal dTFim As Nullable(Of DateTime) = Nothing, Optional ByVal Doc As String = "", Optional ByVal NDestinatario As String = "", Optional ByVal NRemetente As String = "", Optional ByVal Valor As Double = 0, Optional ByVal SituacaoCte As String = "CT-e Cancelado", Optional ByVal inutilizada As String = "Inutilizado", Optional ByVal placa As String = "") As DataTable
        Try
            _ObterRelacaoCTe = New ObterRelacaoCTeDao
            relacaoCTE = _ObterRelacaoCTe.ObterRelacaoCTe(dInicio, dTFim, Doc, NDestinatario, NRemetente, Valor, SituacaoCte, inutilizada, placa)
            If relacaoCTE Is Nothing Then
                Throw New ObterRelacaoCTeExceptions
            End If

            Return relacaoCTE
        Catch ex As Exception
            Throw New ObterRelacaoCTeExceptions(ex.Message)
        Finally
            _ObterRelacaoCTe = Nothing
            GC.Collect()
        End Try
    End Function

End Class
