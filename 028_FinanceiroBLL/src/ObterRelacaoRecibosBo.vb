' Returns receipt rows filtered by type, document, name, period and value, obtained from a new
' ObterRelacaoRecibosDao on each call. Nothing from the DAO, or any failure, is rethrown as
' ObterRelacaoRecibosExceptions with only the message. Finally clears the DAO and forces a
' collection.
Imports Financeiro.DAL

Public Class ObterRelacaoRecibosBo

    Private _ObterRelacaoRecibos As ObterRelacaoRecibosDao

    Dim relacaoDocumentos As New DataTable()

    ''' <summary>
    ''' Omitted dates go through as Nothing, and an omitted valor goes through as 0.
    ''' </summary>
    Public Function ObterRelacaoRecibos(Optional Tipo As String = "", Optional Doc As String = "", Optional NClifor As String = "", Optional dtInicio As Date? = Nothing, Optional dtFinal As Date? = Nothing, Optional valor As Double = 0) As DataTable

        Try

            _ObterRelacaoRecibos = New ObterRelacaoRecibosDao()
            relacaoDocumentos = _ObterRelacaoRecibos.ObterRelacaoRecibos(Tipo, Doc, NClifor, dtInicio, dtFinal, valor)
            If relacaoDocumentos Is Nothing Then
                Throw New ObterRelacaoRecibosExceptions()
            End If

            Return relacaoDocumentos
        Catch ex As Exception
            Throw New ObterRelacaoRecibosExceptions(ex.Message)
        Finally
            _ObterRelacaoRecibos = Nothing
            GC.Collect()
        End Try

    End Function

End Class
